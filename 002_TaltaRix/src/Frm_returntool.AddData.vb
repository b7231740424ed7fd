' Saves a new tool-return document from the form's grid into Returntoolhead and Returntooldetail
' inside one database transaction, using OleDb, SQL Server or MySQL according to myDatabasetype.
' AddData checks the grid rows, can take the next number from the Docno counter table, and rejects
' a document number that already exists. It then writes the head row, writes one detail row per
' grid row that has a tool code, and logs the addition before committing. AddParam binds values on
' the shared myCmd, so each statement's parameter collection is cleared before the statement is
' built, and values are added in the same order as their placeholders.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Frm_returntool
    ''' <summary>
    ''' Exits silently when adding is not permitted (mCanadd "N") or the grid is empty. A blank
    ''' document number only shows a warning, because the number keys the head, detail and log rows.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        If GridView.RowCount = 0 Then Exit Sub

        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            If (MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No) Then
                Exit Sub
            End If
            ' Case values 0, 1 and 2 select OleDb, SqlClient and MySQL. AddParam and the log call
            ' at the end use the same mapping.
            Select Case myDatabasetype
                Case 0
                    myConn = New OleDbConnection
                    myCmd = New OleDbCommand
                    myDbType = New OleDbType
                Case 1
                    myConn = New SqlClient.SqlConnection
                    myCmd = New SqlClient.SqlCommand
                    myDbType = New SqlDbType
                Case 2
                    myConn = New MySqlConnection
                    myCmd = New MySqlCommand
                    myDbType = New MySqlDbType
            End Select
            Dim Str As String = ""


            Try
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                ' From here on, the Docno counter update, head, details and log all run in one
                ' ReadCommitted transaction, so they commit or roll back together.
                myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                If GridView.RowCount = 0 Then MessageBox.Show(mChkDes, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub
                Dim result As Boolean
                result = False
                result = GridView.LocateByDisplayText(0, Toolcode, "")
                GridView.MoveFirst()
                If result = False Then MessageBox.Show(mChkDes, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning) : Exit Sub

                GridView.MoveFirst()
                ' Checks every row from first to last by moving the focused row. Rows whose
                ' Toolcode is empty or "-" are skipped. Any other row needs a Locationmain, and
                ' also an SN when Toolsntype is "Y". The first failing row stops the save before
                ' anything is written.
                For n As Integer = 0 To GridView.RowCount - 1
                    If GridView.GetFocusedRowCellValue("Toolcode").ToString.Length > 0 Then
                        If Trim(GridView.GetFocusedRowCellValue("Toolcode")) <> "-" Then
                            If GridView.GetFocusedRowCellValue("Locationmain").ToString.Length = 0 Then
                                MessageBox.Show(mChkStock, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Exit Sub

                            Else


                                If GridView.GetFocusedRowCellValue("Toolsntype") = "Y" Then
                                    If GridView.GetFocusedRowCellValue("SN").ToString.Length = 0 Then
                                        MessageBox.Show(mChkSN, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                    End If

                    GridView.MoveNext()
                Next

                ''Update Run Document 
                If myRunDoc = "Y" Then
                    ' With automatic numbering on, the typed document number is replaced by the
                    ' Returntooldocref prefix plus RunDigit of the next run value, and the stored
                    ' run is advanced. For example, a stored run of 41 builds the number from
                    ' RunDigit(42) and writes 42 back.
                    If mChkrundoc = "Y" Then
                        Str = "Select * From Docno"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = Str
                            .Connection = myConn
                            .Transaction = myTr
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        ' If Docno has no row, the typed number is kept and no counter is updated.
                        If mySqldr.HasRows = True Then
                            TxtDocno.Text = mySqldr.Item("Returntooldocref") & RunDigit(mySqldr.Item("Returntooldocrun") + 1)
                            Dim mDocrun As Integer = mySqldr.Item("Returntooldocrun")
                            mDocrun = mDocrun + 1
                            ' The reader is closed before the update because the connection cannot
                            ' run another command while a reader is open on it.
                            mySqldr.Close()
                            Str = "Update Docno Set Returntooldocrun=" & mDocrun & ""
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = Str
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                            End With
                        End If
                        mySqldr.Close()
                    End If
                End If
                ''Check Duplicate Data
                myCmd.Parameters.Clear()
                ' Finds any existing head row with the same number, which catches a typed number
                ' that is already in use.
                Str = "Select * From Returntoolhead  Where Docno=" & AddParam(TxtDocno.Text)
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Str
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    mySqldr.Close()
                    Exit Sub
                End If
                mySqldr.Close()
                myCmd.Parameters.Clear()
                Dim Totalcost As Decimal
                Totalcost = Sumcost.SummaryItem.SummaryValue

                '' Add Data Into Main File (Head)
                myCmd.Parameters.Clear()
                ' The date goes into the SQL text through CheckDate inside quotes, while every
                ' other value is bound through AddParam. This keeps the ten listed columns matched
                ' to ten values in order.
                Str = "Insert Into Returntoolhead(Docno,Days,Times,Refdoc,Personcode,Persontitle,Personname," & _
                        "Totalcost,Comments,Usercode)"
                Str = Str & " Values (" & AddParam(TxtDocno.Text) & ","
                Str = Str & "'" & CheckDate(TxtDays.DateTime) & "',"
                Str = Str & AddParam(TxtTimes.Text) & ","
                Str = Str & AddParam(TxtRefdoc.Text) & ","
                Str = Str & AddParam(TxtPersoncode.Text) & ","
                Str = Str & AddParam(TxtPersontitle.Text) & ","
                Str = Str & AddParam(TxtPersonname.Text) & ","

                Str = Str & AddParam(TxtTotalcost.Value) & ","
                Str = Str & AddParam(TxtComments.Text) & ","
                Str = Str & AddParam("" & myUserCode) & ")"

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = Str
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
                myCmd.Parameters.Clear()

                ''Add Data Into Main File (Detail)
                GridView.MoveFirst()
                ' Second pass over the grid. Rows with an empty Toolcode are skipped entirely. A
                ' "-" row still gets a detail line but no AddStock call. Any other row calls
                ' AddStock while it is the focused row, then has its detail written.
                For n As Integer = 0 To GridView.RowCount - 1
                    Dim mToolsntype As String = GridView.GetFocusedRowCellValue("Toolsntype")

                    If GridView.GetFocusedRowCellValue("Toolcode").ToString.Length > 0 Then
                        If Trim(GridView.GetFocusedRowCellValue("Toolcode")) <> "-" Then
                            AddStock()
                        End If
                        ' Cleared for each row so this insert's placeholders start again at @p0,
                        ' whatever earlier statements left on the shared command.
                        myCmd.Parameters.Clear()
                        Str = "Insert Into Returntooldetail(Docno,Item,Toolcode,Tooldes,Toolitem,Toolcount,Locationmain,Toolcut,Cuttype,"
                        Str = Str & "Toolsntype,SN,Quan,Addquan,Cost,Sumcost)"
                        Str = Str & " Values (" & AddParam(TxtDocno.Text) & ","
                        Str = Str & AddParam(GridView.GetFocusedRowCellValue("Item")) & ","
                        Str = Str & AddParam("" & GridView.GetFocusedRowCellValue("Toolcode")) & ","
                        Str = Str & AddParam("" & GridView.GetFocusedRowCellValue("Tooldes")) & ","
                        Str = Str & AddParam(GridView.GetFocusedRowCellValue("Toolitem")) & ","
                        Str = Str & AddParam("" & GridView.GetFocusedRowCellValue("Toolcount")) & ","
                        Str = Str & AddParam("" & GridView.GetFocusedRowCellValue("Locationmain")) & ","
                        Str = Str & AddParam(GridView.GetFocusedRowCellValue("Toolcut")) & ","
                        ' Cuttype and Toolsntype are stored as their first character only.
                        Str = Str & AddParam(Mid(GridView.GetFocusedRowCellValue("Cuttype"), 1, 1)) & ","
                        Str = Str & AddParam(Mid(GridView.GetFocusedRowCellValue("Toolsntype"), 1, 1)) & ","
                        Str = Str & AddParam("" & GridView.GetFocusedRowCellValue("SN")) & ","
                        Str = Str & AddParam(GridView.GetFocusedRowCellValue("Quan")) & ","
                        ' Addquan is Quan times Toolcut. For example, Quan 3 with Toolcut 2 stores
                        ' 6.
                        Str = Str & AddParam(GridView.GetFocusedRowCellValue("Quan") * GridView.GetFocusedRowCellValue("Toolcut")) & ","
                        Str = Str & AddParam(GridView.GetFocusedRowCellValue("Cost")) & ","
                        Str = Str & AddParam(GridView.GetFocusedRowCellValue("Sumcost")) & ")"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = Str
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                        myCmd.Parameters.Clear()
                    End If
                    GridView.MoveNext()
                Next
                ' The audit entry, action "A" for this document, is written on the same connection
                ' and transaction, so it commits together with the data.
                Select Case myDatabasetype
                    Case 0
                        SaveLogAccess(Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                    Case 1
                        SaveLogSQLServer(Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                    Case 2
                        SaveLogMySQL(Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                End Select
                myTr.Commit()
                myConn.Close()
                GridView.MoveFirst()

                ' The form is cleared only after a successful commit, and only when that option is
                ' set.
                If myClearText = "Y" Then
                    ClearText()

                End If
            Catch ex As Exception
                MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Rollback is wrapped so an exception from it, for example when the connection is
                ' broken, does not escape after the original error has been shown.
                Try
                    myTr.Rollback()
                Catch

                End Try

            Finally
                ' Runs on every exit from the Try, including the early Exit Sub validation paths,
                ' so the connection is closed on all of them.
                Cursor.Current = System.Windows.Forms.Cursors.Default
                myConn.Close()
            End Try
        End If
    End Sub

    Private Function AddParam(ByVal value As Object) As String
        Dim name As String = "@p" & myCmd.Parameters.Count
        Dim p As IDbDataParameter = myCmd.CreateParameter()
        p.ParameterName = name
        p.Value = If(value Is Nothing, CObj(DBNull.Value), value)
        myCmd.Parameters.Add(p)
        If myDatabasetype = 0 Then Return "?"
        Return name
    End Function

End Class

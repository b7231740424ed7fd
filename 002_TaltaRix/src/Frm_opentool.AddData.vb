' Saves a new tool-opening document from the form's grid into a database that may be Access
' through OleDb, SQL Server or MySQL, depending on myDatabasetype. AddData first checks
' permission, the grid rows and the document number. It then opens a connection and a
' ReadCommitted transaction. Inside that transaction it may draw the next running document number,
' inserts one Opentoolhead row and the Opentooldetail rows, calls Cutstock and writes a log entry.
' AddParam is shared by every command in the file, so the command object must be created before
' any parameter is added.
Imports System.Data.OleDb
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
Partial Public Class Frm_opentool
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on the command through late binding, so the same code builds parameters for OleDb,
    ''' SqlClient and MySql commands. A Nothing value is replaced by DBNull.Value so the provider
    ''' writes SQL NULL instead of failing or omitting the value.
    ''' </summary>
    Private Sub AddParam(ByVal name As String, ByVal value As Object)
        Dim prm As Object = myCmd.CreateParameter()
        prm.ParameterName = name
        If value Is Nothing Then value = DBNull.Value
        prm.Value = value
        myCmd.Parameters.Add(prm)
    End Sub

    ''' <summary>
    ''' Each guard that fails leaves the method before anything is committed. This happens both
    ''' before and inside the Try, and on every such path the Finally block still closes the
    ''' connection.
    ''' </summary>
    Private Sub AddData()
        Dim SeqNo As Integer
        Dim SqlInsert As String
        ' These checks run in order: add permission, a non-empty grid, no duplicate serial numbers
        ' according to CheckDupSN, and a document number typed in. The number must be filled in
        ' even when running numbering later replaces it.
        If mCanadd = "N" Then
            Exit Sub
        End If
        If GridView.RowCount = 0 Then
            Exit Sub
        End If
        If CheckDupSN() = True Then
            Exit Sub
        End If
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, _
                      "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, _
                "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            ' Creates a new connection and command of the matching provider type. myDbType
            ' receives the default value of that provider's type enum.
            Select Case myDatabasetype
                Case 0
                    myConn = New OleDbConnection
                    myCmd = New OleDbCommand
                    Dim mytype As OleDbType
                    myDbType = mytype
                Case 1
                    myConn = New SqlConnection
                    myCmd = New SqlCommand
                    Dim mytype As SqlDbType
                    myDbType = mytype
                Case 2
                    myConn = New MySqlConnection
                    myCmd = New MySqlCommand
                    Dim mytype As MySqlDbType
                    myDbType = mytype
            End Select
            SqlInsert = ""
            Try
                With myConn
                    ' A connection string can only be changed on a closed connection, so an open
                    ' one is closed first.
                    If myConn.State = ConnectionState.Open Then
                        myConn.Close()
                    End If
                    myConn.ConnectionString = myStrConn
                    myConn.Open()
                End With
                'Use Transaction for insert
                myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                Dim bolfind As Boolean = False
                ' Searches the grid from row 0 by the display text of the Toolcode column. The
                ' returned value, converted to Boolean, decides whether the save stops with
                ' mChkDes.
                bolfind = GridView.LocateByDisplayText(0, Toolcode, "")
                GridView.MoveFirst()
                If bolfind = False Then
                    MessageBox.Show(mChkDes, _
                                 "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                GridView.MoveFirst()
                ' Walks the rows by moving the focus, because every check reads the focused row.
                ' Rows with an empty Toolcode or a Toolcode of "-" skip the location and
                ' serial-number checks.
                For n As Integer = 0 To GridView.RowCount - 1
                    If GridView.GetFocusedRowCellValue("Toolcode").Length > 0 Then
                        If Trim(GridView.GetFocusedRowCellValue("Toolcode")) <> "-" Then
                            If GridView.GetFocusedRowCellValue("Locationmain").Length = 0 Then
                                MessageBox.Show(mChkStock, _
                                            "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                Exit Sub
                            End If
                            ' A serial number is required only when the row's Toolsntype is "Y".
                            If GridView.GetFocusedRowCellValue("Toolsntype") = "Y" Then
                                If GridView.GetFocusedRowCellValue("SN").Length = 0 Then
                                    MessageBox.Show(mChkSNnumber, _
                                              "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                    GridView.MoveNext()
                Next
                '------Insert Head
                SqlInsert = "Select * From Opentoolhead  Where Docno=@Docno"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlInsert
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    AddParam("@Docno", TxtDocno.Text)
                    ' The reader stays open on the connection, so it must be closed before myCmd
                    ' runs another statement.
                    mySqldr = .ExecuteReader
                    .Parameters.Clear()
                End With
                ' Read is called before HasRows, and any row means the typed document number
                ' already exists.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    MessageBox.Show(mDupMsg, _
                                 "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    mySqldr.Close()
                    Exit Sub
                End If
                mySqldr.Close()
                ' Running numbering needs both myRunDoc and mChkrundoc set to "Y". The number
                ' typed by the user is then replaced by the Docno table's prefix joined with
                ' RunDigit of the next counter value. For example, a stored Opentooldocrun of 41
                ' gives a document built from 42, and the counter is set to 42.
                If myRunDoc = "Y" Then
                    If mChkrundoc = "Y" Then
                        SqlInsert = "Select * From Docno"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = SqlInsert
                            .Connection = myConn
                            .Transaction = myTr
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            TxtDocno.Text = mySqldr.Item("Opentooldocref") & myModule.RunDigit(mySqldr.Item("Opentooldocrun") + 1)
                            SeqNo = mySqldr.Item("Opentooldocrun")
                            SeqNo = SeqNo + 1
                            mySqldr.Close()
                            ' The counter update runs inside the transaction, so a rollback also
                            ' undoes the increment.
                            SqlInsert = "Update Docno Set Opentooldocrun=" & SeqNo & ""
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = SqlInsert
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                                ' The generated number is checked again. If it already exists, the
                                ' transaction, including the counter change, is rolled back before
                                ' the method exits.
                                .CommandText = "Select Count(*) From Opentoolhead  Where Docno=@Docno"
                                .Parameters.Clear()
                                AddParam("@Docno", TxtDocno.Text)
                                If CInt(.ExecuteScalar()) > 0 Then
                                    .Parameters.Clear()
                                    myTr.Rollback()
                                    MessageBox.Show(mDupMsg, _
                                                 "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    Exit Sub
                                End If
                                .Parameters.Clear()
                            End With
                        End If
                        mySqldr.Close()
                    End If
                End If
                ' The total summary is recalculated first so that Sumcost holds the current grid
                ' total when it is stored as Totalcost.
                GridView.UpdateTotalSummary()
                Dim mySumcost As Decimal
                mySumcost = Sumcost.SummaryItem.SummaryValue
                SqlInsert = "Insert Into Opentoolhead(Docno,Days,Times,Personcode,Persontitle,Personname,"
                SqlInsert = SqlInsert & "Opentype,Totalcost,Comments,Usercode)"
                SqlInsert = SqlInsert & " Values (@Docno,@Days,@Times,@Personcode,@Persontitle,@Personname,"
                SqlInsert = SqlInsert & "@Opentype,@Totalcost,@Comments,@Usercode)"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlInsert
                    .Connection = myConn
                    .Transaction = myTr
                    .Parameters.Clear()
                    AddParam("@Docno", TxtDocno.Text)
                    AddParam("@Days", CheckDate(TxtDays.DateTime))
                    AddParam("@Times", TxtTimes.Text)
                    AddParam("@Personcode", TxtPersoncode.Text)
                    AddParam("@Persontitle", TxtPersontitle.Text)
                    AddParam("@Personname", TxtPersonname.Text)
                    ' Only the first character of the combo text is stored as the open type.
                    AddParam("@Opentype", Mid(ComboOpentype.Text, 1, 1))
                    AddParam("@Totalcost", mySumcost)
                    AddParam("@Comments", TxtComments.Text)
                    AddParam("@Usercode", myUserCode)
                    .ExecuteNonQuery()
                    .Parameters.Clear()
                End With
                GridView.MoveFirst()
                ' Rows with a Toolcode of "-" get a detail row but no stock cut. Rows with an
                ' empty Toolcode are skipped entirely.
                For n As Integer = 0 To GridView.RowCount - 1
                    If GridView.GetFocusedRowCellValue("Toolcode").Length > 0 Then
                        If Trim(GridView.GetFocusedRowCellValue("Toolcode")) <> "-" Then
                            'Cut Stock
                            Call Cutstock()
                        End If
                        'Insert Detail
                        SqlInsert = "Insert Into Opentooldetail(Docno,Item,Toolcode,Tooldes,Toolitem,Toolcount,Locationmain,Toolcut,Cuttype,"
                        SqlInsert = SqlInsert & "Toolsntype,SN,Quan,Cutquan,Cost,Sumcost,Returnquan,Addquan,Stockstatus)"
                        SqlInsert = SqlInsert & " Values (@Docno,@Item,@Toolcode,@Tooldes,@Toolitem,@Toolcount,@Locationmain,@Toolcut,@Cuttype,"
                        SqlInsert = SqlInsert & "@Toolsntype,@SN,@Quan,@Cutquan,@Cost,@Sumcost,@Returnquan,@Addquan,@Stockstatus)"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = SqlInsert
                            .Connection = myConn
                            .Transaction = myTr
                            .Parameters.Clear()
                            AddParam("@Docno", TxtDocno.Text)
                            ' Item follows the grid position rather than a count of saved rows, so
                            ' skipped rows leave gaps. For example, if row 0 is empty and row 1 is
                            ' filled, the first detail saved gets Item 2.
                            AddParam("@Item", n + 1)
                            AddParam("@Toolcode", GridView.GetFocusedRowCellValue("Toolcode"))
                            AddParam("@Tooldes", GridView.GetFocusedRowCellValue("Tooldes"))
                            AddParam("@Toolitem", GridView.GetFocusedRowCellValue("Toolitem"))
                            AddParam("@Toolcount", GridView.GetFocusedRowCellValue("Toolcount"))
                            AddParam("@Locationmain", GridView.GetFocusedRowCellValue("Locationmain"))
                            AddParam("@Toolcut", GridView.GetFocusedRowCellValue("Toolcut"))
                            ' Cuttype and Toolsntype are cut to their first character, in the same
                            ' way as Opentype.
                            AddParam("@Cuttype", Mid(GridView.GetFocusedRowCellValue("Cuttype"), 1, 1))
                            AddParam("@Toolsntype", Mid(GridView.GetFocusedRowCellValue("Toolsntype"), 1, 1))
                            AddParam("@SN", GridView.GetFocusedRowCellValue("SN"))
                            AddParam("@Quan", GridView.GetFocusedRowCellValue("Quan"))
                            AddParam("@Cutquan", GridView.GetFocusedRowCellValue("Cutquan"))
                            AddParam("@Cost", GridView.GetFocusedRowCellValue("Cost"))
                            AddParam("@Sumcost", GridView.GetFocusedRowCellValue("Sumcost"))
                            AddParam("@Returnquan", GridView.GetFocusedRowCellValue("Returnquan"))
                            AddParam("@Addquan", GridView.GetFocusedRowCellValue("Addquan"))
                            AddParam("@Stockstatus", GridView.GetFocusedRowCellValue("Stockstatus"))
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                    End If
                    GridView.MoveNext()
                Next
                ' The log entry uses action "A" and is written with the same connection, command
                ' and transaction, so it commits or rolls back together with the document.
                Select Case myDatabasetype
                    Case 0
                        myModule.SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                    Case 1
                        myModule.SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                    Case 2
                        myModule.SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "A", "", myConn, myCmd, myTr)
                End Select
                ' Commit happens only after the head, every detail row, the stock cuts and the log
                ' entry have succeeded.
                myTr.Commit()
                myConn.Close()
                GridView.MoveFirst()
                ' The form is cleared only when myClearText is "Y"; otherwise the saved values
                ' stay on screen.
                If myClearText = "Y" Then
                    Call ClearText()
                End If
            Catch ex As Exception
                MessageBox.Show(mErrorMsg & ex.Message, _
                         "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' A failure of the rollback itself is ignored, so the error message already shown
                ' stays the only report.
                Try
                    myTr.Rollback()
                Catch
                End Try
            Finally
                ' Runs on every path, including the Exit Sub calls inside the Try, so the cursor
                ' is reset and the connection closed whether the save succeeded or not.
                Cursor.Current = Cursors.Default
                myConn.Close()
            End Try
        End If
    End Sub

End Class

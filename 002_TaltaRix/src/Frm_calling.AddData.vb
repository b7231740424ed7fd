' Saves a new calling document as one header row in Callinghead and one Callingdetail row for each
' grid row that has a job number, all inside a single transaction. AddData chooses the provider
' classes from myDatabasetype and can take the next document number from the Docno counter table.
' It stops if that number already exists in Callinghead, then inserts the header and the details
' and commits. AddParam puts each value on the shared myCmd, so the parameters are cleared before
' each statement. Any exception rolls the transaction back, and the Finally block closes the
' connection on every path.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Partial Public Class Frm_calling
    Inherits System.Windows.Forms.Form

#Region "Procedure"
    Private Function AddParam(ByVal value As Object) As String
        Dim prm As Object = myCmd.CreateParameter()
        Dim prmName As String = "@p" & myCmd.Parameters.Count
        prm.ParameterName = prmName
        prm.Value = CStr(value & "")
        myCmd.Parameters.Add(prm)
        ' OleDb placeholders are positional, so the name is set but the SQL gets "?". For this to
        ' work, the order of AddParam calls must match the column order.
        If myDatabasetype = 0 Then Return "?"
        Return prmName
    End Function

    Private Sub AddData()
        ' A permission flag of "N" means nothing is saved and no message is shown.
        If mCanadd = "N" Then Exit Sub
        If Trim(Me.TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Values 0, 1 and 2 select OleDb, SQL Server and MySQL. Any other value leaves myConn and
        ' myCmd as they were before.
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand

            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand

            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand


        End Select

        Dim strCmd As String = ""

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
                ' Every read and write below runs in this transaction, so the counter update, the
                ' header and the details commit or roll back together.
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
            End With

            ' A new document number is taken only when both flags are "Y". Otherwise the number
            ' the user typed is kept.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    strCmd = "Select * From Docno"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strCmd
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    Dim calldocrun As Integer

                    If mySqldr.HasRows = True Then
                        ' The number is the Calldocref prefix joined to RunDigit of the next
                        ' counter value. For example, a stored Calldocrun of 41 gives
                        ' RunDigit(42), and 42 is written back.
                        TxtDocno.Text = mySqldr("Calldocref") & RunDigit(mySqldr("Calldocrun") + 1)
                        calldocrun = mySqldr("Calldocrun")
                        calldocrun = calldocrun + 1

                        mySqldr.Close()

                        ' This update has no Where clause, so it sets Calldocrun on every row of
                        ' Docno.
                        strCmd = "Update Docno Set Calldocrun=" & calldocrun & ""

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = strCmd
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    mySqldr.Close()
                End If
            End If

            ' The parameters are cleared so that numbering starts again at @p0 for this statement.
            myCmd.Parameters.Clear()
            strCmd = "Select * From Callinghead " & " Where Docno=" & AddParam(TxtDocno.Text) & ""

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strCmd
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()

            ' If the number exists, the code warns and returns before any insert. The Finally
            ' block still resets the cursor and closes the connection, and nothing is committed.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                Exit Sub
            End If
            mySqldr.Close()

            myCmd.Parameters.Clear()
            strCmd = "Insert Into Callinghead(Docno,Days,Times,Personcode,Personname)"
            strCmd = strCmd & " Values (" & AddParam(TxtDocno.Text) & ","
            strCmd = strCmd & "" & AddParam(CheckDate(TxtDays.DateTime)) & ","
            strCmd = strCmd & "" & AddParam(TxtTimes.Text) & ","
            strCmd = strCmd & "" & AddParam(TxtPersoncode.Text) & ","
            strCmd = strCmd & "" & AddParam(TxtPersonname.Text) & ")"


            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strCmd
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With


            Dim i As Integer

            ' Rows are read through the grid's focused row. MoveFirst and the MoveNext at the end
            ' of the loop step the focus through every row, including rows that are skipped.
            GridView.MoveFirst()

            For i = 0 To GridView.RowCount - 1
                ' A row whose JobNo is null or empty is skipped and gets no UpdateJob call.
                If Convert.ToString(GridView.GetFocusedRowCellValue("JobNo")).Length > 0 Then
                    Call UpdateJob()


                    ' UpdateJob runs just before this point, so the shared command's parameters
                    ' are cleared again to restart the placeholders at @p0.
                    myCmd.Parameters.Clear()
                    strCmd = "Insert Into Callingdetail(Docno,Machinelocationcode,JobNo,Arcode,Arname,Artel,Arfax,Armobile,Aremail,"
                    strCmd = strCmd & "Pdcode,Brandcode,Pdclass,Machineno,Currstatus,Callresult)"
                    strCmd = strCmd & " Values (" & AddParam(TxtDocno.Text) & ","

                    strCmd = strCmd & "" & AddParam(GridView.GetFocusedRowCellValue("Machinelocationcode")) & ","
                    strCmd = strCmd & "" & AddParam(GridView.GetFocusedRowCellValue("JobNo")) & ","
                    strCmd = strCmd & "" & AddParam(GridView.GetFocusedRowCellValue("Arcode")) & ","
                    strCmd = strCmd & "" & AddParam(GridView.GetFocusedRowCellValue("Arname")) & ","
                    strCmd = strCmd & "" & AddParam(GridView.GetFocusedRowCellValue("Artel")) & ","
                    strCmd = strCmd & "" & AddParam(GridView.GetFocusedRowCellValue("Arfax")) & ","
                    strCmd = strCmd & "" & AddParam(GridView.GetFocusedRowCellValue("Armobile")) & ","
                    strCmd = strCmd & "" & AddParam(GridView.GetFocusedRowCellValue("Aremail")) & ","
                    strCmd = strCmd & "" & AddParam(GridView.GetFocusedRowCellValue("Pdcode")) & ","
                    strCmd = strCmd & "" & AddParam(GridView.GetFocusedRowCellValue("Brandcode")) & ","
                    strCmd = strCmd & "" & AddParam(GridView.GetFocusedRowCellValue("Pdclass")) & ","
                    strCmd = strCmd & "" & AddParam(GridView.GetFocusedRowCellValue("Machineno")) & ","
                    strCmd = strCmd & "" & AddParam(GridView.GetFocusedRowCellValue("Currstatus")) & ","
                    strCmd = strCmd & "" & AddParam(GridView.GetFocusedRowCellValue("Callresult")) & ")"


                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strCmd
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If

                GridView.MoveNext()
            Next

            ' The commit happens only after every grid row has been processed. An exception in any
            ' row means nothing is committed.
            myTr.Commit()
            GridView.MoveFirst()

            If myClearText = "Y" Then Call ClearText()


        Catch ex As Exception
            ' The error text is appended to mErrorMsg. Any failure of the rollback itself is
            ' ignored by the empty Catch.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region
End Class

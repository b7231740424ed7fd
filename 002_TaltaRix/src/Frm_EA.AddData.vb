' Saves a new document as one header row plus a detail row for each grid row that has a job
' number, all inside one database transaction. AddData picks the provider from myDatabasetype,
' opens myConn and begins myTr. It can assign the next running document number, and it refuses a
' document number that already exists. It then inserts the rows and commits, or rolls back on any
' error. Every value goes into the SQL text through SqlQuote.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Partial Public Class Frm_EA
    Inherits System.Windows.Forms.Form

#Region "AddData"
    Private Sub AddData()
        Dim strSql As String
        Dim myReader As OleDbDataReader
        Dim myOleTr As OleDbTransaction
        Dim mySqlReader As SqlClient.SqlDataReader
        Dim mySqlTr As SqlClient.SqlTransaction
        Dim myMysqldr As MySqlDataReader
        Dim myMySqlTr As MySqlTransaction
        Dim i, mDocrun, n As Integer

        ' Nothing happens unless adding is allowed, a document number is entered and the user
        ' confirms, so no connection is opened for a cancelled save.
        If mCanadd = "N" Then Exit Sub
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub

        ' Values 0, 1 and 2 pick OleDb, SQL Server and MySQL objects. Any other value leaves
        ' myConn and myCmd as they were before the call.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        strSql = ""

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every command below is tied to this transaction, so the counter update, the header
            ' and the details are committed or rolled back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Both flags must be "Y" before the typed document number is replaced by a generated
            ' one.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    strSql = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With

                    With mySqldr
                        .Read()
                        If .HasRows = True Then
                            ' The new number is the stored prefix plus RunDigit of the counter
                            ' plus one. If EAdocrun holds 41, the text is built from RunDigit(42)
                            ' and 42 is written back. The update has no Where clause, so it
                            ' applies to every Docno row.
                            TxtDocno.Text = mySqldr.Item("EAdocref") & RunDigit(mySqldr.Item("EAdocrun") + 1)
                            mDocrun = mySqldr.Item("EAdocrun")
                            mDocrun = mDocrun + 1
                            ' The reader is closed before ExecuteNonQuery reuses the same
                            ' connection and command.
                            .Close()
                            strSql = "Update Docno Set EAdocrun=" & mDocrun & ""
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = strSql
                                .Connection = myConn
                                .Transaction = myTr
                                .ExecuteNonQuery()
                            End With
                        End If
                        .Close()
                    End With
                End If
            End If

            ' The duplicate check runs after numbering, so it tests the generated number as well
            ' as a typed one.
            strSql = "Select * From EAhead  Where Docno='" & SqlQuote(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With

            With mySqldr
                .Read()
                ' When a duplicate is found, the sub exits before any insert, and the Finally
                ' block still resets the cursor and closes the connection.
                If .HasRows = True Then
                    MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    .Close()
                    Exit Sub
                End If
                .Close()
            End With

            strSql = "Insert Into EAhead(Docno,Days,Times,Personcode,Personname)"
            strSql = strSql & " Values ('" & SqlQuote(TxtDocno.Text) & "',"
            ' CheckDate formats the picked date for the SQL text. The time and person fields go in
            ' as quoted text.
            strSql = strSql & "'" & CheckDate(TxtDays.DateTime) & "',"
            strSql = strSql & "'" & SqlQuote(TxtTimes.Text) & "',"
            strSql = strSql & "'" & SqlQuote(TxtPersoncode.Text) & "',"
            strSql = strSql & "'" & SqlQuote(TxtPersonname.Text) & "')"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' GetFocusedRowCellValue reads only the focused row, so the loop moves focus row by
            ' row starting from the first, and RowCount sets how many moves are made.
            GridView.MoveFirst()
            For i = 0 To GridView.RowCount - 1
                ' Rows with an empty JobNo are skipped, and UpdateJob is not called for them.
                If Convert.ToString(GridView.GetFocusedRowCellValue("JobNo")).Length > 0 Then
                    UpdateJob()
                    strSql = "Insert Into EAdetail(Docno,Machinelocationcode,JobNo,Arcode,Arname,Artel,Arfax,Armobile,Aremail,"
                    strSql = strSql & "Pdcode,Brandcode,Pdclass,Machineno,Currstatus,Comments)"
                    strSql = strSql & " Values ('" & SqlQuote(TxtDocno.Text) & "',"
                    strSql = strSql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Machinelocationcode")) & "',"
                    strSql = strSql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("JobNo")) & "',"
                    strSql = strSql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Arcode")) & "',"
                    strSql = strSql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Arname")) & "',"
                    strSql = strSql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Artel")) & "',"
                    strSql = strSql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Arfax")) & "',"
                    strSql = strSql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Armobile")) & "',"
                    strSql = strSql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Aremail")) & "',"
                    strSql = strSql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Pdcode")) & "',"
                    strSql = strSql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Brandcode")) & "',"
                    strSql = strSql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Pdclass")) & "',"
                    strSql = strSql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Machineno")) & "',"
                    strSql = strSql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Currstatus")) & "',"
                    strSql = strSql & "'" & SqlQuote(GridView.GetFocusedRowCellValue("Comments")) & "')"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                ' Focus advances on every pass, skipped rows included, so it stays in step with
                ' the counter i.
                GridView.MoveNext()
            Next i

            ' Focus is moved back to the first row after the commit, and the fields are cleared
            ' only when myClearText is "Y".
            myTr.Commit()
            GridView.MoveFirst()
            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            ' The error text is shown before the rollback is tried.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                ' A failure inside Rollback is swallowed, so the first error stays the one the
                ' user sees.
                myTr.Rollback()
            Catch

            End Try
        Finally
            ' This runs on success, on error and on the duplicate exit, so the connection never
            ' stays open after the call.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Turns a cell or field value into text that can go between single quotes. Nothing and DBNull
    ''' become an empty string. Single quotes are doubled, so O'Brien becomes O''Brien.
    ''' </summary>
    Private Function SqlQuote(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Dim s As String = CStr(value)
        ' Only for MySQL, backslashes are doubled first, so a\b' becomes a\\b''.
        If myDatabasetype = 2 Then s = s.Replace("\", "\\")
        Return s.Replace("'", "''")
    End Function

#End Region

End Class

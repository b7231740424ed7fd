' Saves edits to an existing RC document inside one database transaction. After the user confirms,
' it opens a connection for the configured provider and checks that the RChead row exists. It then
' deletes this form's Jobstatus rows for the document, calls ReUpdateJob, and rewrites the header
' fields. Finally it deletes every RCdetail row and reinserts one row per grid line that has a
' JobNo, calling UpdateJob and UpdateJobdetail before each insert. All commands share myConn,
' myCmd and myTr, so the work commits together or is rolled back when an exception occurs.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_RC
    Inherits System.Windows.Forms.Form


    Private Sub EditData()
        Dim mySql As String
        Dim myOledr As OleDb.OleDbDataReader
        Dim myOletr As OleDb.OleDbTransaction
        Dim mySqlClientdr As SqlClient.SqlDataReader
        Dim mySqlTr As SqlClient.SqlTransaction
        Dim myMySqldr As MySqlDataReader
        Dim myMySqlTr As MySqlTransaction
        Dim X As Integer
        ' Nothing happens when mCanedit is "N", when the document number is blank, or when the
        ' user answers No.
        If mCanedit <> "N" Then
            If Trim(TxtDocno.Text).Length = 0 Then
                MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' A value of 0 gives OleDb, 1 gives SqlClient and 2 gives MySQL. Any other value
            ' creates nothing here and reuses whatever myConn and myCmd already hold.
            Select Case myDatabasetype
                Case 0
                    myConn = New OleDb.OleDbConnection
                    myCmd = New OleDb.OleDbCommand
                Case 1
                    myConn = New SqlClient.SqlConnection
                    myCmd = New SqlClient.SqlCommand
                Case 2
                    myConn = New MySqlConnection
                    myCmd = New MySqlCommand
            End Select
            mySql = ""
            Try
                Cursor.Current = Cursors.WaitCursor
                With myConn
                    ' ADO.NET does not allow ConnectionString to be changed on an open connection,
                    ' so an open one is closed first.
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With

                ' Each later command sets its Transaction to myTr, because the providers require
                ' commands on a connection with a pending transaction to be enlisted in it.
                myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                '------Check Docno is already exist or not----------
                mySql = "Select * From RChead " & " Where Docno='" & SqlText(TxtDocno.Text) & "'"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    .Transaction = myTr
                    mySqldr = .ExecuteReader
                End With
                ' HasRows reports whether the query returned rows, whatever Read found.
                mySqldr.Read()
                If mySqldr.HasRows = False Then
                    ' The reader must be closed before the next command runs on the same
                    ' connection, on this path and on the one below.
                    mySqldr.Close()
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' This early exit still passes through Finally, which resets the title and
                    ' cursor and closes the connection.
                    Exit Sub
                End If
                mySqldr.Close()
                '-----Delete Jobstatus-----
                mySql = "Delete From Jobstatus "
                mySql = mySql & "Where Refdoc='" & SqlText(TxtDocno.Text) & "' " & _
                        "And Reftype='" & Me.Name & "'"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
                ReUpdateJob()
                '----Update RChead------
                mySql = "Update RChead Set "
                mySql += "Days='" & CheckDate(TxtDays.DateTime) & "',"
                mySql += "Times='" & SqlText(TxtTimes.Text) & "',"
                mySql += "Personcode='" & SqlText(TxtPersoncode.Text) & "',"
                mySql += "Personname='" & SqlText(TxtPersonname.Text) & "' "
                mySql += "Where Docno='" & SqlText(TxtDocno.Text) & "'"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
                '----Clear RCdetail----
                mySql = "Delete From RCdetail "
                mySql += "Where Docno='" & SqlText(TxtDocno.Text) & "'"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    .Transaction = myTr
                    .ExecuteNonQuery()
                End With
                ' GetFocusedRowCellValue reads the focused row, so the loop walks the grid by
                ' moving focus. With RowCount 3, X runs 0 to 2 and focus visits rows 0, 1 and 2 in
                ' order.
                GridView.MoveFirst()
                For X = 0 To GridView.RowCount - 1
                    ' Convert.ToString turns Nothing and DBNull into an empty string, so a blank
                    ' line such as a new empty row is skipped.
                    If Convert.ToString(GridView.GetFocusedRowCellValue("JobNo")).Length > 0 Then
                        UpdateJob()
                        UpdateJobdetail()
                        mySql = "Insert Into RCdetail(Docno,Machinelocationcode,JobNo,Arcode,Arname,Artel,Arfax,Armobile,Aremail,"
                        mySql += "Pdcode,Brandcode,Pdclass,Machineno,Currstatus,Comments)"
                        mySql += " Values ('" & SqlText(TxtDocno.Text) & "',"
                        mySql += "'" & SqlText(GridView.GetFocusedRowCellValue("Machinelocationcode")) & "',"
                        mySql += "'" & SqlText(GridView.GetFocusedRowCellValue("JobNo")) & "',"
                        mySql += "'" & SqlText(GridView.GetFocusedRowCellValue("Arcode")) & "',"
                        mySql += "'" & SqlText(GridView.GetFocusedRowCellValue("Arname")) & "',"
                        mySql += "'" & SqlText(GridView.GetFocusedRowCellValue("Artel")) & "',"
                        mySql += "'" & SqlText(GridView.GetFocusedRowCellValue("Arfax")) & "',"
                        mySql += "'" & SqlText(GridView.GetFocusedRowCellValue("Armobile")) & "',"
                        mySql += "'" & SqlText(GridView.GetFocusedRowCellValue("Aremail")) & "',"
                        mySql += "'" & SqlText(GridView.GetFocusedRowCellValue("Pdcode")) & "',"
                        mySql += "'" & SqlText(GridView.GetFocusedRowCellValue("Brandcode")) & "',"
                        mySql += "'" & SqlText(GridView.GetFocusedRowCellValue("Pdclass")) & "',"
                        mySql += "'" & SqlText(GridView.GetFocusedRowCellValue("Machineno")) & "',"
                        mySql += "'" & SqlText(GridView.GetFocusedRowCellValue("Currstatus")) & "',"
                        mySql += "'" & SqlText(GridView.GetFocusedRowCellValue("Comments")) & "')"
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    GridView.MoveNext()
                Next
                ' Nothing is committed until every grid line has been processed.
                myTr.Commit()
                GridView.MoveFirst()
                If myClearText = "Y" Then
                    ClearText()
                End If
            Catch ex As Exception
                MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' The rollback has its own Try, so a failing rollback cannot hide the error
                ' already shown.
                Try
                    myTr.Rollback()
                Catch
                End Try
                Exit Sub
            Finally
                ' This runs on success, on error and on every early exit after the Try starts,
                ' returning the title to Add mode.
                Me.Text = SetMode(mFormtext, "Add")
                Windows.Forms.Cursor.Current = Cursors.Default
                myConn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Converts any value to text, with Nothing and DBNull becoming "", and doubles single quotes.
    ''' For MySQL (type 2) it also doubles backslashes, which MySQL treats as escapes in string
    ''' literals, so O'B\x becomes O''B\\x.
    ''' </summary>
    Private Function SqlText(ByVal Value As Object) As String
        Dim myText As String = Convert.ToString(Value)
        If myDatabasetype = 2 Then myText = myText.Replace("\", "\\")
        Return myText.Replace("'", "''")
    End Function
End Class

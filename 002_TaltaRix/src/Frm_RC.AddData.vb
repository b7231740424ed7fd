' Saves a new RC document: after permission, blank-number and confirmation checks it opens a
' connection of the configured database type and runs every write inside one read-committed
' transaction. When automatic numbering is on, the next number is taken from the Docno counter
' table and written into the document box before RChead is checked for a duplicate. The header row
' is inserted. Then each grid row with a job number gets UpdateJob and UpdateJobdetail calls and
' an RCdetail insert. QuoteSqlValue escapes every text value spliced into those statements, and
' the transaction is committed only after the last row, or rolled back on any exception.
Imports DevComponents.DotNetBar
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Partial Public Class Frm_RC
    Inherits System.Windows.Forms.Form

#Region "Property"
#End Region

#Region "Private Sub & Function"
    ''' <summary>
    ''' Returns text for the caller to wrap in single quotes; Nothing and DBNull become an empty
    ''' string. Single quotes are doubled for every database type, so O'Neil becomes O''Neil. Only
    ''' type 2, the MySql branch, also doubles backslashes, so a\b becomes a\\b.
    ''' </summary>
    Private Function QuoteSqlValue(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Dim text As String = CStr(value)
        If myDatabasetype = 2 Then text = text.Replace("\", "\\")
        Return text.Replace("'", "''")
    End Function

    Private Sub AddData()
        Dim mySql As String = ""
        Dim mydr As OleDb.OleDbDataReader
        Dim mydrsqlclient As SqlClient.SqlDataReader
        Dim mytrsqlclient As SqlClient.SqlTransaction
        Dim mydrmysql As MySql.Data.MySqlClient.MySqlDataReader
        Dim mytrmysql As MySql.Data.MySqlClient.MySqlTransaction
        Dim mRunno As Integer
        Dim mRow As Integer

        If mCanadd = "N" Then
            Exit Sub
        End If
        ' This check runs before automatic numbering, so the box must hold some text even when the
        ' number will be replaced.
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' Closing first lets the connection string be reassigned, since ADO.NET
                ' connections reject that change while open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The counter update, header insert and all detail inserts share this transaction, so
            ' they are committed or rolled back together.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            If myRunDoc = "Y" Then
                ' Both flags must be "Y" for a number to be generated; otherwise the typed
                ' document number is used as is.
                If mChkrundoc = "Y" Then
                    mySql = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        ' The number is the RCdocref prefix plus RunDigit of the next counter. If
                        ' RCdocrun holds 41, RunDigit(42) is appended and 42 is written back
                        ' below.
                        TxtDocno.Text = mySqldr.Item("RCdocref") & RunDigit(mySqldr.Item("RCdocrun") + 1)
                        mRunno = mySqldr.Item("RCdocrun")
                        mRunno = mRunno + 1
                        mySqldr.Close()
                        ' There is no Where clause, so every row of Docno gets the new counter.
                        mySql = "Update Docno Set RCdocrun=" & mRunno & ""

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            .Transaction = myTr
                            .ExecuteNonQuery()
                        End With
                    End If
                    mySqldr.Close()
                End If
            End If

            ' An existing header with this number stops the save. The Exit Sub below skips the
            ' commit, and the Finally block still restores the cursor and closes the connection.
            mySql = "Select * From RChead  Where Docno='" & QuoteSqlValue(TxtDocno.Text) & "'"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                Exit Sub
            End If
            mySqldr.Close()

            mySql = "Insert Into RChead(Docno,Days,Times,Personcode,Personname)"
            mySql = mySql & " Values ('" & QuoteSqlValue(TxtDocno.Text) & "',"
            mySql = mySql & "'" & CheckDate(TxtDays.DateTime) & "',"
            mySql = mySql & "'" & QuoteSqlValue(TxtTimes.Text) & "',"
            mySql = mySql & "'" & QuoteSqlValue(TxtPersoncode.Text) & "',"
            mySql = mySql & "'" & QuoteSqlValue(TxtPersonname.Text) & "')"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            ' The loop reads values through the focused row, so it starts at the first row and
            ' calls MoveNext on each pass, visiting RowCount rows in order.
            GridView.MoveFirst()
            For mRow = 0 To GridView.RowCount() - 1
                ' Rows whose JobNo is empty or null are skipped entirely, with no job updates and
                ' no detail insert.
                If Convert.ToString(GridView.GetFocusedRowCellValue("JobNo")).Length > 0 Then
                    ' UpdateJob and UpdateJobdetail are called for the focused row before its
                    ' detail insert, while myCmd is still bound to the open transaction.
                    UpdateJob()
                    UpdateJobdetail()
                    mySql = "Insert Into RCdetail(Docno,Machinelocationcode,JobNo,Arcode,Arname,Artel,Arfax,Armobile,Aremail,"
                    mySql = mySql & "Pdcode,Brandcode,Pdclass,Machineno,Currstatus,Comments)"
                    mySql = mySql & " Values ('" & QuoteSqlValue(TxtDocno.Text) & "',"
                    mySql = mySql & "'" & QuoteSqlValue(GridView.GetFocusedRowCellValue("Machinelocationcode")) & "',"
                    mySql = mySql & "'" & QuoteSqlValue(GridView.GetFocusedRowCellValue("JobNo")) & "',"
                    mySql = mySql & "'" & QuoteSqlValue(GridView.GetFocusedRowCellValue("Arcode")) & "',"
                    mySql = mySql & "'" & QuoteSqlValue(GridView.GetFocusedRowCellValue("Arname")) & "',"
                    mySql = mySql & "'" & QuoteSqlValue(GridView.GetFocusedRowCellValue("Artel")) & "',"
                    mySql = mySql & "'" & QuoteSqlValue(GridView.GetFocusedRowCellValue("Arfax")) & "',"
                    mySql = mySql & "'" & QuoteSqlValue(GridView.GetFocusedRowCellValue("Armobile")) & "',"
                    mySql = mySql & "'" & QuoteSqlValue(GridView.GetFocusedRowCellValue("Aremail")) & "',"
                    mySql = mySql & "'" & QuoteSqlValue(GridView.GetFocusedRowCellValue("Pdcode")) & "',"
                    mySql = mySql & "'" & QuoteSqlValue(GridView.GetFocusedRowCellValue("Brandcode")) & "',"
                    mySql = mySql & "'" & QuoteSqlValue(GridView.GetFocusedRowCellValue("Pdclass")) & "',"
                    mySql = mySql & "'" & QuoteSqlValue(GridView.GetFocusedRowCellValue("Machineno")) & "',"
                    mySql = mySql & "'" & QuoteSqlValue(GridView.GetFocusedRowCellValue("Currstatus")) & "',"
                    mySql = mySql & "'" & QuoteSqlValue(GridView.GetFocusedRowCellValue("Comments")) & "')"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next mRow

            ' Only reached after every row succeeds; refocusing the first row leaves the grid
            ' where the loop began.
            myTr.Commit()
            GridView.MoveFirst()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback is wrapped so that a failure here cannot hide the original error or skip
            ' the Finally block.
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

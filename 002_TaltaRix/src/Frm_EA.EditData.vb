' Saves edits to an existing document. After checking the edit permission, a non-empty document
' number and the user's confirmation, it opens a connection of the configured kind and starts a
' transaction. It then checks that the header row exists, deletes the document's job status rows,
' updates the header, and deletes and reinserts every detail row from the grid. All of these
' statements share myCmd and myTr, so one commit or rollback covers the whole set. AddParam binds
' each value to myCmd and returns the placeholder to splice into the SQL text, so values must be
' added in the same order as the text.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_EA
    Inherits System.Windows.Forms.Form

    Private Function AddParam(ByVal Value As Object) As String
        Dim myParam As Object
        Dim mParamName As String

        mParamName = "@p" & myCmd.Parameters.Count
        myParam = myCmd.CreateParameter()
        myParam.ParameterName = mParamName
        ' Concatenating with an empty string turns Nothing into an empty string and sends every
        ' value as text.
        myParam.Value = "" & Value
        myCmd.Parameters.Add(myParam)
        If myDatabasetype = 0 Then Return "?"
        Return mParamName
    End Function

    Private Sub EditData()
        Dim mySql As String
        Dim myTrans As OleDb.OleDbTransaction
        Dim mySqlTrans As SqlTransaction
        Dim myMySqlTrans As MySqlTransaction
        Dim myOleDr As OleDb.OleDbDataReader
        Dim mySqlSdr As SqlDataReader
        Dim myMySqlDr As MySqlDataReader
        Dim RowIndex As Integer

        If mCanedit = "N" Then
            Exit Sub
        End If

        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Only types 0, 1 and 2 create fresh objects here, and the same type decides which
        ' placeholder style AddParam returns.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        mySql = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' The connection string cannot be changed on an open connection, so an open one is
                ' closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mySql = "Select * From EAhead  Where Docno=" & AddParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' HasRows reports whether the query returned any row, so a missing document exits
            ' here. The Finally block still runs on that exit.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                mySqldr.Close()
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub

            End If
            mySqldr.Close()
            ' Clearing restarts the numbering, so the next statement's parameters begin again at
            ' @p0.
            myCmd.Parameters.Clear()
            mySql = "Delete From Jobstatus "
            ' Reftype is matched against this form's Name.
            mySql = mySql + "Where Refdoc=" & AddParam(TxtDocno.Text) & " And Reftype=" & AddParam(Name)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ReUpdateJob()
            mySql = "Update EAhead Set "
            mySql = mySql & "Days=" & AddParam(CheckDate(TxtDays.DateTime)) & ","
            mySql = mySql & "Times=" & AddParam(TxtTimes.Text) & ","
            mySql = mySql & "Personcode=" & AddParam(TxtPersoncode.Text) & ","
            mySql = mySql & "Personname=" & AddParam(TxtPersonname.Text) & " "
            mySql = mySql & "Where Docno=" & AddParam(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' Details are replaced wholesale: all rows are deleted here, then rebuilt from the
            ' grid below.
            mySql = "Delete From EAdetail "
            mySql = mySql + "Where Docno=" & AddParam(TxtDocno.Text)

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            GridView.MoveFirst()
            ' The loop walks the grid by moving focus rather than by index and reads every value
            ' from the focused row. Rows with an empty JobNo are skipped, but MoveNext still runs,
            ' so each row is visited once; for example, three rows with one blank JobNo insert two
            ' details.
            For RowIndex = 0 To GridView.RowCount - 1
                If ("" & GridView.GetFocusedRowCellValue("JobNo")).Length > 0 Then
                    UpdateJob()
                    mySql = "Insert Into EAdetail(Docno,Machinelocationcode,JobNo,Arcode,Arname,Artel,Arfax,Armobile,Aremail,"
                    mySql = mySql & "Pdcode,Brandcode,Pdclass,Machineno,Currstatus,Comments)"
                    mySql = mySql & " Values (" & AddParam(TxtDocno.Text) & ","
                    mySql = mySql & AddParam(GridView.GetFocusedRowCellValue("Machinelocationcode")) & ","
                    mySql = mySql & AddParam(GridView.GetFocusedRowCellValue("JobNo")) & ","
                    mySql = mySql & AddParam(GridView.GetFocusedRowCellValue("Arcode")) & ","
                    mySql = mySql & AddParam(GridView.GetFocusedRowCellValue("Arname")) & ","
                    mySql = mySql & AddParam(GridView.GetFocusedRowCellValue("Artel")) & ","
                    mySql = mySql & AddParam(GridView.GetFocusedRowCellValue("Arfax")) & ","
                    mySql = mySql & AddParam(GridView.GetFocusedRowCellValue("Armobile")) & ","
                    mySql = mySql & AddParam(GridView.GetFocusedRowCellValue("Aremail")) & ","
                    mySql = mySql & AddParam(GridView.GetFocusedRowCellValue("Pdcode")) & ","
                    mySql = mySql & AddParam(GridView.GetFocusedRowCellValue("Brandcode")) & ","
                    mySql = mySql & AddParam(GridView.GetFocusedRowCellValue("Pdclass")) & ","
                    mySql = mySql & AddParam(GridView.GetFocusedRowCellValue("Machineno")) & ","
                    mySql = mySql & AddParam(GridView.GetFocusedRowCellValue("Currstatus")) & ","
                    mySql = mySql & AddParam(GridView.GetFocusedRowCellValue("Comments")) & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTr
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                    End With
                End If
                GridView.MoveNext()
            Next
            ' Nothing is persisted until this commit, and an exception before it goes to the
            ' rollback.
            myTr.Commit()

            GridView.MoveFirst()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback errors are swallowed so that the message already shown stays the only one
            ' the user sees.
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            ' Runs on every exit, including the not-found return. It restores the Add-mode caption
            ' and the cursor, and closes the connection.
            Me.Text = SetMode(mFormtext, "Add")
            Cursor.Current = Cursors.Default
            myConn.Close()

        End Try
    End Sub

End Class

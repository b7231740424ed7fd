' Deletes one stock code and its dependent rows from whichever database myDatabasetype selects,
' after the user confirms, and routes the toolbar print buttons to PrintData. DeleteData opens a
' fresh connection for the matching provider and starts a read-committed transaction. It checks
' that the code exists in Stcodemain, then deletes rows with that code from four tables and writes
' a "D" log entry, all on one command and transaction, before committing. On an exception it rolls
' back, and on every path after opening it resets the form title to Add mode and closes the
' connection.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Partial Public Class Frm_stcode
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    Private Sub DeleteData()
        ' A delete permission flag of "N" blocks deletion silently, with no message.
        If mCandelete = "N" Then Exit Sub
        ' A blank or whitespace-only code shows a warning before any database work.
        If Trim(TxtStcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' 0 is OleDb, 1 is SqlClient and 2 is MySql; any other value leaves myConn and myCmd as
        ' they were.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mSql As String = ""
        Dim mParam As String = "@Stcode"
        ' OleDb binds parameters by position through "?", so the "@Stcode" name set below only
        ' matters for the other two providers.
        If myDatabasetype = 0 Then mParam = "?"
        Try
            With myConn
                ' The connection field is shared, so it is closed before its connection string is
                ' reassigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
            End With

            ' Made through the command so it has the provider's parameter type; it is added once
            ' and serves the existence check and all four deletes.
            Dim mPrm As Object = myCmd.CreateParameter()
            mPrm.ParameterName = "@Stcode"
            mPrm.Value = TxtStcode.Text
            myCmd.Parameters.Add(mPrm)

            mSql = "Select * From Stcodemain Where Stcode=" & mParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                ' On the not-found path, nothing has been deleted yet; the Finally block still
                ' runs.
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before the same connection can run the deletes.
            mySqldr.Close()

            mSql = "Delete From Stcodemain "
            mSql &= "Where Stcode=" & mParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            mSql = "Delete From Stcodecount "
            mSql &= "Where Stcode=" & mParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            mSql = "Delete From Stcodelocation "
            mSql &= "Where Stcode=" & mParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            mSql = "Delete From StcodeSN "
            mSql &= "Where Stcode=" & mParam & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' The parameter is cleared so the logger gets the shared command without @Stcode
            ' attached.
            myCmd.Parameters.Clear()

            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Text, Me.Name, TxtStcode.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Text, Me.Name, TxtStcode.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Text, Me.Name, TxtStcode.Text, "D", "", myConn, myCmd, myTr)
            End Select
            ' The commit comes only after all four deletes and the log entry succeed, so a failure
            ' in any of them reaches the Catch and its rollback.
            myTr.Commit()
            myConn.Close()
            ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                ' Any exception from Rollback itself is swallowed, so the user sees only the first
                ' error.
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' This runs after success, after an error and after the not-found exit.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        ' Both toolbar print buttons call PrintData, passing "P" here and "D" for Design.
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
End Class

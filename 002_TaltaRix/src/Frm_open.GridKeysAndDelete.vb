' Handles keyboard shortcuts in the grid and the toolbar print buttons, and deletes the open
' document whose number is in TxtDocno. Keys either move focus with simulated Tab presses or call
' form routines for save, delete, clear, print, close and mode switching. Deletion uses the shared
' myConn, myCmd, myTr and mySqldr fields inside one transaction. It confirms the header exists,
' calls RecallStock, removes the linked job status and job detail rows, then the header and detail
' rows, and writes a delete log entry. AddDocParam supplies the document and job numbers as
' command parameters.
Imports System
Imports System.Data
Imports System.Data.dbtype
Imports System.data.OleDb
Imports System.data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports MySql.Data
Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

#Region "Grid Event "


    ''' <summary>
    ''' Enter and Down become a Tab press and Up becomes Shift+Tab (the '+' prefix in SendKeys), so
    ''' these keys step between fields. Down and Up are marked handled so the grid does not also
    ''' move rows; Enter is left unhandled. Each function-key check compares the same KeyCode, so at
    ''' most one of them fires.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        Else
            If e.KeyCode = Keys.Down Then
                e.Handled = True
                SendKeys.SendWait("{Tab}")
            Else
                If e.KeyCode = Keys.Up Then
                    e.Handled = True
                    SendKeys.SendWait("+{Tab}")
                Else
                    If e.KeyCode = Keys.F2 Then
                        Call SaveData()
                    End If
                    If e.KeyCode = Keys.F3 Then
                        Call DeleteData()
                    End If
                    If e.KeyCode = Keys.F4 Then
                        Call ClearText()
                    End If
                    If e.KeyCode = Keys.F5 Then
                        ' F5 and F6 pass the same 'P' and 'D' codes that the Print and Design
                        ' toolbar buttons use.
                        Call PrintData("P")
                    End If
                    If e.KeyCode = Keys.F6 Then
                        Call PrintData("D")
                    End If

                    If e.KeyCode = Keys.F9 Then
                        Me.Close()
                    End If
                    If e.KeyCode = Keys.F12 Then
                        ' The title is replaced by whatever SwitchMode returns for the current
                        ' title.
                        Text = SwitchMode(Text)
                    End If
                    ' Because = binds tighter than And, this reads as e.Control And (KeyCode is
                    ' L). The form's Name is stored in myFormParameterStrA before the dialog
                    ' opens. Nothing happens when myVersion is 'SS'.
                    If e.Control And e.KeyCode = Keys.L Then
                        If myVersion = "SS" Then Exit Sub
                        myFormParameterStrA = Me.Name
                        Dim frm As New Frm_language
                        frm.Location = New Point(129, 101)
                        frm.ShowDialog()
                    End If

                End If
            End If
        End If
    End Sub
#End Region
#Region "Delete Table"
    Private Function AddDocParam(ByVal mValue As String, ByVal mIndex As Integer) As String
        Dim mCommand As IDbCommand = CType(myCmd, IDbCommand)
        Dim mParam As IDbDataParameter = mCommand.CreateParameter()
        mParam.ParameterName = "@p" & mIndex
        mParam.Value = mValue
        mCommand.Parameters.Add(mParam)
        If myDatabasetype = 0 Then Return "?"
        Return "@p" & mIndex
    End Function

    Private Sub DeleteData()
        If mCandelete = "N" Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' A new connection and command are created on each call for the configured provider: 0 is
        ' OleDb, 1 is SQL Server and 2 is MySQL.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select
        Dim mySql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' All later reads, deletes and the log write share this ReadCommitted transaction.
            ' Either all of the changes commit together or the rollback below undoes them.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mySql = "Select * From Openhead Where Docno=" & AddDocParam(TxtDocno.Text, 0)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' When no header matches, the reader, parameters and connection are cleaned up before
            ' leaving. The Finally block still runs on this Exit Sub.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myCmd.Parameters.Clear()
                myConn.Close()
                Exit Sub
            Else
                mySqldr.Close()
                myCmd.Parameters.Clear()
            End If
            ' RecallStock runs only after the header is known to exist and before any row is
            ' deleted.
            Call RecallStock()

            Dim mJobno As String = ""
            ' The header is read a second time to get its JobNo, which links this document to the
            ' job tables.
            mySql = "Select * From Openhead Where Docno=" & AddDocParam(TxtDocno.Text, 0)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr

                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mJobno = mySqldr.Item("JobNo")
            End If
            mySqldr.Close()
            myCmd.Parameters.Clear()

            ' Job status rows are matched by job number, by this form's Name as the reference type
            ' and by the document number. @p0 and @p1 are added in the order they appear in the
            ' text.
            mySql = "Delete From Jobstatus Where  Docno=" & AddDocParam(mJobno, 0) & " And Reftype='" & Name & "' And Refdoc=" & AddDocParam(TxtDocno.Text, 1)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' Runs after the status rows are removed and receives the open connection and
            ' transaction.
            Call SetJobCurrStatus(myConn, myTr, mJobno)

            mySql = "Delete From Jobdetail Where  Docno=" & AddDocParam(mJobno, 0) & " And Docref='" & Name & "' And Docrefno=" & AddDocParam(TxtDocno.Text, 1)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()

            End With

            ' The header is deleted first, then its detail lines, both keyed by the document
            ' number.
            mySql = "Delete From  Openhead "
            mySql = mySql & "Where Docno=" & AddDocParam(TxtDocno.Text, 0)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            mySql = "Delete From Opendetail "
            mySql = mySql & "Where Docno=" & AddDocParam(TxtDocno.Text, 0)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' Records the deletion with action code 'D' through the provider-specific routine,
            ' inside the same transaction.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Text, Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Text, Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Text, Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
            End Select

            ' Commit is reached only when every earlier statement succeeded. ClearText then
            ' empties the form.
            myTr.Commit()
            myConn.Close()
            Call ClearText()

        Catch ex As Exception
            ' Shows the error and rolls back. The inner Try discards any rollback error, for
            ' example when no transaction was ever started.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Runs on success, on failure and on early exit: the title returns to Add mode and the
            ' connection is closed.
            Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try

    End Sub


#End Region
#Region "Printing "

    ''' <summary>
    ''' The toolbar Print button prints with 'P'. The Design button below passes 'D', which matches
    ''' F5 and F6.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
      ToolStripPrint.Click
        Call PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
      ToolStripDesign.Click
        Call PrintData("D")
    End Sub


#End Region


End Class

' Deletes a presale document, its detail rows and its job-status link in one database transaction,
' then maps grid keys and toolbar clicks to save, delete, clear, print and design actions. The
' provider is chosen by myDatabasetype: 0 uses OleDb, 1 SQL Server and 2 MySQL. ParamMark writes
' each placeholder, and SetParams fills myCmd's parameters in the same order, so both are paired
' for every statement. DeleteData builds a fresh myCmd before SetParams first touches it.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Frm_presale
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    Private Function ParamMark(ByVal index As Integer) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@p" & index
    End Function

    Private Sub SetParams(ByVal ParamArray values() As Object)
        myCmd.Parameters.Clear()
        For i As Integer = 0 To values.Length - 1
            Dim prm As Object = myCmd.CreateParameter()
            prm.ParameterName = "@p" & i
            prm.Value = values(i)
            myCmd.Parameters.Add(prm)
        Next
    End Sub

    Private Sub DeleteData()
        ' A permission flag of "N" stops the delete without any message.
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtDocno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub

        ' New connection and command objects are built on every call, so no parameters or reader
        ' state carry over from an earlier run.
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


        Dim mCmdtext As String
        Dim mJobNo As String

        mCmdtext = ""

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every delete and the log entry below share this transaction; it is committed only
            ' after all of them succeed and is rolled back in the Catch.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mCmdtext = "Select * From Presalehead Where Docno=" & ParamMark(0)
            SetParams(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mCmdtext
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            ' Read is called before HasRows is checked. On a missing document, Exit Sub still runs
            ' the Finally block, which closes the connection without committing.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            mySqldr.Close()

            ' mJobNo stays empty if no header row comes back, so the Jobstatus delete would then
            ' match Docno = "".
            mJobNo = ""
            mCmdtext = "Select * From Presalehead Where Docno=" & ParamMark(0)
            SetParams(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mCmdtext
                .Connection = myConn
                .Transaction = myTr
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mJobNo = mySqldr.Item("JobNo")
            End If
            mySqldr.Close()

            ' Jobstatus stores the job number in Docno, this form's name in Reftype and the
            ' presale number in Refdoc. The SetParams values follow that p0, p1, p2 order.
            mCmdtext = "Delete From Jobstatus Where  Docno=" & ParamMark(0) &
                       " And Reftype=" & ParamMark(1) &
                       " And Refdoc=" & ParamMark(2)
            SetParams(mJobNo, Me.Name, TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mCmdtext
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            ' Parameters are cleared before the helper reuses the same connection and transaction.
            ' The helper receives the job number from the TxtJobNo box, not the mJobNo value read
            ' above.
            SetParams()
            SetJobCurrStatus(myConn, myTr, TxtJobNo.Text)

            ' Header and detail rows are both removed inside the transaction, so a failure in
            ' either leaves both tables untouched.
            mCmdtext = "Delete From  Presalehead "
            mCmdtext += "Where Docno=" & ParamMark(0)
            SetParams(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mCmdtext
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With

            mCmdtext = "Delete From Presaledetail "
            mCmdtext += "Where Docno=" & ParamMark(0)
            SetParams(TxtDocno.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mCmdtext
                .Connection = myConn
                .Transaction = myTr
                .ExecuteNonQuery()
            End With
            SetParams()

            ' Writes an audit entry with action "D" through the provider-specific logger. Because
            ' it uses the same transaction, the entry is rolled back with the delete.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
            End Select

            myTr.Commit()
            ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback errors are swallowed so the original error message is the one shown, for
            ' example when the failure happened before BeginTransaction.
            Try : myTr.Rollback() : Catch : End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Enter and Down move to the next cell with Tab, and Up moves back with Shift+Tab. Enter is
    ''' not marked handled, so the grid still processes it too.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        End If
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")
        End If

        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData("P")
        If e.KeyCode = Keys.F6 Then PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
        ' Ctrl+L opens the language form for this form, passing its name through
        ' myFormParameterStrA, except when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myModule.myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myform As New Frm_language
                myform.Location = New System.Drawing.Point(129, 101)
                myform.ShowDialog()
            End If
        End If

    End Sub

    ''' <summary>
    ''' The toolbar print and design buttons pass the same "P" and "D" codes used by F5 and F6.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
End Class

' Deletes, previews or designs the printout of a stock adjustment document identified by TxtDocno,
' and also handles grid keyboard shortcuts and person-code lookup. Each database routine picks
' OleDb, SQL Server or MySQL objects from myDatabasetype (0, 1, 2), stores them in the shared
' fields myConn, myCmd and myTr, and opens them with myStrConn. DeleteData checks that the header
' exists, calls ReCalcQuan and Cutstock, deletes header and detail rows, and writes a log entry,
' all inside one transaction. PrintData loads header and detail rows into a DataSet for a report
' template, then logs the action.
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class Frm_adjust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the parameter marker for the active provider: OleDb uses positional "?" markers,
    ''' while SqlClient and MySqlClient use named ones. The same string is used both inside the SQL
    ''' text and as the parameter name, so the two always match.
    ''' </summary>
    Private Function DocnoParam() As String
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@Docno"
    End Function

    ''' <summary>
    ''' Exits silently when mCandelete is "N", warns when no document number is entered, and asks
    ''' for confirmation before touching the database.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then
            Exit Sub
        End If
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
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
        Dim mTemp As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '*** Begin Transaction
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            '**Check data  Adjusthead
            mTemp = "Select * From Adjusthead Where Docno=" & DocnoParam()
            ' The command is bound to myTr because providers such as SqlClient refuse to run a
            ' command on a connection with a pending transaction unless the command is given that
            ' transaction.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mTemp
                .Connection = myConn
                .Transaction = myTr
                .Parameters.AddWithValue(DocnoParam(), TxtDocno.Text)
                mySqldr = .ExecuteReader
                ' Parameters are cleared after each use so the shared myCmd can be reused for the
                ' next statement without carrying a stale Docno parameter.
                .Parameters.Clear()
            End With
            mySqldr.Read()
            ' Exit Sub here still runs the Finally block, so the title is reset and the connection
            ' closed.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Else
                ' The reader is closed before further commands run on the same connection, because
                ' by default a connection allows only one open reader.
                mySqldr.Close()
            End If
            ' ReCalcQuan and Cutstock run after the existence check and before any rows are
            ' removed, so the document's header and detail rows still exist while they run.
            ReCalcQuan()
            Cutstock()
            '**Delete Adjusthead
            mTemp = "Delete From  Adjusthead "
            ' The header and the detail rows are deleted in the same transaction, so they commit
            ' together at Commit, or the rollback in Catch undoes both.
            mTemp = mTemp & "Where Docno=" & DocnoParam()
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mTemp
                .Connection = myConn
                .Transaction = myTr
                .Parameters.AddWithValue(DocnoParam(), TxtDocno.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            '**Delete Adjustdetail   
            mTemp = "Delete From Adjustdetail "
            mTemp = mTemp & "Where Docno=" & DocnoParam()
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mTemp
                .Connection = myConn
                .Transaction = myTr
                .Parameters.AddWithValue(DocnoParam(), TxtDocno.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            ' The log entry uses action code "D" and goes through the same transaction, so it is
            ' committed only together with the deletions.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "D", "", myConn, myCmd, myTr)
            End Select
            '*** Commit Transaction
            myTr.Commit()
            myConn.Close()
            ' The form is cleared only after a successful commit, so a failed delete leaves the
            ' entered data on screen.
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback has its own Try because myTr may be Nothing when the failure happened
            ' before BeginTransaction, for example when Open fails. Errors from the rollback are
            ' ignored, so the original error is the only message shown.
            Try
                myTr.Rollback()
            Catch

            End Try
        Finally
            ' Finally runs on every exit path, including the early Exit Sub, so the title returns
            ' to Add mode through SetMode. Closing an already closed ADO.NET connection does
            ' nothing.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Enter and Down send Tab to move forward, and Up sends Shift+Tab ("+" means Shift in
    ''' SendKeys). e.Handled on the arrow keys stops the grid's own row navigation. F2 to F12 mirror
    ''' the toolbar actions.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        Dim myFormObject As Frm_language
        Select Case e.KeyCode
            Case Keys.Enter
                Call SendKeys.SendWait("{Tab}")
            Case Keys.Down
                e.Handled = True
                Call SendKeys.SendWait("{Tab}")
            Case Keys.Up
                e.Handled = True
                Call SendKeys.SendWait("+{Tab}")
            Case Keys.F2
                Call SaveData()
            Case Keys.F3
                Call DeleteData()
            Case Keys.F4
                Call ClearText()
            Case Keys.F5
                Call PrintData("P")
            Case Keys.F6
                Call PrintData("D")
            Case Keys.F9
                Me.Close()
            Case Keys.F12
                Me.Text = SwitchMode(Me.Text)
            ' Keys.L also matches a plain L, but the inner test requires Control, so typing L
            ' alone does nothing. Frm_language gets this form's name through myFormParameterStrA
            ' and is not opened when myVersion is "SS".
            Case Keys.L
                If e.Control = True And e.KeyCode = Keys.L Then
                    If myVersion <> "SS" Then
                        myFormParameterStrA = Me.Name
                        myFormObject = New Frm_language
                        myFormObject.Location = New Point(129, 101)
                        myFormObject.ShowDialog()
                    End If
                End If
        End Select
    End Sub


    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub


    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub


    ''' <summary>
    ''' mChkprintdata "P" previews the report, and any other value opens the report designer. The
    ''' log entry records "P" for preview and "S" otherwise.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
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
        Dim Rep As New StiReport
        Dim mySql As String = ""
        Dim mRepname As String
        Dim myDs As DataSet

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '**Adjusthead
            mySql = "Select * From Adjusthead Where Docno=" & DocnoParam() & " "
            ' Each table gets its own adapter and command on the already open connection, so Fill
            ' leaves the connection open for the next query and for the log transaction.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySql, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue(DocnoParam(), TxtDocno.Text)
            myDs = New DataSet
            ' The table names given to Fill are the names under which RegData passes the data to
            ' the report template.
            myAdapter.Fill(myDs, "Adjusthead")

            '**Adjustdetail
            mySql = "Select * From Adjustdetail Where Docno=" & DocnoParam() & "  "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySql, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue(DocnoParam(), TxtDocno.Text)
            myAdapter.Fill(myDs, "Adjustdetail")

            ' Only preview refuses a missing document. Design mode continues, so the template can
            ' be edited with empty tables; for example, F6 on an unknown Docno still opens the
            ' designer.
            If mChkprintdata = "P" Then
                If myDs.Tables("Adjusthead").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            ' The template Rep_adjust.mrt is read from myReportPath. The script language is set
            ' before Load and Compile, and the company and user values are assigned to the
            ' compiled report before the data is registered.
            mRepname = myReportPath & "\Rep_adjust.mrt"
            Rep.ScriptLanguage = StiReportLanguageType.VB
            Rep.Load(mRepname)
            Rep.Compile()
            Rep.Item("Companyname") = myCompanyName
            Rep.Item("Printname") = myUserName
            Rep.Item("Companyaddr1") = myCompanyAddr1
            Rep.Item("Companyaddr2") = myCompanyAddr2
            Rep.Item("Companytel") = myCompanyTel
            Rep.RegData(myDs)
            If mChkprintdata = "P" Then
                Rep.Show()
            Else
                Rep.Design()
            End If

            '*** Begin Transaction
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The log is written in its own transaction after Show or Design returns, with "P" for
            ' preview and "S" for design.
            Select Case myDatabasetype
                Case 0
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogAccess(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 1
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case 2
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, TxtDocno.Text, "S", "", myConn, myCmd, myTr)
                    End If
            End Select
            '*** Commit Transaction
            myTr.Commit()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' A non-empty person code is looked up when the field loses focus, then AddDataOpen runs; an
    ''' empty field skips both.
    ''' </summary>
    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        If TxtPersoncode.Text <> "" Then
            Call ShowPersoncode(TxtPersoncode.Text)
            Call AddDataOpen()
        End If
    End Sub


    ''' <summary>
    ''' The search dialog returns the chosen code through the shared myFormParameterStrA. An empty
    ''' value leaves the form unchanged; otherwise the code is shown and AddDataOpen runs, as on
    ''' leaving the text field.
    ''' </summary>
    Private Sub BtnSeekPersoncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekPersoncode.Click
        Dim myFormObject As New Frm_seekpersoncode
        myFormObject.Location = New Point(129, 101)
        myFormObject.ShowDialog(Me)
        If myFormParameterStrA.Length > 0 Then
            Call ShowPersoncode(myFormParameterStrA)
            Call AddDataOpen()
        End If
    End Sub

End Class

' Cancels a service card and prints or designs its report, working against Access, SQL Server or
' MySQL depending on myDatabasetype. DeleteData and PrintData each replace the shared myConn and
' myCmd fields with objects for the current backend and query by the card number in TxtCardno,
' using the placeholder from CardnoParam. Each writes an audit entry through the SaveLog routine
' for that backend inside myTr before committing. Grid shortcuts and toolbar buttons route to
' these routines, and the Arcode handlers pass a code to ShowArcode.
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report

Partial Public Class Frm_servicecard
    Inherits System.Windows.Forms.Form

    Private Function CardnoParam() As String
        If myDatabasetype = DatabaseType.Access Then
            Return "?"
        End If
        Return "@Cardno"
    End Function

    ''' <summary>
    ''' Sets Cardstatus to 'C' on the head row and does not remove any rows. The existence check,
    ''' the update and the log entry all run in one transaction, so a failure at any step rolls back
    ''' the status change.
    ''' </summary>
    Private Sub DeleteData()

        Dim mSQL As String
        Dim mReadsqlCommand As OleDb.OleDbDataReader
        Dim mTransaction As OleDb.OleDbTransaction
        Dim mReadsqlCommandSQLSRV As SqlClient.SqlDataReader
        Dim mTransactionSQLSRV As SqlClient.SqlTransaction
        Dim mReadMySQLReader As MySqlDataReader
        Dim mTransactionMySQL As MySqlTransaction

        ' When the permission flag is "N", the routine returns silently with no message.
        If mCandelete = "N" Then
            Exit Sub
        End If

        ' Blank or whitespace-only input is rejected before any connection is opened.
        If Trim(TxtCardno.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Answering No also returns before anything touches the database.
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' The shared fields are replaced with new provider objects on every call, so the
        ' connection and command always match the current backend.
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        mSQL = ""

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The transaction starts before the SELECT so the check, the update and the log share
            ' it. SqlClient rejects commands on a connection with a pending transaction unless the
            ' command's Transaction is set, which is why each command block assigns myTr.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mSQL = "Select * From Servicecardhead Where Cardno=" & CardnoParam() & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue(CardnoParam(), TxtCardno.Text)
                mySqldr = .ExecuteReader
            End With

            ' If there is no matching card, Exit Sub still runs the Finally block. That block
            ' closes the connection without committing, and nothing has been changed at that
            ' point.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Else
                ' The reader has to be closed before myCmd executes another statement on the same
                ' connection.
                mySqldr.Close()
            End If

            mSQL = "Update   Servicecardhead Set Cardstatus='C' "
            mSQL = mSQL & "Where Cardno=" & CardnoParam() & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue(CardnoParam(), TxtCardno.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' The logger receives the same connection, command and transaction with action code
            ' "D". Its insert is therefore committed or rolled back together with the status
            ' update.
            Select Case myDatabasetype
                Case DatabaseType.Access
                    SaveLogAccess(Text, Name, TxtCardno.Text, "D", "", myConn, myCmd, myTr)
                Case DatabaseType.SqlServer
                    SaveLogSQLServer(Text, Name, TxtCardno.Text, "D", "", myConn, myCmd, myTr)
                Case DatabaseType.MySql
                    SaveLogMySQL(Text, Name, TxtCardno.Text, "D", "", myConn, myCmd, myTr)
            End Select

            ' The commit is reached only after both the update and the log call have returned
            ' without an exception.
            myTr.Commit()

            ' The form is cleared only after a successful commit. On failure the entered card
            ' stays visible.
            ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The rollback is wrapped in its own Try so that a failed rollback cannot hide the
            ' original error, which has already been shown.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Enter and Down send Tab and Up sends Shift+Tab, so arrows move between fields instead of
    ''' rows. Setting Handled stops the grid's own arrow navigation. F2 to F12 run the form's
    ''' commands, including F5 print and F6 design.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If
        ' This check sits outside the ElseIf chain. Ctrl+L opens the language dialog unless
        ' myVersion is "SS", and passes this form's name through the shared myFormParameterStrA
        ' field.
        If (e.Control And e.KeyCode = Keys.L) Then
            If (myVersion <> "SS") Then
                myFormParameterStrA = Me.Name
                Dim frm_language As New Frm_language
                frm_language.Location = New Point(129, 101)

                frm_language.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as F5 on the grid.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    ''' <summary>
    ''' Same as F6 on the grid.
    ''' </summary>
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>
    ''' Mode "P" previews the report and any other value opens the designer. Head, detail and person
    ''' rows for the card are loaded into one DataSet, the .mrt template is loaded and compiled,
    ''' company and user variables are set, and the data is registered. After that, a "P" or "S" log
    ''' entry is committed.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)

        Dim mFilename As String
        Dim mDs As DataSet
        Dim mReport As StiReport
        Dim mSQL As String
        Dim mReadsqlCommand As OleDb.OleDbDataReader
        Dim mTransaction As OleDb.OleDbTransaction
        Dim mReadsqlCommandSQLSRV As SqlClient.SqlDataReader
        Dim mTransactionSQLSRV As SqlClient.SqlTransaction
        Dim mReadMySQLReader As MySqlDataReader
        Dim mTransactionMySQL As MySqlTransaction

        ' Because every value other than "P" counts as design, only mCandesign guards that path.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        mReport = New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The three fills run without a transaction. The transaction is opened later, only for
            ' the log entry.
            mSQL = "Select * From Servicecardhead Where Cardno=" & CardnoParam() & " "
            Select Case myDatabasetype
                Case DatabaseType.Access
                    myAdapter = New OleDb.OleDbDataAdapter
                    With myAdapter
                        .SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    End With
                Case DatabaseType.SqlServer
                    myAdapter = New SqlClient.SqlDataAdapter
                    With myAdapter
                        .SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    End With
                Case DatabaseType.MySql
                    myAdapter = New MySqlDataAdapter
                    With myAdapter
                        .SelectCommand = New MySqlCommand(mSQL, myConn)
                    End With
            End Select
            ' The parameter is added after the provider-specific command is built, so one line
            ' serves all three backends.
            myAdapter.SelectCommand.Parameters.AddWithValue(CardnoParam(), TxtCardno.Text)
            mDs = New DataSet
            ' The name given to Fill becomes the DataTable name in mDs, and it is under that name
            ' that RegData exposes the data to the report.
            myAdapter.Fill(mDs, "Servicecardhead")

            mSQL = "Select * From Servicecarddetail Where Cardno=" & CardnoParam() & "  "
            Select Case myDatabasetype
                Case DatabaseType.Access
                    myAdapter = New OleDb.OleDbDataAdapter
                    With myAdapter
                        .SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    End With
                Case DatabaseType.SqlServer
                    myAdapter = New SqlClient.SqlDataAdapter
                    With myAdapter
                        .SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    End With
                Case DatabaseType.MySql
                    myAdapter = New MySqlDataAdapter
                    With myAdapter
                        .SelectCommand = New MySqlCommand(mSQL, myConn)
                    End With
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue(CardnoParam(), TxtCardno.Text)
            myAdapter.Fill(mDs, "Servicecarddetail")

            mSQL = "Select * From Servicecardperson Where Cardno=" & CardnoParam() & "  "
            Select Case myDatabasetype
                Case DatabaseType.Access
                    myAdapter = New OleDb.OleDbDataAdapter
                    With myAdapter
                        .SelectCommand = New OleDb.OleDbCommand(mSQL, myConn)
                    End With
                Case DatabaseType.SqlServer
                    myAdapter = New SqlClient.SqlDataAdapter
                    With myAdapter
                        .SelectCommand = New SqlClient.SqlCommand(mSQL, myConn)
                    End With
                Case DatabaseType.MySql
                    myAdapter = New MySqlDataAdapter
                    With myAdapter
                        .SelectCommand = New MySqlCommand(mSQL, myConn)
                    End With
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue(CardnoParam(), TxtCardno.Text)
            myAdapter.Fill(mDs, "Servicecardperson")

            ' Only print mode requires a head row. For example, with TxtCardno blank, F5 shows the
            ' not-found message, while F6 still opens the designer with three empty tables, so the
            ' template can be edited without a card.
            If mChkprintdata = "P" Then
                If mDs.Tables("Servicecardhead").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' The connection is closed here and closed again in Finally. Calling Close on
                    ' an already closed ADO.NET connection does nothing.
                    myConn.Close()
                    Exit Sub
                End If
            End If

            ' The template file comes from the configured report folder and must be named
            ' Rep_servicecard.mrt.
            mFilename = myReportPath & "\Rep_servicecard.mrt"
            mReport.ScriptLanguage = StiReportLanguageType.VB
            mReport.Load(mFilename)

            ' The variables are assigned through the report's indexer after Compile, and RegData
            ' runs last, before the report is shown.
            mReport.Compile()
            mReport("Companyname") = myCompanyName
            mReport("Printname") = myUserName
            mReport("Companyaddr1") = myCompanyAddr1
            mReport("Companyaddr2") = myCompanyAddr2
            mReport("Companytel") = myCompanyTel
            mReport("Companyfax") = myCompanyFax
            mReport("Companytax") = myCompanyTax
            mReport("Companyreg") = myCompanyReg
            mReport.RegData(mDs)

            If mChkprintdata = "P" Then
                mReport.Show()
            Else
                mReport.Design()
            End If
            ' The transaction is opened only after Show or Design has returned, so it covers just
            ' the log write.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Print is logged as "P" and design as "S". The code needs no other branches.
            Select Case myDatabasetype
                Case DatabaseType.Access
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Text, Name, TxtCardno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogAccess(Text, Name, TxtCardno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case DatabaseType.SqlServer
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Text, Name, TxtCardno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogSQLServer(Text, Name, TxtCardno.Text, "S", "", myConn, myCmd, myTr)
                    End If
                Case DatabaseType.MySql
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Text, Name, TxtCardno.Text, "P", "", myConn, myCmd, myTr)
                    Else
                        SaveLogMySQL(Text, Name, TxtCardno.Text, "S", "", myConn, myCmd, myTr)
                    End If
            End Select

            myTr.Commit()
            myConn.Close()

        Catch ex As Exception
            ' Any failure in loading, compiling, showing or logging lands here. Finally then
            ' resets the cursor and closes the connection.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The lookup is skipped when the field is left empty.
    ''' </summary>
    Private Sub TxtArcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArcode.Leave
        If TxtArcode.Text <> "" Then
            ShowArcode(TxtArcode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Once the search dialog closes, ShowArcode is called with whatever myFormParameterStrA holds.
    ''' This path does not apply the empty check that TxtArcode_Leave does.
    ''' </summary>
    Private Sub BtnSeekArcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekArcode.Click
        Dim mSearch As New Frm_seekarcode
        mSearch.Location = New Point(129, 101)
        mSearch.ShowDialog(Me)
        ShowArcode(myFormParameterStrA)
    End Sub

End Class

' Deletes, prints and designs the report for the record whose code is in TxtArcode, and maps grid
' keys to form commands. Each data routine picks a provider from myDatabasetype (0 OleDb, 1 SQL
' Server, 2 MySQL), builds a fresh connection and command in the shared myConn and myCmd fields,
' and opens them with myStrConn. Deletion removes rows from Arcode, Arphone and Arcontact and
' writes a "D" log entry, all in one ReadCommitted transaction, so they commit or roll back
' together. Printing loads the same three tables into one DataSet, binds it to a Stimulsoft report
' file, then logs "P" or "S" in its own transaction.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data
Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Runs three guards before touching the database: a silent exit when mCandelete is "N", a
    ''' warning when the trimmed code is blank, and a Yes/No confirmation.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then
            Exit Sub
        End If
        If Trim(TxtArcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection()
                myCmd = New OleDbCommand()
            Case 1
                myConn = New SqlConnection()
                myCmd = New SqlCommand()
            Case 2
                myConn = New MySqlConnection()
                myCmd = New MySqlCommand()
        End Select

        Dim mSql As String = ""
        Try
            With myConn
                ' ConnectionString may only be set while the connection is closed, so any open
                ' state is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every later command sets .Transaction to myTr, because a provider can reject a
            ' command on a connection that has a pending transaction unless the command is
            ' enlisted in it.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mSql = "Select * From Arcode Where Arcode=@Arcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
                mySqldr = .ExecuteReader
            End With
            ' HasRows reports whether the query returned anything. The reader must be closed
            ' before the next command runs on the same connection, so both branches close it.
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                ' Closing here leaves the transaction uncommitted. Exit Sub inside Try still runs
                ' Finally, so the title is reset to "Add" even when nothing was found.
                myConn.Close()
                Exit Sub
            Else
                mySqldr.Close()
            End If

            ' The Arcode row and its Arphone and Arcontact rows are deleted with the same code
            ' value. Because they share one transaction, a failure in any delete undoes the
            ' others.
            mSql = "Delete From  Arcode "
            mSql &= "Where Arcode=@Arcode"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
                .ExecuteNonQuery()
            End With

            mSql = "Delete From Arphone "
            mSql &= "Where Arcode=@Arcode"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
                .ExecuteNonQuery()
            End With

            mSql = "Delete From Arcontact "
            mSql &= "Where Arcode=@Arcode"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
                .ExecuteNonQuery()
            End With
            ' Leaves myCmd with no parameters before it is handed to the log routine.
            myCmd.Parameters.Clear()

            ' The log call receives the same connection, command and transaction, so the "D" entry
            ' commits only with the deletes. The casts match the provider chosen above; a
            ' mismatched pair would throw InvalidCastException and go to Catch.
            Select Case myDatabasetype
                Case 0
                    SaveLogAccess(Me.Text, Me.Name, TxtArcode.Text, "D", "", _
                   CType(myConn, OleDbConnection), CType(myCmd, OleDbCommand), CType(myTr, OleDbTransaction))
                Case 1
                    SaveLogSQLServer(Me.Text, Me.Name, TxtArcode.Text, "D", "", _
                   CType(myConn, SqlClient.SqlConnection), CType(myCmd, SqlClient.SqlCommand), CType(myTr, SqlClient.SqlTransaction))
                Case 2
                    SaveLogMySQL(Me.Text, Me.Name, TxtArcode.Text, "D", "", _
                   CType(myConn, MySql.Data.MySqlClient.MySqlConnection), CType(myCmd, MySql.Data.MySqlClient.MySqlCommand), CType(myTr, MySql.Data.MySqlClient.MySqlTransaction))
            End Select

            ' ClearText runs only after a successful commit, so a failed delete keeps the code on
            ' screen.
            myTr.Commit()
            myConn.Close()
            ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback is wrapped and its errors ignored, because myTr can be Nothing or unusable
            ' when the failure happened before or during BeginTransaction.
            Try
                myTr.Rollback()
            Catch
            End Try
            Exit Sub
        Finally
            ' Runs on every path, including the not-found exit and the error exit. A second Close
            ' on an already closed ADO.NET connection does nothing.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripPrint.Click
        ' On tab index 2 the form image is printed; on any other tab the report preview opens.
        If TabControl.SelectedIndex = 2 Then
            PrintFormData()
        Else
            PrintData("P")
        End If
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    Private Sub PrintFormData()
        ' Page margins are in hundredths of an inch, so Left = 150 is 1.5 inches and Top = 50 is
        ' half an inch.
        PrintForm.PrinterSettings.DefaultPageSettings.Landscape = True
        PrintForm.PrinterSettings.DefaultPageSettings.Margins.Top = 50
        PrintForm.PrinterSettings.DefaultPageSettings.Margins.Left = 150
        PrintForm.Print()
    End Sub

    ''' <summary>
    ''' "P" previews the report and needs mCanprint; any other value opens the designer and needs
    ''' mCandesign.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection()
                myCmd = New OleDbCommand()
            Case 1
                myConn = New SqlConnection()
                myCmd = New SqlCommand()
            Case 2
                myConn = New MySqlConnection()
                myCmd = New MySqlCommand()
        End Select

        Dim mStimul As New Stimulsoft.Report.StiReport
        Dim mPrintFileName As String = myReportPath & "\Rep_arcode.mrt"
        Dim mSql As String = ""
        Dim mDs As DataSet

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Each query gets its own adapter and command. Fill adds a DataTable under the given
            ' name (Arcode, Arphone, Arcontact), and RegData exposes the tables to the report
            ' under those names.
            mSql = "Select * From Arcode  Where Arcode=@Arcode "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Arcode", TxtArcode.Text)

            mDs = New DataSet()
            myAdapter.Fill(mDs, "Arcode")

            mSql = "Select * From Arphone Where Arcode=@Arcode "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Arcode", TxtArcode.Text)
            myAdapter.Fill(mDs, "Arphone")

            mSql = "Select * From Arcontact Where Arcode=@Arcode "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter()
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter()
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter()
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            myAdapter.SelectCommand.Parameters.AddWithValue("@Arcode", TxtArcode.Text)
            myAdapter.Fill(mDs, "Arcontact")

            ' Only preview treats a missing header row as an error. Design mode continues with
            ' empty tables, so the layout can be edited even when TxtArcode is blank.
            If mChkprintdata = "P" Then
                If mDs.Tables("Arcode").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            mStimul.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mStimul.Load(mPrintFileName)
            ' The template is compiled before the Companyname and Printname values are assigned,
            ' and before the data is registered.
            mStimul.Compile()
            mStimul("Companyname") = myCompanyName
            mStimul("Printname") = myUserName
            mStimul.RegData(mDs)

            If mChkprintdata = "P" Then
                mStimul.Show()
            Else
                mStimul.Design()
            End If

            ' The audit entry is written after the report call returns, in its own transaction:
            ' "P" for a preview, "S" for a design session.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Select Case myDatabasetype
                Case 0
                    If mChkprintdata = "P" Then
                        SaveLogAccess(Me.Text, Me.Name, TxtArcode.Text, "P", "", _
                        CType(myConn, OleDbConnection), CType(myCmd, OleDbCommand), CType(myTr, OleDbTransaction))
                    Else
                        SaveLogAccess(Me.Text, Me.Name, TxtArcode.Text, "S", "", _
                        CType(myConn, OleDbConnection), CType(myCmd, OleDbCommand), CType(myTr, OleDbTransaction))
                    End If
                Case 1
                    If mChkprintdata = "P" Then
                        SaveLogSQLServer(Me.Text, Me.Name, TxtArcode.Text, "P", "", _
                        CType(myConn, SqlClient.SqlConnection), CType(myCmd, SqlClient.SqlCommand), CType(myTr, SqlClient.SqlTransaction))
                    Else
                        SaveLogSQLServer(Me.Text, Me.Name, TxtArcode.Text, "S", "", _
                        CType(myConn, SqlClient.SqlConnection), CType(myCmd, SqlClient.SqlCommand), CType(myTr, SqlClient.SqlTransaction))
                    End If
                Case 2
                    If mChkprintdata = "P" Then
                        SaveLogMySQL(Me.Text, Me.Name, TxtArcode.Text, "P", "", _
                        CType(myConn, MySql.Data.MySqlClient.MySqlConnection), CType(myCmd, MySql.Data.MySqlClient.MySqlCommand), CType(myTr, MySql.Data.MySqlClient.MySqlTransaction))
                    Else
                        SaveLogMySQL(Me.Text, Me.Name, TxtArcode.Text, "S", "", _
                        CType(myConn, MySql.Data.MySqlClient.MySqlConnection), CType(myCmd, MySql.Data.MySqlClient.MySqlCommand), CType(myTr, MySql.Data.MySqlClient.MySqlTransaction))
                    End If
            End Select
            myTr.Commit()

            myConn.Close()
        Catch ex As Exception
            ' No rollback is attempted here. An uncommitted log transaction is left for the Close
            ' in Finally.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Exit Sub
        Finally
            ' Restores the cursor on every path, including the not-found exit.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub BtnRefargroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefargroup.Click
        ShowComboArgroupcode()
    End Sub

    ''' <summary>
    ''' Enter, Down and Up are turned into Tab or Shift+Tab to move focus between controls. Down and
    ''' Up are marked handled so the grid does not also move its current row; Enter is not, so the
    ''' grid still receives it. Function keys mirror the toolbar: F2 save, F3 delete, F4 clear, F5
    ''' print, F6 design, F9 close, F12 switch mode.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F2 Then
            SaveData()
        End If
        If e.KeyCode = Keys.F3 Then
            DeleteData()
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            PrintData("P")
        End If
        If e.KeyCode = Keys.F6 Then
            PrintData("D")
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If
        ' In VB, = binds tighter than And, so this tests e.Control And (e.KeyCode = Keys.L),
        ' meaning Ctrl+L. The form name is passed to Frm_language through myFormParameterStrA, and
        ' nothing opens when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim mForm As New Frm_language
                mForm.Location = New System.Drawing.Point(129, 101)
                mForm.ShowDialog()
            End If
        End If
    End Sub

End Class

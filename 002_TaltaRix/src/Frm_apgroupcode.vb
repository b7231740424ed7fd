' Maintains the Apgroupcode table, where each row pairs a code with a description, through a form
' with two text boxes. On load the form applies translated captions and messages from a language
' file and reads the current user's permission row to disable tool strip buttons, then clears into
' Add mode. Typing or seeking a code loads an existing row and switches the caption to Edit mode,
' so saving inserts or updates depending on that mode, and delete removes the row. Each database
' routine builds a fresh connection and command of the provider chosen by myDatabasetype, keeps
' them in shared fields, and closes the connection when done. Printing fills a DataSet with all
' rows and hands it to a Stimulsoft report for preview or design.
Imports System
Imports System.IO
Imports System.IO.StringReader
Imports System.IO.StreamReader
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Public Class Frm_apgroupcode
    ''' <summary>
    ''' Permission flags start as "Y", so every action stays allowed when no permission row exists
    ''' for this user and form. CleckPermission overwrites them with upper-cased column values, and
    ''' only the exact value "N" blocks an action.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Holds the caption after translation, captured in Load. SetMode builds the Add or Edit
    ''' caption from it, and ChkMode later reads the mode back from Me.Text, so the caption itself
    ''' carries the form's mode.
    ''' </summary>
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Default message texts, each of which SetLanguage can replace from a MSG line of the language
    ''' file; mErrorMsg is used as a prefix to exception messages.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' Order matters: translation runs before mFormtext is captured, so mode captions are built on
    ''' the translated title, and permissions are read before ClearText, so button states are set
    ''' before the user can act.
    ''' </summary>
    Private Sub Frm_apgroupcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub
    Private Sub SetLanguage()
        Dim mFilename As String
        ' The language file is named after the form, for example Language\Frm_apgroupcode.ns under
        ' the startup folder; when it is missing, every default text and caption stays as
        ' designed.
        mFilename = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(mFilename) Then
            Exit Sub
        End If
        Using sr As StreamReader = File.OpenText(mFilename)
            Dim line As String
            Dim words() As String
            Dim mType As String
            line = sr.ReadLine
            Do Until line Is Nothing
                ' Each line is comma separated with a type tag in the first field. Control tags
                ' pass the whole line to a helper that applies it to the form; for example a line
                ' beginning "MSG,ADD," replaces mAddMsg with the text ShowLangMSG returns.
                words = Split(line, ",")
                mType = Trim(words(0))
                If mType = "LAB" Or mType = "BTN" Or mType = "CHB" Or mType = "TOT" Or mType = "GRB" Or mType = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, words)
                ElseIf mType = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, words)
                ElseIf mType = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, words)
                ElseIf mType = "FRM" Then
                    Call ShowLangForm(Me, words)
                ElseIf mType = "TST" Or mType = "TSP" Then
                    Call ShowLangToolStrip(Me, words)
                ElseIf mType = "MSG" Then
                    If words(1) = "ADD" Then mAddMsg = ShowLangMSG(words(1), words)
                    If words(1) = "EDT" Then mEditMsg = ShowLangMSG(words(1), words)
                    If words(1) = "DEL" Then mDeleteMsg = ShowLangMSG(words(1), words)
                    If words(1) = "WAN" Then mWarningMsg = ShowLangMSG(words(1), words)
                    If words(1) = "DUP" Then mDupMsg = ShowLangMSG(words(1), words)
                    If words(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(words(1), words)
                    If words(1) = "ERR" Then mErrorMsg = ShowLangMSG(words(1), words)
                End If
                line = sr.ReadLine
                ' Reading stops at the first blank line, so anything after it is ignored; at end
                ' of file Trim of Nothing gives an empty string, so this also ends the loop.
                If Trim(line).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using

    End Sub
    Private Function ParamName(ByVal mName As String) As String
        If myDatabasetype = 0 Then Return "?"
        Return "@" & mName
    End Function
    ''' <summary>
    ''' Creates the parameter through myCmd's own factory so it matches whichever provider the
    ''' command belongs to. It must run after myCmd has been set up and its parameters cleared for
    ''' the current statement.
    ''' </summary>
    Private Sub AddParam(ByVal mName As String, ByVal mValue As Object)
        Dim mParam As Object = myCmd.CreateParameter()
        mParam.ParameterName = "@" & mName
        mParam.Value = mValue
        myCmd.Parameters.Add(mParam)
    End Sub
    Private Sub CleckPermission()
        ' Type 0 selects OleDb, 1 SQL Server and 2 MySQL; any other value leaves the shared myConn
        ' and myCmd as they were. Every database routine in this form repeats this selection.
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
        Dim mFormName As String = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Permission Where Usercode=" & ParamName("Usercode") & " "
            mSql += "And Formname=" & ParamName("Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                Call AddParam("Usercode", myUserCode)
                Call AddParam("Formname", mFormName)
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first row, and HasRows tells whether the user has a row for this
            ' form; only the first matching row is used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save stays enabled while either add or edit is allowed, because the actual
                ' choice is made at save time and AddData and EditData each check their own flag
                ' again.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                ' A "N" for open only closes the connection here; the form itself stays open.
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward and Up moves it backward by sending Tab keystrokes; the
    ''' function keys repeat the tool strip actions, and F12 changes the mode caption through
    ''' SwitchMode.
    ''' </summary>
    Private Sub Frm_apgroupcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Down Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Up Then SendKeys.SendWait("+{Tab}")
        If e.KeyCode = Keys.F2 Then Call SaveData()
        If e.KeyCode = Keys.F3 Then Call DeleteData()
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F5 Then Call PrintData("P")
        If e.KeyCode = Keys.F6 Then Call PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
        If e.Control And (e.KeyCode = Keys.L) Then
            ' Ctrl+L opens the language editor unless myVersion is "SS"; the form name reaches
            ' that dialog through the shared myFormParameterStrA.
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frm_lang As New Frm_language
                frm_lang.Location = New Point(129, 101)
                frm_lang.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Frm_apgroupcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character handled, since KeyDown has already turned Enter into a Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()
        ' Resetting the caption to Add mode makes the next save insert rather than update.
        Me.Text = SetMode(mFormtext, "Add")
        TxtApgroupcode.Text = ""
        TxtApgroupdes.Text = ""
        TxtApgroupcode.Focus()
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    Private Sub SaveData()
        ' The mode letter read from the caption picks the action: "A" inserts, any other value
        ' updates.
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        If ChkMode(Me.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If
    End Sub
    Private Sub AddData()
        Dim mSql As String
        Dim mDr As OleDbDataReader
        Dim mTr As OleDbTransaction
        Dim mDr1 As SqlDataReader
        Dim mTr1 As SqlTransaction
        Dim mDr2 As MySqlDataReader
        Dim mTr2 As MySqlTransaction

        ' Steps: check the add flag, require a non-blank code, confirm, open a transaction, check
        ' for a duplicate inside it, insert, then commit.
        If mCanadd = "N" Then Exit Sub
        If Trim(TxtApgroupcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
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
        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
                ' The ReadCommitted transaction covers both the duplicate check and the insert,
                ' and any exception rolls it back.
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
            End With
            mSql = "Select * From  Apgroupcode Where Apgroupcode=" & ParamName("Apgroupcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                Call AddParam("Apgroupcode", TxtApgroupcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' On a duplicate the method returns without committing; closing the connection
                ' discards the open transaction.
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before the same connection runs the insert, since a
            ' connection can serve only one open reader.
            mySqldr.Close()
            mSql = "Insert Into Apgroupcode (Apgroupcode,Apgroupdes) "
            mSql += "Values (" & ParamName("Apgroupcode") & ","
            mSql += ParamName("Apgroupdes") & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                Call AddParam("Apgroupcode", TxtApgroupcode.Text)
                Call AddParam("Apgroupdes", TxtApgroupdes.Text)
                .ExecuteNonQuery()
            End With
            ' After commit the form is cleared only when the shared myClearText is "Y". Otherwise
            ' the caption stays in Add mode, so pressing F2 again on the same code reports a
            ' duplicate.
            myTr.Commit()
            myConn.Close()
            If myClearText = "Y" Then Call ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback sits in its own Try so that a failure while rolling back is swallowed and
            ' the error already shown stays the only message.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub EditData()
        Dim mSql As String
        Dim mDr As OleDbDataReader
        Dim mTr As OleDbTransaction
        Dim mDr1 As SqlDataReader
        Dim mTr1 As SqlTransaction
        Dim mDr2 As MySqlDataReader
        Dim mTr2 As MySqlTransaction

        ' Mirrors AddData, except the row must already exist before it is updated.
        If mCanedit = "N" Then Exit Sub
        If Trim(TxtApgroupcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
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
        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
            End With
            mSql = "Select * From  Apgroupcode Where Apgroupcode=" & ParamName("Apgroupcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                Call AddParam("Apgroupcode", TxtApgroupcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' When the code is not found, the caption goes back to Add mode, so the next save
                ' inserts the typed code.
                Me.Text = SetMode(mFormtext, "Add")
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            mSql = "Update Apgroupcode Set "
            mSql += "Apgroupdes=" & ParamName("Apgroupdes") & " "
            mSql += "Where Apgroupcode=" & ParamName("Apgroupcode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                ' Parameters are added in placeholder order, description then code, which the
                ' positional "?" markers of OleDb require.
                Call AddParam("Apgroupdes", TxtApgroupdes.Text)
                Call AddParam("Apgroupcode", TxtApgroupcode.Text)
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            myConn.Close()
            If myClearText = "Y" Then Call ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub
    Private Sub DeleteData()
        Dim mSql As String
        Dim mDr As OleDbDataReader
        Dim mTr As OleDbTransaction
        Dim mDr1 As SqlDataReader
        Dim mTr1 As SqlTransaction
        Dim mDr2 As MySqlDataReader
        Dim mTr2 As MySqlTransaction

        ' Delete ignores the mode and removes whatever code is in the box, provided that row
        ' exists.
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtApgroupcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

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
        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
            End With
            mSql = "Select * From  Apgroupcode Where Apgroupcode=" & ParamName("Apgroupcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                Call AddParam("Apgroupcode", TxtApgroupcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            mSql = "Delete From Apgroupcode "
            mSql += "Where Apgroupcode=" & ParamName("Apgroupcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                Call AddParam("Apgroupcode", TxtApgroupcode.Text)
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            myConn.Close()
            ' After a delete the form is always cleared, whatever myClearText holds.
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Leaving the code box with any text looks that code up; when no row matches, the fields and
    ''' mode stay as they were.
    ''' </summary>
    Private Sub TxtApgroupcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtApgroupcode.Leave
        If TxtApgroupcode.Text.Length > 0 Then
            Call ShowApgroupcode(TxtApgroupcode.Text)
        End If
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        ' The seek dialog passes its chosen code back through the shared myFormParameterStrA; a
        ' blank value leaves the form unchanged.
        Dim frm As New Frm_seekapgroupcode
        frm.Location = New Point(129, 101)
        frm.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowApgroupcode(myFormParameterStrA)
        End If
    End Sub
    Private Sub ShowApgroupcode(ByVal SeekCode As String)
        Dim mSql As String
        Dim mDr As OleDbDataReader
        Dim mDr1 As SqlDataReader
        Dim mDr2 As MySqlDataReader

        ' An empty code returns before any connection is made.
        If SeekCode.Length = 0 Then Exit Sub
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
        mSql = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Apgroupcode Where Apgroupcode=" & ParamName("Apgroupcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                Call AddParam("Apgroupcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' A match switches the caption to Edit mode and copies both stored columns into the
            ' text boxes; no match changes nothing.
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtApgroupcode.Text = mySqldr.Item("Apgroupcode")
                TxtApgroupdes.Text = mySqldr.Item("Apgroupdes")
            End If
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub
    ''' <summary>
    ''' "P" previews the report and any other value opens the report designer, each gated by its own
    ''' permission flag.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' Only the connection is created here; the adapter's command is built once the SQL is
        ' known.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim frmr As New Stimulsoft.Report.StiReport
        ' The report layout is read from Rep_apgroupcode.mrt in the folder held by myReportPath.
        Dim mReportPath As String = myReportPath & "\Rep_apgroupcode.mrt"
        Dim mSql As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every row is fetched, ordered by code, with no filter.
            mSql = "Select * From Apgroupcode Order By Apgroupcode"
            Select Case myDatabasetype
                Case 0 : myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSql, myConn)
                Case 1 : myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSql, myConn)
                Case 2 : myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select
            Dim ds As New DataSet
            myAdapter.Fill(ds, "Apgroupcode")
            ' An empty table blocks the preview only; the designer still opens so the layout can
            ' be edited without data.
            If mChkprintdata = "P" Then
                If ds.Tables("Apgroupcode").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            frmr.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            frmr.Load(mReportPath)
            ' The report is compiled before the Companyname and Printname variables are set, and
            ' RegData then registers the DataSet, whose table is named Apgroupcode.
            frmr.Compile()
            frmr("Companyname") = myCompanyName
            frmr("Printname") = myUserName
            frmr.RegData(ds)
            If mChkprintdata = "P" Then
                frmr.Show()
            Else
                frmr.Design()
            End If
            ' The data already sits in the DataSet, so the connection is closed once Show or
            ' Design returns.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
End Class

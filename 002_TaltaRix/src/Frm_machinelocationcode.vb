' Maintains the Machinelocationcode table, where each row is a code plus a description, through
' one form that adds, updates, deletes, looks up and prints records. On load the form applies its
' language file. It then reads the user's row in Permission to disable toolbar buttons, and clears
' into Add mode. The current mode lives in the window title: ClearText and a failed edit set Add,
' a successful lookup sets Edit, and SaveData reads the title back to choose between AddData and
' EditData. Each database method builds a fresh connection of the configured database type into
' the shared myConn, opens it, and closes it again before returning.
Imports MySql.Data.MySqlClient
Public Class Frm_machinelocationcode
    ''' <summary>
    ''' Each right holds "Y" or "N", and only "N" denies, so these defaults leave everything allowed
    ''' when CleckPermission finds no Permission row for this user and form.
    ''' </summary>
    Dim mCanopen As String = "Y" 'Variable use keep permission
    Dim mCanadd As String = "Y" 'Variable use keep permission
    Dim mCanedit As String = "Y" 'Variable use keep permission
    Dim mCandelete As String = "Y" 'Variable use keep permission
    Dim mCanprint As String = "Y" 'Variable use keep permission
    Dim mCandesign As String = "Y" 'Variable use keep permission
    ''' <summary>
    ''' Captured in Load after SetLanguage, so it holds the translated title. SetMode is always
    ''' given this stored title rather than Me.Text, which already carries a mode.
    ''' </summary>
    Dim mFormtext As String = "" 'Variable use keep text

    ' Message 
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' SetLanguage replaces these built-in texts when the language file has MSG lines keyed ADD,
    ''' EDT, DEL, WAN, DUP, NFD or ERR. The error text declared above is always shown with the
    ''' exception message appended.
    ''' </summary>
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    ''' <summary>
    ''' Order matters here. The language file is applied before the title is stored, so the base
    ''' title used by every later SetMode is the translated one. ClearText then puts the form into
    ''' Add mode with empty fields.
    ''' </summary>
    Private Sub Frm_machinelocationcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

    Private Function AddSqlParam(ByVal mName As String, ByVal mValue As Object) As String
        'OleDb uses positional parameters
        Dim mParam As String = "@" & mName
        ' With "?" the name is ignored and values bind by position, so calls must follow the order
        ' of placeholders in the statement. For example, CleckPermission adds Usercode then
        ' Formname, matching "Usercode=? And Formname=?".
        If myDatabasetype = 0 Then mParam = "?"
        myCmd.Parameters.AddWithValue(mParam, mValue)
        Return mParam
    End Function

    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the program folder, one comma-separated entry per
    ''' line whose first field is a type code, and hands each entry to the shared helper for that
    ''' kind of entry. Without the file the form keeps its built-in texts.
    ''' </summary>
    Private Sub SetLanguage()
        'สร้าง Instance ของไฟล์ด้วยชื่อฟอร์ม
        Dim langFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If System.IO.File.Exists(langFile) = False Then Exit Sub
        'สร้าง Instance เพื่ออ่านไฟล์
        Dim objReader As IO.StreamReader = IO.File.OpenText(langFile)

        Using objReader
            'เข้า Loop อ่านข้อความในไฟล์จนกว่าจะหมด
            Dim strLine As String
            strLine = objReader.ReadLine

            Do While Not strLine Is Nothing
                'แยกส่วนของ ประเภท, ชื่อ control และ
                Dim spStr() As String
                spStr = Split(strLine, ",")
                Dim typeObj As String
                typeObj = Trim(spStr(0))
                ' Six type codes share one handler, which also receives the tab control and the
                ' tool tip component.
                If typeObj = "LAB" Or typeObj = "BTN" Or typeObj = "CHB" Or typeObj = "TOT" Or typeObj = "GRB" Or typeObj = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, spStr)
                End If
                If typeObj = "RBT" Then
                    ShowLangRadio(Me, TabControl, spStr)
                End If
                If typeObj = "CMB" Then
                    ShowLangCombo(Me, TabControl, spStr)
                End If
                If typeObj = "FRM" Then
                    ShowLangForm(Me, spStr)
                End If
                If typeObj = "TST" Or typeObj = "TSP" Then
                    ShowLangToolStrip(Me, spStr)
                End If
                If typeObj = "MSG" Then
                    ' The second field selects which message string to replace. An unknown key
                    ' leaves every message unchanged.
                    If spStr(1) = "ADD" Then mAddMsg = ShowLangMSG(spStr(1), spStr)
                    If spStr(1) = "EDT" Then mEditMsg = ShowLangMSG(spStr(1), spStr)
                    If spStr(1) = "DEL" Then mDeleteMsg = ShowLangMSG(spStr(1), spStr)
                    If spStr(1) = "WAN" Then mWarningMsg = ShowLangMSG(spStr(1), spStr)
                    If spStr(1) = "DUP" Then mDupMsg = ShowLangMSG(spStr(1), spStr)
                    If spStr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(spStr(1), spStr)
                    If spStr(1) = "ERR" Then mErrorMsg = ShowLangMSG(spStr(1), spStr)
                End If
                strLine = objReader.ReadLine
                ' Reading stops at end of file, because Trim of Nothing gives an empty string, or
                ' at the first blank line, so entries after a blank line are never applied.
                If (Trim(strLine).Length = 0) Then Exit Do
            Loop
            objReader.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Looks up the Permission row for the current user code and this form's name and copies its
    ''' six flags, upper-cased, into the fields. Any "N" disables the matching toolbar button, and
    ''' Save stays enabled while either add or edit is allowed. With no matching row, or an error
    ''' before the row is read, the "Y" defaults stand.
    ''' </summary>
    Private Sub CleckPermission()
        'Check database type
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
        Dim mSql As String = ""
        Dim mFrm As String = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                'Open database
                .ConnectionString = myStrConn
                .Open()
            End With

            'Set command
            mSql = "Select * From Permission Where Usercode=" & AddSqlParam("Usercode", myUserCode) & " "
            mSql &= "And Formname=" & AddSqlParam("Formname", mFrm)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                'Execute sql command
                mySqldr = .ExecuteReader
            End With
            'Keep permission
            With mySqldr
                ' Read is called before HasRows is checked, and only the first matching row is
                ' used.
                .Read()
                If .HasRows = True Then
                    mCanopen = .Item("Canopen").ToString.ToUpper
                    mCanadd = .Item("Canadd").ToString.ToUpper
                    mCanedit = .Item("Canedit").ToString.ToUpper
                    mCandelete = .Item("Candelete").ToString.ToUpper
                    mCanprint = .Item("Canprint").ToString.ToUpper
                    mCandesign = .Item("Candesign").ToString.ToUpper
                    If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                    If mCandelete = "N" Then ToolStripDel.Enabled = False
                    If mCanprint = "N" Then ToolStripPrint.Enabled = False
                    If mCandesign = "N" Then ToolStripDesign.Enabled = False
                    If mCanopen = "N" Then myConn.Close()
                End If
            End With

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Enter and Down send Tab and Up sends Shift+Tab, so the keyboard walks the fields in tab
    ''' order. The function keys mirror the toolbar: F2 save, F3 delete, F4 clear, F5 show report,
    ''' F6 report design, F9 close, and F12 passes the title to SwitchMode.
    ''' </summary>
    Private Sub Frm_machinelocationcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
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

        ' Ctrl+L opens Frm_language unless myVersion is "SS", and the form name is handed over
        ' through the shared myFormParameterStrA.
        If e.Control And e.KeyCode = Keys.L Then
            If Not myVersion = "SS" Then
                myFormParameterStrA = Me.Name
                Dim myForm As New Frm_language
                myForm.Location = New Point(129, 101)
                myForm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_machinelocationcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character handled, since KeyDown has already turned Enter into a Tab.
        If e.KeyChar = Chr(Keys.Enter) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Rebuilds the title in Add mode from mFormtext, empties both boxes and puts the cursor in the
    ''' code box for a new entry.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        TxtMachinelocationcode.Text = ""
        TxtMachinelocationdes.Text = ""
        TxtMachinelocationcode.Focus()
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Does nothing when neither add nor edit is allowed. Otherwise the mode ChkMode reads from the
    ''' title decides the operation, and any mode other than "A" goes to EditData.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

    ''' <summary>
    ''' Rejects a blank or all-space code and asks for confirmation. Then, inside one ReadCommitted
    ''' transaction on the same connection, it checks that the code is not already stored and
    ''' inserts the code and description. The code is saved as typed, not trimmed, and the
    ''' description may be empty. For example, with "A01" stored, saving "A01" in Add mode shows the
    ''' duplicate message and writes nothing.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then Exit Sub
        If Trim(TxtMachinelocationcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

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
        Dim mSql As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                'Open database
                .ConnectionString = myStrConn
                .Open()
                'Begin transaction
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
            End With

            'ตรวจสอบรหัสซ้ำ
            mSql = "Select * From Machinelocationcode Where Machinelocationcode=" & AddSqlParam("Machinelocationcode", TxtMachinelocationcode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                'Execute sql command
                mySqldr = .ExecuteReader
            End With
            With mySqldr
                .Read()
                ' On a duplicate the transaction is never committed, and closing the connection
                ' discards it.
                If .HasRows = True Then
                    MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If
            End With
            mySqldr.Close()

            'Insert command
            myCmd.Parameters.Clear()
            mSql = "Insert Into Machinelocationcode (Machinelocationcode,Machinelocationdes)"
            mSql &= " Values (" & AddSqlParam("Machinelocationcode", TxtMachinelocationcode.Text) & ","
            mSql &= AddSqlParam("Machinelocationdes", TxtMachinelocationdes.Text) & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                'Execute sql command
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            myConn.Close()

            'Clear text 
            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'Roll Back Error
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Confirms, then within one transaction checks that the code exists and updates only its
    ''' description. The code is the key and is never changed. If the code is missing, the title
    ''' switches back to Add so the next save inserts. Example: with "A01" loaded in Edit mode, the
    ''' user types "A02", which does not exist, and leaves the box. The lookup finds nothing, so the
    ''' mode stays Edit. Saving then reaches the not-found branch, which turns the form to Add for
    ''' the retry.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = "N" Then Exit Sub
        If Trim(TxtMachinelocationcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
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
        Dim mSql As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                'Open database
                .ConnectionString = myStrConn
                .Open()
                'Begin transaction
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
            End With

            'ตรวจสอบว่ามีรหัสนี้หรือไม่
            mSql = "Select * From Machinelocationcode Where Machinelocationcode=" & AddSqlParam("Machinelocationcode", TxtMachinelocationcode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                'Execute sql command
                mySqldr = .ExecuteReader
            End With
            With mySqldr
                .Read()
                If .HasRows = False Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Me.Text = SetMode(mFormtext, "Add")
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If
            End With
            mySqldr.Close()

            'Update command
            myCmd.Parameters.Clear()
            ' Placeholders are added description first, then code, matching their order in the
            ' statement as positional binding requires.
            mSql = "Update Machinelocationcode Set "
            mSql &= "Machinelocationdes=" & AddSqlParam("Machinelocationdes", TxtMachinelocationdes.Text) & " "
            mSql &= "Where Machinelocationcode=" & AddSqlParam("Machinelocationcode", TxtMachinelocationcode.Text)
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                'Execute sql command
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            'Clear text 
            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'Roll Back Error
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Leaving the code box with text loads that record if it exists and switches to Edit. An
    ''' unknown code leaves the mode and the description as they were.
    ''' </summary>
    Private Sub TxtMachinelocationcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMachinelocationcode.Leave
        If TxtMachinelocationcode.Text.Length > 0 Then
            ShowMachinelocationcode(TxtMachinelocationcode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Shows the search form modally and reads the chosen code back from the shared
    ''' myFormParameterStrA after it closes. Only a non-blank result is loaded.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim myforms As New Frm_seekmachinelocationcode
        myforms.Location = New Point(129, 101)
        myforms.ShowDialog(Me)

        If Trim(myFormParameterStrA).Length > 0 Then
            ShowMachinelocationcode(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Reads one row by code without a transaction. When the row is found, it fills both boxes and
    ''' sets the title to Edit mode. The early exit tests the untrimmed length, so a code made only
    ''' of spaces is still queried.
    ''' </summary>
    Private Sub ShowMachinelocationcode(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub

        'Check database type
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
        Dim mSql As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                'Open database
                .ConnectionString = myStrConn
                .Open()

            End With
            mSql = "Select * From Machinelocationcode Where Machinelocationcode=" & AddSqlParam("Machinelocationcode", SeekCode)
            'Set command
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                'Execute sql command
                mySqldr = .ExecuteReader
            End With
            With mySqldr
                .Read()
                If .HasRows = True Then
                    Me.Text = SetMode(mFormtext, "Edit")
                    TxtMachinelocationcode.Text = .Item("Machinelocationcode")
                    TxtMachinelocationdes.Text = .Item("Machinelocationdes")
                End If
            End With
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Requires the delete right and a non-blank code, and asks for confirmation. Inside one
    ''' transaction it checks that the code exists before deleting it. Unlike saving, a successful
    ''' delete always clears the form, whatever myClearText holds.
    ''' </summary>
    Private Sub DeleteData()
        'ตรวจสอบการกำหนดสิทธิ์ในการลบข้อมูล'
        If mCandelete = "N" Then Exit Sub
        If Trim(TxtMachinelocationcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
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
        Dim mSql As String = ""

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                'Open database
                .ConnectionString = myStrConn
                .Open()
                'Begin transaction
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
            End With
            'ตรวจสอบ
            mSql = "Select * From Machinelocationcode  Where Machinelocationcode=" & AddSqlParam("Machinelocationcode", TxtMachinelocationcode.Text) & " "
            'Set command
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                'Execute sql command
                mySqldr = .ExecuteReader
            End With
            With mySqldr
                .Read()
                If .HasRows = False Then
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If
            End With
            mySqldr.Close()

            'Delete data
            myCmd.Parameters.Clear()
            mSql = "Delete From Machinelocationcode "
            mSql &= "Where Machinelocationcode=" & AddSqlParam("Machinelocationcode", TxtMachinelocationcode.Text)

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                'Execute sql command
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            myConn.Close()
            ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            'Roll Back Error
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

    ''' <summary>
    ''' "P" shows the report and any other value opens the report designer, each gated by its own
    ''' right. All rows of the table, ordered by code, are loaded into a DataSet table named
    ''' Machinelocationcode. That data is registered with the Stimulsoft report
    ''' Rep_machinelocationcode.mrt, which is read from myReportPath.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        'ตรวจสอบการกำหนดสิทธิ์ในการพิมพ์'
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If

        Dim myDs As DataSet
        'Check database type
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim mReport As New Stimulsoft.Report.StiReport
        Dim mReportName As String = myReportPath & "\Rep_machinelocationcode.mrt"
        Dim mSql As String = ""

        Try
            Cursor.Current = Cursors.WaitCursor
            'Open database
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'เปิดตารางตาม Database type
            mSql = "Select * From Machinelocationcode Order By Machinelocationcode"
            ' The data adapter must match the connection's provider, so it is chosen by the same
            ' database type.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSql, myConn)
            End Select

            myDs = New DataSet
            myAdapter.Fill(myDs, "Machinelocationcode")

            ' Only showing the report requires data; the designer still opens on an empty table.
            If mChkprintdata = "P" Then
                If myDs.Tables("Machinelocationcode").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            ' The report is loaded and compiled with VB as its script language. Its Companyname
            ' and Printname variables are then set from the signed-in company and user, and the
            ' data is registered.
            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mReportName)
            mReport.Compile()

            'Report Load
            mReport("Companyname") = myCompanyName
            mReport("Printname") = myUserName
            mReport.RegData(myDs)
            If mChkprintdata = "P" Then mReport.Show() Else mReport.Design()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' The wait cursor is restored whatever the outcome, including the empty-data exit.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

End Class

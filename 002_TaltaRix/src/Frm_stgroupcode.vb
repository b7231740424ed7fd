' Maintains the Stgroupcode table, a code and its description, through a single-record form that
' can add, edit, delete, look up and print rows on an OleDb, SQL Server or MySQL database selected
' by myDatabasetype. On load the form applies labels and messages from a language file. It then
' reads the user's Permission row to gate each action and starts empty in Add mode. The current
' mode is kept in the form caption: ClearText sets Add and loading an existing code sets Edit, so
' SaveData picks AddData or EditData by reading the caption. Each database method builds new
' shared myConn and myCmd objects, opens them with myStrConn, wraps writes in a ReadCommitted
' transaction and closes the connection before returning.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report

Public Class Frm_stgroupcode 
    ''' <summary>
    ''' Permission flags start as "Y" and are replaced only when a Permission row is found; each
    ''' action is blocked only by an exact "N", so any other stored value allows it.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    ''' <summary>
    ''' Holds the caption as it stands after the language file is applied, so SetMode always builds
    ''' the Add or Edit caption from this base and never from an already-marked caption.
    ''' </summary>
    Private mFormtext As String = ""
    ''' <summary>
    ''' These default message texts are replaced by matching MSG lines in the language file;
    ''' mErrorMsg is used as a prefix with the exception text appended.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? " 
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? " 
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? " 
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !" 
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !" 
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    ''' <summary>
    ''' Order matters: SetLanguage runs before the caption is captured so mFormtext holds the
    ''' applied caption, and permissions are loaded before ClearText puts the form into Add mode.
    ''' </summary>
    Private Sub Frm_stgroupcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        Me.mFormtext = Me.Text
        Call CleckPermission() 
        Call ClearText()
    End Sub
    Private Function ParamMark(ByVal mName As String) As String
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@" & mName
    End Function
    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the startup folder, one comma-separated entry per
    ''' line, where the first field picks the handler; without the file, the built-in texts stay in
    ''' use.
    ''' </summary>
    Private Sub SetLanguage()
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        Dim FileExists As Boolean = System.IO.File.Exists(mFilename)
        If FileExists = False Then
            Exit Sub
        End If
        Using w As IO.StreamReader = IO.File.OpenText(mFilename)
            Dim str As String
            str = w.ReadLine
            Dim strArr() As String
            Dim mType As String
            While Not str Is Nothing
                ' For example, a line "MSG,DEL,..." gives strArr(0) = "MSG" and strArr(1) = "DEL",
                ' so only mDeleteMsg is replaced with the text ShowLangMSG returns.
                strArr = Split(str, ",")
                mType = Trim(strArr(0))
                If mType = "LAB" Or mType = "BTN" Or mType = "CHB" Or mType = "TOT" Or mType = "GRB" Or mType = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, strArr)
                End If
                If mType = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, strArr)
                End If
                If mType = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, strArr)
                End If
                If mType = "FRM" Then
                    Call ShowLangForm(Me, strArr)
                End If
                ' TST and TSP lines both go to the tool strip handler, while LAB, BTN, CHB, TOT,
                ' GRB and TAB lines share ShowLangText with the tooltip.
                If mType = "TST" Or mType = "TSP" Then
                    Call ShowLangToolStrip(Me, strArr)
                End If
                If mType = "MSG" Then
                    If strArr(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(strArr(1), strArr)
                    End If
                    If strArr(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(strArr(1), strArr)
                    End If
                    If strArr(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(strArr(1), strArr)
                    End If
                    If strArr(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(strArr(1), strArr)
                    End If
                    If strArr(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(strArr(1), strArr)
                    End If
                    If strArr(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(strArr(1), strArr)
                    End If
                    If strArr(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(strArr(1), strArr)
                    End If
                End If
                str = w.ReadLine
                ' Reading stops at the first blank or whitespace-only line as well as at end of
                ' file, because Trim of Nothing returns an empty string; entries after a blank
                ' line are never applied.
                If Trim(str).Length = 0 Then
                    Exit While
                End If
            End While
            w.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Looks up the row for myUserCode and this form's Name in Permission, stores the six flags,
    ''' and disables the matching tool strip buttons.
    ''' </summary>
    Private Sub CleckPermission()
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
        Dim mFormname As String = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Permission Where Usercode=" & ParamMark("Usercode") & " "
            mSql = mSql & "And Formname=" & ParamMark("Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue(ParamMark("Usercode"), myUserCode)
                .Parameters.AddWithValue(ParamMark("Formname"), mFormname)
                mySqldr = .ExecuteReader
            End With
            ' Read moves onto the first row so Item can read its columns; HasRows then decides
            ' whether any row matched, and when none did every flag stays "Y".
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                Me.mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                Me.mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                Me.mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                Me.mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                Me.mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Save stays enabled while either add or edit is allowed, because SaveData can
                ' send the save to either path depending on the mode.
                If Me.mCanadd = "N" And Me.mCanedit = "N" Then ToolStripSave.Enabled = False
                If Me.mCandelete = "N" Then ToolStripDel.Enabled = False
                If Me.mCanprint = "N" Then ToolStripPrint.Enabled = False
                If Me.mCandesign = "N" Then ToolStripDesign.Enabled = False
                If Me.mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(Me.mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward and Up moves it back by sending Tab or Shift+Tab, so
    ''' fields can be walked without the mouse.
    ''' </summary>
    Private Sub Frm_stgroupcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        ' The function keys call the same methods as the toolbar buttons, and each of those
        ' methods checks its permission flag again, so a disabled button does not leave its key as
        ' a way round the check.
        If e.KeyCode = Keys.F2 Then Call SaveData()
        If e.KeyCode = Keys.F3 Then Call DeleteData()
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F5 Then Call PrintData("P")
        If e.KeyCode = Keys.F6 Then Call PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
        ' Ctrl+L passes this form's name to the language editor through myFormParameterStrA and
        ' opens it modally; it does nothing when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim frm As New Frm_language
            frm.Location = New System.Drawing.Point(129, 101)
            frm.ShowDialog()
        End If
    End Sub

    Private Sub Frm_stgroupcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character handled after KeyDown has already turned Enter into a Tab, so
        ' the focused control does not process the Enter key as well.
        If Asc(e.KeyChar) = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Resets the form to Add mode with both fields empty and the cursor in the code box, ready for
    ''' a new entry.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        Me.TxtStgroupcode.Text = ""
        Me.TxtStgroupdes.Text = ""
        Me.TxtStgroupcode.Focus()
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    ''' <summary>
    ''' Dispatches by the caption mode: after ClearText the caption is in Add mode and AddData runs;
    ''' after a code was loaded by ShowStgroupcode it is in Edit mode and EditData runs.
    ''' </summary>
    Private Sub SaveData()
        If Me.mCanadd = "N" And Me.mCanedit = "N" Then
            Exit Sub
        End If
        If ChkMode(Me.Text) = "A" Then Call AddData() Else Call EditData()
    End Sub
    ''' <summary>
    ''' Inserts a new code after checking that a code was typed, that the user confirms and that the
    ''' code does not already exist; the description may be empty.
    ''' </summary>
    Private Sub AddData()
        If Me.mCanadd = "N" Then
            Exit Sub
        End If
        If Trim(Me.TxtStgroupcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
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
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The duplicate check and the insert share one transaction, so the insert is committed
            ' only after the existence check has passed on the same connection.
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From Stgroupcode Where Stgroupcode=" & ParamMark("Stgroupcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue(ParamMark("Stgroupcode"), Me.TxtStgroupcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' An existing row with this code ends the add with the duplicate message; the
            ' connection is closed without a commit, so nothing is written.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before the same command and connection run the insert.
            mySqldr.Close()
            mSql = "Insert Into Stgroupcode (Stgroupcode,Stgroupdes)"
            mSql = mSql & " Values (" & ParamMark("Stgroupcode") & ","
            mSql = mSql & ParamMark("Stgroupdes") & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue(ParamMark("Stgroupcode"), Me.TxtStgroupcode.Text)
                .Parameters.AddWithValue(ParamMark("Stgroupdes"), Me.TxtStgroupdes.Text)
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            myConn.Close()
            ' The fields are cleared after a successful insert only when myClearText is "Y";
            ' otherwise the saved values stay on screen.
            If myClearText = "Y" Then Call ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback is wrapped in its own Try because the failure may have happened before the
            ' transaction began or after it had ended, and a second error must not hide the first
            ' message.
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Updates the description of an existing code after the same input and confirmation checks as
    ''' AddData, inside one transaction.
    ''' </summary>
    Private Sub EditData()
        If Me.mCanedit = "N" Then
            Exit Sub
        End If
        If Trim(Me.TxtStgroupcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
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
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From Stgroupcode Where Stgroupcode=" & ParamMark("Stgroupcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue(ParamMark("Stgroupcode"), Me.TxtStgroupcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' When the code no longer exists, the form switches back to Add mode, so the next save
            ' of the same fields inserts it instead of updating.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.Text = SetMode(mFormtext, "Add")
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            ' Only Stgroupdes is changed; the code is the key used to find the row, so changing
            ' the code text and saving in Edit mode updates a different row or reports not found.
            mSql = "Update Stgroupcode Set "
            mSql = mSql & "Stgroupdes=" & ParamMark("Stgroupdes") & " "
            mSql = mSql & "Where Stgroupcode=" & ParamMark("Stgroupcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                ' The description is added before the code to match the order of the markers in
                ' the SQL, which OleDb needs because it binds "?" by position.
                .Parameters.AddWithValue(ParamMark("Stgroupdes"), Me.TxtStgroupdes.Text)
                .Parameters.AddWithValue(ParamMark("Stgroupcode"), Me.TxtStgroupcode.Text)
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            If myClearText = "Y" Then Call ClearText()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTr.Rollback()
            Catch
            End Try
        Finally
            ' Not-found (above) and ClearText set Add mode; otherwise the form stays in Edit mode.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the code box with text loads that code; if it exists the form switches to Edit mode,
    ''' and if not the typed values and the mode stay as they were.
    ''' </summary>
    Private Sub TxtStgroupcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtStgroupcode.Leave
        If Me.TxtStgroupcode.Text.Length > 0 Then Call ShowStgroupcode(Me.TxtStgroupcode.Text)
    End Sub

    ''' <summary>
    ''' Opens the lookup form modally and then loads whatever non-blank code myFormParameterStrA
    ''' holds once the dialog closes.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim frm As New Frm_seekstgroupcode
        frm.Location = New System.Drawing.Point(129, 101)
        frm.ShowDialog(Me)
        If Trim(myFormParameterStrA).Length > 0 Then Call ShowStgroupcode(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Reads one Stgroupcode row by code without a transaction; when found it sets Edit mode and
    ''' fills both boxes from the stored values, so an existing code is shown in its stored form.
    ''' </summary>
    Private Sub ShowStgroupcode(ByVal SeekCode As String)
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
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Stgroupcode Where Stgroupcode=" & ParamMark("Stgroupcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue(ParamMark("Stgroupcode"), SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' No match leaves the form untouched, so a code that is not found can still be saved
            ' as a new one in Add mode.
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(Me.mFormtext, "Edit")
                Me.TxtStgroupcode.Text = mySqldr.Item("Stgroupcode") 
                Me.TxtStgroupdes.Text = mySqldr.Item("Stgroupdes") 
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub
    ''' <summary>
    ''' Deletes the row for the typed code after a permission check, a non-empty code check and a
    ''' confirmation; the existence check and the delete share one transaction.
    ''' </summary>
    Private Sub DeleteData()
        If Me.mCandelete = "N" Then
            Exit Sub
        End If
        If Trim(Me.TxtStgroupcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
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
        Dim mSql As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From Stgroupcode  Where Stgroupcode=" & ParamMark("Stgroupcode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue(ParamMark("Stgroupcode"), Me.TxtStgroupcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' A missing code ends the delete with the not-found message and no commit, so an empty
            ' delete is never run.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()
            mSql = "Delete From Stgroupcode "
            mSql = mSql & "Where Stgroupcode=" & ParamMark("Stgroupcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue(ParamMark("Stgroupcode"), Me.TxtStgroupcode.Text)
                .ExecuteNonQuery()
            End With
            myTr.Commit()
            myConn.Close()
            ' After a delete the form is always cleared back to Add mode, whatever myClearText
            ' holds, so the removed code is not left on screen in Edit mode.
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

    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub

    ''' <summary>
    ''' Loads all Stgroupcode rows ordered by code into Rep_stgroupcode.mrt under myReportPath; "P"
    ''' previews the report and any other value opens the report designer, each gated by its own
    ''' permission flag.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        If mChkprintdata = "P" Then
            If Me.mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If Me.mCandesign = "N" Then
                Exit Sub
            End If
        End If

        ' Only a connection is created here, because the data adapter below builds its own command
        ' for the provider chosen by myDatabasetype.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select
        Dim myReport As New StiReport
        Dim mySource As String = myReportPath & "\Rep_stgroupcode.mrt"
        Dim mySql As String = ""
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Stgroupcode Order By Stgroupcode"
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mySql, (myConn))
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mySql, (myConn))
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySql, (myConn))
            End Select
            Dim myDataset As New DataSet
            ' The DataSet table is named "Stgroupcode", and RegData passes it to the report under
            ' that name.
            myAdapter.Fill(myDataset, "Stgroupcode")
            ' Only preview refuses an empty table; the designer still opens with no rows so the
            ' layout can be edited.
            If mChkprintdata = "P" Then
                If myDataset.Tables("Stgroupcode").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            ' The script language is set before Load and Compile, and the Companyname and
            ' Printname variables are set on the compiled report before the data is registered and
            ' the report is shown.
            myReport.ScriptLanguage = StiReportLanguageType.VB
            myReport.Load(mySource)
            myReport.Compile()

            myReport("Companyname") = myCompanyName
            myReport("Printname") = myUserName
            myReport.RegData(myDataset)
            ' Show previews the filled report and Design opens the designer with the same data and
            ' variables.
            If mChkprintdata = "P" Then
                myReport.Show()
            Else
                myReport.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' The wait cursor is restored in Finally, so it is reset whether the report opened,
            ' the table was empty or an error was shown.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
End Class

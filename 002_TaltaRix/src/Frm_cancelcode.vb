' Maintains the Cancelcode table, one row per code with two description columns, through a form
' that adds, edits, deletes, looks up and prints records on an Access (OleDb), SQL Server or MySQL
' database chosen by the shared myDatabasetype. The current mode is kept in the form title.
' ClearText stamps it Add, a successful lookup in ShowCancelcode stamps it Edit, and SaveData
' reads it back through ChkMode to choose AddData or EditData. Load must run SetLanguage before
' mFormtext captures the title, and CleckPermission before any action, because save, add, edit,
' delete and print all check the flags it sets. Each database routine rebuilds the shared myConn
' and myCmd for the provider, opens the connection, runs its statements and closes it before
' returning.
Imports MySql.Data.MySqlClient

Public Class Frm_cancelcode
    ''' <summary>
    ''' Permission flags start as Y, which allows the action. CleckPermission overwrites them only
    ''' when a Permission row exists for this user and form. Only the exact upper-cased value N
    ''' blocks an action, so a blank or any other stored value still allows it.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    ''' <summary>
    ''' Base title captured on load after translation. SetMode and the mode checks build on it.
    ''' </summary>
    Private mFormtext As String = ""
    ''' <summary>
    ''' Default message texts. SetLanguage replaces each one when the language file has a matching
    ''' MSG line. mErrorMsg is put in front of every exception message shown by this form.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    Private Sub Frm_cancelcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters here. Translation changes Me.Text before it is saved as mFormtext, and
        ' permissions are loaded before ClearText puts the form into Add mode.
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
    Private Sub SetLanguage()
        ' The file is Language\<form name>.ns under the program folder. When it is missing, the
        ' translations are skipped and every message keeps its default.
        Dim Path As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        Dim sLine As String
        Dim sign As String
        Dim Language() As String

        If Not System.IO.File.Exists(Path) Then
            Exit Sub
        Else
            Using st As System.IO.StreamReader = System.IO.File.OpenText(Path)
                sLine = st.ReadLine
                Do Until sLine Is Nothing
                    ' Binary compare split on commas. For a line MSG,ADD,..., Language(0) is MSG
                    ' and Language(1) is ADD, which replaces mAddMsg.
                    Language = Split(sLine, ",", , CompareMethod.Binary)
                    sign = Trim(Language(0))
                    ' Each control tag is handed to a shared ShowLang helper along with the whole
                    ' split line. Unknown tags are ignored.
                    If sign = "LAB" Or sign = "BTN" Or sign = "CHB" Or sign = "TOT" Or sign = "GRB" Or sign = "TAB" Then
                        Call ShowLangText(Me, TabControl, ToolTip, Language)
                    End If
                    If sign = "RBT" Then
                        Call ShowLangRadio(Me, TabControl, Language)
                    End If
                    If sign = "CMB" Then
                        Call ShowLangCombo(Me, TabControl, Language)
                    End If
                    If sign = "FRM" Then
                        Call ShowLangForm(Me, Language)
                    End If
                    If sign = "TST" Or sign = "TSP" Then
                        Call ShowLangToolStrip(Me, Language)
                    End If
                    If sign = "MSG" Then
                        If Language(1) = "ADD" Then
                            mAddMsg = ShowLangMSG(Language(1), Language)
                        End If
                        If Language(1) = "EDT" Then
                            mEditMsg = ShowLangMSG(Language(1), Language)
                        End If
                        If Language(1) = "DEL" Then
                            mDeleteMsg = ShowLangMSG(Language(1), Language)
                        End If
                        If Language(1) = "WAN" Then
                            mWarningMsg = ShowLangMSG(Language(1), Language)
                        End If
                        If Language(1) = "DUP" Then
                            mDupMsg = ShowLangMSG(Language(1), Language)
                        End If
                        If Language(1) = "NFD" Then
                            mNotFoundMsg = ShowLangMSG(Language(1), Language)
                        End If
                        If Language(1) = "ERR" Then
                            mErrorMsg = ShowLangMSG(Language(1), Language)
                        End If
                    End If
                    sLine = st.ReadLine()
                    ' VB's Trim turns Nothing into an empty string, so this ends the loop at end
                    ' of file and also at the first blank line. Entries after a blank line are not
                    ' read. The first line is not checked for blank.
                    If Trim(sLine).Length = 0 Then
                        Exit Do
                    End If
                Loop
                st.Close()
            End Using
        End If
    End Sub

    Private Function ParamName(ByVal mName As String) As String
        If myDatabasetype = 0 Then
            Return "?"
        Else
            Return "@" & mName
        End If
    End Function

    ''' <summary>
    ''' Loads this user's row from Permission for this form name and disables the toolbar buttons
    ''' whose flag is N.
    ''' </summary>
    Private Sub CleckPermission()
        'สร้าง Connection
        Select Case myDatabasetype
            Case 0 'access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mySqlStr As String = ""
        Dim myFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            mySqlStr = "Select * From Permission Where Usercode=" & ParamName("Usercode") & " "
            mySqlStr = mySqlStr & "And Formname=" & ParamName("Formname")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", myFormname)
                mySqldr = .ExecuteReader
            End With
            ' Read moves to the first row so the Item calls below read it. With no matching row
            ' the flags keep their Y defaults and every button stays enabled.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                Me.mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                Me.mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                Me.mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                Me.mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                Me.mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                Me.mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' One Save button serves both add and edit, so it is disabled only when both are
                ' refused. AddData and EditData each recheck their own flag.
                If mCanadd = "N" And mCanedit = "N" Then 'ไม่ให้เพิ่มและแก้ไข
                    ToolStripSave.Enabled = False
                End If
                If mCandelete = "N" Then 'ไม่ให้ลบ
                    ToolStripDel.Enabled = False
                End If
                If mCanprint = "N" Then 'ไม่ให้พิมพ์
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then 'ไม่ให้ออกแบบ
                    ToolStripDesign.Enabled = False
                End If
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If

            myConn.Close()

        Catch ex As Exception
            ' An error here leaves the flags as far as they were set, Y by default, and the form
            ' still opens.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Enter and Down send Tab and Up sends Shift+Tab to move focus between fields. F2 to F6 run
    ''' save, delete, clear, print and design. F9 closes the form.
    ''' </summary>
    Private Sub Frm_cancelcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' SaveData picks add or edit from the title text, so the title returned here changes
            ' what F2 does next.
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control = True And e.KeyCode = Keys.L Then
            ' The form name is passed to Frm_language through the shared myFormParameterStrA,
            ' which BtnSeek_Click also reads after its dialog closes.
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim mylanguage As New Frm_language
                mylanguage.Location = New Point(129, 101)
                mylanguage.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_cancelcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character handled so it is not processed further after KeyDown has
        ' already turned it into a Tab.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' Putting the title into Add mode means the next save inserts a new code.
        Me.Text = SetMode(mFormtext, "Add")
        TxtCancelcode.Text = ""
        TxtCanceldes1.Text = ""
        TxtCanceldes2.Text = ""
        TxtCancelcode.Focus()
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    ''' <summary>
    ''' Routes F2 and the Save button to the right routine. The combined check only short-cuts the
    ''' case where both add and edit are refused.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then 'ไม่ให้เพิ่มและแก้ไข
            Exit Sub
        End If

        'ตรวจสอบโหมด ว่าเป็น Add , Edit ,View
        Dim mode As String
        ' ChkMode returning A means add. Any other result, including a title from SwitchMode, goes
        ' to EditData.
        mode = ChkMode(Me.Text.ToString)
        If mode = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If
    End Sub
    ''' <summary>
    ''' Inserts a new code after checking for a blank code, getting confirmation and checking the
    ''' table for a duplicate.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = "N" Then 'ไม่ให้เพิ่ม
            Exit Sub
        End If

        'ตรวจสอบจำนวน Text 
        If Trim(TxtCancelcode.Text).Length = 0 Then
            ' Trim applies only to this check. A code of spaces alone is refused, but a non-blank
            ' code such as " A1" is stored with its spaces, because the parameter uses the
            ' untrimmed text.
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        'ตรวจสอบความถูกต้อง
        If MessageBox.Show(mAddMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        'สร้าง Connection 
        Select Case myDatabasetype
            Case 0 'access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mySqlStr As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
                ' The duplicate check and the insert share one ReadCommitted transaction on the
                ' same connection. The insert is committed only after the check has passed.
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
            End With
            'เช็คข้อมูลซ้ำ***************
            mySqlStr = "Select * From  Cancelcode Where Cancelcode=" & ParamName("Cancelcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Cancelcode", TxtCancelcode.Text)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' One existing row with the same code is enough to refuse the insert. The reader is
            ' closed first because the command is reused for the insert.
            If mySqldr.HasRows = True Then
                MessageBox.Show(mDupMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            'สร้างคำสั่ง Insert *********************

            mySqlStr = "Insert Into Cancelcode (Cancelcode,Canceldes1,Canceldes2) "
            ' The parameters are added below in the same order as these placeholders (code,
            ' description 1, description 2), as Access's positional ? form requires.
            mySqlStr = mySqlStr & "Values (" & ParamName("Cancelcode") & ","
            mySqlStr = mySqlStr & ParamName("Canceldes1") & ","
            mySqlStr = mySqlStr & ParamName("Canceldes2") & ")"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Cancelcode", TxtCancelcode.Text)
                .Parameters.AddWithValue("@Canceldes1", TxtCanceldes1.Text)
                .Parameters.AddWithValue("@Canceldes2", TxtCanceldes2.Text)
                .ExecuteNonQuery()
            End With

            ' Commit before the optional clear, so the row is stored whether or not the form is
            ' reset.
            myTr.Commit()
            myConn.Close()

            ' If myClearText is not Y, the values and the Add title stay. Pressing F2 again then
            ' reaches the duplicate check and is refused.
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The error may come before or after the transaction could be rolled back, so any
            ' error raised by Rollback is ignored. Finally still closes the connection after Exit
            ' Sub.
            Try
                myTr.Rollback()
            Catch
            End Try
            Exit Sub
        Finally
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Updates only the two descriptions of the row whose code is in TxtCancelcode. The code itself
    ''' is the key and this statement does not set it, so renaming a code means deleting it and
    ''' adding it again.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = "N" Then 'ไม่ให้แก้ไข
            Exit Sub
        End If
        'ตรวจสอบจำนวน Text 
        If Trim(TxtCancelcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        'ตรวจสอบความถูกต้อง
        If MessageBox.Show(mEditMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        'สร้าง Connection 
        Select Case myDatabasetype
            Case 0 'access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mySqlStr As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
                ' The existence check and the update share this transaction, so the update runs
                ' only when the row was found inside it.
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
            End With

            'เช็คข้อมูลมีอยู่ก่อนแก้ไข *****************************
            mySqlStr = "Select * From  Cancelcode Where Cancelcode=" & ParamName("Cancelcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Cancelcode", TxtCancelcode.Text)
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' After this switch to Add, the next save inserts the typed code instead of trying
                ' to edit a row that is not there.
                Me.Text = SetMode(mFormtext, "Add")
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            '**** Update ************
            mySqlStr = "Update Cancelcode Set "
            ' SET columns come before WHERE, so the positional order is Canceldes1, Canceldes2,
            ' then Cancelcode.
            mySqlStr = mySqlStr & "Canceldes1=" & ParamName("Canceldes1") & ","
            mySqlStr = mySqlStr & "Canceldes2=" & ParamName("Canceldes2") & " "
            mySqlStr = mySqlStr & "Where Cancelcode=" & ParamName("Cancelcode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                ' Added in the same order as the placeholders above, which the Access ? form
                ' depends on.
                .Parameters.AddWithValue("@Canceldes1", TxtCanceldes1.Text)
                .Parameters.AddWithValue("@Canceldes2", TxtCanceldes2.Text)
                .Parameters.AddWithValue("@Cancelcode", TxtCancelcode.Text)
                .ExecuteNonQuery()
            End With

            myTr.Commit()
            myConn.Close()

            ' As in AddData, the form is cleared only when myClearText is Y. Otherwise it stays in
            ' Edit mode on the same code.
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
            Exit Sub
        Finally
            ' Not-found (above) and ClearText set Add mode; otherwise the form stays in Edit mode.
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub
    ''' <summary>
    ''' Deletes the row whose code is in TxtCancelcode, after the blank check, confirmation and an
    ''' existence check in the same transaction.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = "N" Then 'ไม่ให้ลบ
            Exit Sub
        End If
        'ตรวจสอบจำนวน Text 
        If Trim(TxtCancelcode.Text).Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        'ตรวจสอบความถูกต้อง
        If MessageBox.Show(mDeleteMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        'สร้าง Connection 
        Select Case myDatabasetype
            Case 0 'access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mySqlStr As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
                myTr = .BeginTransaction(IsolationLevel.ReadCommitted)
            End With

            'เช็คข้อมูลมีอยู่ก่อนลบ *****************************
            mySqlStr = "Select * From  Cancelcode Where Cancelcode=" & ParamName("Cancelcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Cancelcode", TxtCancelcode.Text)
                mySqldr = .ExecuteReader()
            End With
            mySqldr.Read()
            ' A missing code is reported and nothing is deleted. Unlike EditData, the mode title
            ' is left unchanged.
            If mySqldr.HasRows = False Then
                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            End If
            mySqldr.Close()

            '*********** ลบข้อมูล ********************
            mySqlStr = "Delete From Cancelcode "
            mySqlStr = mySqlStr & "Where Cancelcode=" & ParamName("Cancelcode")
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Transaction = myTr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Cancelcode", TxtCancelcode.Text)
                .ExecuteNonQuery()
            End With

            myTr.Commit()
            myConn.Close()

            ' A successful delete clears the form regardless of myClearText, so the title returns
            ' to Add and the deleted values are no longer shown.
            ClearText()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTr.Rollback()
            Catch
            End Try
            Exit Sub
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub TxtCancelcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCancelcode.Leave
        ' No Trim here, so a code of spaces alone still triggers a lookup, which finds nothing
        ' unless such a code is stored.
        If TxtCancelcode.Text.Length > 0 Then
            Call ShowCancelcode(TxtCancelcode.Text)
        End If
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        ' The dialog is modal with this form as owner. Execution resumes below only after it
        ' closes.
        Dim myForm As New Frm_seekcancelcode
        myForm.Location = New Point(129, 101)
        myForm.ShowDialog(Me)

        ' The chosen code is read from the shared myFormParameterStrA after the dialog closes. An
        ' empty or blank value loads nothing.
        If Trim(myFormParameterStrA).Length > 0 Then
            Call ShowCancelcode(myFormParameterStrA)
        End If
    End Sub
    ''' <summary>
    ''' Loads one code into the text boxes and switches the title to Edit. When no row matches, the
    ''' fields and mode are left as they were. Example: on a cleared Add form, leaving the code box
    ''' with an unknown code keeps Add mode, so F2 inserts it.
    ''' </summary>
    Private Sub ShowCancelcode(ByVal SeekCode As String)
        Dim mySqlStr As String
        ' The Leave handler already skips empty text, but BtnSeek passes a value that has only
        ' been checked after trimming.
        If SeekCode.Length = 0 Then
            Exit Sub
        End If
        'สร้าง Connection 
        Select Case myDatabasetype
            Case 0 'access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        mySqlStr = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            mySqlStr = "Select * From Cancelcode Where Cancelcode=" & ParamName("Cancelcode") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlStr
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Cancelcode", SeekCode)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Edit mode is set only on a match, before the fields are filled. This is the path
                ' that makes the next save an update.
                Me.Text = SetMode(mFormtext, "Edit")
                TxtCancelcode.Text = mySqldr.Item("Cancelcode")
                TxtCanceldes1.Text = mySqldr.Item("Canceldes1")
                TxtCanceldes2.Text = mySqldr.Item("Canceldes2")
            End If
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub
    ''' <summary>
    ''' P shows the report for viewing. Any other value opens the report designer. Both load every
    ''' Cancelcode row, ordered by code, into a DataSet table named Cancelcode and give it to the
    ''' Stimulsoft report file from myReportPath.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim da As DataSet
        Dim Path As String
        Dim report As Stimulsoft.Report.StiReport
        Dim mySqlStr As String

        ' The view path checks print permission and the designer path checks design permission.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If

        'สร้าง Connection 
        Select Case myDatabasetype
            ' Only a connection is created here. The adapter below is given its own provider
            ' command.
            Case 0 'access
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        report = New Stimulsoft.Report.StiReport
        Path = myReportPath & "\Rep_cancelcode.mrt"
        mySqlStr = ""

        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            'เตรียมพิมพ์****************
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            'ตรวจสอบข้อมูลเลข
            mySqlStr = "Select * From Cancelcode Order By Cancelcode"

            Select Case myDatabasetype
                Case 0 'access
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlStr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlStr, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mySqlStr, myConn)
            End Select
            da = New DataSet
            ' The table name given to Fill is the name the empty check below looks up.
            myAdapter.Fill(da, "Cancelcode")

            ' The empty-table check applies only to viewing, so the designer still opens when the
            ' table has no rows.
            If mChkprintdata = "P" Then
                If da.Tables("Cancelcode").Rows.Count = 0 Then 'ไม่พบข้อมูล
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            report.Load(Path)
            ' The report is compiled before Companyname and Printname are set. The DataSet is then
            ' registered as its data.
            report.Compile()
            report("Companyname") = myCompanyName
            report("Printname") = myUserName
            report.RegData(da)
            If mChkprintdata = "P" Then
                report.Show()
            Else
                report.Design()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Finally
            ' Runs on every exit, including the empty-data return, so the wait cursor is reset.
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
End Class

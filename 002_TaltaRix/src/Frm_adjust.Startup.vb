' Handles the startup and key handling of the adjustment entry form. On load it builds the
' language file from the form's controls, applies translated captions and messages, reads the
' current user's permission row to disable toolbar buttons, and resets the entry fields.
' SetLanguage must run before the title is saved in mFormtext and before CleckPermission, because
' ClearText builds the mode title from mFormtext and CleckPermission's error box uses mErrorMsg,
' both of which the language file can set. Keyboard shortcuts route to the save, delete, clear,
' print and close actions.
Partial Public Class Frm_adjust
    Inherits System.Windows.Forms.Form

#Region "Temp Language"
#End Region

    Private Sub Frm_adjust_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before SetLanguage reads the language file.
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub
  
    Private Sub SetLanguage()
        ' The file is named after the form, for example "Frm_adjust.ns" in the Language folder
        ' under the startup path; if it is absent, default captions and messages stay.
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        If System.IO.File.Exists(mFilename) = False Then Exit Sub
        Using strRd As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            ' Both lists are emptied before any line is read, even if the file has no CMB or GRDRP
            ' lines.
            ComboKeeptype.Items.Clear()
            RpCausecode.Items.Clear()
            Dim strLine As String = strRd.ReadLine
            Do Until strLine Is Nothing
                ' Each line is comma separated and its first field is a tag that picks the
                ' handler. For example, "MSG,DEL,..." stores its text in mDeleteMsg.
                Dim strsplit() As String = Split(strLine, ",")
                Dim strType As String = Trim(strsplit(0))
                If strType = "LAB" Or strType = "BTN" Or strType = "CHB" _
                    Or strType = "TOT" Or strType = "GRB" Or strType = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, strsplit)
                End If
                If strType = "RBT" Then Call ShowLangRadio(Me, TabControl, strsplit)
                If strType = "CMB" Then Call ShowLangCombo(Me, TabControl, strsplit)
                If strType = "FRM" Then Call ShowLangForm(Me, strsplit)
                If strType = "TST" Or strType = "TSP" Then Call ShowLangToolStrip(Me, strsplit)
                If strType = "GRD" Then Call ShowLangGrid(Me, GridView, strsplit)
                If strType = "GRDRP" Then Call ShowLangRpComboEdit(Me, RpCausecode, strsplit)
                If strType = "MSG" Then
                    If strsplit(1) = "ADD" Then mAddMsg = ShowLangMSG(strsplit(1), strsplit)
                    If strsplit(1) = "EDT" Then mEditMsg = ShowLangMSG(strsplit(1), strsplit)
                    If strsplit(1) = "DEL" Then mDeleteMsg = ShowLangMSG(strsplit(1), strsplit)
                    If strsplit(1) = "WAN" Then mWarningMsg = ShowLangMSG(strsplit(1), strsplit)
                    If strsplit(1) = "DUP" Then mDupMsg = ShowLangMSG(strsplit(1), strsplit)
                    If strsplit(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(strsplit(1), strsplit)
                    If strsplit(1) = "ERR" Then mErrorMsg = ShowLangMSG(strsplit(1), strsplit)
                    If strsplit(1) = "CHR" Then mChkReturn = ShowLangMSG(strsplit(1), strsplit)
                End If
                strLine = strRd.ReadLine()
                ' Reading stops at end of file or at the first blank line, since Trim of Nothing
                ' gives an empty string. Lines after a blank line are ignored.
                If Trim(strLine).Length = 0 Then Exit Do
            Loop
            strRd.Close()
        End Using
    End Sub
  
    Private Sub Frm_adjust_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward with a simulated Tab, and Up moves it back with
        ' Shift+Tab.
        If e.KeyCode = Keys.Enter Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Down Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Up Then SendKeys.SendWait("+{Tab}")
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then Call DeleteData()
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F5 Then Call PrintData("P")
        If e.KeyCode = Keys.F6 Then Call PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
        ' Ctrl+L opens the language editor for this form, passing the form name through
        ' myFormParameterStrA, except when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim ofrm As New Frm_language
            ofrm.Location = New Point(129, 101)
            ofrm.ShowDialog()
        End If
    End Sub
    Private Sub Frm_adjust_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled after KeyDown has already turned it into a Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    Private Sub CleckPermission()
        ' Picks the connection and command classes from the configured database type.
        Select Case myDatabasetype
            Case DatabaseType.Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.SqlServer
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MySql
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim strSQL As String = ""
        Dim myFormName As String = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim strUserParam As String = "@Usercode"
            Dim strFormParam As String = "@Formname"
            ' Access uses positional "?" placeholders, so the parameters below must be added in
            ' the same order as in the SQL: user code first, then form name.
            If myDatabasetype = DatabaseType.Access Then strUserParam = "?" : strFormParam = "?"
            strSQL = "Select * From Permission Where Usercode=" & strUserParam & " "
            strSQL += "And Formname=" & strFormParam

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSQL
                .Connection = myConn
                Dim prmUser As Object = .CreateParameter()
                prmUser.ParameterName = "@Usercode"
                ' A Nothing user code is sent as an empty string.
                prmUser.Value = If(myUserCode, "")
                .Parameters.Add(prmUser)
                Dim prmForm As Object = .CreateParameter()
                prmForm.ParameterName = "@Formname"
                prmForm.Value = myFormName
                .Parameters.Add(prmForm)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read.
            mySqldr.Read()
            ' If no row matches, every toolbar button keeps its current state.
            If mySqldr.HasRows = True Then
                '=== For Security Part ===
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                '=== For Security Part ===

                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False
                If mCandelete = "N" Then ToolStripDel.Enabled = False
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If

            myConn.Close()
        Catch ex As Exception
            ' mErrorMsg prefixes the exception text and may come from the language file's MSG,ERR
            ' line.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()

        ' Returns the form to Add mode, with the title built from the text saved at load.
        Text = SetMode(mFormtext, "Add")
        mChkLoop = False
        ' The date and time default to the current moment.
        TxtDocno.Text = "" : TxtDays.DateTime = Now : TxtTimes.Text = Timenow()
        ' This needs at least one item in the list, which SetLanguage clears before reading the
        ' file.
        ComboKeeptype.SelectedIndex = 0
        ' The person defaults to the logged-in user.
        TxtPersoncode.Text = myUserCode : TxtPersonname.Text = myUserName
        TxtCarcode.Text = "" : TxtCarregno.Text = ""
        TxtTotalcost.Value = 0 : TxtComments.Text = ""
        Call SetTemp()
        mChkrundoc = "N"
        TxtDocno.Focus()
        ' mChkLoop is False only while the fields above are being reset.
        mChkLoop = True
    End Sub

End Class

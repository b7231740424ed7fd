' Sets up a report form: on load it applies translated captions and messages, checks the current
' user's rights for this form, then resets all inputs. Translations come from a comma-separated
' file named after the form, where the first field of each line picks which shared helper applies
' the rest. Permissions are read through the shared connection and command objects (myConn,
' myCmd), whose concrete provider is chosen by myDatabasetype. Keyboard shortcuts and toolbar
' buttons send print and design requests to PrintData, with "P" for print and "D" for design.
Imports System.IO
Partial Public Class Frm_repapcode
    Inherits System.Windows.Forms.Form

    'Language--------------------------------------------------

    'Language--------------------------------------------------
    Private Sub Frm_repapcode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order matters: captions and messages are loaded before CleckPermission, so mErrorMsg
        ' already holds its translated prefix if the permission query fails. mFormtext is recorded
        ' after translation, so it keeps the translated title.
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
    ''' <summary>
    ''' If the language file is missing, the method returns before clearing the combos, so the
    ''' designer's captions and items stay in place.
    ''' </summary>
    Private Sub SetLanguage()
        Dim myLangfile As String
        myLangfile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(myLangfile) Then
            Exit Sub
        End If
        ' All six combos are emptied before reading the file. ClearText later sets SelectedIndex 0
        ' on four of them, which throws on an empty list, so the file must supply their items.
        ComboMonth.Items.Clear()
        ComboAplevel.Items.Clear()
        ComboAptype.Items.Clear()
        ComboMonth2.Items.Clear()
        ComboAplevel2.Items.Clear()
        ComboAptype2.Items.Clear()
        Using sr As StreamReader = File.OpenText(myLangfile)
            Dim str As String = sr.ReadLine()
            Dim strMode As String
            While (Not str Is Nothing)
                Dim s() As String
                s = Split(str, ",")
                strMode = Trim(s(0))
                If strMode = "LAB" Or strMode = "BTN" Or strMode = "CHB" Or strMode = "TOT" Or strMode = "GRB" Or strMode = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, s)
                End If
                If strMode = "RBT" Then
                    ShowLangRadio(Me, TabControl, s)
                End If
                If strMode = "CMB" Then
                    ShowLangCombo(Me, TabControl, s)
                End If
                If strMode = "FRM" Then
                    ShowLangForm(Me, s)
                End If
                If strMode = "TST" Or strMode = "TSP" Then
                    ShowLangToolStrip(Me, s)
                End If
                If strMode = "MSG" Then
                    ' Each MSG line keeps its text in a form field picked by the key in the second
                    ' column, such as WAN1 or ERR. A key not listed here is ignored.
                    If s(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(s(1), s)
                    If s(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(s(1), s)
                    If s(1) = "DUP" Then mDupMsg = ShowLangMSG(s(1), s)
                    If s(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(s(1), s)
                    If s(1) = "ERR" Then mErrorMsg = ShowLangMSG(s(1), s)
                End If
                str = sr.ReadLine()
                ' Reading stops at the end of the file or at the first blank line, because Trim of
                ' Nothing gives an empty string. Any lines after a blank line are never applied.
                If Trim(str).Length = 0 Then
                    Exit While
                End If
            End While
            sr.Close()
        End Using
    End Sub
    Private Sub CleckPermission()
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim sql As String = ""
        Dim mFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mParamName As String = "@Usercode"
            ' OleDb binds parameters by position through "?", so the parameter keeps the name
            ' "@Usercode" for all three providers. With SqlClient and MySql the name must match
            ' the placeholder.
            If myDatabasetype = 0 Then mParamName = "?"
            sql = "Select * From Permission Where Usercode=" & mParamName & " "
            sql = sql & "And Formname='" & mFormname & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Connection = myConn
                Dim mParam As Object = .CreateParameter()
                mParam.ParameterName = "@Usercode"
                mParam.Value = myUserCode
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            ' When no row matches the user and form, all toolbar items stay enabled. A stored
            ' value of "n" also counts as denied, because each flag is upper-cased first.
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            ' The exception text is added after the translated error prefix, and the connection is
            ' closed on this path as well.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' There are two matching sets of controls, the plain ones and those ending in 2. In each set
    ''' the labels and combos are hidden and the text boxes and seek buttons are shown. The method
    ''' then returns to the first tab, calls SetApgroupcode and checks radio buttons 1, 5 and 9.
    ''' </summary>
    Private Sub ClearText()
        LbAptype.Visible = False
        LbAplevel.Visible = False
        LbMonth.Visible = False

        LbAptype2.Visible = False
        LbAplevel2.Visible = False
        LbMonth2.Visible = False

        TxtMultibegin.Text = ""
        TxtMultiend.Text = ""
        TxtMultibegin.Visible = True
        TxtMultiend.Visible = True
        TxtMultibegin2.Text = ""
        TxtMultiend2.Text = ""
        TxtMultibegin2.Visible = True
        TxtMultiend2.Visible = True

        ComboMonth.Visible = False
        ComboAptype.Visible = False
        ComboAplevel.Visible = False
        ComboAplevel.SelectedIndex = 0
        ComboAptype.SelectedIndex = 0
        ComboMonth2.Visible = False
        ComboAptype2.Visible = False
        ComboAplevel2.Visible = False
        ComboAplevel2.SelectedIndex = 0
        ComboAptype2.SelectedIndex = 0

        BtnSeekBegin.Visible = True
        BtnSeekEnd.Visible = True
        BtnSeekBegin2.Visible = True
        BtnSeekEnd2.Visible = True

        TabControl.SelectedIndex = 0
        SetApgroupcode()
        RadioButton1.Checked = True
        RadioButton5.Checked = True
        RadioButton9.Checked = True

    End Sub

    Private Sub Frm_repapcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter and Down move focus forward with Tab, and Up sends "+{Tab}", which SendKeys
            ' reads as Shift+Tab to move focus back.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frmLanguage = New Frm_language
                frmLanguage.Location = New Point(129, 101)
                frmLanguage.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_repapcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into a Tab, so the Enter character is marked handled to
        ' stop it from being processed again.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub


End Class

' Runs a form whose criteria sit on tab pages and which hands printing ("P") and design ("D") to
' PrintData. Load first applies the language file, then stores the translated title in mFormtext,
' then reads the user's permission row, then resets the criteria controls. SetLanguage fills the
' message strings, including mErrorMsg, which CleckPermission shows if it fails. CleckPermission
' sets mCanprint and mCandesign, which the F5 and F6 shortcuts read. Those flags also decide
' whether the toolbar print and design buttons stay enabled.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class Frm_reparcode
    Inherits System.Windows.Forms.Form

#Region "Dec_para"
#End Region

#Region "KeyDown"

    ''' <summary>
    ''' Enter and Down send a Tab keystroke, and Up sends Shift+Tab, so the arrow keys move focus
    ''' through the tab order. F5 and F6 check the permission flags themselves because a disabled
    ''' toolbar button does not block a shortcut. Only a stored "N" blocks them.
    ''' </summary>
    Private Sub Frm_reparcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        End If

        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        End If

        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")

        End If

        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If

        If e.KeyCode = Keys.F5 Then
            If mCanprint <> "N" Then
                PrintData("P")
            End If
        End If

        If e.KeyCode = Keys.F6 Then
            If mCandesign <> "N" Then
                PrintData("D")
            End If
        End If

        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If

        If e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If

        ' "=" binds tighter than "And", so this reads as Control And (KeyCode = L) and fires only
        ' for Ctrl+L. Frm_language receives this form's name through myFormParameterStrA, which
        ' must be set before ShowDialog.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim aForm As New Frm_language
                aForm.Location = New Point(129, 101)
                aForm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' KeyDown has already turned Enter into a Tab. Marking the Enter character handled keeps it
    ''' from being processed a second time by the focused control.
    ''' </summary>
    Private Sub Frm_reparcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' SetLanguage runs before mFormtext is captured, so the stored title is the translated one. It
    ''' also runs before CleckPermission, so mErrorMsg is ready if the permission query fails.
    ''' </summary>
    Private Sub Frm_reparcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

#Region "SetLanguage"

    Private Sub SetLanguage()
        ' The file is named after the form, e.g. Frm_reparcode.ns under a Language folder beside
        ' the executable. If the file is missing, the form keeps its designer text and the message
        ' fields keep their earlier values.
        Dim aPath As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(aPath) Then
            Exit Sub
        End If
        Dim aSr As StreamReader = File.OpenText(aPath)
        Dim aStrbuf As String
        Dim aField As String
        Dim aStrField() As String
        Try
            aStrbuf = aSr.ReadLine
            ' All ten combo boxes are emptied before any CMB line is read, so entries from the
            ' file do not pile onto existing items.
            ComboArlevel.Items.Clear()
            ComboArpricetype.Items.Clear()
            ComboArsex.Items.Clear()
            ComboArtype.Items.Clear()
            ComboMonth.Items.Clear()
            ComboArlevel2.Items.Clear()
            ComboArpricetype2.Items.Clear()
            ComboArsex2.Items.Clear()
            ComboArtype2.Items.Clear()
            ComboMonth2.Items.Clear()
            Do While Not aStrbuf Is Nothing
                ' Each line is comma-separated, and its first field is a tag that picks the
                ' handler. For example, the line "MSG,ERR,..." sets mErrorMsg. A MSG line with an
                ' unknown key, or any unknown tag, is skipped.
                aStrField = Split(aStrbuf, ",")
                aField = Trim(aStrField(0))
                If aField = "LAB" Or aField = "BTN" Or aField = "CHB" Or aField = "TOT" Or aField = "GRB" Or aField = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, aStrField)
                ElseIf aField = "RBT" Then
                    ShowLangRadio(Me, TabControl, aStrField)
                ElseIf aField = "CMB" Then
                    ShowLangCombo(Me, TabControl, aStrField)
                ElseIf aField = "FRM" Then
                    ShowLangForm(Me, aStrField)
                ElseIf aField = "TST" Or aField = "TSP" Then
                    ShowLangToolStrip(Me, aStrField)
                ElseIf aField = "MSG" Then
                    If aStrField(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(aStrField(1), aStrField)
                    ElseIf aStrField(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(aStrField(1), aStrField)
                    ElseIf aStrField(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(aStrField(1), aStrField)
                    ElseIf aStrField(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(aStrField(1), aStrField)
                    ElseIf aStrField(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(aStrField(1), aStrField)
                    End If
                End If

                aStrbuf = aSr.ReadLine
                ' Trim turns Nothing into "", so the loop stops at the end of the file or at the
                ' first blank line. Lines after a blank line are never applied.
                If Trim(aStrbuf).Length = 0 Then Exit Do
            Loop
            aSr.Close()
        Finally
            ' The Finally block releases the reader even when one of the ShowLang handlers throws
            ' partway through the file.
            If Not aSr Is Nothing Then aSr.Dispose()
        End Try

    End Sub
#End Region

#Region "CleckPermission"

    Private Sub CleckPermission()
        ' 0 selects OleDb, 1 selects SQL Server and 2 selects MySQL. Any other value leaves myConn
        ' and myCmd as they already were.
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

        Dim aSql As String = ""
        Dim aFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds "?" placeholders by position, so the two AddWithValue calls below must
            ' stay in Usercode-then-Formname order. The other providers bind by the @ names.
            If myDatabasetype = 0 Then
                aSql = "Select * From Permission Where Usercode=? "
                aSql = aSql & "And Formname=?"
            Else
                aSql = "Select * From Permission Where Usercode=@Usercode "
                aSql = aSql & "And Formname=@Formname"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = aSql
                .Connection = myConn
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", aFormname)
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. If there is no row, all three flags keep
            ' whatever values they held before, and both toolbar buttons stay enabled.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If

                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If

                If mCanopen = "N" Then
                    Call myConn.Close()
                End If
            End If
            Call myConn.Close()
        Catch ex As Exception
            ' The caption comes from the translated mErrorMsg followed by the exception text.
            Call MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Call myConn.Close()
            Exit Sub
        End Try
    End Sub
#End Region

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Every tab is reset in the same way. The code-range text boxes and their seek buttons are
    ''' shown and emptied, and the other filter labels and combo boxes are hidden. The default radio
    ''' button of each group is checked, presumably so that its CheckedChanged logic can restore the
    ''' matching layout. The Focus calls run in order, so the last control able to take focus keeps
    ''' it.
    ''' </summary>
    Private Sub ClearText()
        TabControl.SelectedTab = TabPage1

        Label1.Visible = True
        Label2.Visible = True
        LbArgroupcode.Visible = False
        LbArlevel.Visible = False
        LbArprice.Visible = False
        LbArtype.Visible = False
        LbBirthday.Visible = False
        LbSex.Visible = False
        TxtCodebegin.Visible = True
        TxtCodeend.Visible = True
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
        ComboArlevel.Visible = False
        ComboMonth.Visible = False
        ComboArpricetype.Visible = False
        ComboArsex.Visible = False
        ComboArtype.Visible = False
        TxtCodebegin.Text = ""
        TxtCodeend.Text = ""
        RadioButton1.Checked = True
        RadioButton1.Focus()

        LbCode2.Visible = True
        LbCode3.Visible = True
        LbArgroupcode2.Visible = False
        LbArlevel2.Visible = False
        LbArPrice2.Visible = False
        LbArtype2.Visible = False
        LbBirthday2.Visible = False
        LbSex2.Visible = False
        TxtCodebegin2.Visible = True
        TxtCodeend2.Visible = True
        BtnSeek3.Visible = True
        BtnSeek4.Visible = True
        ComboArlevel2.Visible = False
        ComboMonth2.Visible = False
        ComboArpricetype2.Visible = False
        ComboArsex2.Visible = False
        ComboArtype2.Visible = False
        TxtCodebegin2.Text = ""
        TxtCodeend2.Text = ""
        RadioButton10.Checked = True
        RadioButton10.Focus()

        ' A third radio group has no range controls to reset; only its default option is checked.
        RadioButton17.Checked = True
        RadioButton17.Focus()

    End Sub


#Region "Print"
    ''' <summary>
    ''' No permission check is made here. A user without print or design rights is stopped only
    ''' because CleckPermission disabled these buttons.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub

#End Region

End Class

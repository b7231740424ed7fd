' Sets up the job bill form on load and resets it for a new entry. Load runs in a fixed order: the
' language file sets the captions, combo items, grid texts and message strings, the translated
' title is then saved, the user's permission row switches toolbar buttons off, and ClearText puts
' every field into add mode. SetLanguage fills the message fields that later code shows, including
' mErrorMsg, which CleckPermission uses. The keyboard handlers turn Enter and the arrow keys into
' focus moves and map function keys to save, delete, clear, print, design, close and mode switch.
Partial Public Class Frm_jobbill
    Inherits System.Windows.Forms.Form

    Private Sub Frm_jobbill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Call System Class
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        ' Saved after SetLanguage so it holds the translated title, and ClearText rebuilds Me.Text
        ' from it each time.
        mFormtext = Me.Text
        'Call System Class
        Call CleckPermission()
        Call ClearText()
    End Sub
    Private Sub SetLanguage()
        ' For a form named Frm_jobbill this gives the startup folder followed by
        ' \Language\Frm_jobbill.ns.
        Dim myPath As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        Dim mySr As System.IO.StreamReader
        Dim Line As String
        Dim Code As String
        Dim mySp() As String
        Dim mySPChr As String = ","

        ' Without the file nothing is cleared or translated, so the combo items and texts set in
        ' the designer stay as they are.
        If System.IO.File.Exists(myPath) = False Then
            Exit Sub
        End If

        ' Combos are emptied only once the file is known to exist, so CMB lines can refill them,
        ' and RpPaytype is emptied in the same way for GRDRP lines.
        ComboServicetype.Items.Clear()
        ComboArpricetype.Items.Clear()
        ComboSaletype.Items.Clear()
        ComboTaxtype.Items.Clear()
        ComboDoctype.Items.Clear()
        ComboWarrantytype.Items.Clear()
        ComboPaytype.Items.Clear()
        ComboJobtype.Items.Clear()
        ' Empty Items
        RpPaytype.Items.Clear()

        mySr = System.IO.File.OpenText(myPath)
        Try
            Line = mySr.ReadLine()
            Do While Not (Line Is Nothing)
                ' Each line is comma separated with the record code first; a line starting
                ' "MSG,ERR," gives mySp(0) "MSG" and mySp(1) "ERR". Only the code is trimmed, and
                ' the whole array is handed to the helper.
                mySp = Split(Line, mySPChr)
                Code = Trim(mySp(0))
                ' A code that matches no branch is skipped. GRD, GRDP and GRDRP send lines of the
                ' same shape to GridView, GridViewPay and RpPaytype respectively.
                If Code = "LAB" Or Code = "BTN" Or Code = "CHB" Or Code = "TOT" Or Code = "GRB" Or Code = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, mySp)
                End If
                If Code = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, mySp)
                End If
                If Code = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, mySp)
                End If
                If Code = "FRM" Then
                    Call ShowLangForm(Me, mySp)
                End If
                If Code = "TST" Or Code = "TSP" Then
                    Call ShowLangToolStrip(Me, mySp)
                End If
                If Code = "GRD" Then
                    Call ShowLangGrid(Me, GridView, mySp)
                End If
                If Code = "GRDP" Then
                    Call ShowLangGrid(Me, GridViewPay, mySp)
                End If
                If Code = "GRDRP" Then
                    Call ShowLangRpComboEdit(Me, RpPaytype, mySp)
                End If

                ' MSG lines fill form-level message fields chosen by the second field; if a key
                ' appears twice, the later line wins because each match overwrites.
                If Code = "MSG" Then
                    If mySp(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(mySp(1), mySp)
                    End If
                    If mySp(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(mySp(1), mySp)
                    End If
                    If mySp(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(mySp(1), mySp)
                    End If
                    If mySp(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(mySp(1), mySp)
                    End If
                    If mySp(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(mySp(1), mySp)
                    End If
                    If mySp(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(mySp(1), mySp)
                    End If
                    If mySp(1) = "WAN3" Then
                        mWarningMsg3 = ShowLangMSG(mySp(1), mySp)
                    End If
                    If mySp(1) = "DES1" Then
                        mDesbill1 = ShowLangMSG(mySp(1), mySp)
                    End If
                    If mySp(1) = "DES2" Then
                        mDesbill2 = ShowLangMSG(mySp(1), mySp)
                    End If
                    If mySp(1) = "DES3" Then
                        mDesbill3 = ShowLangMSG(mySp(1), mySp)
                    End If
                    If mySp(1) = "DES4" Then
                        mDesbill4 = ShowLangMSG(mySp(1), mySp)
                    End If
                    If mySp(1) = "DES5" Then
                        mDesbill5 = ShowLangMSG(mySp(1), mySp)
                    End If
                    If mySp(1) = "DES6" Then
                        mDesbill6 = ShowLangMSG(mySp(1), mySp)
                    End If
                    If mySp(1) = "DES7" Then
                        mDesbill7 = ShowLangMSG(mySp(1), mySp)
                    End If
                    If mySp(1) = "DES8" Then
                        mDesbill8 = ShowLangMSG(mySp(1), mySp)
                    End If
                    If mySp(1) = "DES9" Then
                        mDesbill9 = ShowLangMSG(mySp(1), mySp)
                    End If
                    If mySp(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mySp(1), mySp)
                    End If
                    If mySp(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mySp(1), mySp)
                    End If
                    If mySp(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mySp(1), mySp)
                    End If
                End If
                Line = mySr.ReadLine()
                ' Trim of Nothing gives an empty string, so reaching the end of the file also
                ' exits here; any blank line stops reading too, and the lines after it are
                ' ignored.
                If Trim(Line).Length = 0 Then Exit Do
            Loop
            ' The Finally block still disposes the reader if a helper throws partway through the
            ' file.
            mySr.Close()
        Finally
            If Not mySr Is Nothing Then
                mySr.Dispose()
            End If
        End Try
    End Sub
    Private Sub CleckPermission()
        ' The connection and command types follow myDatabasetype, with 0 for OleDb, 1 for SQL
        ' Server and 2 for MySQL; any other value leaves myConn and myCmd as they were.
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim mySqlstr As String = ""
        Dim mFormcode As String = Me.Name
        Dim mParamUser As String = "@Usercode"
        Dim mParamForm As String = "@Formname"
        ' OleDb uses positional ? markers, so for it the parameters are matched by the order they
        ' are added below, Usercode first and Formname second, not by name.
        If myDatabasetype = 0 Then
            mParamUser = "?"
            mParamForm = "?"
        End If
        Try
            With myConn
                ' Closing first lets the shared connection be reopened with myStrConn even if
                ' other code left it open.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            mySqlstr = "Select * From Permission Where Usercode=" & mParamUser & " "
            mySqlstr = mySqlstr & "And Formname=" & mParamForm
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlstr
                .Connection = myConn
                .Parameters.Clear()
                Dim myParam As Object = .CreateParameter()
                myParam.ParameterName = "@Usercode"
                ' Appending an empty string turns a Nothing user code into an empty string value.
                myParam.Value = myUserCode & ""
                .Parameters.Add(myParam)
                myParam = .CreateParameter()
                myParam.ParameterName = "@Formname"
                myParam.Value = mFormcode
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
                .Parameters.Clear()
            End With
            ' Only the first matching row is read. With no row, the mCan flags keep their earlier
            ' values and no toolbar button is disabled.
            Call mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' ToUpper means a lowercase n denies access as well.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanadd = mySqldr.Item("Canadd").ToString.ToUpper
                mCanedit = mySqldr.Item("Canedit").ToString.ToUpper
                mCandelete = mySqldr.Item("Candelete").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' Save stays enabled as long as either adding or editing is allowed.
                If mCanadd = "N" And mCanedit = "N" Then ToolStripSave.Enabled = False

                If mCandelete = "N" Then ToolStripDel.Enabled = False

                If mCanprint = "N" Then ToolStripPrint.Enabled = False

                If mCandesign = "N" Then ToolStripDesign.Enabled = False

                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()

        Catch ex As Exception
            ' Any failure while opening, querying or reading shows the message and leaves the
            ' buttons as they were at that point.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    Private Sub Frm_jobbill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward and Up moves it back; in SendKeys the + prefix means
        ' Shift.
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
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            ' The argument picks the print mode, "P" for F5 and "D" for F6.
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
            'Language Display
        ElseIf e.Control = True And e.KeyCode = Keys.L Then
            ' With myVersion "SS", Ctrl+L does nothing. Otherwise the form name is passed through
            ' myFormParameterStrA, the language dialog opens modally at a fixed point, and it is
            ' disposed once it closes.
            If myVersion = "SS" Then

            Else
                myFormParameterStrA = Me.Name
                Dim obj As New Frm_language
                obj.Location = New Point(129, 101)
                obj.ShowDialog()
                obj.Dispose()
            End If
        End If
    End Sub
    Private Sub Frm_jobbill_KeyPress(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking the Enter character as handled keeps it from reaching the focused control after
        ' KeyDown has already moved focus on.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' The title always starts from the text saved at load, not from the current Me.Text.
        Me.Text = SetMode(mFormtext, "Add")
        ' mChkLoop stays False for the whole reset and becomes True again only after focus returns
        ' to TxtDocno.
        mChkLoop = False

        TxtDocno.Text = ""
        TxtDays.DateTime = DateTime.Now
        TxtTimes.Text = Timenow()
        TxtDateline.DateTime = DateTime.Now
        TxtSendday.DateTime = DateTime.Now

        TxtJobNo.Text = ""
        ' Setting SelectedIndex to 0 requires each of these combos to hold at least one item.
        ComboServicetype.SelectedIndex = 0
        TxtArcode.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtAraddr1.Text = ""
        TxtAraddr2.Text = ""
        TxtArtel.Text = ""
        TxtArfax.Text = ""
        TxtArmobile.Text = ""
        TxtAremail.Text = ""
        TxtArwebsite.Text = ""
        TxtArbranchcode.Text = ""
        TxtArtaxid.Text = ""
        ComboArpricetype.SelectedIndex = 0
        ComboSaletype.SelectedIndex = 0

        TxtPdcode.Text = ""
        TxtBrandcode.Text = ""
        TxtPdclass.Text = ""
        TxtMachineno.Text = ""
        TxtErrorcode.Text = ""
        TxtErrdes1.Text = ""
        TxtErrdes2.Text = ""
        TxtErrdes3.Text = ""
        TxtErrdes4.Text = ""
        TxtAccessory1.Text = ""
        TxtAccessory2.Text = ""
        TxtMachineENV1.Text = ""
        TxtMachineENV2.Text = ""

        ComboWarrantytype.SelectedIndex = 0
        TxtWarrantycardno.Text = ""
        TxtWarrantyexp.Text = ""
        TxtTransferjobno.Text = ""
        ComboJobtype.SelectedIndex = 0
        ' Index 2 is the third pay type, so ComboPaytype must hold at least three items.
        ComboPaytype.SelectedIndex = 2

        TxtMachinelocationcode.Text = ""
        TxtMachinelocationdes.Text = ""

        TxtServicetaxdoc.Text = ""

        ' mySetTax is one-based: a setting of "1" selects index 0 and "3" selects index 2.
        ComboTaxtype.SelectedIndex = CInt(mySetTax) - 1
        ComboSaletype.SelectedIndex = 0

        ' The tax rate comes from the global default, while all the totals restart at zero.
        TxtTaxrate.Value = myTaxrate
        TxtTotalamount.Value = 0
        TxtReducepercent.Value = 0
        TxtTotalreduce.Value = 0
        TxtTotalall.Value = 0
        TxtTotaltrade.Value = 0
        TxtTotaltax.Value = 0

        TxtComments.Text = ""
        CheckBoxSalestatus.Checked = False
        'Set Temp to grid
        TabControl.SelectedTab = TabPage1
        ' SetTemp runs after TabPage1 has been selected.
        Call SetTemp()

        mChkrundoc = "N"
        TxtDocno.Focus()
        mChkLoop = True
    End Sub
End Class

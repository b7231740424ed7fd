' Translates this main form from a per-form language file and handles the hidden keyboard
' shortcuts. SetLanguage picks the report folder and flag image for the current myLanguage code
' (TH, EN or OT), then calls ReadLanguageFile. ReadLanguageFile reads comma-separated lines and
' copies the column for that language into menu items, buttons, ribbon tabs and tool buttons, and
' sets the connection and error message fields. The KeyDown handler opens the language,
' unregister, CPU-id and activation dialogs, depending on the key combination and on the shared
' myVersion and myUserCode values.
Imports System.IO

Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The three language checks are independent Ifs on the same shared myLanguage value, so at
    ''' most one of them runs. With any other code, myReportPath and the button image keep their
    ''' previous values, but the language file is still read.
    ''' </summary>
    Private Sub SetLanguage()
        If myLanguage = "TH" Then
            ' Report layouts for each language live in their own folder beside the executable, for
            ' example ReportsTH for Thai; later report code reads this folder through
            ' myReportPath.
            myReportPath = Application.StartupPath + "\ReportsTH"
            ' File.OpenRead throws if the icon file is missing, and ReadLanguageFile is then
            ' skipped.
            ControlBtnLang.Image = Image.FromStream(File.OpenRead(Application.StartupPath + "\Language\th.png"))
        End If
        If myLanguage = "EN" Then
            myReportPath = Application.StartupPath + "\ReportsEN"
            ControlBtnLang.Image = Image.FromStream(File.OpenRead(Application.StartupPath + "\Language\us.png"))
        End If
        If myLanguage = "OT" Then
            myReportPath = Application.StartupPath + "\ReportsOT"
            ControlBtnLang.Image = Image.FromStream(File.OpenRead(Application.StartupPath + "\Language\ot.png"))
        End If
        ' This runs last, so the flag image and report folder are already switched when the
        ' control texts are replaced.
        ReadLanguageFile()
    End Sub

    ''' <summary>
    ''' Rewrites control texts from Language\&lt;form name&gt;.ns, using the form's Name, so each
    ''' form can have its own file. Each line is "category, control name, spare, TH text, EN text,
    ''' OT text". For example, "MNU, mnuArcode, x, ลูกค้า, Customers, Clients" with myLanguage =
    ''' "EN" sets mnuArcode.Text to "Customers".
    ''' </summary>
    Private Sub ReadLanguageFile()

        Dim myXfile As String = Application.StartupPath + "\Language\" + Me.Name + ".ns"
        Dim s As String
        Dim bValue As String
        Dim bCtrl As String

        ' If no language file exists for this form, the designer texts stay as they are and no
        ' error is raised.
        If Not File.Exists(myXfile) Then Exit Sub
        Using sr As StreamReader = File.OpenText(myXfile)
            s = sr.ReadLine()
            Do While (Not s Is Nothing)
                ' Split breaks on every comma, so a translated text cannot contain a comma; any
                ' extra comma shifts the language columns.
                Dim words() As String = Split(s, ",")
                bCtrl = Trim(words(0))
                ' Reset for each line so that an unknown language code gives an empty text rather
                ' than the previous line's value.
                bValue = ""
                If myLanguage = "TH" Then
                    ' A line needs at least four fields for TH, five for EN and six for OT. A
                    ' shorter line throws an index error and stops reading the rest of the file.
                    bValue = Trim(words(3))
                End If

                If myLanguage = "EN" Then
                    bValue = Trim(words(4))
                End If

                If myLanguage = "OT" Then
                    bValue = Trim(words(5))
                End If

                ' The first field picks which group of controls the name in the second field is
                ' matched against. Names are compared exactly after trimming, and a name that
                ' matches no control is ignored.
                If bCtrl = "MNU" Then
                    If Trim(words(1)) = "mnuArgroupcode" Then mnuArgroupcode.Text = bValue
                    If Trim(words(1)) = "mnuArcode" Then mnuArcode.Text = bValue
                    If Trim(words(1)) = "mnuRepArcode" Then mnuRepArcode.Text = bValue
                    If Trim(words(1)) = "mnuApgroupcode" Then mnuApgroupcode.Text = bValue
                    If Trim(words(1)) = "mnuApcode" Then mnuApcode.Text = bValue
                    If Trim(words(1)) = "mnuRepApcode" Then mnuRepApcode.Text = bValue
                    If Trim(words(1)) = "mnuPdcode" Then mnuPdcode.Text = bValue
                    If Trim(words(1)) = "mnuMachinelocationcode" Then mnuMachinelocationcode.Text = bValue
                    If Trim(words(1)) = "mnuLayer" Then mnuLayer.Text = bValue
                    If Trim(words(1)) = "mnuBox" Then mnuBox.Text = bValue
                    If Trim(words(1)) = "mnuChannel" Then mnuChannel.Text = bValue
                    If Trim(words(1)) = "mnuBrandcode" Then mnuBrandcode.Text = bValue
                    If Trim(words(1)) = "mnuStgroupcode" Then mnuStgroupcode.Text = bValue
                    If Trim(words(1)) = "mnuLocationcode" Then mnuLocationcode.Text = bValue
                    If Trim(words(1)) = "mnuStcode" Then mnuStcode.Text = bValue
                    If Trim(words(1)) = "mnuCarcode" Then mnuCarcode.Text = bValue
                    If Trim(words(1)) = "mnuErrorcode" Then mnuErrorcode.Text = bValue
                    If Trim(words(1)) = "mnuRepairposition" Then mnuRepairposition.Text = bValue
                    If Trim(words(1)) = "mnuSubstatuscode" Then mnuSubstatuscode.Text = bValue
                    If Trim(words(1)) = "mnuCancelcode" Then mnuCancelcode.Text = bValue
                    If Trim(words(1)) = "mnuEA" Then mnuEA.Text = bValue
                    If Trim(words(1)) = "mnuPD" Then mnuPD.Text = bValue
                    If Trim(words(1)) = "mnuRC" Then mnuRC.Text = bValue
                    If Trim(words(1)) = "mnuCalling" Then mnuCalling.Text = bValue
                    If Trim(words(1)) = "mnuRepjobtotal" Then mnuRepjobtotal.Text = bValue
                    If Trim(words(1)) = "mnuRepjob" Then mnuRepjob.Text = bValue
                    If Trim(words(1)) = "mnuRepjobbill" Then mnuRepjobbill.Text = bValue
                    If Trim(words(1)) = "mnuRepcanceljob" Then mnuRepcanceljob.Text = bValue
                    If Trim(words(1)) = "mnuReppresale" Then mnuReppresale.Text = bValue
                    If Trim(words(1)) = "mnuRepstock" Then mnuRepstock.Text = bValue
                    If Trim(words(1)) = "mnuReppo" Then mnuReppo.Text = bValue
                    If Trim(words(1)) = "mnuReprecv" Then mnuReprecv.Text = bValue
                    If Trim(words(1)) = "mnuRepopen" Then mnuRepopen.Text = bValue
                    If Trim(words(1)) = "mnuRepadjust" Then mnuRepadjust.Text = bValue
                    If Trim(words(1)) = "mnuToolcode" Then mnuToolcode.Text = bValue
                    If Trim(words(1)) = "mnuRecvtool" Then mnuRecvtool.Text = bValue
                    If Trim(words(1)) = "mnuOpentool" Then mnuOpentool.Text = bValue
                    If Trim(words(1)) = "mnuReturntool" Then mnuReturntool.Text = bValue
                    If Trim(words(1)) = "mnuRepopentool" Then mnuRepopentool.Text = bValue
                    If Trim(words(1)) = "mnuReprecvtool" Then mnuReprecvtool.Text = bValue
                    If Trim(words(1)) = "mnuRepreturntool" Then mnuRepreturntool.Text = bValue
                    If Trim(words(1)) = "mnuReptool" Then mnuReptool.Text = bValue
                    If Trim(words(1)) = "mnuRepcame" Then mnuRepcame.Text = bValue
                    If Trim(words(1)) = "mnuRepcameback" Then mnuRepcameback.Text = bValue
                End If
                ' BTN lines label the five BtnQ buttons.
                If bCtrl = "BTN" Then
                    If Trim(words(1)) = "BtnQ1" Then BtnQ1.Text = bValue
                    If Trim(words(1)) = "BtnQ2" Then BtnQ2.Text = bValue
                    If Trim(words(1)) = "BtnQ3" Then BtnQ3.Text = bValue
                    If Trim(words(1)) = "BtnQ4" Then BtnQ4.Text = bValue
                    If Trim(words(1)) = "BtnQ5" Then BtnQ5.Text = bValue
                End If
                ' RTI lines give the captions of the ribbon tabs RibbonTabItem1 to RibbonTabItem7.
                If bCtrl = "RTI" Then
                    If Trim(words(1)) = "RibbonTabItem1" Then RibbonTabItem1.Text = bValue
                    If Trim(words(1)) = "RibbonTabItem2" Then RibbonTabItem2.Text = bValue
                    If Trim(words(1)) = "RibbonTabItem3" Then RibbonTabItem3.Text = bValue
                    If Trim(words(1)) = "RibbonTabItem4" Then RibbonTabItem4.Text = bValue
                    If Trim(words(1)) = "RibbonTabItem5" Then RibbonTabItem5.Text = bValue
                    If Trim(words(1)) = "RibbonTabItem6" Then RibbonTabItem6.Text = bValue
                    If Trim(words(1)) = "RibbonTabItem7" Then RibbonTabItem7.Text = bValue
                End If
                ' TBN lines label the tool buttons on the ribbon.
                If bCtrl = "TBN" Then
                    If Trim(words(1)) = "ToolsBtnArcode" Then
                        ToolsBtnArcode.Text = bValue
                    End If
                    If Trim(words(1)) = "ToolsBtnApcode" Then ToolsBtnApcode.Text = bValue
                    If Trim(words(1)) = "ToolsBtnStcode" Then ToolsBtnStcode.Text = bValue
                    If Trim(words(1)) = "ToolsBtnJobcode" Then ToolsBtnJobcode.Text = bValue
                    If Trim(words(1)) = "ToolsBtnPersoncode" Then ToolsBtnPersoncode.Text = bValue
                    If Trim(words(1)) = "ToolsBtnPermit" Then ToolsBtnPermit.Text = bValue
                    If Trim(words(1)) = "ToolsBtnCompany" Then ToolsBtnCompany.Text = bValue
                    If Trim(words(1)) = "ToolsBtnDocno" Then ToolsBtnDocno.Text = bValue
                    If Trim(words(1)) = "ToolsBtnJob" Then ToolsBtnJob.Text = bValue
                    If Trim(words(1)) = "ToolsBtnWork" Then ToolsBtnWork.Text = bValue
                    If Trim(words(1)) = "ToolsBtnPresale" Then ToolsBtnPresale.Text = bValue
                    If Trim(words(1)) = "ToolsBtnJobbill" Then ToolsBtnJobbill.Text = bValue
                    If Trim(words(1)) = "ToolsBtnCanceljob" Then ToolsBtnCanceljob.Text = bValue
                    If Trim(words(1)) = "ToolsBtnRepjob" Then ToolsBtnRepjob.Text = bValue
                    If Trim(words(1)) = "ToolsBtnRepjob" Then ToolsBtnRepjob.Text = bValue
                    If Trim(words(1)) = "ToolsBtnServicecard" Then ToolsBtnServicecard.Text = bValue
                    If Trim(words(1)) = "ToolsBtnRepServicecard" Then ToolsBtnRepServicecard.Text = bValue
                    If Trim(words(1)) = "ToolsBtnSale" Then ToolsBtnSale.Text = bValue
                    If Trim(words(1)) = "ToolsBtnRepSale" Then ToolsBtnRepSale.Text = bValue
                    If Trim(words(1)) = "ToolsBtnRepanalysis" Then ToolsBtnRepanalysis.Text = bValue
                    If Trim(words(1)) = "ToolsBtnOpen" Then ToolsBtnOpen.Text = bValue
                    If Trim(words(1)) = "ToolsBtnPo" Then ToolsBtnPo.Text = bValue
                    If Trim(words(1)) = "ToolsBtnRecv" Then ToolsBtnRecv.Text = bValue
                    If Trim(words(1)) = "ToolsBtnAdjust" Then ToolsBtnAdjust.Text = bValue
                    If Trim(words(1)) = "ToolsBtnRepstock" Then ToolsBtnRepstock.Text = bValue
                End If
                If Trim(words(1)) = "ToolsBtnStocktool" Then ToolsBtnStocktool.Text = bValue
                If Trim(words(1)) = "ToolsBtnReptoolstock" Then ToolsBtnReptoolstock.Text = bValue
                If Trim(words(1)) = "ToolsBtnCame" Then ToolsBtnCame.Text = bValue
                If Trim(words(1)) = "ToolsBtnCameback" Then ToolsBtnCameback.Text = bValue
                If Trim(words(1)) = "ToolsBtnRepcame" Then ToolsBtnRepcame.Text = bValue
                ' MSG lines do not set a control. NDB fills mConnectMsg and ERR fills mErrorMsg
                ' through ShowLangMSG, which receives the whole field array. Unlike the other
                ' groups, words(1) is not trimmed here, so the key must follow the comma with no
                ' space.
                If bCtrl = "MSG" Then
                    If words(1) = "NDB" Then mConnectMsg = ShowLangMSG(words(1), words)
                    If words(1) = "ERR" Then mErrorMsg = ShowLangMSG(words(1), words)
                End If

                s = sr.ReadLine()
                ' Trim of Nothing gives an empty string in VB, so this exits both at end of file
                ' and at the first blank line. Any lines after a blank line are never read.
                If Trim(s).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Each shortcut test uses And, which does not short-circuit, so all the flags are evaluated. A
    ''' key press can match more than one test only when the tests overlap on the same key.
    ''' </summary>
    Private Sub Frm_main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+L opens the language dialog except when myVersion is "SS".
        If e.Control = True And e.KeyCode = Keys.L Then
            If Not myVersion = "SS" Then
                ' The form name is passed through the shared myFormParameterStrA field, so the
                ' dialog knows which form's language file it is working with.
                myFormParameterStrA = Me.Name
                Dim frm As Frm_language = New Frm_language
                ' Fixed screen coordinates are used, so the dialog appears at the same spot
                ' wherever this form is.
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If
        If e.Control = True And e.Alt = True And e.KeyCode = Keys.U Then
            ' The unregister dialog opens only for the user code "NS"; for other users, Ctrl+Alt+U
            ' does nothing.
            If myUserCode = "NS" Then
                Dim frm As Frm_unregister = New Frm_unregister()
                frm.ShowDialog(Me)
            End If
        End If
        If e.Control = True And e.Alt = True And e.KeyCode = Keys.R Then
            ' Ctrl+Alt+R opens the CPU-id dialog for every user, with this form as its owner.
            Dim frm As Frm_readcpuid = New Frm_readcpuid()
            frm.ShowDialog(Me)
        End If
        If e.Control = True And e.Alt = True And e.KeyCode = Keys.N Then
            ' Ctrl+Alt+N asks for confirmation first; answering No leaves activation untouched.
            If MessageBox.Show("Activate Software Now ! ", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' myXFile here is an outer field, not the local variable of the same name in
                ' ReadLanguageFile, because that local is out of scope in this handler.
                ActivateNow(myXFile)
            End If
        End If
    End Sub

End Class

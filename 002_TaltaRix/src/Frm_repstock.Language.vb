' Partial form class that gives the stock report form its keyboard handling, load sequence and
' language-file captions. On load, a language file is prepared, then SetLanguage reads a
' comma-separated file named after the form and passes each line, by its first field, to a shared
' ShowLang helper or, for MSG lines, into the form's message fields. The caption is then saved and
' permission checking and clearing run. KeyDown maps Enter and arrow keys to focus moves and
' function keys to clearing, printing, closing and the Ctrl+L language dialog.
Partial Public Class Frm_repstock
    Inherits System.Windows.Forms.Form

#Region "Language Constants"


#End Region


    Private Sub Frm_repstock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Enter and Down move focus forward with Tab and Up moves it back with Shift+Tab; every
        ' other key falls to the independent checks below.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F4 Then       'F4=Clear text box
                ClearText()
            End If
            If e.KeyCode = Keys.F5 Then       'F5=Print Preview
                PrintData("P")
            End If
            If e.KeyCode = Keys.F6 Then
                PrintData("D")
            End If
            If e.KeyCode = Keys.F9 Then       'F9=Close Form
                Call Me.Close()
            End If
            If e.KeyCode = Keys.F12 Then      'F12=Toggle Short Cut Reference
                Text = myModule.SwitchMode(Text)
            End If
            ' Comparison binds tighter than And, so this is Ctrl held and L pressed; the form's
            ' Name is passed through myFormParameterStrA before the modal dialog opens.
            If e.Control And e.KeyCode = Keys.L Then
                If MyModule.myVersion <> "SS" Then
                    myFormParameterStrA = Name
                    With New Frm_language
                        .Location = New Point(129, 101)
                        .ShowDialog()
                    End With
                End If
            End If
        End If

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Call Me.Close()
    End Sub

    Private Sub Frm_repstock_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Return character so it does not reach the focused control after KeyDown has
        ' already moved focus.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_repstock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)

        SetLanguage()

        ' Saved after SetLanguage, so it holds whatever caption the language file applied.
        mFormtext = Text

        CleckPermission()
        ClearText()
    End Sub

    Private Sub SetLanguage()
        Dim mFileName As String = Application.StartupPath + "\Language\" + Name + ".ns"

        ' With no file, design-time captions and message fields stay as they are.
        If Not (IO.File.Exists(mFileName)) Then
            Exit Sub
        End If

        Using MyReader As IO.StreamReader = IO.File.OpenText(mFileName)

            ' An empty file makes the first ReadLine return Nothing, so the loop never runs,
            ' though the combo below is still emptied.
            Dim MyLine As String = MyReader.ReadLine

            '-------------- Empty Combo ----------------
            ComboPricetype.Items.Clear()
            '-------------------------------------------

            Do While Not (MyLine Is Nothing)
                ' A line such as "MSG,DUP,..." gives MySplit(0) "MSG" as the control type code and
                ' MySplit(1) "DUP" as the key.
                Dim MySplit() As String = Split(MyLine, ",")
                Dim PropCode As String = Trim(MySplit(0))

                If PropCode = "LAB" Or PropCode = "BTN" Or PropCode = "CHB" Or PropCode = "TOT" Or PropCode = "GRB" Or PropCode = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, MySplit)
                End If

                If PropCode = "RBT" Then
                    ShowLangRadio(Me, TabControl, MySplit)
                End If

                If PropCode = "CMB" Then
                    ShowLangCombo(Me, TabControl, MySplit)
                End If

                If PropCode = "FRM" Then
                    ShowLangForm(Me, MySplit)
                End If

                If PropCode = "TST" Or PropCode = "TSP" Then
                    ShowLangToolStrip(Me, MySplit)
                End If

                If PropCode = "MSG" Then
                    ' Each known key fills one message field; unknown keys are ignored, and if a
                    ' key repeats, the last line wins.
                    If MySplit(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(MySplit(1), MySplit)
                    If MySplit(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(MySplit(1), MySplit)
                    If MySplit(1) = "DUP" Then mDupMsg = ShowLangMSG(MySplit(1), MySplit)
                    If MySplit(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(MySplit(1), MySplit)
                    If MySplit(1) = "ERR" Then mErrorMsg = ShowLangMSG(MySplit(1), MySplit)

                    If MySplit(1) = "BFW" Then mBringFW = ShowLangMSG(MySplit(1), MySplit)

                    If MySplit(1) = "BOL" Then mBillOfLanding = ShowLangMSG(MySplit(1), MySplit)
                    If MySplit(1) = "BFC" Then mBillForClaim = ShowLangMSG(MySplit(1), MySplit)
                    If MySplit(1) = "BFT" Then mBillForTurn = ShowLangMSG(MySplit(1), MySplit)
                    If MySplit(1) = "RQT" Then mRequisition = ShowLangMSG(MySplit(1), MySplit)
                    If MySplit(1) = "RFW" Then mRepwork = ShowLangMSG(MySplit(1), MySplit)
                    If MySplit(1) = "STC" Then mSentClaim = ShowLangMSG(MySplit(1), MySplit)

                    If MySplit(1) = "SAL" Then mSale = ShowLangMSG(MySplit(1), MySplit)
                End If

                MyLine = MyReader.ReadLine
                ' Reading stops at the first blank line, so later lines are skipped; at end of
                ' file ReadLine returns Nothing, which Trim turns into an empty string, ending the
                ' loop too.
                If Trim(MyLine).Length = 0 Then
                    Exit Do
                End If
            Loop
            MyReader.Close()
        End Using

    End Sub
End Class

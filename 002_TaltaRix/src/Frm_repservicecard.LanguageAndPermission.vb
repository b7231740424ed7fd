' When the form loads, it applies translated captions and messages to its controls, then reads the
' current user's permission row for this form, then resets the report filter controls to their
' defaults. SetLanguage reads a per-form ".ns" file line by line and passes each line to a handler
' chosen by its first field. MSG lines fill the message fields that later code shows, including
' the error box in CleckPermission. CleckPermission disables the print and design buttons when the
' stored flag is "N". ClearText runs at load and again from the Clear button.
Imports Microsoft.VisualBasic.PowerPacks
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dialogs
Imports DevExpress
Imports System.IO
Partial Public Class Frm_repservicecard
    Inherits System.Windows.Forms.Form

    Private Sub Frm_repservicecard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        ' This runs after SetLanguage, so mFormtext holds the translated caption rather than the
        ' designer text.
        mFormtext = Me.Text

        ' Language is loaded first so that mErrorMsg is already set if the permission query fails.
        ' ClearText comes last because it sets SelectedIndex 0 on combos that SetLanguage may have
        ' emptied.
        Call CleckPermission()
        Call ClearText()
    End Sub
    Private Sub SetLanguage() 'Proc ที่ใช้กำหนดภาษาให้กับส่วนประกอบต่าง ๆ
        ' The file is looked up by the form's Name under the application's Language folder. If the
        ' file is missing, the combos keep their designer items and the captions stay unchanged.
        Dim eFileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(eFileName) Then
            '-- If No Language Defination exit
            Exit Sub
        End If
        Dim tempstr As String

        With Me
            ' The combos are emptied only when a language file exists. Each one must get at least
            ' one item from the file, because ClearText later selects index 0.
            .ComboServicepaytype.Items.Clear()
            .ComboCardstatus.Items.Clear()
            .ComboTaxtype.Items.Clear()
            .ComboServicepaytype2.Items.Clear()
            .ComboCardstatus2.Items.Clear()
            .ComboTaxtype2.Items.Clear()
            .ComboCardstatus3.Items.Clear()
        End With
        Using eSR As System.IO.StreamReader = System.IO.File.OpenText(eFileName)
            tempstr = eSR.ReadLine
            Do
                If tempstr Is Nothing Then Exit Do
                ' Each line has the form "TYPE,field,...". Field 0 picks the handler, and for MSG
                ' lines field 1 names the message key.
                Dim LangWord() As String = Split(tempstr, ",")
                Dim eControlType As String = Trim(LangWord(0))
                If eControlType = "LAB" Or
                    eControlType = "BTN" Or
                    eControlType = "CHB" Or
                    eControlType = "TOT" Or
                    eControlType = "GRB" Or
                    eControlType = "TAB" Then
                    Call ShowLangText(Me, Me.TabControl, Me.ToolTip, LangWord)
                End If
                If eControlType = "RBT" Then
                    Call ShowLangRadio(Me, Me.TabControl, LangWord)
                End If
                If eControlType = "CMB" Then
                    Call ShowLangCombo(Me, Me.TabControl, LangWord)
                End If
                If eControlType = "FRM" Then
                    Call ShowLangForm(Me, LangWord)
                End If
                If eControlType = "TST" Or eControlType = "TSP" Then
                    Call ShowLangToolStrip(Me, LangWord)
                End If
                If eControlType = "MSG" Then
                    ' Only the keys WAN1, WAN2, DUP, NFD and ERR are kept; any other MSG key is
                    ' read and ignored.
                    If LangWord(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(LangWord(1), LangWord)
                    End If
                    If LangWord(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(LangWord(1), LangWord)
                    End If
                    If LangWord(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(LangWord(1), LangWord)
                    End If
                    If LangWord(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(LangWord(1), LangWord)
                    End If
                    If LangWord(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(LangWord(1), LangWord)
                    End If
                End If
                tempstr = eSR.ReadLine
                ' Trim of Nothing gives an empty string, so both end of file and a blank line stop
                ' the loop. Any lines after the first blank line are never applied.
                If Trim(tempstr).Length = 0 Then Exit Do
            Loop
            eSR.Close()
        End Using
    End Sub
    Private Sub CleckPermission()
        Dim iUserlevel As Integer
        Dim eStr As String = ""

        ' The provider classes are picked by myDatabasetype: 0 for OleDb, 1 for SQL Server, 2 for
        ' MySQL. Any other value leaves myConn and myCmd as they were before.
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

        Dim FormName As String
        FormName = Me.Name

        Try
            'Canopen
            With myConn
                ' An already-open shared connection is closed first so that its connection string
                ' can be reassigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Single quotes in the user code are doubled to keep the string literal intact. For
            ' example, O'Neil becomes O''Neil.
            eStr = "Select * From Permission Where Usercode='" & Replace(myUserCode, "'", "''") & "' "
            eStr = eStr & "And Formname='" & FormName & "'"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = eStr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            ' Read is called once, so if several rows match, only the first one is used.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' The flags are compared after ToUpper, so a stored "n" also disables the button.
                ' Any value other than "N", or no row at all, leaves the button enabled.
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If
                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If

            ' The connection is closed on both the success path and the error path, so the shared
            ' connection is not left open after the check.
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()
        Me.LbBeginday.Visible = True
        Me.LbEndday.Visible = True

        Me.LbBeginday2.Visible = True
        Me.LbEndday2.Visible = True

        Me.LbServicepaytype.Visible = False
        Me.LbCardstatus.Visible = True
        ' LbCardstatus and LbCodebegin share the point (469, 82), and LbCodeend sits one row lower
        ' at 108. Only one label per slot is visible at a time, so whichever is shown appears in
        ' the same place.
        Me.LbCardstatus.Location = New System.Drawing.Point(469, 82)
        Me.LbTaxtype.Visible = False

        Me.LbCodebegin.Visible = False
        Me.LbCodeend.Visible = False

        Me.LbCodebegin.Location = New System.Drawing.Point(469, 82)
        Me.LbCodeend.Location = New System.Drawing.Point(469, 108)

        Me.LbServicepaytype2.Visible = False
        Me.LbCardstatus2.Visible = False
        Me.LbTaxtype2.Visible = False

        Me.LbCodebegin2.Visible = False
        Me.LbCodeend2.Visible = False

        Me.LbCodebegin2.Location = New System.Drawing.Point(469, 82)
        Me.LbCodeend2.Location = New System.Drawing.Point(469, 108)

        Me.LbArcode.Visible = False
        Me.LbPersoncode.Visible = False
        Me.LbCardstatus3.Visible = True
        Me.LbNDay.Visible = False


        Me.TxtBeginday.Visible = True : Me.TxtEndday.Visible = True
        Me.TxtBeginday.DateTime = Date.Now
        Me.TxtEndday.DateTime = Date.Now
        Me.TxtMultibegin.Text = "" : Me.TxtMultiend.Text = ""
        Me.TxtMultibegin.Visible = False : Me.TxtMultiend.Visible = False
        ' The inputs go at x = 584 and the seek buttons at x = 744. Their y values are a few
        ' pixels above the matching labels so that each row lines up.
        Me.TxtMultibegin.Location = New System.Drawing.Point(584, 79)
        Me.TxtMultiend.Location = New System.Drawing.Point(584, 105)

        Me.TxtBeginday2.Visible = True : Me.TxtEndday2.Visible = True
        Me.TxtBeginday2.DateTime = Date.Now
        Me.TxtEndday2.DateTime = Date.Now
        Me.TxtMultibegin2.Text = "" : Me.TxtMultiend2.Text = ""
        Me.TxtMultibegin2.Visible = False : Me.TxtMultiend2.Visible = False

        Me.TxtCode.Visible = False
        Me.TxtCode.Text = ""


        ' A year below 2500 is taken as Gregorian and converted to the Buddhist Era by adding 543;
        ' for example, 2024 becomes 2567. A year that is already 2500 or more is used as it is.
        If Year(Date.Now) < 2500 Then
            Me.TxtYear.Text = Year(Date.Now) + 543
        Else
            Me.TxtYear.Text = Year(Date.Now)
        End If


        With Me.ComboServicepaytype
            .Visible = False
            .SelectedIndex = 0
        End With
        ' Card status is the only first-tab filter left visible, placed in the first input slot.
        With Me.ComboCardstatus
            .Visible = True
            .Location = New System.Drawing.Point(584, 79)
            .SelectedIndex = 0
        End With
        With Me.ComboTaxtype
            .Visible = False
            .SelectedIndex = 0
        End With

        With Me.ComboServicepaytype2
            .Visible = False
            .SelectedIndex = 0
        End With
        With Me.ComboCardstatus2
            .Visible = False
            .SelectedIndex = 0
        End With
        With Me.ComboTaxtype2
            .Visible = False
            .SelectedIndex = 0
        End With
        With Me.ComboCardstatus3
            .Visible = True
            .SelectedIndex = 0
        End With

        Me.BtnSeekBegin.Visible = False : Me.BtnSeekEnd.Visible = False
        Me.BtnSeekBegin.Location = New System.Drawing.Point(744, 77)
        Me.BtnSeekEnd.Location = New System.Drawing.Point(744, 102)
        Me.BtnSeekBegin2.Visible = False : Me.BtnSeekEnd2.Visible = False
        Me.BtnSeekBegin2.Location = New System.Drawing.Point(744, 77)
        Me.BtnSeekEnd2.Location = New System.Drawing.Point(744, 102)

        Me.BtnSeekcode.Visible = False

        ' Returning to the first tab and checking the first radio button of each group restores
        ' the default report choice on every tab.
        Me.TabControl.SelectedIndex = 0
        Me.RadioButton001.Checked = True
        Me.RadioButton101.Checked = True
        Me.RadioButton201.Checked = True

    End Sub

End Class

''' <summary>
''' Language picker that shows and updates the global myLanguage, which is TH, EN or OT. Each radio
''' button shows only its own picture. OK writes the choice back, calls CreateProgramOption, closes
''' the dialog and enables Frm_main's close timer, while Cancel closes it with myLanguage unchanged.
''' </summary>
Public Class Frm_setlanguage

    Private Sub Frm_setlanguage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' If myLanguage is none of the three codes, no button is checked and the pictures keep
        ' their designer visibility.
        If myLanguage = "TH" Then
            RadioButtonTH.Checked = True
            PictureBoxTH.Visible = True
            PictureBoxEN.Visible = False
            PictureBoxOT.Visible = False
        End If
        If myLanguage = "EN" Then
            RadioButtonEN.Checked = True
            PictureBoxTH.Visible = False
            PictureBoxEN.Visible = True
            PictureBoxOT.Visible = False
        End If
        If myLanguage = "OT" Then
            RadioButtonOT.Checked = True
            PictureBoxTH.Visible = False
            PictureBoxEN.Visible = False
            PictureBoxOT.Visible = True
        End If
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Setting Checked here as well keeps the selected button and the single visible picture in
    ''' step.
    ''' </summary>
    Private Sub RadioButtonTH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTH.Click
        RadioButtonTH.Checked = True
        PictureBoxTH.Visible = True
        PictureBoxEN.Visible = False
        PictureBoxOT.Visible = False
    End Sub

    Private Sub RadioButtonEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonEN.Click
        RadioButtonEN.Checked = True
        PictureBoxTH.Visible = False
        PictureBoxEN.Visible = True
        PictureBoxOT.Visible = False
    End Sub

    Private Sub RadioButtonOT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonOT.Click
        RadioButtonOT.Checked = True
        PictureBoxTH.Visible = False
        PictureBoxEN.Visible = False
        PictureBoxOT.Visible = True
    End Sub

    ''' <summary>
    ''' If no button is checked, myLanguage keeps its earlier value. CreateProgramOption runs before
    ''' the form closes and the main form's timer is enabled.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        If RadioButtonTH.Checked = True Then myLanguage = "TH"
        If RadioButtonEN.Checked = True Then myLanguage = "EN"
        If RadioButtonOT.Checked = True Then myLanguage = "OT"
        CreateProgramOption()
        Me.Close()
        Frm_main.TimerClose.Enabled = True
    End Sub

End Class

' Applies translated texts to this form when it loads. A language file is created first, then
' SetLanguage reads Language\<form name>.ns line by line and routes each comma-separated line to a
' myModule helper by its leading tag. The caption is saved only after that, and then the
' permission and clearing routines run.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports System.IO

Partial Public Class Frm_EA
    Inherits System.Windows.Forms.Form

    Private Sub Frm_EA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call myModule.CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        ' The caption is saved after SetLanguage, so mFormtext holds the text as it stands once
        ' the language file has been applied, not the designer text.
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()

    End Sub


    Private Sub SetLanguage()
        Dim LanguageFile As String
        Dim StrLine As String
        Dim ArrString() As String
        Dim sr As StreamReader

        ' For example, if Me.Name is Frm_EA, this reads StartupPath\Language\Frm_EA.ns; with no
        ' such file every control keeps its designer text.
        LanguageFile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If IO.File.Exists(LanguageFile) = False Then
            Exit Sub
        End If

        sr = IO.File.OpenText(LanguageFile)
        Using sr
            StrLine = sr.ReadLine
            Do While Not StrLine Is Nothing
                ' Split does not honour quoting, so every comma starts a new field; the first
                ' field is the tag, and the whole array goes to the helper.
                ArrString = Split(StrLine, ",")
                ' Lines whose tag matches no case below are skipped without error.
                Select Case Trim(ArrString(0))
                    Case "LAB", "BTN", "CHB", "TOT", "GRB", "TAB"
                        Call myModule.ShowLangText(Me, TabControl, ToolTip, ArrString)
                    Case "RBT"
                        Call myModule.ShowLangRadio(Me, TabControl, ArrString)
                    Case "CMB"
                        Call myModule.ShowLangCombo(Me, TabControl, ArrString)
                    Case "FRM"
                        Call myModule.ShowLangForm(Me, ArrString)
                    Case "TST", "TSP"
                        Call myModule.ShowLangToolStrip(Me, ArrString)
                    Case "GRD"
                        Call myModule.ShowLangGrid(Me, GridView, ArrString)
                    Case "MSG"
                        ' For MSG lines the second field picks which message variable is set; any
                        ' other code leaves them all unchanged.
                        If ArrString(1) = "ADD" Then mAddMsg = myModule.ShowLangMSG(ArrString(1), ArrString)
                        If ArrString(1) = "EDT" Then mEditMsg = myModule.ShowLangMSG(ArrString(1), ArrString)
                        If ArrString(1) = "DEL" Then mDeleteMsg = myModule.ShowLangMSG(ArrString(1), ArrString)
                        If ArrString(1) = "WAN" Then mWarningMsg = myModule.ShowLangMSG(ArrString(1), ArrString)
                        If ArrString(1) = "DUP" Then mDupMsg = myModule.ShowLangMSG(ArrString(1), ArrString)
                        If ArrString(1) = "NFD" Then mNotFoundMsg = myModule.ShowLangMSG(ArrString(1), ArrString)
                        If ArrString(1) = "ERR" Then mErrorMsg = myModule.ShowLangMSG(ArrString(1), ArrString)
                End Select
                StrLine = sr.ReadLine
                ' At end of file StrLine is Nothing, and Trim returns an empty string for it, so this
                ' also ends the loop. A blank line likewise stops reading, and any lines after it
                ' are never applied.
                If Trim(StrLine).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub


End Class

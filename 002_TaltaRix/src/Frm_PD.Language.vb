' Applies per-form translation text to the controls, grid, toolbar and message strings when the
' form opens. The load handler calls CreateLanguageFileWithGrid, and SetLanguage then sends each
' line of the form's .ns file to a shared ShowLang helper chosen by its tag.
Imports System.IO
Partial Public Class Frm_PD
    Inherits System.Windows.Forms.Form

    Private Sub Frm_PD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ' Taken after SetLanguage so mFormtext holds the translated caption.
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

    Private Sub SetLanguage()
        ' The file is named after the form, e.g. Language\Frm_PD.ns under the startup folder; if
        ' it is absent the designer captions stay.
        Dim mFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(mFile) Then Exit Sub
        Using reader As System.IO.StreamReader = System.IO.File.OpenText(mFile)
            Dim strText As String
            strText = reader.ReadLine
            While Not strText Is Nothing
                ' The first comma-separated field is the tag, and the whole array is passed on.
                Dim words As String() = Split(strText, ",")
                Dim mString As String = Trim(words(0))
                If mString = "LAB" Or mString = "BTN" Or mString = "CHB" Or mString = "TOT" Or mString = "GRB" Or mString = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, words)
                End If
                If mString = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, words)
                End If
                If mString = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, words)
                End If
                If mString = "FRM" Then
                    Call ShowLangForm(Me, words)
                End If
                If mString = "TST" Or mString = "TSP" Then
                    Call ShowLangToolStrip(Me, words)
                End If
                If mString = "GRD" Then
                    Call ShowLangGrid(Me, GridView, words)
                End If
                If mString = "MSG" Then
                    ' MSG lines need a second field naming the message to fill; unknown codes fill
                    ' nothing.
                    If words(1) = "ADD" Then mAddMsg = ShowLangMSG(words(1), words)
                    If words(1) = "EDT" Then mEditMsg = ShowLangMSG(words(1), words)
                    If words(1) = "DEL" Then mDeleteMsg = ShowLangMSG(words(1), words)
                    If words(1) = "WAN" Then mWarningMsg = ShowLangMSG(words(1), words)
                    If words(1) = "DUP" Then mDupMsg = ShowLangMSG(words(1), words)
                    If words(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(words(1), words)
                    If words(1) = "ERR" Then mErrorMsg = ShowLangMSG(words(1), words)
                End If
                strText = reader.ReadLine
                ' Reading stops at end of file, since Trim of Nothing gives an empty string, or at
                ' the first blank line, so later lines are ignored.
                If Trim(strText).Length = 0 Then Exit While
            End While
            reader.Close()
        End Using
    End Sub
End Class

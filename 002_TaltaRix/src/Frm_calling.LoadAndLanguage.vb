' On load, the form applies a per-form language file, then runs its permission check and clears
' its inputs. SetLanguage reads comma-separated lines from Language\<form name>.ns under the
' startup folder. It dispatches each line by its trimmed first field to a shared helper for
' labels, buttons, radios, combos, the form, tool strips or grid columns. MSG lines are instead
' stored in the form's message fields for later prompts.
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

Partial Public Class Frm_calling

#Region "Private Sub Frm_Load"
    Private Sub Frm_calling_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()
        ' This is taken after SetLanguage, so the stored title is whatever text the language file
        ' left on the form.
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub
#End Region

#Region ""
    Private Sub SetLanguage()
        Dim DocumentName As String
        Dim LnString() As String
        Dim LnFirstObj As String
        Dim LnText As String

        ' The path is keyed on Me.Name, so renaming the form changes which file is read.
        DocumentName = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        ' With no file, the designer texts and message fields stay as they are.
        If System.IO.File.Exists(DocumentName) = False Then Exit Sub

        Using LnFile As System.IO.StreamReader = System.IO.File.OpenText(DocumentName)
            LnText = LnFile.ReadLine()
            Do Until LnText Is Nothing
                LnString = Split(LnText, ",")
                LnFirstObj = Trim(LnString(0))
                ' Lines whose first field matches none of the tags checked below are skipped.
                If LnFirstObj = "LAB" Or LnFirstObj = "BTN" Or LnFirstObj = "CHB" Or LnFirstObj = "TOT" Or LnFirstObj = "GRB" Or LnFirstObj = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, LnString)
                End If
                If LnFirstObj = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, LnString)
                End If
                If LnFirstObj = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, LnString)
                End If
                If LnFirstObj = "FRM" Then
                    Call ShowLangForm(Me, LnString)
                End If
                If LnFirstObj = "TST" Or LnFirstObj = "TSP" Then
                    Call ShowLangToolStrip(Me, LnString)
                End If
                If LnFirstObj = "GRD" Then
                    Call ShowLangGrid(Me, GridView, LnString)
                End If
                If LnFirstObj = "MSG" Then
                    ' The second field picks which message field receives the text, e.g.
                    ' "MSG,DEL,..." sets mDeleteMsg. A MSG line without a second field would fail
                    ' here.
                    If LnString(1) = "ADD" Then
                        mAddMsg = ShowLangMSG(LnString(1), LnString)
                    End If
                    If LnString(1) = "EDT" Then
                        mEditMsg = ShowLangMSG(LnString(1), LnString)
                    End If
                    If LnString(1) = "DEL" Then
                        mDeleteMsg = ShowLangMSG(LnString(1), LnString)
                    End If
                    If LnString(1) = "WAN" Then
                        mWarningMsg = ShowLangMSG(LnString(1), LnString)
                    End If
                    If LnString(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(LnString(1), LnString)
                    End If
                    If LnString(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(LnString(1), LnString)
                    End If
                    If LnString(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(LnString(1), LnString)
                    End If
                End If
                LnText = LnFile.ReadLine
                ' Trim turns the Nothing returned at end of file into an empty string. So this
                ' ends the loop at end of file and also at the first blank line, ignoring any
                ' lines after it.
                If Trim(LnText).Length = 0 Then Exit Do
            Loop
            LnFile.Close()
        End Using
    End Sub

#End Region

End Class

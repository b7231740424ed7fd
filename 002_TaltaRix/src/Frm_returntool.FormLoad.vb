' Runs the form's load-time setup in a fixed order: language file and language first, then caption
' capture, permission check and field clearing.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraEditors

Partial Public Class Frm_returntool
    Inherits System.Windows.Forms.Form

    Private Sub Frm_returntool_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ' The caption is stored only after SetLanguage, so it holds whatever title that call
        ' leaves.
        mFormtext = Me.Text
        CleckPermission()
        ClearText()

    End Sub
End Class

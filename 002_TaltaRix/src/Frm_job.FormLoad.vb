' On load, builds language data from the tab and grid controls, applies it, then runs
' CleckPermission and ClearText.
Imports DevExpress.XtraEditors
Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

    Private Sub Frm_job_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        Call SetLanguage()

        ' Saved after SetLanguage, so it keeps whatever title that call leaves.
        mFormtext = Me.Text

        Call Me.CleckPermission()
        Call Me.ClearText()

    End Sub
End Class

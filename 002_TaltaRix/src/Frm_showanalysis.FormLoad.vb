' On load, builds the language file from the tabs and job grid, applies the language, and presets
' date and year boxes to today before calling GenJob.
Partial Public Class Frm_showanalysis
    Inherits System.Windows.Forms.Form

    Private Sub Frm_showanalysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControlJob)
        SetLanguage()
        TxtDaybegin.DateTime = Now.Date : TxtDayend.DateTime = Now.Date
        If myLanguage = "TH" Then
            ' A year below 2500 is treated as Gregorian and shifted by 543 (2024 becomes 2567);
            ' otherwise the year boxes are left unset.
            If Now.Year < 2500 Then
                TxtIncomeyear.Text = Now.Year + 543 : TxtYearjob.Text = Now.Year + 543 : TxtYearservice.Text = Now.Year + 543

            End If
        Else
            TxtIncomeyear.Text = Now.Year : TxtYearjob.Text = Now.Year : TxtYearservice.Text = Now.Year
        End If
        GenJob()

    End Sub
End Class

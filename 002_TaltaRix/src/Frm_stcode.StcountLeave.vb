' On leaving TxtStcount, fills the grid's first row: Stitem and Stcut become 1, and Usecount takes
' the box's text.
Partial Public Class Frm_stcode
    Inherits System.Windows.Forms.Form

    Private Sub TxtStcount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtStcount.Leave
        ' Focusing the first row makes the writes below land there.
        GridView.MoveFirst()
        GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 1)
        GridView.SetFocusedRowCellValue(GridView.Columns("Usecount"), TxtStcount.Text)
        GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 1)
    End Sub
End Class

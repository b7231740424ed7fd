' When the tool count box loses focus, the first grid row gets 1 for Toolitem and Toolcut and the
' box's text as Usecount.
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid
Partial Public Class Frm_toolcode
    Inherits System.Windows.Forms.Form

    Private Sub TxtToolcount_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtToolcount.Leave
        ' Focusing row one first makes the three writes below land there, whichever row was
        ' focused before.
        GridView.MoveFirst()
        GridView.SetFocusedRowCellValue(GridView.Columns("Toolitem"), 1)
        GridView.SetFocusedRowCellValue(GridView.Columns("Usecount"), Me.TxtToolcount.Text)
        GridView.SetFocusedRowCellValue(GridView.Columns("Toolcut"), 1)
    End Sub
End Class

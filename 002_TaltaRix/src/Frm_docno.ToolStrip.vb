' Holds toolbar click handlers for this form; the exit button is bound through its Handles clause
' and closes the form.
Partial Public Class Frm_docno
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        ' Close raises FormClosing, which can cancel it; a modelessly shown form is disposed once
        ' closed.
        Me.Close()
    End Sub

    Private Sub ToolStripDesign_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub ToolStripPrint_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub ToolStripClear_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub ToolStripDel_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub ToolStripSave_Click(sender As System.Object, e As System.EventArgs)

    End Sub

End Class

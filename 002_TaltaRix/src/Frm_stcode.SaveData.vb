' Toolbar saving returns early when the add and edit flags are both "N", then adds or edits by the
' mode read from the caption.
Partial Public Class Frm_stcode
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    Private Sub SaveData()
        'ตรวจสอบสิทธิ์ในการบันทึก

        If mCanadd = "N" And mCanedit = "N" Then
            Exit Sub
        End If

        ' Any mode result other than "A" means edit.
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub
End Class

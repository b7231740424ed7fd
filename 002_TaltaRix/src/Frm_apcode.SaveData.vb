' Saves the form's record, skipping when both permission flags are "N", else adding or editing.
Partial Public Class Frm_apcode
    Inherits System.Windows.Forms.Form

    Private Sub SaveData()
        If mCanadd = "N" And mCanedit = "N" Then Exit Sub
        ' Any mode other than "A", derived from the form caption, is treated as an edit.
        If myModule.ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

End Class

' Maps function keys pressed in either grid to the form's save, delete, clear, print, close and
' caption-switch calls, giving both grids the same keyboard scheme.
Partial Public Class Frm_apcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only F2, F3, F4, F5, F6, F9 and F12 are acted on; any other key falls through, and e.Handled
    ''' is never set here.
    ''' </summary>
    Private Sub GridView_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' The current caption goes into SwitchMode and is replaced by whatever it returns.
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the GridView handler key for key, so a change to one mapping needs the same change
    ''' here.
    ''' </summary>
    Private Sub GridViewContact_KeyDown(sender As Object, e As KeyEventArgs) Handles GridViewContact.KeyDown
        If e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub
End Class

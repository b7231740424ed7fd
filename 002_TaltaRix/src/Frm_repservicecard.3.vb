Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Partial Public Class Frm_repservicecard
    Inherits System.Windows.Forms.Form


#Region "KEY DOWN"
    Private Sub Frm_repservicecard_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")

        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
           
        ElseIf e.KeyCode = Keys.Up Then
            ' Shift+Tab moves to the previous field.
            SendKeys.SendWait("+{Tab}")

        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()

        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")

        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")

        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()

        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' Not offered in the "SS" edition.
            If myVersion = "SS" Then Exit Sub
            ' The form name is handed over through this variable, so it must be set before the
            ' window opens.
            myFormParameterStrA = Me.Name  ' Form Name
            Dim MyCall As New Frm_language()
            MyCall.Location = New Point(129, 101)
            MyCall.ShowDialog()
        End If

    End Sub
#End Region

#Region "KEY PRESS"
    Private Sub Frm_repservicecard_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress

        ' Enter already becomes Tab on KeyDown; marking its key press handled stops the character
        ' being processed again.
        If e.KeyChar = ChrW(Keys.Return) Then e.Handled = True
    End Sub
#End Region

#Region "PRINT"
    Private Sub ToolStripPrint_Click(sender As Object, e As EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(sender As Object, e As EventArgs) Handles ToolStripDesign.Click
        PrintData("D")
    End Sub
#End Region

End Class

' Handles the contact grid's keyboard shortcuts and the form's picture and map controls. Key
' presses in the grid either move focus with simulated Tab keystrokes or call the form's save,
' delete, clear, print, mode-switch and close actions. The picture buttons load an image file into
' Arpicture or remove it, keeping mPathfile in step with the shown image. The map button builds a
' query from the latitude, longitude and name boxes and shows it in the embedded WebBrowser.
Imports System
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Math
Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    Private Sub GridViewContact_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridViewContact.KeyDown
        ' Enter, Down and Up become Tab or Shift+Tab, so the arrow keys walk through fields;
        ' setting e.Handled stops the grid's own arrow handling first.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Windows.Forms.Keys.Down Then
            e.Handled = True
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Windows.Forms.Keys.Up Then
            e.Handled = True
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Windows.Forms.Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Windows.Forms.Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Windows.Forms.Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Windows.Forms.Keys.F5 Then
            ' F5 and F6 call the same PrintData and differ only in the one-letter mode they pass.
            PrintData("P")
        ElseIf e.KeyCode = Windows.Forms.Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Windows.Forms.Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Windows.Forms.Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If Not (myVersion = "SS") Then
                myFormParameterStrA = Me.Name
                Dim Frm As New Frm_language
                Frm.Location = New System.Drawing.Point(129, 101)
                Frm.ShowDialog()
            End If
        End If
    End Sub
    Private Sub ToolStripExit_Click(sender As Object, e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub BtnOpenFile_Click(sender As Object, e As System.EventArgs) Handles BtnOpenFile.Click
        Me.OpenFileDialog.Filter = _
                    "Jpg files (*.jpg)|*.jpg|" & _
                    "Png files (*.png)|*.png|" & _
                    "Bitmap files(*.bmp)|*.bmp|" & _
                    "Gif files(*.gif)|*.gif|" & _
                    "All files (*.*)|*.*"
        Me.OpenFileDialog.FilterIndex = 1
        Me.OpenFileDialog.ShowDialog()
        mPathfile = Me.OpenFileDialog.FileName
        ' A cancelled dialog leaves FileName empty, so nothing changes. The old image is disposed
        ' only after the new one is assigned, so the box never holds a disposed image.
        If mPathfile.Length > 0 Then
            Dim oldImage As Drawing.Image = Me.Arpicture.Image
            Me.Arpicture.Image = Drawing.Image.FromFile(mPathfile)
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If
        ' Clearing FileName stops a later cancelled dialog from returning this path again.
        Me.OpenFileDialog.FileName = ""
    End Sub
    Private Sub BtnClearImg_Click(sender As Object, e As System.EventArgs) Handles BtnClearImg.Click
        If Me.Arpicture.Image Is Nothing Then
            Exit Sub
        End If
        If MessageBox.Show(mDeletePicture, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim oldImage As Drawing.Image = Me.Arpicture.Image
        Me.Arpicture.Image = Nothing
        oldImage.Dispose()
        mPathfile = ""
    End Sub
    Private Sub BtnSeekMap_Click(sender As Object, e As System.EventArgs) Handles BtnSeekMap.Click
        Seekmap()
    End Sub
    Private Sub Seekmap()
        WebBrowser.Visible = True
        WebBrowser.ScriptErrorsSuppressed = True
        Dim URLAddress As String = ""
        ' Both coordinates must be non-blank after trimming. The name, escaped, is added in
        ' parentheses as a label, for example 13.75,100.5(Home). Otherwise the view falls back to
        ' a country-wide or plain default map chosen by myLanguage.
        If Trim(TxtLatitude.Text).Length > 0 And Trim(TxtLongitude.Text).Length > 0 Then
            If Trim(TxtArname.Text).Length > 0 Then
                URLAddress = "http://maps.google.com/maps?q=" & TxtLatitude.Text & "," & TxtLongitude.Text & "(" & Uri.EscapeDataString(TxtArname.Text) & ")"
            Else
                URLAddress = "http://maps.google.com/maps?q=" & TxtLatitude.Text & "," & TxtLongitude.Text & ""
            End If

        Else
            If myLanguage = "TH" Then
                URLAddress = "http://maps.google.com/maps?q=Thailand"
            Else
                URLAddress = "http://maps.google.com"
            End If
        End If
        ' Navigation errors are shown in a message box, so the form stays open.
        Try
            WebBrowser.Navigate(URLAddress)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class

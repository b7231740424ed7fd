' Shows an about window that prefixes the version label with myVersion, tries to play a wave file
' from the startup folder, and closes on a picture click.
Imports System.Media

Public Class Frm_about
    Dim Player As New SoundPlayer

    Private Sub PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox.Click
        Close()
    End Sub

    Private Sub Frm_about_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any exception here is swallowed, so the form still opens.
        Try
            LabelVer.Text = myVersion & " " & LabelVer.Text
            Player.SoundLocation = Application.StartupPath & "\Sound.wav"
            Player.LoadAsync()
            ' LoadAsync returns at once, so the sound plays only if loading has already finished
            ' by this check.
            If Player.IsLoadCompleted Then
                Player.Play()
            End If
        Catch
        End Try
    End Sub

    Private Sub Frm_about_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Player.Stop()
    End Sub
End Class

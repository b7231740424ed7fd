Imports System.IO
Imports Xunit

' The connection screen, opened from the main window's command.
Public Class Frm_dataloginTests

    <Fact>
    Public Sub WrongPasswordShowsItsErrorThenSaveRewritesTheFileAndConnectLogsIn()
        Dim main = Harness.LoggedIn()
        Dim options = Path.Combine(Application.StartupPath, "DatabaseOption.txt")
        File.WriteAllLines(options, {"2", "", "127.0.0.2", "olddb", "olduser", "oldpass", "0", "S", "SQL"})
        Dim frm As Frm_datalogin = Harness.Click(main.ButtonItemConn)
        Assert.Equal("MySQL", frm.LabelDbtype.Text)
        Assert.Equal("127.0.0.2", frm.TxtServerName.Text)

        frm.TxtServerName.Text = Harness.Server
        frm.TxtDBName.Text = Harness.DbName
        frm.TxtUsername.Text = Harness.DbUser
        frm.TxtPassword.Text = "wrong"
        frm.CheckBoxAuto.Checked = True
        Harness.Click(frm.BtnConnect)
        Assert.Equal({"ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! "}, Harness.Messages)
        Assert.Equal("N-Database Status : No Connection", main.DataStatus.Text)
        Assert.Equal("", main.UserStatus.Text)
        Assert.Equal("Can not Connect Database !", frm.LabelStatus.Text)

        Harness.Messages.Clear()
        frm.TxtPassword.Text = Harness.DbPassword
        Harness.Click(frm.BtnSave)
        Assert.Equal({"บันทึก Database option เสร็จสมบรูณ์ ! "}, Harness.Messages)
        Assert.Equal({"2", "", "127.0.0.1", Harness.DbName, "taltarix", "taltarix", "1", "S", "SQL"}, File.ReadAllLines(options))

        Harness.OnDialog(Of Frm_login)(Sub(f) Harness.LogIn(f))
        Harness.Click(frm.BtnConnect)
        Assert.Equal("C-Database Status : MySQL [ Server Name : 127.0.0.1 ]  [ Database Name : " & Harness.DbName & " ]", main.DataStatus.Text)
        Assert.Contains("Frm_login", Harness.Opened)
        Assert.Equal("[ User Name : ADMIN - Administrator ]", main.UserStatus.Text)
        Assert.True(frm.IsDisposed)
    End Sub

End Class

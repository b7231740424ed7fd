Imports Xunit

' The login dialog, opened from the main window's login command (as at the start).
Public Class Frm_loginTests

    <Fact>
    Public Sub WrongPasswordIsRefusedThenTheSeededUserLogsInAndTheLoginIsLogged()
        Dim main = Harness.LoggedIn()
        Dim sql = "Select * From Programlog Where Formname=@p0 And Usercode=@p1 And Eventdata=@p2"
        Dim logged = Harness.Rows(sql, "Frm_login", "ADMIN", "A").Rows.Count
        Dim openAfterWrong As Boolean
        Dim messagesAfterWrong As String() = Nothing
        Harness.OnDialog(Of Frm_login)(Sub(f)
                                            Harness.LogIn(f, "wrong")
                                            openAfterWrong = Not f.IsDisposed AndAlso f.Visible
                                            messagesAfterWrong = Harness.Messages.ToArray()
                                            Harness.LogIn(f)
                                        End Sub)
        Harness.Click(main.ButtonItemLogin)

        Assert.True(openAfterWrong)
        Assert.Equal("รหัสผ่านไม่ถูกต้อง โปรดตรวจสอบ ! ", messagesAfterWrong.Last())
        Assert.Equal("[ User Name : ADMIN - Administrator ]", main.UserStatus.Text)
        Assert.Equal("ADMIN", myUserCode)
        Assert.Equal(logged + 1, Harness.Rows(sql, "Frm_login", "ADMIN", "A").Rows.Count)
    End Sub

End Class

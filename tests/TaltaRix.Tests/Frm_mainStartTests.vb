Imports System.IO
Imports Xunit

' The start as the user starts it (Frm_main's Load reads the option files and the trial
' counter, TimerLogin tests the connection and opens Frm_login), and the trial counter rule.
Public Class Frm_mainStartTests

    <Fact>
    Public Sub StartReadsTheOptionsConnectsAndOpensTheLogin()
        Dim login As Frm_login = Nothing
        Harness.OnDialog(Of Frm_login)(Sub(f)
                                            login = f
                                            Harness.LogIn(f)
                                        End Sub)
        Dim main = Harness.Start()
        Harness.WaitFor(Function() main.UserStatus.Text.Length > 0, "the login")

        Assert.Equal(2, myDatabasetype)
        Assert.True(File.Exists(myFilepath & myXFile), "the trial counter file")
        Assert.Equal("N", myActivate)
        Assert.Equal("Server=127.0.0.1;Port=3306;Database=" & Harness.DbName & ";Uid=taltarix;Pwd=taltarix;", myStrConn)
        Assert.Equal("C-Database Status : MySQL [ Server Name : 127.0.0.1 ]  [ Database Name : " & Harness.DbName & " ]", main.DataStatus.Text)
        Assert.NotNull(login)
        Assert.Equal("[ User Name : ADMIN - Administrator ]", main.UserStatus.Text)
    End Sub

    <Fact>
    Public Sub StartWithTheServerDownShowsNoConnectionAndNoLogin()
        ' The program fixes port 3306; nothing listens on 127.0.0.2 (the test server binds 127.0.0.1).
        Dim main = Harness.Start(server:="127.0.0.2", language:="EN")
        Harness.WaitFor(Function() Harness.Messages.Count > 0, "the no-connection message")

        Assert.Equal("EN", myLanguage)
        Assert.EndsWith("ReportsEN", myReportPath)
        Assert.Equal({"ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! "}, Harness.Messages)
        Assert.Equal("N-Database Status : No Connection", main.DataStatus.Text)
        Assert.Equal("", main.UserStatus.Text)
        Assert.DoesNotContain("Frm_login", Harness.Opened)
    End Sub

    ''' <summary>
    ''' Each start runs CreateFile and ReadFile on the counter file, as Frm_main's Load does, here in a
    ''' folder of the test's own (myFilepath) with a limit of 2: the count rises each start, a second
    ''' CreateFile does not reset it, passing the limit sets myActivate and the count stays there.
    ''' </summary>
    <Fact>
    Public Sub TrialCounterRisesEachStartAndPassingTheLimitSetsActivate()
        Dim savedPath = myFilepath, savedCount = myActivatecount, savedActivate = myActivate
        Dim dir = Path.Combine(Path.GetTempPath(), "TaltaRixTrial-" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Dim lines As New List(Of String)
        Try
            myFilepath = dir
            myActivatecount = 2
            myActivate = "N"
            For n = 1 To 4
                CreateFile(myXFile)
                ReadFile(myXFile)
                lines.Add(File.ReadAllLines(dir & myXFile)(0))
                Assert.Equal(If(n <= 2, "N", "Y"), myActivate)
            Next
        Finally
            myFilepath = savedPath
            myActivatecount = savedCount
            myActivate = savedActivate
            If Directory.Exists(dir) Then Directory.Delete(dir, True)
        End Try
        Assert.Equal(3, lines.Take(3).Distinct().Count())
        Assert.Equal(lines(2), lines(3))
    End Sub

End Class

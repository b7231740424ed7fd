' Sets hard-coded company, numbering, user and currency defaults in shared fields when the form
' loads, then lets option files and language settings adjust them. The order of steps matters:
' ReadProgramOptionFile can replace myLanguage before SetLanguage runs, and myVersion "SS" later
' forces Thai whatever the file said. ReadProgramOptionFile reads key=value lines from
' ProgramOption.txt beside the executable and uses only the Language key.
Imports System.Windows.Forms.Application
Imports System.IO
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Rendering
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    Private Sub Frm_main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        myCompanyName = "Sample Tech Ltd."
        myCompanySName = "ST"
        myCompanyAddr1 = "เลขที่ 99/9 หมู่ 1 ตำบล ตัวอย่าง"
        myCompanyAddr2 = "อำเภอ ตัวอย่าง จังหวัดตัวอย่าง 10000"
        myCompanyTel = "000-000000"
        myCompanyFax = "000-000001"
        myCompanyMail = "info@sample-tech.example"
        myCompanyWeb = "http://www.sample-tech.example"
        myCompanyTax = "0 00 0 00000 0"
        myCompanyReg = "0000000000000"
        myTaxrate = 7

        myRunDoc = "Y"
        myRunDigit = "5"
        myDatebegin = #1/1/2025#
        myClearText = "Y"
        mySeekauto = "Y"
        myLogclear = 15

        myUserCode = "001"
        myUserName = "Admin"

        myMaincurrency = "BAHT"
        mySubcurrency = "SATANG"

        UserStatus.Text = ""
        ReadDatabaseOptionFile()
        ReadProgramOptionFile()
        SetLanguage()
        SetFilepath()
        CreateFile(myXFile)
        ReadFile(myXFile)

        ' Version "SS" locks the form to Thai and hides the language button, so the user cannot
        ' switch away.
        If myVersion = "SS" Then
            myLanguage = "TH"
            ControlBtnLang.Visible = False
        Else
            ControlBtnLang.Visible = True
        End If

        ' Help controls are shown only when the language is Thai.
        If myLanguage = "TH" Then
            ControlBtnHelp.Visible = True
            ButtonItemHelp.Visible = True
        Else
            ControlBtnHelp.Visible = False
            ButtonItemHelp.Visible = False
        End If

        'ไม่แสดงปุ่ม Unregis
        ButtonItemUnregis.Visible = False

        ' When myUnregis is "N", TimerLogin starts with a 2000 ms (2 second) interval.
        If myUnregis = "N" Then
            TimerLogin.Interval = 2000
            TimerLogin.Enabled = True
        End If

        Me.MainRibbonControl.Focus()
        Me.MainRibbonControl.SelectFirstVisibleRibbonTab()

        ' Any error from the browser is swallowed, so a failed page load does not stop the form
        ' from loading.
        Try
            Me.WebBrowser.ScriptErrorsSuppressed = True
            Me.WebBrowser.Navigate("http://www.sample-tech.example")
        Catch

        End Try


    End Sub

    ' อ่านไฟล์ โปรแกรมออฟชั่น 
    Private Sub ReadProgramOptionFile()
        Try
            Dim strFileName = Application.StartupPath & "\ProgramOption.txt"
            ' If the file is missing, myLanguage keeps its current value.
            If Not File.Exists(strFileName) Then Exit Sub
            Using sr As StreamReader = File.OpenText(strFileName)
                Dim s As String
                Dim MyArray() As String
                Dim myKey As String
                Dim myValue As String
                s = sr.ReadLine
                Do While Not s Is Nothing
                    ' A line such as "Language = EN" gives key "Language" and value "EN". A line
                    ' without "=" has no MyArray(1), which throws, and the catch then quietly ends
                    ' reading.
                    MyArray = Split(s, "=", , CompareMethod.Binary)
                    myKey = Trim(MyArray(0))
                    myValue = Trim(MyArray(1))
                    If myKey = "Language" Then myLanguage = myValue
                    s = sr.ReadLine
                    ' Reading stops at the first blank line. At end of file s is Nothing, and Trim
                    ' returns "" for it, so the loop also exits here.
                    If Trim(s).Length = 0 Then Exit Do
                Loop
                sr.Close()
            End Using

            If myVersion = "SS" Then  ' จะได้ไม่ต้อง login เป็น TH ตอนที่เราเปลี่ยนภาษา
                myLanguage = "TH"
            End If

        Catch
        End Try
    End Sub

End Class

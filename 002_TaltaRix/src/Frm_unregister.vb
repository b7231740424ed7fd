' Shows the machine's processor ID, serial number and derived key, then writes a deactivation file
' when the user confirms. On load, GetCPU fills the ID label from WMI processor data, and the
' serial number is split into four three-digit groups that are summed into the key label. The
' labels stay hidden until Unregister runs. The button sets mClose before writing the file, and
' FormClosed then uses that flag to start the main form's close timer.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Column
Imports DevExpress.Data.Helpers
Imports System.IO
Imports System.IO.Directory
Imports System.IO.File
Imports System.Management
Imports System.Management.ManagementObject
Imports System.Management.ManagementObjectSearcher
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Public Class Frm_unregister
    ''' <summary>
    ''' Set only by the unregister button; it decides whether closing the form starts the main
    ''' form's timer.
    ''' </summary>
    Dim mClose As Boolean = False

    Private Sub Frm_unregister_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabelShowID.Text = ""
        LabelShowSN.Text = ""
        LabelShowKey.Text = ""

        LabelSN.Visible = False
        LabelID.Visible = False
        LabelKey.Visible = False

        LabelShowID.Visible = False
        LabelShowSN.Visible = False
        LabelShowKey.Visible = False
        GetCPU()
        ' GetCPU has already set the label to the ID text or "None", so the label ends up wrapped
        ' in brackets after mySID.
        LabelShowID.Text = "[ " & mySID & " : " & LabelShowID.Text & " ]"

        LabelShowSN.Text = Trim(mySN)
        ' The serial number is read as groups of three characters at positions 1, 5, 9 and 13,
        ' with one separator character between them. For "123-456-789-012" the values are 123,
        ' 456, 789 and 12, so the key label shows 1380. Any group that is not numeric makes the
        ' Integer conversion throw.
        Dim x1 As Integer = Mid(LabelShowSN.Text, 1, 3) 'แยกเลข 2..ตัวแรก
        Dim x2 As Integer = Mid(LabelShowSN.Text, 5, 3) 'แยกเลข 3..ตัวแรก
        Dim x3 As Integer = Mid(LabelShowSN.Text, 9, 3) 'แยกเลข 4..ตัวแรก
        Dim x4 As Integer = Mid(LabelShowSN.Text, 13, 3) 'แยกเลข 5..ตัวแรก

        LabelShowKey.Text = x1 + x2 + x3 + x4
        SetLanguage()
    End Sub

    Private Sub SetLanguage()
        If myLanguage = "TH" Then
        Else
            Me.Text = "Unregister software"
            BtnCancel.Text = "Unregister"
        End If
    End Sub

    Private Sub GetCPU()
        Dim s As String = ""
        Dim ClockSpeed As String = ""
        Dim mCores As String = ""
        LabelShowID.Text = ""
        Try
            Dim mObjSearcher As ManagementObjectSearcher
            mObjSearcher = New ManagementObjectSearcher("Select * From Win32_Processor")
            Dim mObjCollection As ManagementObjectCollection = mObjSearcher.Get()
            Dim m As ManagementObject
            ' When several processors are listed, the last one's values are kept.
            For Each m In mObjCollection
                s = m("ProcessorID")
                ClockSpeed = m("MaxClockSpeed")
                mCores = m("NumberOfCores")
            Next
            mObjCollection.Dispose()
            mObjCollection = Nothing
            mObjSearcher.Dispose()
            mObjSearcher = Nothing
            m.Dispose()
            m = Nothing
        Catch ex As Exception
            MessageBox.Show("Error : " & ex.Message)
            s = ""
            ClockSpeed = ""
            mCores = ""
        Finally
            ' All three values must be non-blank, or the label shows "None".
            If Len(Trim(s)) > 0 And Len(Trim(ClockSpeed)) > 0 And Len(Trim(mCores)) > 0 Then
                Dim myLen As Integer = Len(Trim(s))
                ' Mid from myLen - 4 to the end keeps the last five characters of the ID; for a
                ' 16-character ID this is characters 12 to 16. The clock speed and core count
                ' follow with no separator between them.
                LabelShowID.Text = Mid(s, myLen - 4, myLen) & " - " & Trim(ClockSpeed) & Trim(mCores)
            Else
                LabelShowID.Text = "None"
            End If
        End Try
    End Sub

    Private Sub Unregister(ByVal xFile As String)
        Try
            ' The labels are shown before the file is written, so they stay visible even if
            ' writing fails.
            LabelSN.Visible = True
            LabelID.Visible = True
            LabelKey.Visible = True
            LabelShowID.Visible = True
            LabelShowSN.Visible = True
            LabelShowKey.Visible = True

            Dim mReadFile As String = ""
            Dim PathString As String = myFilepath & xFile
            ' Joins the same four serial number groups used for the key, without separators;
            ' "123-456-789-012" becomes "123456789012".
            Dim myKey As String = Mid(LabelShowSN.Text, 1, 3) & Mid(LabelShowSN.Text, 5, 3) & Mid(LabelShowSN.Text, 9, 3) & Mid(LabelShowSN.Text, 13, 3)
            Dim mStr1 As String = "ProgrambyPrisarix1999since99" & myKey & "-unactivate22062520160907" 'Key Software Name With Password",
            Dim mChar As String
            Dim mDesIndex As Integer
            For i As Integer = 1 To mStr1.Length
                mChar = Mid(mStr1, i, 1)
                ' Each character's code is raised by 13 and turned back into a character, so the
                ' first line of the file is the shifted form of the whole string.
                mDesIndex = AscW(mChar) + 13     'เลื่อนตัว อักษร ASCII+13
                mReadFile = mReadFile & Chr(mDesIndex) 'แปลง ASCII เป็นอักษร แล้วต่อกัน 
            Next

            ' CreateText replaces any file already at the path. Any error in this method is caught
            ' and ignored, so a failed write gives no message.
            Using sw As StreamWriter = File.CreateText(PathString)
                sw.WriteLine(mReadFile)
                ' Day runs from 0 to 15, so the same fixed block of lines is written 16 times
                ' after the first line.
                For Day As Integer = 0 To 15
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                Next
                sw.Close()
            End Using
        Catch
        End Try
    End Sub
    Private Sub Frm_unregister_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' mClose is False unless the unregister button was pressed, so closing the form any other
        ' way does not start the timer.
        If mClose = True Then   'ฟอร์ม load จะไม่ผ่านเงื่อนไขนี้
            ' Starts the main form's TimerClose with a 2000 ms interval once this form has closed
            ' after an unregister.
            Frm_main.TimerClose.Interval = 2000  'ให้คงอยู่ในDOSน้วนาที ก่อนเปิดหน้าจริง
            Frm_main.TimerClose.Enabled() = True

        End If

    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click

        ' The flag is set before the file is written, so closing the form still starts the timer
        ' even if Unregister fails.
        mClose = True
        Unregister(myXFile)

    End Sub


End Class

' Administration and utility jobs, each run as its user runs
' it from the main window: the command or key opens the form, the form's own buttons do the work,
' and the database or the files beside the program show what was written. Then the rule the jobs
' rest on: whose rights a permission row takes away.
Imports System.IO
Imports System.Reflection
Imports DevExpress.XtraGrid.Views.Base
Imports Xunit

Public Class AdminTests

#Region "Helpers"

    ''' <summary>Presses the button of a grid cell's button editor (the grid raises it the same way).</summary>
    Private Shared Sub PressCellButton(ByVal item As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit, ByVal grid As Object)
        Try
            item.GetType().GetMethod("RaiseButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(item, {grid})
        Catch ex As TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    ''' <summary>
    ''' Runs action once loaded holds: a message box that a dialog's Load shows runs the dialog's
    ''' handler inside Load, so a timer (which ticks in every modal loop) waits for Load to finish.
    ''' </summary>
    Private Shared Sub AfterLoad(ByVal loaded As Func(Of Boolean), ByVal action As Action)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If Not loaded() Then Exit Sub
                               t.Dispose()
                               action()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Switches user with the main window's login command (Frm_login, as at the start).</summary>
    Private Shared Sub SwitchUser(ByVal main As Frm_main, ByVal user As String, ByVal password As String)
        Harness.OnDialog(Of Frm_login)(Sub(f)
                                            f.ComboUserName.SelectedIndex = f.ComboUserName.FindString(user & " : ")
                                            f.TxtPassword.Text = password
                                            Harness.Click(f.Btnlogin)
                                        End Sub)
        Harness.Click(main.ButtonItemLogin)
        Harness.WaitFor(Function() myUserCode = user, "the login of " & user)
    End Sub

#End Region

#Region "Permissions, document numbers"

    ''' <summary>
    ''' The administrator picks a second user in Frm_permission (Frm_seekusercode), adds two
    ''' forms to the grid (one through Frm_seekformlist, one typed), takes away saving in the
    ''' document-number form and opening of the brand form, and saves. Logged in as that user, the
    ''' brand command opens nothing and the document-number form does not save, by button or F2.
    ''' </summary>
    <Fact>
    Public Sub PermissionTakenAwayStopsOpeningAndSaving()
        Harness.ResetDatabase()
        Exec("Insert Into Personcode (Personcode,Personname,Prguser,Passwords) Values ('CLERK','Counter clerk','Y','clerk')")
        Dim f = Open(Of Frm_permission)("ToolsBtnPermit")
        ' Saving with no user code is refused with the form's warning.
        Harness.Click(f.ToolStripSave)
        Assert.Equal({"ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"}, Harness.Messages)

        Harness.OnDialog(Of Frm_seekusercode)(Sub(d)
                                                   Assert.Equal(2, d.GridView.RowCount)
                                                   d.TxtSeek.Text = "Clerk"
                                                   Harness.Click(d.BtnSeek)
                                                   DoubleClickRow(d.GridView, 0)
                                               End Sub)
        f.BtnSeek.Focus() ' the user clicks the button, then into the grid
        Harness.Click(f.BtnSeek)
        Assert.Equal("CLERK", f.TxtUsercode.Text)
        f.GridControl.Focus()
        Dim v = f.GridView
        v.FocusedRowHandle = 0
        Harness.OnDialog(Of Frm_seekformlist)(Sub(d)
                                                   d.RadioButton1.Checked = True
                                                   d.TxtSeek.Text = "docno"
                                                   Harness.Click(d.BtnSeek)
                                                   DoubleClickRow(d.GridView, 0)
                                               End Sub)
        PressCellButton(f.RpFormseek, f.GridControl)
        v.SetRowCellValue(0, v.Columns("Canadd"), "N")
        v.FocusedRowHandle = 1
        v.SetRowCellValue(1, v.Columns("Formname"), "Frm_brandcode")
        v.SetRowCellValue(1, v.Columns("Canopen"), "N")
        Harness.Clear()
        Harness.Answer(DialogResult.Yes)
        Harness.Click(f.ToolStripSave)
        Assert.Equal({"ต้องการบันทึกข้อมูลนี้หรือไม่ ?"}, Harness.Messages)

        Dim rows = Harness.Rows("Select Formname,Formtext,Canopen,Canadd From Permission Where Usercode='CLERK' Order By Formname")
        Assert.Equal({"Frm_brandcode|บันทึกรหัสยี่ห้อสินค้า/อะไหล่|N|Y", "Frm_docno|ตั้งค่าเลขที่เอกสาร|Y|N"},
                     rows.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)).ToArray())

        Dim main = Harness.LoggedIn()
        Try
            SwitchUser(main, "CLERK", "clerk")
            Harness.Click(main.mnuBrandcode)
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(x) TypeOf x Is Frm_brandcode)
            Dim docno = Open(Of Frm_docno)("ToolsBtnDocno")
            Assert.False(docno.ToolStripSave.Enabled)
            docno.TxtArdocref.Text = "ZZ"
            Harness.Answer(DialogResult.Yes)
            Key(docno, Keys.F2)
            Assert.Equal("AR", Cell("Select Ardocref From Docno"))
        Finally
            SwitchUser(main, Harness.LoginUser, Harness.LoginPassword)
            Harness.ResetDatabase()
        End Try
    End Sub

    ''' <summary>
    ''' The rights of a Permission row hold for its user only, and a lower-case "n" takes them away
    ''' as "N" does: the logged-in user without a row opens the document-number form with Save on.
    ''' </summary>
    <Fact>
    Public Sub PermissionRowsHoldForTheirUserOnlyInEitherCase()
        Dim main = Harness.LoggedIn()
        Harness.ResetDatabase()
        Try
            Exec("Insert Into Permission (Usercode,Formname,Formtext,Canopen,Canadd,Canedit,Candelete,Canprint,Candesign) " &
                 "Values ('CLERK','Frm_docno','','n','n','Y','Y','Y','Y')")
            Dim f = Open(Of Frm_docno)("ToolsBtnDocno")
            Assert.True(f.ToolStripSave.Enabled)
            f.Close()
            Dim saved = myUserCode
            myUserCode = "CLERK"
            Try
                Assert.Equal("N", OpenPermission("Frm_docno"))
                Harness.Click(main.ToolsBtnDocno)
                Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(x) TypeOf x Is Frm_docno)
            Finally
                myUserCode = saved
            End Try
        Finally
            Harness.ResetDatabase()
        End Try
    End Sub

    ''' <summary>
    ''' Every command asks OpenPermission first; with no Permission row it must still give its
    ''' connection back, or a long session runs the pool (100) dry and commands hang, then fail.
    ''' </summary>
    <Fact>
    Public Sub PermissionCheckGivesItsConnectionBack()
        Harness.LoggedIn()
        For i = 1 To 110
            Assert.Equal("Y", OpenPermission("Frm_docno"))
        Next
        Assert.Empty(Harness.Messages)
    End Sub

    ''' <summary>
    ''' The user sets a new prefix and last number for customers and jobs in Frm_docno and saves;
    ''' the customer form's running code then takes the new format. Answering No saves nothing.
    ''' </summary>
    <Fact>
    Public Sub NewDocumentNumberFormatIsTakenByTheNextDocument()
        Harness.ResetDatabase()
        Try
            Dim f = Open(Of Frm_docno)("ToolsBtnDocno")
            Assert.Equal("AR", f.TxtArdocref.Text)
            f.TxtArdocref.Text = "CU"
            f.TxtArdocrun.Value = 41
            f.TxtJobnodocref.Text = "JN"
            f.TxtJobnodocrun.Value = 7
            Harness.Answer(DialogResult.No)
            Harness.Click(f.ToolStripSave)
            Assert.Equal("AR", Cell("Select Ardocref From Docno"))
            Harness.Answer(DialogResult.Yes)
            Harness.Click(f.ToolStripSave)
            Assert.Equal({"CU", "41", "JN", "7"}, Harness.Rows("Select Ardocref,Ardocrun,Jobnodocref,Jobnodocrun From Docno").Rows(0).ItemArray.Select(Function(x) x.ToString()).ToArray())
            f.Close()

            Dim ar = Open(Of Frm_arcode)("mnuArcode")
            Harness.Click(ar.BtnAutorun)
            Assert.Equal("CU00042", ar.TxtArcode.Text)
            Assert.Empty(Harness.Messages.Where(Function(m) Not m.StartsWith("ต้องการ")))
        Finally
            Harness.ResetDatabase() ' the seed's numbers for the other tests
        End Try
    End Sub

#End Region

#Region "Backup, program log"

    ''' <summary>
    ''' On the MySQL branch the backup command starts Backup\MySqlBackup.exe, which writes a dump
    ''' of the program's database into the Backup folder. With the program missing, the command
    ''' shows its error message.
    ''' </summary>
    <Fact>
    Public Sub BackupStartsMySqlBackupWhichWritesTheDump()
        Dim main = Harness.LoggedIn()
        Dim dir = Path.Combine(Application.StartupPath, "Backup")
        Dim before = Directory.GetFiles(dir, "*.sql")
        Harness.Click(main.ToolsBtnBackup)
        Dim dump As String = Nothing
        Harness.WaitFor(Function()
                            dump = Directory.GetFiles(dir, "*.sql").Except(before).FirstOrDefault()
                            Return dump IsNot Nothing AndAlso File.ReadAllText(dump).Contains("-- Dump completed")
                        End Function, "the dump", 60)
        Dim text = File.ReadAllText(dump)
        File.Delete(dump)
        Assert.StartsWith(Harness.DbName & "-", Path.GetFileName(dump))
        Assert.Contains("INSERT INTO `docno`", text)
        Assert.Empty(Harness.Messages)

        Dim exe = Path.Combine(dir, "MySqlBackup.exe")
        File.Move(exe, exe & ".off")
        Try
            Harness.Click(main.ToolsBtnBackup)
        Finally
            File.Move(exe & ".off", exe)
        End Try
        Assert.Single(Harness.Messages)
        Assert.StartsWith(CStr(Part(main, "mErrorMsg")), Harness.Messages(0))
    End Sub

    ''' <summary>
    ''' A login today is logged by the program; with two older entries of other forms the log
    ''' form shows today's entry, all three over a wider range, one event kind by its filter; prints
    ''' them, and deletes the old ones by their date range (No keeps them).
    ''' </summary>
    <Fact>
    Public Sub ProgramLogIsShownPrintedAndOldEntriesDeleted()
        Dim main = Harness.LoggedIn()
        Harness.ResetDatabase()
        Dim old = Date.Today.AddDays(-10)
        Exec("Insert Into Programlog (Systemevent,Formname,Refdoc,Days,Times,Eventdata,Usercode,Comments) Values " &
             "('Customers','Frm_arcode','C001',@p0,'09:00:00','A','ADMIN',''),('Suppliers','Frm_apcode','S001',@p0,'10:00:00','D','ADMIN','')", old)
        SwitchUser(main, Harness.LoginUser, Harness.LoginPassword) ' the login is logged
        Dim f = Open(Of Frm_programlog)("ToolsBtnProgramlog")
        Assert.Equal(1, f.GridView.RowCount)
        Assert.Equal("Program Login|ADMIN", CStr(f.GridView.GetRowCellValue(0, "Systemevent")) & "|" & CStr(f.GridView.GetRowCellValue(0, "Refdoc")))
        f.TxtBeginday.DateTime = old.AddDays(-1)
        Harness.Click(f.BtnSeek)
        Assert.Equal(3, f.GridView.RowCount)
        f.ComboEventdata.SelectedIndex = 3 ' D = Delete
        Assert.Equal(1, f.GridView.RowCount)
        Assert.Equal("S001", f.GridView.GetRowCellValue(0, "Refdoc"))
        f.ComboEventdata.SelectedIndex = 0

        Dim w = Harness.Click(f.ToolStripPrint)
        Assert.Equal("Rep_programlog", w.Name)
        Assert.Equal(3, DirectCast(DirectCast(w.Controls.Find("Programlog", True)(0), DataGridView).DataSource, DataTable).Rows.Count)
        w.Close()

        f.TxtEndday.DateTime = old
        Harness.Answer(DialogResult.No)
        Harness.Click(f.ToolStripDel)
        Assert.Equal(3, CInt(Cell("Select Count(*) From Programlog")))
        Harness.Answer(DialogResult.Yes)
        Harness.Click(f.ToolStripDel)
        Assert.Equal({"Frm_login"}, Harness.Rows("Select Formname From Programlog").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        Assert.Equal(1, f.GridView.RowCount)
    End Sub

#End Region

#Region "Licence tool, activate, unregister"

    ''' <summary>A licence file of the test's own (myFilepath), created and counted as a start does.</summary>
    Private Shared Function LicenceFolder() As String
        Dim dir = Path.Combine(Path.GetTempPath(), "TaltaRixLicence-" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        myFilepath = dir
        CreateFile(myXFile)
        ReadFile(myXFile)
        Return dir
    End Function

    ''' <summary>
    ''' Ctrl+Alt+R opens Frm_readcpuid. Reading the processor goes to WMI, which Mono lacks: the
    ''' form's own error message shows and the id reads "None". Reading the company connects with
    ''' DatabaseOption.txt and shows the Company row; the network cards are listed.
    ''' </summary>
    <Fact>
    Public Sub LicenceToolShowsMachineAndCompany()
        Harness.ResetDatabase()
        Dim main = Harness.LoggedIn()
        Dim seen As String = Nothing
        Harness.OnDialog(Of Frm_readcpuid)(Sub(d)
                                               Harness.Click(d.BtnReadCPU)
                                               Harness.Click(d.BtnReadComp)
                                               Harness.Click(d.BtnReadMac)
                                               seen = d.TxtShowID.Text & "|" & d.LabelStatus.Text & "|" & d.TxtCompanyname.Text
                                               d.Close()
                                           End Sub)
        Key(main, Keys.Control Or Keys.Alt Or Keys.R)
        Assert.Equal("None|Status : MySQL [ Server Name : 127.0.0.1 ]  [ Database Name : " & Harness.DbName & " ]|บริษัท ของท่าน จำกัด", seen)
        Assert.Single(Harness.Messages)
        Assert.StartsWith("Error : ", Harness.Messages(0))
    End Sub

    ''' <summary>
    ''' Ctrl+Alt+N asks first (No leaves the licence file as it is); Yes rewrites it so that the
    ''' next start reads the trial as used up (ReadFile sets myActivate), and arms the main window's
    ''' close timer.
    ''' </summary>
    <Fact>
    Public Sub ActivateNowEndsTheTrialAndClosesTheProgram()
        Dim main = Harness.LoggedIn()
        Dim savedPath = myFilepath, savedActivate = myActivate
        Dim dir = LicenceFolder()
        Try
            Dim first = File.ReadAllLines(dir & myXFile)(0)
            Assert.Equal("N", myActivate)
            Harness.Answer(DialogResult.No)
            Key(main, Keys.Control Or Keys.Alt Or Keys.N)
            Assert.Equal(first, File.ReadAllLines(dir & myXFile)(0))
            Assert.False(main.TimerClose.Enabled)

            Harness.Answer(DialogResult.Yes)
            Key(main, Keys.Control Or Keys.Alt Or Keys.N)
            Assert.True(main.TimerClose.Enabled)
            main.TimerClose.Enabled = False ' the window stays for the next tests
            Assert.NotEqual(first, File.ReadAllLines(dir & myXFile)(0))
            ReadFile(myXFile)
            Assert.Equal("Y", myActivate)
            Assert.Equal({"Activate Software Now ! ", "Activate Software Now ! "}, Harness.Messages)
        Finally
            main.TimerClose.Enabled = False
            myFilepath = savedPath
            myActivate = savedActivate
            Directory.Delete(dir, True)
        End Try
    End Sub

    ''' <summary>
    ''' Ctrl+Alt+U opens nothing for a user other than the vendor's. For the vendor's user code
    ''' (set by its login) it opens Frm_unregister: WMI is missing (its own error message, id
    ''' "None"), the serial of the licence file shows with its key; Unregister rewrites the file and
    ''' closing the dialog arms the close timer.
    ''' </summary>
    <Fact>
    Public Sub UnregisterRewritesTheLicenceFile()
        Dim main = Harness.LoggedIn()
        Dim savedPath = myFilepath, savedUser = myUserCode
        Dim dir = LicenceFolder()
        Try
            Key(main, Keys.Control Or Keys.Alt Or Keys.U)
            Assert.Empty(Harness.Opened)

            Dim first = File.ReadAllLines(dir & myXFile)(0)
            Dim sn = mySN
            Dim shown As String = Nothing
            myUserCode = "NS"
            ' Its Load shows the WMI error box; the dialog is used once Load has filled the serial.
            Harness.OnDialog(Of Frm_unregister)(Sub(d) AfterLoad(Function() d.LabelShowSN.Text.Length > 0,
                                                                 Sub()
                                                                     Harness.Click(d.BtnCancel)
                                                                     shown = d.LabelShowID.Text & "|" & d.LabelShowSN.Text & "|" & d.LabelShowKey.Text & "|" & d.LabelShowKey.Visible
                                                                     d.Close()
                                                                 End Sub))
            Key(main, Keys.Control Or Keys.Alt Or Keys.U)
            Dim g = sn.Split("-"c).Select(Function(x) CInt(x)).Sum()
            Assert.Equal("[ NSENM : None ]|" & sn & "|" & g & "|True", shown)
            Assert.StartsWith("Error : ", Harness.Messages.Single())
            Assert.True(main.TimerClose.Enabled)
            main.TimerClose.Enabled = False
            Dim lines = File.ReadAllLines(dir & myXFile)
            Assert.NotEqual(first, lines(0))
            Assert.Equal(225, lines.Length)
        Finally
            main.TimerClose.Enabled = False
            myFilepath = savedPath
            myUserCode = savedUser
            Directory.Delete(dir, True)
        End Try
    End Sub

#End Region

#Region "Utilities, captions, language"

    ''' <summary>
    ''' The calculator opens once in the main window (a second click finds it open) and
    ''' calculates with its keys; dividing by zero shows its error.
    ''' </summary>
    <Fact>
    Public Sub CalculatorCalculates()
        Dim main = Harness.LoggedIn()
        Dim f = Harness.Click(main.ButtonItemCal)
        Assert.IsType(Of Frm_calculator)(f)
        Assert.True(f.MdiParent Is main)
        Assert.Null(Harness.Click(main.ControlBtnCal))
        Dim calc = DirectCast(f, Frm_calculator).Calc
        Dim press = Sub(keys As String)
                        For Each k In keys
                            DirectCast(calc.Controls.Find("Key" & k, True)(0), Button).PerformClick()
                        Next
                    End Sub
        press("12+30=")
        Assert.Equal("42", calc.Text)
        press("x2-4=")
        Assert.Equal("80", calc.Text)
        press("C7/0=")
        Assert.Equal("Error", calc.Text)
    End Sub

    ''' <summary>Both about commands open the about box (version shown), a click on it closes it.</summary>
    <Fact>
    Public Sub AboutBoxShowsTheVersionAndClosesOnClick()
        Dim main = Harness.LoggedIn()
        For Each item In {"ButtonItemAbout", "ControlBtnAbout"}
            Dim f = Harness.Click(Part(main, item))
            Assert.IsType(Of Frm_about)(f)
            Dim about = DirectCast(f, Frm_about)
            Assert.StartsWith("NM ", about.LabelVer.Text)
            Harness.Click(about.PictureBox)
            Assert.True(about.IsDisposed)
        Next
    End Sub

    ''' <summary>
    ''' With Thai the help buttons show; both start Help.pdf through Process.Start, and with no
    ''' PDF viewer on this machine the command shows its error message.
    ''' </summary>
    <Fact>
    Public Sub HelpOpensHelpPdfOrShowsTheError()
        Dim main = Harness.LoggedIn()
        Assert.True(File.Exists(Path.Combine(Application.StartupPath, "Help.pdf")))
        Assert.True(main.ButtonItemHelp.Available)
        Assert.True(main.ControlBtnHelp.Available)
        Harness.Click(main.ButtonItemHelp)
        Harness.Click(main.ControlBtnHelp)
        Assert.Equal(2, Harness.Messages.Count)
        Assert.All(Harness.Messages, Sub(m) Assert.StartsWith(CStr(Part(main, "mErrorMsg")), m))
    End Sub

    ''' <summary>
    ''' The status bar shows and hides the embedded home page; the web command hands the
    ''' vendor's address to Process.Start, which has no browser here and fails (the code has no
    ''' handler of its own for that).
    ''' </summary>
    <Fact>
    Public Sub StatusBarTogglesTheHomePageAndWebCommandStartsTheBrowser()
        Dim main = Harness.LoggedIn()
        Dim shown = main.WebBrowser.Visible
        Harness.Click(main.MainStatus)
        Assert.Equal(Not shown, main.WebBrowser.Visible)
        Assert.Equal(If(shown, DockStyle.None, DockStyle.Fill), main.WebBrowser.Dock)
        Harness.Click(main.MainStatus)
        Assert.Equal(shown, main.WebBrowser.Visible)
        Assert.Throws(Of System.ComponentModel.Win32Exception)(Sub() Harness.Click(main.ButtonItemWeb))
    End Sub

    ''' <summary>
    ''' Ctrl+L on the program-log form opens Frm_language on Language\Frm_programlog.ns; the
    ''' user changes the form's Thai caption and a label's, adds an empty row (dropped on save),
    ''' saves; the form opened again shows the new captions.
    ''' </summary>
    <Fact>
    Public Sub CaptionEditorWritesTheLanguageFileTheFormThenShows()
        Dim f = Open(Of Frm_programlog)("ToolsBtnProgramlog")
        Dim file = Path.Combine(Application.StartupPath, "Language", "Frm_programlog.ns")
        Dim original = IO.File.ReadAllBytes(file)
        Try
            Harness.OnDialog(Of Frm_language)(Sub(d)
                                                  Dim v = d.GridView
                                                  Assert.True(v.RowCount > 5)
                                                  For i = 0 To v.RowCount - 1
                                                      If CStr(v.GetRowCellValue(i, "Objtype")) = "FRM" Then v.SetRowCellValue(i, v.Columns("ObjTH"), "บันทึกการใช้งาน")
                                                      If CStr(v.GetRowCellValue(i, "Objname")) = "BtnSeek" Then v.SetRowCellValue(i, v.Columns("ObjTH"), "ค้นหาบันทึก")
                                                  Next
                                                  Harness.Click(d.BtnAddItem)
                                                  Harness.Click(d.ToolStripSave)
                                                  d.Close()
                                              End Sub)
            Key(f, Keys.Control Or Keys.L)
            Dim lines = IO.File.ReadAllLines(file)
            Assert.Contains("FRM,Frm_programlog,,บันทึกการใช้งาน,Program Transaction Log,", lines)
            Assert.DoesNotContain(",,,,,", lines)
            f.Close()
            Dim again = Open(Of Frm_programlog)("ToolsBtnProgramlog")
            Assert.Equal("บันทึกการใช้งาน", again.Text)
            Assert.Equal("ค้นหาบันทึก", again.BtnSeek.Text)
            Assert.Empty(Harness.Messages)
        Finally
            IO.File.WriteAllBytes(file, original)
        End Try
    End Sub

    ''' <summary>
    ''' The language button opens Frm_setlanguage; Cancel changes nothing; English and OK write
    ''' ProgramOption.txt and close the program by its timer; the next start reads English and the
    ''' English report folder and hides the Thai-only help.
    ''' </summary>
    <Fact>
    Public Sub LanguageChoiceIsReadByTheNextStart()
        Dim main = Harness.LoggedIn()
        Dim options = Path.Combine(Application.StartupPath, "ProgramOption.txt")
        Harness.OnDialog(Of Frm_setlanguage)(Sub(d)
                                                 Assert.True(d.RadioButtonTH.Checked)
                                                 Harness.Click(d.RadioButtonEN)
                                                 Harness.Click(d.BtnCancel)
                                             End Sub)
        Harness.Click(main.ControlBtnLang)
        Assert.Equal({"Language=TH"}, File.ReadAllLines(options))
        Assert.False(main.TimerClose.Enabled)

        Harness.OnDialog(Of Frm_setlanguage)(Sub(d)
                                                 Harness.Click(d.RadioButtonEN)
                                                 Assert.True(d.PictureBoxEN.Visible)
                                                 Harness.Click(d.BtnOK)
                                             End Sub)
        Harness.Click(main.ControlBtnLang)
        Assert.Equal({"Language=EN"}, File.ReadAllLines(options))
        Harness.WaitFor(Function() main.IsDisposed, "the program to close")

        Dim restarted = Global.TaltaRix.My.Forms.Frm_main
        Try
            restarted.Show()
            Assert.Equal("EN", myLanguage)
            Assert.EndsWith("ReportsEN", myReportPath)
            Assert.False(restarted.ButtonItemHelp.Available)
        Finally
            restarted.TimerLogin.Enabled = False
            restarted.Close()
        End Try
    End Sub

    ''' <summary>The colour command cycles the theme Silver, Blue, Black; the ribbon takes each.</summary>
    <Fact>
    Public Sub ColourCommandCyclesTheTheme()
        Dim main = Harness.LoggedIn()
        Dim styles As New List(Of String)
        Dim colours As New List(Of Color)
        For i = 1 To 4
            Harness.Click(main.ButtonItemColor)
            styles.Add(main.StyleManager.ManagerStyle.ToString())
            colours.Add(main.MainRibbonControl.BackColor)
        Next
        Dim cycle = {"Office2007Silver", "Office2007Blue", "Office2007Black"}
        Dim start = Array.IndexOf(cycle, styles(0))
        Assert.True(start >= 0)
        Assert.Equal(Enumerable.Range(start, 4).Select(Function(i) cycle(i Mod 3)).ToArray(), styles.ToArray())
        Assert.Equal(3, colours.Take(3).Distinct().Count())
        Assert.Equal(colours(0), colours(3))
    End Sub

    ''' <summary>Hide leaves only the tray icon; a click on the icon brings the window back.</summary>
    <Fact>
    Public Sub HideToTrayAndRestore()
        Dim main = Harness.LoggedIn()
        Harness.Click(main.ControlBtnHide)
        Assert.False(main.Visible)
        Assert.True(main.NotifyIcon.Visible)
        Assert.Equal(main.Text, main.NotifyIcon.Text)
        GetType(NotifyIcon).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main.NotifyIcon, {EventArgs.Empty})
        Assert.True(main.Visible)
        Assert.False(main.NotifyIcon.Visible)
    End Sub

    ''' <summary>The exit command closes the main window.</summary>
    <Fact>
    Public Sub ExitClosesTheProgram()
        Dim main = Harness.LoggedIn()
        Harness.Click(main.ButtonItemExit)
        Assert.True(main.IsDisposed)
    End Sub

#End Region

    ''' <summary>
    ''' In Frm_permission's form lookup (Frm_seekformlist), a double-click on the grid after a
    ''' search that found nothing closes the lookup and hands back no screen name.
    ''' </summary>
    <Fact>
    Public Sub FormLookupDoubleClickOnEmptyGrid()
        Dim f = Open(Of Frm_permission)("ToolsBtnPermit")
        Harness.OnDialog(Of Frm_seekformlist)(Sub(d)
                                                   d.RadioButton1.Checked = True
                                                   d.TxtSeek.Text = "zzz"
                                                   Harness.Click(d.BtnSeek)
                                                   Assert.Equal(0, d.GridView.RowCount)
                                                   Harness.Raise(d.GridView, "DoubleClick", EventArgs.Empty)
                                               End Sub)
        PressCellButton(f.RpFormseek, f.GridControl)
        Harness.WaitFor(Function() Not Application.OpenForms.OfType(Of Frm_seekformlist)().Any(), "the lookup to close")
        Assert.Empty(Harness.Unhandled)
        Assert.Equal("", myFormParameterStrA)
    End Sub

End Class

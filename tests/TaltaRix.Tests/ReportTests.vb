' Report jobs, each run as its user runs it: the main window's command opens
' the report form, the user picks a report kind and types the criteria, F5 (Print) previews and
' F6 (Design) opens the designer. The report stand-in's window (stubs/Stimulsoft) shows the tables
' the form registered and the variables it set; the tests read them from that window. Data are
' the tests' own rows, with codes and dates that no other test uses.
Imports Xunit

Public Class ReportTests

    Private Const NotFound As String = "ไม่พบข้อมูล"

#Region "Helpers"
    ''' <summary>What the report window showed: its report name, variables and tables.</summary>
    Private Class Shown
        Public Name As String
        Public ReadOnly Vars As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Public ReadOnly Tables As New Dictionary(Of String, DataTable)

        ''' <summary>The values of one column of a registered table, in order.</summary>
        Public Function Column(ByVal table As String, ByVal name As String) As String()
            Return Tables(table).Rows.Cast(Of DataRow)().Select(Function(r) Convert.ToString(r(name))).ToArray()
        End Function

        Public Function Numbers(ByVal table As String, ByVal name As String) As Decimal()
            Return Tables(table).Rows.Cast(Of DataRow)().Select(Function(r) Convert.ToDecimal(r(name))).ToArray()
        End Function
    End Class

    ''' <summary>The test's rows, written once the program runs (its first start resets the database).</summary>
    Private Shared Sub Given(ByVal sql As String, ByVal ParamArray args As Object())
        Harness.LoggedIn()
        Harness.Rows(sql, args)
    End Sub

    ''' <summary>The user clicks a report kind.</summary>
    Private Shared Sub Pick(ByVal kind As RadioButton)
        Harness.Click(kind)
        kind.Checked = True
    End Sub

    Private Shared Sub Days(ByVal first As DevExpress.XtraEditors.DateEdit, ByVal last As DevExpress.XtraEditors.DateEdit, ByVal d1 As Date, ByVal d2 As Date)
        first.DateTime = d1
        last.DateTime = d2
    End Sub

    Private Shared Function Read(ByVal w As Form) As Shown
        Dim s As New Shown With {.Name = w.Name}
        For Each g In Descendants(w).OfType(Of DataGridView)()
            Dim t = DirectCast(g.DataSource, DataTable)
            If t.TableName = "Variables" Then
                For Each r As DataRow In t.Rows
                    s.Vars(CStr(r(0))) = CStr(r(1))
                Next
            Else
                s.Tables(t.TableName) = t
            End If
        Next
        Return s
    End Function

    ''' <summary>Print (F5): the preview window the click opened, read and closed.</summary>
    Private Shared Function Preview(ByVal print As ToolStripItem) As Shown
        Harness.Messages.Clear()
        Dim w = Harness.Click(print)
        Assert.True(w IsNot Nothing, "No report window. Messages: " & String.Join(" | ", Harness.Messages))
        Assert.Empty(Harness.Messages)
        Dim s = Read(w)
        w.Close()
        Return s
    End Function

    ''' <summary>F5 on the form: the preview window it opened, read and closed.</summary>
    Private Shared Function PreviewByKey(ByVal f As Form, ByVal k As Keys) As Shown
        Harness.Messages.Clear()
        Dim w = Key(f, k)
        Assert.True(w IsNot Nothing, "No report window. Messages: " & String.Join(" | ", Harness.Messages))
        Dim s = Read(w)
        w.Close()
        Return s
    End Function

    ''' <summary>Design (F6): the designer window, modal, read inside its loop and closed.</summary>
    Private Shared Function Design(ByVal designButton As ToolStripItem) As Shown
        Harness.Messages.Clear()
        Dim s As Shown = Nothing
        Harness.OnDialog(Of Form)(Sub(w)
                                      s = Read(w)
                                      w.Close()
                                  End Sub)
        Harness.Click(designButton)
        Assert.True(s IsNot Nothing, "No designer. Messages: " & String.Join(" | ", Harness.Messages))
        Return s
    End Function

    ''' <summary>Print on criteria that select nothing: the form's not-found message, no window.</summary>
    Private Shared Sub NothingFound(ByVal print As ToolStripItem)
        Harness.Messages.Clear()
        Dim w = Harness.Click(print)
        Assert.Null(w)
        Assert.Equal(1, Harness.Messages.Count)
        Assert.StartsWith(NotFound, Harness.Messages(0).Replace(" ", ""))
    End Sub

    ''' <summary>The variables every report sets from the login: company and user.</summary>
    Private Shared Sub Signed(ByVal s As Shown)
        Assert.Equal(myCompanyName, s.Vars("Companyname"))
        Assert.NotEmpty(myCompanyName)
        Assert.Equal("Administrator", s.Vars("Printname"))
    End Sub
#End Region

#Region "One test a report form"
    <Fact>
    Public Sub CustomersByCodeRange()
        Given("Insert Into Arcode (Arcode,Arname,Arlevel) Values ('RA001','ลูกค้าหนึ่ง','A'),('RA002','ลูกค้าสอง','B'),('RA003','ลูกค้าสาม','A');" &
             "Insert Into Arphone (Arcode,Arphonetype,Arphoneno,Arphoneext) Values ('RA001','1','02-1111111',''),('RA001','2','081-2222222','12')")
        Dim f = Open(Of Frm_reparcode)(Function(m) m.mnuRepArcode)
        f.TxtCodebegin.Text = "RA001"
        f.TxtCodeend.Text = "RA002"
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_arcodebycode", s.Name)
        Assert.Equal({"RA001", "RA002"}, s.Column("Arcode", "Arcode"))
        ' The phone column is the customer's phones joined, extension after a dash.
        Assert.Equal({"02-1111111,081-2222222-12", ""}, s.Column("Arcode", "Artel"))
        Assert.Contains("RA002", s.Vars("Showcondition"))
        Signed(s)
        Assert.Equal(2, Design(f.ToolStripDesign).Tables("Arcode").Rows.Count)
        f.TxtCodebegin.Text = "RA008"
        f.TxtCodeend.Text = "RA009"
        NothingFound(f.ToolStripPrint)
    End Sub

    <Fact>
    Public Sub SuppliersByCodeRange()
        Given("Insert Into Apcode (Apcode,Apname,Aptype,Aplevel) Values ('RP001','ผู้ขายหนึ่ง','1','A'),('RP002','ผู้ขายสอง','2','B'),('RP003','ผู้ขายสาม','1','A');" &
             "Insert Into Apphone (Apcode,Apphonetype,Apphoneno,Apphoneext) Values ('RP001','1','02-3333333',''),('RP001','4','02-4444444',''),('RP002','2','089-5555555','7')")
        Dim f = Open(Of Frm_repapcode)(Function(m) m.mnuRepApcode)
        f.TxtMultibegin.Text = "RP001"
        f.TxtMultiend.Text = "RP002"
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_apcodebyapcode", s.Name)
        Assert.Equal({"RP001", "RP002"}, s.Column("Apcode", "Apcode"))
        ' Phone type 4 is a fax number.
        Assert.Equal({"02-3333333", "089-5555555-7"}, s.Column("Apcode", "Aptel"))
        Assert.Equal({"02-4444444", ""}, s.Column("Apcode", "Apfax"))
        Assert.Contains("RP002", s.Vars("Showcondition"))
        Signed(s)
        ' By type: the type combo has its items and filters on the first character.
        Pick(f.RadioButton4)
        f.ComboAptype.SelectedIndex = 1
        Assert.Equal({"RP002"}, Preview(f.ToolStripPrint).Column("Apcode", "Apcode"))
        Assert.Equal("Rep_apcodebyaptype", Design(f.ToolStripDesign).Name)
    End Sub

    <Fact>
    Public Sub ReturnNotesByDay()
        Given("Insert Into Adjusthead (Docno,Days,Personcode,Carcode) Values ('RJ-001','2011-03-01','P01','CAR1'),('RJ-002','2011-03-02','P02','CAR2'),('RJ-003','2011-03-05','P01','CAR1');" &
             "Insert Into Adjustdetail (Docno,Item,Stcode,Quan,Causecode,JobNo) Values ('RJ-001',1,'S1',2,'C1','J1'),('RJ-001',2,'S2',1,'C1','J1'),('RJ-002',1,'S1',3,'C2','J2'),('RJ-003',1,'S1',1,'C1','J1')")
        Dim f = Open(Of Frm_repadjust)(Function(m) m.mnuRepadjust)
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2011#, #3/2/2011#)
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_adjustbyday", s.Name)
        Assert.Equal({"RJ-001", "RJ-001", "RJ-002"}, s.Column("View_adjust", "Docno"))
        Assert.Equal({"1", "2", "1"}, s.Column("View_adjust", "Item"))
        Assert.Contains(f.TxtBeginday.Text, s.Vars("Condition"))
        Signed(s)
        Pick(f.RadioButton2)
        f.TxtCode1.Text = "P02"
        Assert.Equal({"RJ-002"}, Preview(f.ToolStripPrint).Column("View_adjust", "Docno"))
        Assert.Equal("Rep_adjustbyperson", Design(f.ToolStripDesign).Name)
        f.TxtCode1.Text = "P09"
        NothingFound(f.ToolStripPrint)
    End Sub

    <Fact>
    Public Sub IssuesByDay()
        Given("Insert Into Openhead (Docno,Days,Opentype,JobNo,Personcode,Carcode) Values ('RI-001','2011-03-01','1','RJOB1','P01','CAR1'),('RI-002','2011-03-02','2','','P02','CAR2'),('RI-003','2011-03-05','1','RJOB1','P01','CAR1');" &
             "Insert Into Opendetail (Docno,Item,Stcode,Quan,Price,Sumprice) Values ('RI-001',1,'S1',2,50,100),('RI-002',1,'S2',1,30,30),('RI-002',2,'S1',1,50,50),('RI-003',1,'S1',1,50,50)")
        Dim f = Open(Of Frm_repopen)(Function(m) m.mnuRepopen)
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2011#, #3/2/2011#)
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_openbyday", s.Name)
        Assert.Equal({"RI-001", "RI-002", "RI-002"}, s.Column("View_open", "Docno"))
        Assert.Equal(New Decimal() {100D, 30D, 50D}, s.Numbers("View_open", "Sumprice"))
        Assert.Contains(f.TxtEndday.Text, s.Vars("ShowCondition"))
        Signed(s)
        Pick(f.RadioButton4)
        f.TxtCode1.Text = "RJOB1"
        Assert.Equal({"RI-001"}, Preview(f.ToolStripPrint).Column("View_open", "Docno"))
        Assert.Equal("Rep_openbyjobno", Design(f.ToolStripDesign).Name)
    End Sub

    <Fact>
    Public Sub ClaimsSentByDay()
        Given("Insert Into Camehead (Docno,Days,Dateline,Apcode) Values ('RC-001','2011-03-01','2011-03-20','RP001'),('RC-002','2011-03-02','2011-03-21','RP002'),('RC-003','2011-03-05','2011-03-22','RP001');" &
             "Insert Into Camedetail (Docno,Item,Stcode,Quan,Camestatus) Values ('RC-001',1,'S1',1,'1'),('RC-002',1,'S2',1,'2'),('RC-003',1,'S1',1,'1')")
        Dim f = Open(Of Frm_repcame)(Function(m) m.mnuRepcame)
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2011#, #3/2/2011#)
        ' Status 1 = sent, not yet back.
        Assert.Equal(0, f.ComboCamestatus.SelectedIndex)
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_camebyday", s.Name)
        Assert.Equal({"RC-001"}, s.Column("View_came", "Docno"))
        Signed(s)
        f.ComboCamestatus.SelectedIndex = 1
        Assert.Equal({"RC-002"}, Preview(f.ToolStripPrint).Column("View_came", "Docno"))
        Pick(f.RadioButton2)
        f.ComboCamestatus.SelectedIndex = 0
        Days(f.TxtBeginday, f.TxtEndday, #3/21/2011#, #3/22/2011#)
        Assert.Equal({"RC-003"}, Preview(f.ToolStripPrint).Column("View_came", "Docno"))
        Assert.Equal("Rep_camebydateline", Design(f.ToolStripDesign).Name)
    End Sub

    <Fact>
    Public Sub ClaimsReturnedByDay()
        Given("Insert Into Camebackhead (Docno,Days,Apcode) Values ('RB-001','2011-03-01','RP001'),('RB-002','2011-03-02','RP002'),('RB-003','2011-03-05','RP001');" &
             "Insert Into Camebackdetail (Docno,Item,Stcode,Quan) Values ('RB-001',1,'S1',1),('RB-001',2,'S2',2),('RB-002',1,'S2',1),('RB-003',1,'S1',1)")
        Dim f = Open(Of Frm_repcameback)(Function(m) m.mnuRepcameback)
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2011#, #3/2/2011#)
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_camebackbyday", s.Name)
        Assert.Equal({"RB-001", "RB-001", "RB-002"}, s.Column("View_cameback", "Docno"))
        Assert.Contains(f.TxtBeginday.Text, s.Vars("ShowCondition"))
        Signed(s)
        Pick(f.RadioButton3)
        f.TxtCode1.Text = "S2"
        Assert.Equal({"RB-001", "RB-002"}, Preview(f.ToolStripPrint).Column("View_cameback", "Docno"))
        Assert.Equal("Rep_camebackbystcode", Design(f.ToolStripDesign).Name)
    End Sub

    <Fact>
    Public Sub JobsByDayAndStatus()
        Given("Insert Into Jobhead (Docno,Days,Arcode,Arname,Currstatus) Values ('JD-001','2011-03-01','RA101','ลูกค้า','BJ'),('JD-002','2011-03-02','RA102','ลูกค้า','DC'),('JD-003','2011-03-05','RA101','ลูกค้า','BJ');" &
              "Insert Into Arphone (Arcode,Arphonetype,Arphoneno,Arphoneext) Values ('RA101','1','02-7777777','5')")
        Dim f = Open(Of Frm_repjob)(Function(m) m.mnuRepjob)
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2011#, #3/2/2011#)
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_jobbyday", s.Name)
        Assert.Equal({"JD-001", "JD-002"}, s.Column("Jobhead", "Docno"))
        Assert.Equal({"02-7777777-5", ""}, s.Column("Jobhead", "Artel"))
        Assert.Contains(f.TxtEndday.Text, s.Vars("ShowCondition"))
        Signed(s)
        Pick(f.RadioButton2)
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2011#, #3/5/2011#)
        f.ComboCurrstatus.SelectedIndex = 0
        Assert.Equal({"JD-001", "JD-003"}, Preview(f.ToolStripPrint).Column("Jobhead", "Docno"))
        Assert.Equal("Rep_jobbycurrstatus", Design(f.ToolStripDesign).Name)
    End Sub

    <Fact>
    Public Sub JobSummaryAndCommission()
        Given("Insert Into Jobhead (Docno,Days,Arcode,Currstatus) Values ('JT-001','2011-04-01','RA201','DC'),('JT-002','2011-04-02','RA202','BJ'),('JT-003','2011-04-09','RA201','DC');" &
              "Insert Into Jobstatus (Docno,Jobday,Jobstatus) Values ('JT-001','2011-04-01','BJ'),('JT-001','2011-04-02','DC'),('JT-002','2011-04-02','BJ'),('JT-003','2011-04-09','DC');" &
              "Insert Into Jobperson (Docno,Personcode,Labor,Commition) Values ('JT-001','T01',300,50),('JT-002','T02',100,0),('JT-003','T01',80,0)")
        Dim f = Open(Of Frm_repjobtotal)(Function(m) m.mnuRepjobtotal)
        Days(f.TxtBeginday, f.TxtEndday, #4/1/2011#, #4/2/2011#)
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_jobtotalbyday", s.Name)
        Assert.Equal({"JT-001", "JT-002"}, s.Column("Jobhead", "Docno"))
        Signed(s)
        ' Labour and commission: jobs that reached DC (done) within the dates, with their technicians.
        Pick(f.RadioButton9)
        s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_jobtotalbycommition", s.Name)
        Assert.Equal({"JT-001"}, s.Column("View_Jobperson", "Docno"))
        Assert.Equal(New Decimal() {300D}, s.Numbers("View_Jobperson", "Labor"))
        Assert.Equal(New Decimal() {50D}, s.Numbers("View_Jobperson", "Commition"))
        Assert.Equal("Rep_jobtotalbycommition", Design(f.ToolStripDesign).Name)
    End Sub

    <Fact>
    Public Sub JobBillsByDayProfitAndCancelled()
        Given("Insert Into Jobbillhead (Docno,Days,JobNo,Arcode,Salestatus,Totalall,Totalcost) Values ('RL-001','2011-03-01','JL-001','RA301','1',1000,400),('RL-002','2011-03-02','JL-002','RA301','3',500,100),('RL-003','2011-03-02','JL-003','RA302','1',700,300),('RL-004','2011-03-07','JL-001','RA301','1',90,10);" &
              "Insert Into Jobperson (Docno,Personcode,Labor,Commition) Values ('JL-001','T01',300,50),('JL-001','T02',200,0)")
        Dim f = Open(Of Frm_repjobbill)(Function(m) m.mnuRepjobbill)
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2011#, #3/2/2011#)
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_jobbillbyday", s.Name)
        ' A cancelled bill (status 3) is left out.
        Assert.Equal({"RL-001", "RL-003"}, s.Column("Jobbillhead", "Docno"))
        Signed(s)
        ' Profit: the bill with the labour and commission of its job's technicians added up.
        Pick(f.RadioButton7)
        s = Preview(f.ToolStripPrint)
        Assert.Equal({"RL-001"}, s.Column("Jobbillhead", "Docno"))
        Assert.Equal(New Decimal() {550D}, s.Numbers("Jobbillhead", "Laborcost"))
        Pick(f.RadioButton8)
        Assert.Equal({"RL-002"}, Preview(f.ToolStripPrint).Column("Jobbillhead", "Docno"))
        Assert.Equal("Rep_jobbillbycancel", Design(f.ToolStripDesign).Name)
    End Sub

    <Fact>
    Public Sub CancelledJobsByDayAndPerson()
        Given("Insert Into Canceljob (Docno,Days,JobNo,Arcode,Personcode,Jobstatus) Values ('RX-001','2011-03-01','JX-1','RA401','P01','CL'),('RX-002','2011-03-02','JX-2','RA402','P02','CL'),('RX-003','2011-03-05','JX-3','RA401','P01','CL');" &
              "Insert Into Arphone (Arcode,Arphonetype,Arphoneno,Arphoneext) Values ('RA401','1','02-8888888','')")
        Dim f = Open(Of Frm_repcanceljob)(Function(m) m.mnuRepcanceljob)
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2011#, #3/2/2011#)
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_canceljobbyday", s.Name)
        Assert.Equal({"RX-001", "RX-002"}, s.Column("Canceljob", "Docno"))
        Assert.Equal({"02-8888888", ""}, s.Column("Canceljob", "Artel"))
        Signed(s)
        Pick(f.RadioButton3)
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2011#, #3/5/2011#)
        f.TxtCode1.Text = "P02"
        Assert.Equal({"RX-002"}, Preview(f.ToolStripPrint).Column("Canceljob", "Docno"))
        Assert.Equal("Rep_canceljobbyperson", Design(f.ToolStripDesign).Name)
    End Sub

    <Fact>
    Public Sub QuotationsByDayAndStatus()
        Given("Insert Into Presalehead (Docno,Days,Arcode,Presalestatus,Totalall) Values ('RQ-001','2011-03-01','RA501','0',100),('RQ-002','2011-03-02','RA502','1',200),('RQ-003','2011-03-05','RA501','0',300)")
        Dim f = Open(Of Frm_reppresale)(Function(m) m.mnuReppresale)
        ' The form opens without an error (its first report kind's caption once broke the language file).
        Assert.Empty(Harness.Messages)
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2011#, #3/2/2011#)
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_presalebyday", s.Name)
        Assert.Equal({"RQ-001", "RQ-002"}, s.Column("Presalehead", "Docno"))
        Signed(s)
        Pick(f.RadioButton2)
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2011#, #3/5/2011#)
        f.ComboPresalestatus.SelectedIndex = 1
        Assert.Equal({"RQ-002"}, Preview(f.ToolStripPrint).Column("Presalehead", "Docno"))
        Assert.Equal("Rep_presalebystatus", Design(f.ToolStripDesign).Name)
    End Sub

    <Fact>
    Public Sub PurchaseOrdersByDayAndSupplier()
        Given("Insert Into Pohead (Docno,Days,Apcode,Totalall) Values ('RO-001','2011-03-01','RP101',100),('RO-002','2011-03-02','RP102',200),('RO-003','2011-03-05','RP101',300);" &
              "Insert Into Apphone (Apcode,Apphonetype,Apphoneno,Apphoneext) Values ('RP101','1','02-6666666','1')")
        Dim f = Open(Of Frm_reppo)(Function(m) m.mnuReppo)
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2011#, #3/2/2011#)
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_pobyday", s.Name)
        Assert.Equal({"RO-001", "RO-002"}, s.Column("Pohead", "Docno"))
        Assert.Equal({"02-6666666-1", ""}, s.Column("Pohead", "Aptel"))
        Signed(s)
        Pick(f.RadioButton4)
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2011#, #3/5/2011#)
        f.TxtCode1.Text = "RP101"
        Assert.Equal({"RO-001", "RO-003"}, Preview(f.ToolStripPrint).Column("Pohead", "Docno"))
        Assert.Equal("Rep_pobyapcode", Design(f.ToolStripDesign).Name)
    End Sub

    <Fact>
    Public Sub GoodsReceiptsByDayAndItem()
        Given("Insert Into Recvhead (Docno,Days,Apcode,Totalall) Values ('RR-001','2011-03-01','RP201',100),('RR-002','2011-03-02','RP202',200),('RR-003','2011-03-05','RP201',300);" &
              "Insert Into Recvdetail (Docno,Item,Stcode,Quan) Values ('RR-001',1,'RS-1',2),('RR-002',1,'RS-2',1),('RR-002',2,'RS-1',4),('RR-003',1,'RS-1',1)")
        Dim f = Open(Of Frm_reprecv)(Function(m) m.mnuReprecv)
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2011#, #3/2/2011#)
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_recvbyday", s.Name)
        Assert.Equal({"RR-001", "RR-002"}, s.Column("Recvhead", "Docno"))
        Signed(s)
        Pick(f.RadioButton5)
        f.TxtCode1.Text = "RS-1"
        s = Preview(f.ToolStripPrint)
        Assert.Equal({"RR-001", "RR-002"}, s.Column("View_recv", "Docno"))
        Assert.Equal(New Decimal() {2D, 4D}, s.Numbers("View_recv", "Quan"))
        Assert.Equal("Rep_recvbystcode", Design(f.ToolStripDesign).Name)
    End Sub

    <Fact>
    Public Sub ToolIssuesByDayAndToolsHeld()
        Given("Insert Into Opentoolhead (Docno,Days,Personcode,Opentype) Values ('RT-001','2011-03-01','P01','1'),('RT-002','2011-03-02','P02','1'),('RT-003','2011-03-05','P01','2');" &
              "Insert Into Opentooldetail (Docno,Item,Toolcode,Quan,Stockstatus) Values ('RT-001',1,'TL-1',1,'Y'),('RT-001',2,'TL-2',1,'N'),('RT-002',1,'TL-1',1,'Y'),('RT-003',1,'TL-3',1,'Y')")
        Dim f = Open(Of Frm_repopentool)(Function(m) m.mnuRepopentool)
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2011#, #3/2/2011#)
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_opentoolbyday", s.Name)
        Assert.Equal({"RT-001", "RT-001", "RT-002"}, s.Column("View_opentool", "Docno"))
        Signed(s)
        ' Tools a person still holds: issued for use (type 1) and not returned (stock status Y).
        Pick(f.RadioButton4)
        f.TxtCode1.Text = "P01"
        s = Preview(f.ToolStripPrint)
        Assert.Equal({"TL-1"}, s.Column("View_opentool", "Toolcode"))
        Assert.Equal("Rep_opentoolstockbyperson", Design(f.ToolStripDesign).Name)
    End Sub

    <Fact>
    Public Sub ToolReceiptsByDayAndTool()
        Given("Insert Into Recvtoolhead (Docno,Days,Apcode) Values ('RV-001','2011-03-01','RP301'),('RV-002','2011-03-02','RP302'),('RV-003','2011-03-05','RP301');" &
              "Insert Into Recvtooldetail (Docno,Item,Toolcode,Quan) Values ('RV-001',1,'TV-1',2),('RV-002',1,'TV-2',1),('RV-003',1,'TV-1',1)")
        Dim f = Open(Of Frm_reprecvtool)(Function(m) m.mnuReprecvtool)
        ' By day: no code box.
        Assert.False(f.TxtCode1.Visible)
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2011#, #3/2/2011#)
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_recvtoolbyday", s.Name)
        Assert.Equal({"RV-001", "RV-002"}, s.Column("View_recvtool", "Docno"))
        Signed(s)
        Pick(f.RadioButton3)
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2011#, #3/5/2011#)
        f.TxtCode1.Text = "TV-1"
        Assert.Equal({"RV-001", "RV-003"}, Preview(f.ToolStripPrint).Column("View_recvtool", "Docno"))
        Assert.Equal("Rep_recvtoolbycode", Design(f.ToolStripDesign).Name)
    End Sub

    <Fact>
    Public Sub ToolReturnsByDayAndPerson()
        Given("Insert Into Returntoolhead (Docno,Days,Personcode) Values ('RW-001','2011-03-01','P01'),('RW-002','2011-03-02','P02'),('RW-003','2011-03-05','P01');" &
              "Insert Into Returntooldetail (Docno,Item,Toolcode,Quan) Values ('RW-001',1,'TW-1',1),('RW-002',1,'TW-2',1),('RW-003',1,'TW-1',1)")
        Dim f = Open(Of Frm_repreturntool)(Function(m) m.mnuRepreturntool)
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2011#, #3/2/2011#)
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_returntoolbyday", s.Name)
        Assert.Equal({"RW-001", "RW-002"}, s.Column("View_returntool", "Docno"))
        Signed(s)
        Pick(f.RadioButton2)
        f.TxtCode1.Text = "P02"
        Assert.Equal({"RW-002"}, Preview(f.ToolStripPrint).Column("View_returntool", "Docno"))
        Assert.Equal("Rep_returntoolbyperson", Design(f.ToolStripDesign).Name)
    End Sub

    <Fact>
    Public Sub SalesByDayAndReceiptsByPayType()
        Given("Insert Into Salehead (Docno,Days,Arcode,Saletype,Salestatus,Totalall) Values ('RS-001','2011-05-01','RA601','1','1',150),('RS-002','2011-05-01','RA602','1','1',30),('RS-003','2011-05-02','RA601','1','3',999),('RS-004','2011-05-09','RA601','1','1',10);" &
              "Insert Into Salepay (Docno,Item,Paytype,Paymoney) Values ('RS-001',1,'1',100),('RS-001',2,'2',50),('RS-002',1,'1',30),('RS-003',1,'1',999),('RS-004',1,'1',10)")
        Dim f = Open(Of Frm_repsale)(Function(m) m.ToolsBtnRepSale)
        Days(f.TxtBeginday, f.TxtEndday, #5/1/2011#, #5/2/2011#)
        ' F5 on the form previews, as the print button does; a cancelled sale (status 3) is left out.
        Dim s = PreviewByKey(f, Keys.F5)
        Assert.Equal("Rep_salebyday", s.Name)
        Assert.Equal({"RS-001", "RS-002"}, s.Column("Salehead", "Docno"))
        Signed(s)
        ' Money received a day, by pay type: 1 cash, 2 credit ...; the sum of them all.
        Pick(f.RadioButton13)
        Days(f.TxtBeginday, f.TxtEndday, #5/1/2011#, #5/2/2011#)
        s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_salebydaypaytype", s.Name)
        Assert.Equal(New Decimal() {130D}, s.Numbers("Salehead", "Cash"))
        Assert.Equal(New Decimal() {50D}, s.Numbers("Salehead", "Credit"))
        Assert.Equal(New Decimal() {180D}, s.Numbers("Salehead", "Sumtotal"))
        Assert.Equal("Rep_salebydaypaytype", Design(f.ToolStripDesign).Name)
    End Sub

    <Fact>
    Public Sub JobAnalysisByStatusAndByYear()
        Given("Insert Into Jobhead (Docno,Days,Currstatus) Values ('JA-001','2012-03-05','BJ'),('JA-002','2012-03-20','DC'),('JA-003','2012-03-21','DC'),('JA-004','2012-05-02','DC')")
        Dim f = Open(Of Frm_repanalysis)(Function(m) m.ToolsBtnRepanalysis)
        Days(f.Txtdaybegin, f.Txtdayend, #3/1/2012#, #3/31/2012#)
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_analysisbyday", s.Name)
        ' One row a job status, with the number of jobs in that status.
        Assert.Equal(12, s.Tables("Jobhead").Rows.Count)
        Dim count = Function(status As String) s.Tables("Jobhead").Rows.Cast(Of DataRow)().Single(Function(r) CStr(r("Codestatus")).StartsWith(status))("Totalcount")
        Assert.Equal(1D, CDec(count("BJ")))
        Assert.Equal(2D, CDec(count("DC")))
        Assert.Equal(0D, CDec(count("CL")))
        Signed(s)
        ' Jobs a month of a year given in the Buddhist era.
        Pick(f.RadioButton2)
        f.TxtYears.Text = "2555"
        s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_analysisjobbyyear", s.Name)
        Assert.Equal({"01/2555", "02/2555", "03/2555", "04/2555", "05/2555"}, s.Column("Jobhead", "Years").Take(5).ToArray())
        Assert.Equal(New Decimal() {0D, 0D, 3D, 0D, 1D}, s.Numbers("Jobhead", "Totalcount").Take(5).ToArray())
        Assert.Equal("Rep_analysisjobbyyear", Design(f.ToolStripDesign).Name)
    End Sub

    <Fact>
    Public Sub DashboardChartsAndScreenPrint()
        Given("Insert Into Jobhead (Docno,Days,Currstatus,Finalday,Warrantytype) Values ('JS-001','2013-02-05','BJ','2013-02-10','1'),('JS-002','2013-02-06','DC','2013-02-11','2'),('JS-003','2013-04-01','DC','2013-04-30','1');" &
              "Insert Into Salehead (Docno,Days,Totalall) Values ('SS-001','2013-02-01',100),('SS-002','2013-02-15',50);" &
              "Insert Into Jobbillhead (Docno,Days,Totalall) Values ('BS-001','2013-02-20',25);" &
              "Insert Into Servicecardhead (Cardno,Begincontract,Cardstatus) Values ('CS-001','2013-06-01','N'),('CS-002','2013-06-15','N'),('CS-003','2013-06-20','C')")
        Dim f = Open(Of Frm_showanalysis)(Function(m) m.BtnQ5)
        ' Jobs of a year by status: the grid and the chart, one point a status.
        f.TxtYearjob.Text = "2556"
        Harness.Click(f.BtnGenjob)
        Assert.Empty(Harness.Messages)
        Dim jobs = DirectCast(f.GridControlJob.DataSource, DataTable)
        Dim amount = Function(status As String) CInt(jobs.Rows.Cast(Of DataRow)().Single(Function(r) CStr(r("Currstatus")) = status)("Amount"))
        Assert.Equal(14, jobs.Rows.Count)
        Assert.Equal(1, amount("BJ"))
        Assert.Equal(2, amount("DC"))
        Assert.Equal(14, f.ChartJob.Series(0).Points.Count)
        Assert.Equal(3.0, f.ChartJob.Series(0).Points.Sum(Function(p) p.Values(0)))
        ' Income of a year a month: sales and repair bills.
        f.TxtIncomeyear.Text = "2556"
        Harness.Click(f.BtnGenIncomeyear)
        Dim income = DirectCast(f.GridControlIncome.DataSource, DataTable)
        Assert.Equal(12, income.Rows.Count)
        Assert.Equal(175D, CDec(income.Rows(1)("Income")))
        Assert.EndsWith("175.00", f.LbTotalSaleyear.Text)
        ' Refreshed again: the caption and the one total, as before.
        Dim total = f.LbTotalSaleyear.Text
        Harness.Click(f.BtnGenIncomeyear)
        Assert.Equal(total, f.LbTotalSaleyear.Text)
        ' Jobs due to be finished within the dates, their codes shown as words.
        f.TxtDaybegin.DateTime = #2/10/2013#
        f.TxtDayend.DateTime = #2/11/2013#
        Harness.Click(f.BtnGenFinalday)
        Dim due = DirectCast(f.GridControlFinalday.DataSource, DataTable)
        Assert.Equal({"JS-001", "JS-002"}, due.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Docno"))).ToArray())
        Assert.Equal({"1 = ในประกัน", "2 = นอกประกัน"}, due.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Warrantytype"))).ToArray())
        Assert.StartsWith("DC", CStr(due.Rows(1)("Currstatus")))
        ' Service contracts begun a month (normal cards only).
        f.TxtYearservice.Text = "2556"
        Harness.Click(f.BtnGenService)
        Assert.Equal(2.0, f.ChartService.Series(0).Points(5).Values(0))
        Assert.Empty(Harness.Messages)
        ' Print: the screen as an image.
        Dim png = IO.Path.Combine(IO.Path.GetTempPath(), f.PrintForm.DocumentName & ".png")
        IO.File.Delete(png)
        Harness.Click(f.BtnPrintjob)
        Assert.Empty(Harness.Messages)
        Using img = Image.FromFile(png)
            Assert.Equal(f.ClientSize, img.Size)
        End Using
    End Sub

    <Fact>
    Public Sub StockByCodeAndStockCard()
        Given("Insert Into Stcodemain (Stcode,Stdes,Cuttype,Stquan,Minquan,Maxquan,Locationmain) Values ('RK-1','ของหนึ่ง','Y',13,5,10,'L1'),('RK-2','ของสอง','Y',4,2,100,'L1'),('RK-3','บริการ','N',0,0,0,'L1');" &
              "Insert Into Recvhead (Docno,Days,Buystatus) Values ('RKR-1','2014-02-10','1'),('RKR-2','2014-03-02','1');" &
              "Insert Into Recvdetail (Docno,Item,Stcode,Addquan,Locationmain) Values ('RKR-1',1,'RK-1',10,'L1'),('RKR-2',1,'RK-1',5,'L1');" &
              "Insert Into Salehead (Docno,Days,Salestatus) Values ('RKS-1','2014-03-03','1');" &
              "Insert Into Saledetail (Docno,Item,Stcode,Cutquan,Locationmain) Values ('RKS-1',1,'RK-1',2,'L1')")
        Dim f = Open(Of Frm_repstock)(Function(m) m.mnuRepstock)
        f.TxtCode1.Text = "RK-1"
        f.TxtCode2.Text = "RK-3"
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_stockbycode", s.Name)
        ' Only items that keep stock (Cuttype Y).
        Assert.Equal({"RK-1", "RK-2"}, s.Column("Stcodemain", "Stcode"))
        Signed(s)
        ' Above the maximum: RK-1 (13, maximum 10), not RK-2 (4, between its minimum and maximum).
        Pick(f.RadioButton5)
        s = Preview(f.ToolStripPrint)
        Assert.Contains("RK-1", s.Column("Stcodemain", "Stcode"))
        Assert.DoesNotContain("RK-2", s.Column("Stcodemain", "Stcode"))
        ' Stock card: what was carried from the first day, then each document's movement.
        Pick(f.RadioButton10)
        f.TxtCode1.Text = "RK-1"
        f.TxtCode2.Text = ""
        f.TxtFristday.DateTime = #1/1/2014#
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2014#, #3/5/2014#)
        s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_stockcard", s.Name)
        Assert.Equal(New Decimal() {10D, 15D, 13D}, s.Numbers("View_sale", "Carrys"))
        Assert.Equal(New Decimal() {10D, 5D, 0D}, s.Numbers("View_sale", "Addquans"))
        Assert.Equal(New Decimal() {0D, 0D, 2D}, s.Numbers("View_sale", "Cutquans"))
        Assert.EndsWith("RKR-2", s.Column("View_sale", "Checkdes")(1))
        Assert.Equal("ขายสินค้า : RKS-1", s.Column("View_sale", "Checkdes")(2))
        Assert.Equal("Rep_stockcard", Design(f.ToolStripDesign).Name)
    End Sub

    ''' <summary>Stock card: goods brought back from an issue count in the carry and on their day.</summary>
    <Fact>
    Public Sub StockCardCountsGoodsBroughtBack()
        Given("Insert Into Stcodemain (Stcode,Stdes,Cuttype,Stquan,Locationmain) Values ('RK-4','ของสี่','Y',9,'L1');" &
              "Insert Into Recvhead (Docno,Days,Buystatus) Values ('RKR-4','2014-02-10','1');" &
              "Insert Into Recvdetail (Docno,Item,Stcode,Addquan,Locationmain) Values ('RKR-4',1,'RK-4',10,'L1');" &
              "Insert Into Openhead (Docno,Days,JobNo) Values ('RKO-4','2014-02-15','');" &
              "Insert Into Opendetail (Docno,Item,Stcode,Cutquan,Locationmain) Values ('RKO-4',1,'RK-4',4,'L1');" &
              "Insert Into Adjusthead (Docno,Days) Values ('RKA-4','2014-02-20'),('RKA-5','2014-03-02');" &
              "Insert Into Adjustdetail (Docno,Item,Refdoc,RefID,JobNo,Stcode,Addquan,Locationmain) Values ('RKA-4',1,'RKO-4',1,'','RK-4',1,'L1'),('RKA-5',1,'RKO-4',1,'','RK-4',2,'L1')")
        Dim f = Open(Of Frm_repstock)(Function(m) m.mnuRepstock)
        Pick(f.RadioButton10)
        f.TxtCode1.Text = "RK-4"
        f.TxtCode2.Text = ""
        f.TxtFristday.DateTime = #1/1/2014#
        Days(f.TxtBeginday, f.TxtEndday, #3/1/2014#, #3/5/2014#)
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal(New Decimal() {7D, 9D}, s.Numbers("View_sale", "Carrys"))
        Assert.Equal(New Decimal() {11D, 2D}, s.Numbers("View_sale", "Addquans"))
        Assert.EndsWith("RKA-5", s.Column("View_sale", "Checkdes")(1))
    End Sub

    <Fact>
    Public Sub ToolStockByCodeAndUnits()
        Given("Insert Into Toolcodemain (Toolcode,Tooldes,Cuttype,Toolquan) Values ('TK-1','ไขควง','Y',30),('TK-2','คีม','Y',5),('TK-3','เลิกใช้','N',1);" &
              "Insert Into Toolcodecount (Toolcode,Toolitem,Usecount,Toolcut) Values ('TK-1',1,'อัน',1),('TK-1',2,'โหล',12),('TK-2',1,'อัน',1)")
        Dim f = Open(Of Frm_reptool)(Function(m) m.mnuReptool)
        f.TxtCode1.Text = "TK-1"
        f.TxtCode2.Text = "TK-3"
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_toolbycode", s.Name)
        Assert.Equal({"TK-1", "TK-2"}, s.Column("Toolcodemain", "Toolcode"))
        Signed(s)
        ' By unit: the quantity in the largest units first (30 = 2 dozen and 6).
        Pick(f.RadioButton2)
        f.TxtCode1.Text = "TK-1"
        f.TxtCode2.Text = "TK-2"
        s = Preview(f.ToolStripPrint)
        Dim units = s.Column("Toolcodemain", "Toolremain")
        Assert.Equal("2 โหล 6 อัน", units(0))
        Assert.Equal({"5", "อัน"}, {Val(units(1)).ToString(), units(1).Split(" "c).Last()})
        Assert.Equal("Rep_toolbyitem", Design(f.ToolStripDesign).Name)
    End Sub

    <Fact>
    Public Sub ToolStockBelowZeroInWholeLargeUnits()
        Given("Insert Into Toolcodemain (Toolcode,Tooldes,Cuttype,Toolquan) Values ('TK-7','ไขควง','Y',-24);" &
              "Insert Into Toolcodecount (Toolcode,Toolitem,Usecount,Toolcut) Values ('TK-7',1,'อัน',1),('TK-7',2,'โหล',12)")
        Dim f = Open(Of Frm_reptool)(Function(m) m.mnuReptool)
        Pick(f.RadioButton2)
        f.TxtCode1.Text = "TK-7"
        f.TxtCode2.Text = "TK-7"
        ' -24 is two dozen short, with one minus sign.
        Assert.Equal({"-2 โหล"}, Preview(f.ToolStripPrint).Column("Toolcodemain", "Toolremain"))
    End Sub

    <Fact>
    Public Sub ServiceCardsByDayAndVisitsDone()
        Given("Insert Into Servicecardhead (Cardno,Arcode,Begincontract,Endcontract,Cardstatus,Totalamount) Values ('SC-001','RA701','2011-06-01','2012-05-31','N',1200),('SC-002','RA702','2011-06-02','2012-06-01','N',800),('SC-003','RA701','2011-06-02','2012-06-01','C',500),('SC-004','RA701','2011-06-09','2012-06-08','N',100);" &
              "Insert Into Servicecarddetail (Cardno,Items,Dayappoint,Dayservice,Status,Servicemoney) Values ('SC-001',1,'2011-06-05','2011-06-05','Y',300),('SC-001',2,'2011-07-01',NULL,'N',300),('SC-002',1,'2011-06-06','2011-06-06','Y',200),('SC-004',1,'2011-06-10','2011-06-12','Y',50)")
        Dim f = Open(Of Frm_repservicecard)(Function(m) m.ToolsBtnRepServicecard)
        Days(f.TxtBeginday, f.TxtEndday, #6/1/2011#, #6/2/2011#)
        f.ComboCardstatus.SelectedIndex = 0
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_servicecardbyday", s.Name)
        ' Cards whose contract began within the dates, in the status chosen (N = normal).
        Assert.Equal({"SC-001", "SC-002"}, s.Column("Servicecardhead", "Cardno"))
        Signed(s)
        ' Visits done (status Y) within the dates, with their card.
        Pick(f.RadioButton014)
        Days(f.TxtBeginday, f.TxtEndday, #6/5/2011#, #6/6/2011#)
        s = Preview(f.ToolStripPrint)
        Assert.Equal({"SC-001", "SC-002"}, s.Column("Servicecarddetail", "Cardno"))
        Assert.Equal(New Decimal() {300D, 200D}, s.Numbers("Servicecarddetail", "Servicemoney"))
        Assert.Equal({"RA701", "RA702"}, s.Column("Servicecarddetail", "Arcode"))
        Assert.Equal("Rep_servicecardservicebyday", Design(f.ToolStripDesign).Name)
    End Sub
#End Region

#Region "Criteria rules"
    <Fact>
    Public Sub DatesStartAtTodayAndIncludeIt()
        Given("Insert Into Returntoolhead (Docno,Days,Personcode) Values ('RW-T01',@p0,'P05');" &
              "Insert Into Returntooldetail (Docno,Item,Toolcode,Quan) Values ('RW-T01',1,'TW-9',1)", Date.Today)
        Dim f = Open(Of Frm_repreturntool)(Function(m) m.mnuRepreturntool)
        Assert.Contains("RW-T01", Preview(f.ToolStripPrint).Column("View_returntool", "Docno"))
    End Sub

    <Fact>
    Public Sub CodesWithQuotesAndBackslashesAreFound()
        Given("Insert Into Camebackhead (Docno,Days,Apcode) Values ('RB-Q01','2011-08-01',@p0),('RB-Q02','2011-08-01','OK1');" &
              "Insert Into Camebackdetail (Docno,Item,Stcode,Quan) Values ('RB-Q01',1,'S1',1),('RB-Q02',1,'S1',1)", "O'K\1")
        Dim f = Open(Of Frm_repcameback)(Function(m) m.mnuRepcameback)
        Pick(f.RadioButton2)
        Days(f.TxtBeginday, f.TxtEndday, #8/1/2011#, #8/1/2011#)
        f.TxtCode1.Text = "O'K\1"
        Assert.Equal({"RB-Q01"}, Preview(f.ToolStripPrint).Column("View_cameback", "Docno"))
        ' An empty supplier code selects the documents without one, not all of them.
        f.TxtCode1.Text = ""
        NothingFound(f.ToolStripPrint)
    End Sub

    <Fact>
    Public Sub CodeRangeWithOneEndSelectsThatCode()
        Given("Insert Into Toolcodemain (Toolcode,Tooldes,Cuttype,Toolquan) Values ('TR-1','a','Y',1),('TR-2','b','Y',2),('TR-3','c','Y',3)")
        Dim f = Open(Of Frm_reptool)(Function(m) m.mnuReptool)
        f.TxtCode2.Text = "TR-2"
        Assert.Equal({"TR-2"}, Preview(f.ToolStripPrint).Column("Toolcodemain", "Toolcode"))
        f.TxtCode2.Text = ""
        f.TxtCode1.Text = "TR-3"
        Assert.Equal({"TR-3"}, Preview(f.ToolStripPrint).Column("Toolcodemain", "Toolcode"))
        ' No code at all: every tool that keeps stock.
        f.TxtCode1.Text = ""
        Assert.Superset(New HashSet(Of String)({"TR-1", "TR-2", "TR-3"}), New HashSet(Of String)(Preview(f.ToolStripPrint).Column("Toolcodemain", "Toolcode")))
    End Sub

    <Fact>
    Public Sub DesignOpensOnCriteriaThatSelectNothing()
        Dim f = Open(Of Frm_repadjust)(Function(m) m.mnuRepadjust)
        Days(f.TxtBeginday, f.TxtEndday, #1/1/1990#, #1/2/1990#)
        NothingFound(f.ToolStripPrint)
        Dim d = Design(f.ToolStripDesign)
        Assert.Equal("Rep_adjustbyday", d.Name)
        Assert.Equal(0, d.Tables("View_adjust").Rows.Count)
        Assert.Empty(Harness.Messages)
    End Sub

    <Fact>
    Public Sub PrintAndDesignDeniedByPermission()
        Given("Insert Into Permission (Usercode,Formname,Canopen,Canprint,Candesign) Values ('ADMIN','Frm_repopentool','Y','N','N');" &
              "Insert Into Opentoolhead (Docno,Days,Personcode,Opentype) Values ('RT-P01','2011-09-01','P01','1');" &
              "Insert Into Opentooldetail (Docno,Item,Toolcode,Quan) Values ('RT-P01',1,'TL-1',1)")
        Try
            Dim f = Open(Of Frm_repopentool)(Function(m) m.mnuRepopentool)
            Assert.False(f.ToolStripPrint.Enabled)
            Assert.False(f.ToolStripDesign.Enabled)
            Days(f.TxtBeginday, f.TxtEndday, #9/1/2011#, #9/1/2011#)
            ' F5 and F6 reach the same print code, which checks the rights again.
            Dim before = Application.OpenForms.Count
            Key(f, Keys.F5)
            Key(f, Keys.F6)
            Assert.Equal(before, Application.OpenForms.Count)
            Assert.Empty(Harness.Messages)
        Finally
            Harness.Rows("Delete From Permission Where Usercode='ADMIN' And Formname='Frm_repopentool'")
        End Try
    End Sub

    <Fact>
    Public Sub JobTimeBetweenTwoStatuses()
        Given("Insert Into Jobhead (Docno,Days,Arcode,Arname) Values ('JM-001','2011-10-01','RA801','ลูกค้า'),('JM-002','2011-10-01','RA801','ลูกค้า');" &
              "Insert Into Jobstatus (Docno,Jobday,Jobtime,Jobstatus) Values ('JM-001','2011-10-01','09:30:00','BJ'),('JM-001','2011-10-03','08:45:00','DC'),('JM-002','2011-10-01','10:00:00','BJ')")
        Dim f = Open(Of Frm_repanalysis)(Function(m) m.ToolsBtnRepanalysis)
        Pick(f.RadioButton6)
        f.TxtCodeBegin.Text = "JM-001"
        f.TxtCodeEnd.Text = "JM-002"
        f.ComboBeginstatus.SelectedIndex = f.ComboBeginstatus.FindString("BJ")
        f.ComboEndstatus.SelectedIndex = f.ComboEndstatus.FindString("DC")
        Dim s = Preview(f.ToolStripPrint)
        Assert.Equal("Rep_analysisjobbytime", s.Name)
        ' Only a job that reached both statuses; an hour that goes back borrows a day.
        Assert.Equal({"JM-001"}, s.Column("View_jobstatus", "Docno"))
        Assert.Equal({"1 วัน 23 ชั่วโมง 15 นาที"}, s.Column("View_jobstatus", "Totaldatetime"))
    End Sub

    <Fact>
    Public Sub JobTimeWithinOneDayBorrowsAnHour()
        Given("Insert Into Jobhead (Docno,Days,Arcode,Arname) Values ('JM-011','2011-10-01','RA801','ลูกค้า');" &
              "Insert Into Jobstatus (Docno,Jobday,Jobtime,Jobstatus) Values ('JM-011','2011-10-01','10:50:00','BJ'),('JM-011','2011-10-01','12:10:00','DC')")
        Dim f = Open(Of Frm_repanalysis)(Function(m) m.ToolsBtnRepanalysis)
        Pick(f.RadioButton6)
        f.TxtCodeBegin.Text = "JM-011"
        f.TxtCodeEnd.Text = "JM-011"
        f.ComboBeginstatus.SelectedIndex = f.ComboBeginstatus.FindString("BJ")
        f.ComboEndstatus.SelectedIndex = f.ComboEndstatus.FindString("DC")
        ' A minute that goes back borrows an hour, not a day.
        Assert.Equal({"0 วัน 1 ชั่วโมง 20 นาที"}, Preview(f.ToolStripPrint).Column("View_jobstatus", "Totaldatetime"))
    End Sub

    <Fact>
    Public Sub YearInEitherEra()
        Given("Insert Into Jobhead (Docno,Days,Currstatus) Values ('JY-001','2009-07-05','BJ'),('JY-002','2009-07-20','DC')")
        Dim f = Open(Of Frm_repanalysis)(Function(m) m.ToolsBtnRepanalysis)
        Pick(f.RadioButton2)
        For Each typed In {"2552", "2009"}
            f.TxtYears.Text = typed
            Assert.Equal(2D, Preview(f.ToolStripPrint).Numbers("Jobhead", "Totalcount")(6))
        Next
    End Sub
#End Region

End Class

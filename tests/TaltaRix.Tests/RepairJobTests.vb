' Repair-job flow, each run as its user runs it: the main window's command
' opens the form, the form's own buttons and keys save, find (seek dialog), edit, print (F5),
' design (F6) and delete, and the test database shows what was written. The documents follow the
' same jobs through their statuses (Jobhead.Currstatus from the newest Jobstatus row): intake BJ,
' assignment EA, work PD, completion RC, call C1, quotation QT, bill DC; cancellation CL. Each
' document is dated the next day at its own time, as its user types it, so the newest status
' row is the one of the latest step. Then the rules the jobs rest on: running numbers from
' Docno, stock cut by the parts of a job, money sums by pay and tax type.
Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports DevExpress.XtraGrid.Views.Base
Imports Xunit

Public Class RepairJobTests

    Private Shared ReadOnly NextDay As Date = Date.Today.AddDays(1)

#Region "Helpers"

    ''' <summary>The main window's command (Harness.Open); no message box on the way.</summary>
    Private Shared Function Open(Of T As Form)(ByVal command As String) As T
        Dim f = Harness.Open(Of T)(command)
        Assert.Empty(Harness.Messages)
        Return f
    End Function

    ''' <summary>Presses a button that asks first (save, delete), answering Yes; no error box follows.</summary>
    Private Shared Sub Confirm(ByVal f As Form, ByVal button As String)
        Harness.Clear()
        Harness.Answer(DialogResult.Yes, DialogResult.Yes)
        Harness.Click(Part(f, button))
        Assert.NotEmpty(Harness.Messages)
        Assert.DoesNotContain(Harness.Messages, Function(m) m.StartsWith(ErrorPrefix) OrElse m.StartsWith("Error"))
        Harness.Clear()
    End Sub

    ''' <summary>Types into a text box of the form and leaves it.</summary>
    Private Shared Sub Type(ByVal f As Form, ByVal box As String, ByVal text As String)
        Dim c = DirectCast(Part(f, box), Control)
        c.Text = text
        Leave(c)
    End Sub

    ''' <summary>Writes a grid cell as the user's edit does (the row focused first).</summary>
    Private Shared Sub SetCell(ByVal view As ColumnView, ByVal row As Integer, ByVal field As String, ByVal value As Object)
        view.FocusedRowHandle = row
        view.SetRowCellValue(row, view.Columns(field), value)
    End Sub

    ''' <summary>
    ''' Presses a seek button; in the lookup the dates (or the given search) are set, its own button
    ''' searches and the row whose field holds key is double-clicked.
    ''' </summary>
    Private Shared Sub Seek(ByVal f As Form, ByVal button As String, ByVal key As String, Optional ByVal field As String = "Docno",
                            Optional ByVal search As Action(Of Form) = Nothing)
        Dim found As Integer = -1
        Harness.OnDialog(Of Form)(
            Sub(d)
                Assert.StartsWith("Frm_seek", d.GetType().Name, StringComparison.OrdinalIgnoreCase)
                If search IsNot Nothing Then
                    search(d)
                Else
                    DirectCast(Part(d, "TxtBeginday"), DevExpress.XtraEditors.DateEdit).DateTime = Date.Today.AddDays(-1)
                    DirectCast(Part(d, "TxtEndday"), DevExpress.XtraEditors.DateEdit).DateTime = Date.Today.AddDays(2)
                End If
                Harness.Click(Part(d, "BtnSeek"))
                Dim view = DirectCast(Part(d, "GridView"), ColumnView)
                For i = 0 To view.RowCount - 1
                    If CStr(view.GetRowCellValue(i, field)) = key Then found = i
                Next
                If found >= 0 Then DoubleClickRow(view, found) Else d.Close()
            End Sub)
        Harness.Click(Part(f, button))
        Assert.True(found >= 0, key & " not found by the seek dialog")
    End Sub

    ''' <summary>Picks a job in Frm_seekjob by its number (the dialog's Docno search).</summary>
    Private Shared Sub SeekJob(ByVal f As Form, ByVal button As String, ByVal job As String)
        Seek(f, button, job, "Docno", Sub(d)
                                          Dim s = DirectCast(d, Frm_seekjob)
                                          s.RadioButton3.Checked = True
                                          s.TxtSeek.Text = job
                                      End Sub)
    End Sub

    ''' <summary>F5: the report window shows the form's variables and the rows of table.</summary>
    Private Shared Function Print(ByVal f As Form, ByVal table As String) As DataTable
        Harness.Clear()
        Dim w = Key(f, Keys.F5)
        Assert.True(w IsNot Nothing, "no report window: " & String.Join(" | ", Harness.Messages))
        Dim vars = DirectCast(w.Controls.Find("Variables", True).Single(), DataGridView)
        Assert.Contains(vars.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells(0).Value) = "Companyname" AndAlso CStr(r.Cells(1).Value) = myCompanyName)
        Dim grid = DirectCast(w.Controls.Find(table, True).FirstOrDefault(), DataGridView)
        Assert.True(grid IsNot Nothing, w.Name & " shows no " & table & " but " & String.Join(",", w.Controls(0).Controls.OfType(Of DataGridView)().Select(Function(g) g.Name & "(" & g.RowCount & ")")))
        w.Close()
        Return DirectCast(grid.DataSource, DataTable)
    End Function

    ''' <summary>F6: the report designer opens (modal) on the form's report.</summary>
    Private Shared Sub Design(ByVal f As Form)
        Dim caption As String = Nothing
        Harness.OnDialog(Of Form)(Sub(d)
                                      caption = d.Text
                                      d.Close()
                                  End Sub)
        Key(f, Keys.F6)
        Assert.NotNull(caption)
        Assert.StartsWith("Report Designer", caption)
    End Sub

    ''' <summary>Save with the document number empty: the form's own warning, nothing written.</summary>
    Private Shared Sub SaveEmpty(ByVal f As Form, ByVal table As String)
        Harness.Click(Part(f, "ToolStripClear"))
        Dim before = Count(table)
        Harness.Clear()
        Harness.Answer(DialogResult.Yes)
        Harness.Click(Part(f, "ToolStripSave"))
        Assert.Contains(Harness.Messages, Function(m) m.Contains("โปรดตรวจสอบ"))
        Assert.Equal(before, Count(table))
        Harness.Clear()
    End Sub

    Private Shared Function Money(ByVal value As Object) As String
        Return CDec(value).ToString("0.00", CultureInfo.InvariantCulture)
    End Function

    Private Shared Function Status(ByVal job As String) As String
        Return CStr(Cell("Select Currstatus From Jobhead Where Docno=@p0", job))
    End Function

    Private Shared Function Stock(ByVal stcode As String) As Decimal
        Return CDec(Cell("Select Stquan From Stcodemain Where Stcode=@p0", stcode))
    End Function

#End Region

#Region "Data: technicians, a stocked part, a labour item; jobs taken in and moved on"

    ''' <summary>
    ''' A fresh database with two technicians, part P001 (10 in L1, cut from stock) and labour S001.
    ''' </summary>
    Private Shared Sub Fresh()
        Harness.ResetDatabase()
        Exec("Insert Into Substatuscode(Substatuscode,Substatusdes) Values ('W1','Waiting for parts')")
        Exec("Insert Into Personcode(Personcode,Personname,Prguser) Values ('T01','Somsak Chang','N'),('T02','Wichai Chang','N')")
        Exec("Insert Into Stcodemain(Stcode,Stdes,Cuttype,Costtype,Stdcost,Stquan,Stcount,Locationmain,SNtype,Sttype) Values " &
             "('P001','Fan motor','Y','1',80,10,'pcs','L1','N','1'),('S001','Labour','N','1',0,0,'job','L1','N','2')")
        Exec("Insert Into Stcodecount(Stcode,Stitem,Usecount,Stcut,PriceA,PriceB,PriceC,PriceD,PriceE) Values " &
             "('P001',1,'pcs',1,150,140,130,120,110),('S001',1,'job',1,300,300,300,300,300)")
        Exec("Insert Into Stcodelocation(Stcode,Locationcode,StLayer,StBox,StChannel,Locationquan) Values ('P001','L1','','','',10),('S001','L1','','','',0)")
    End Sub

    ''' <summary>Takes in a job on Frm_job: customer, machine, parts (code, quantity); returns its number.</summary>
    Private Shared Function Intake(ByVal f As Frm_job, ByVal customer As String, ByVal technician As String, ByVal ParamArray parts As Object()) As String
        Harness.Click(f.BtnAutorun)
        f.TxtArname.Text = customer
        f.TxtMachineno.Text = "SN-" & customer
        f.TxtErrdes1.Text = "Does not start"
        For i = 0 To parts.Length \ 2 - 1
            SetCell(f.GridView, i, "Stcode", parts(2 * i))
            SetCell(f.GridView, i, "Quan", parts(2 * i + 1))
        Next
        If technician IsNot Nothing Then SetCell(f.GridViewPerson, 0, "Personcode", technician)
        f.TxtJobmemo1.Text = "Memo of " & customer
        If customer = "Customer A" Then
            SetCell(f.GridViewSubstatus, 0, "Substatuscode", "W1")
            SetCell(f.GridViewDoclink, 0, "Joblinkdes", "Photo of the machine")
        End If
        Confirm(f, "ToolStripSave")
        Return CStr(Cell("Select Docno From Jobhead Where Arname=@p0", customer))
    End Function

    ''' <summary>
    ''' Saves a work document (Frm_EA, Frm_PD, Frm_RC, Frm_calling) for the jobs: next running
    ''' number, the next day at time, the technician typed, the job numbers typed into the rows.
    ''' </summary>
    Private Shared Function Work(ByVal f As Form, ByVal time As String, ByVal person As String, ByVal ParamArray jobs As String()) As String
        Harness.Click(Part(f, "BtnAutorun"))
        DirectCast(Part(f, "TxtDays"), DevExpress.XtraEditors.DateEdit).DateTime = NextDay
        DirectCast(Part(f, "TxtTimes"), Control).Text = time
        Type(f, "TxtPersoncode", person)
        Dim view = DirectCast(Part(f, "GridView"), ColumnView)
        For i = 0 To jobs.Length - 1
            SetCell(view, i, "JobNo", jobs(i))
            Assert.Equal("SN-", Left(CStr(view.GetRowCellValue(i, "Machineno")), 3))
        Next
        Dim docno = DirectCast(Part(f, "TxtDocno"), Control).Text
        Confirm(f, "ToolStripSave")
        Return docno
    End Function

    ''' <summary>A quotation on Frm_presale for a job: labour and one part.</summary>
    Private Shared Function Quote(ByVal f As Frm_presale, ByVal job As String) As String
        Harness.Click(f.BtnAutorun)
        f.TxtDays.DateTime = NextDay
        f.TxtTimes.Text = "09:05"
        SeekJob(f, "BtnSeekJob", job)
        Assert.Equal(job, f.TxtJobNo.Text)
        SetCell(f.GridView, 0, "Stcode", "S001")
        Harness.Click(f.BtnAddItem)
        SetCell(f.GridView, 1, "Stcode", "P001")
        f.TxtSalecode.Text = "T01"
        Dim docno = f.TxtDocno.Text
        Confirm(f, "ToolStripSave")
        Return docno
    End Function

    ''' <summary>A repair bill on Frm_jobbill for a job: its parts, a tax bill number, paid in cash.</summary>
    Private Shared Function Bill(ByVal f As Frm_jobbill, ByVal job As String) As String
        Harness.Click(f.BtnAutorun)
        f.TxtDays.DateTime = NextDay
        f.TxtTimes.Text = "09:06"
        SeekJob(f, "BtnSeekJobno", job)
        Assert.Equal(job, f.TxtJobNo.Text)
        Harness.Click(f.BtnAutorunTax)
        SetCell(f.GridViewPay, 0, "Part", "Cash")
        SetCell(f.GridViewPay, 0, "Paymoney", f.TxtTotalall.Value)
        Dim docno = f.TxtDocno.Text
        Confirm(f, "ToolStripSave")
        Return docno
    End Function

    Private Shared ReadOnly Steps As String() = {"BJ", "EA", "PD", "RC", "C1", "QT", "DC"}

    ''' <summary>
    ''' Two jobs taken in (customer A: two fan motors and labour; B: one fan motor), then carried
    ''' through the documents up to the status stage, each step checked on both jobs.
    ''' </summary>
    Private Shared Function Chain(ByVal stage As String) As String()
        Fresh()
        Dim f = Open(Of Frm_job)("ToolsBtnJob")
        Dim a = Intake(f, "Customer A", Nothing, "P001", 2D, "S001", 1D)
        Dim b = Intake(f, "Customer B", Nothing, "P001", 1D)
        Dim n = Array.IndexOf(Steps, stage)
        For i = 1 To n
            Select Case Steps(i)
                Case "EA" : Work(Open(Of Frm_EA)("mnuEA"), "09:01", "T01", a, b)
                Case "PD" : Work(Open(Of Frm_PD)("mnuPD"), "09:02", "T01", a, b)
                Case "RC" : Work(Open(Of Frm_RC)("mnuRC"), "09:03", "T01", a, b)
                Case "C1" : Work(Open(Of Frm_calling)("mnuCalling"), "09:04", "ADMIN", a, b)
                Case "QT"
                    Dim q = Open(Of Frm_presale)("ToolsBtnPresale")
                    Quote(q, a) : Quote(q, b)
                Case "DC"
                    Dim j = Open(Of Frm_jobbill)("ToolsBtnJobbill")
                    Bill(j, a) : Bill(j, b)
            End Select
            Assert.Equal({Steps(i), Steps(i)}, {Status(a), Status(b)})
        Next
        Assert.Equal(Steps(n), Status(a))
        Return {a, b}
    End Function

#End Region

#Region "One test a job"

    <Fact>
    Public Sub JobIntakeCutsStockAndIsFoundEditedPrintedDeleted()
        Fresh()
        Dim f = Open(Of Frm_job)("ToolsBtnJob")
        Dim a = Intake(f, "Customer A", "T01", "P001", 2D, "S001", 1D)
        Dim b = Intake(f, "Customer B", Nothing, "P001", 1D)
        Assert.Equal({"JB00001", "JB00002"}, {a, b})
        ' A: 2 x 150 + 300 labour, VAT 7 % included; a technician makes it assigned (BJ then EA).
        Dim head = Harness.Rows("Select Currstatus,Totalamount,Totalall,Totaltax,Totalcost From Jobhead Where Docno=@p0", a).Rows(0)
        Assert.Equal({"EA", "600.00", "600.00", "39.25", "160.00"}, {CStr(head(0)), Money(head(1)), Money(head(2)), Money(head(3)), Money(head(4))})
        Assert.Equal("BJ", Status(b))
        Assert.Equal(2, Count("Jobdetail", "Docno=@p0", a))
        Assert.Equal("Somsak Chang", Cell("Select Personname From Jobperson Where Docno=@p0", a))
        Assert.Equal("Memo of Customer A", Cell("Select Jobmemo1 From Jobmemo Where Docno=@p0", a))
        Assert.Equal("Waiting for parts", Cell("Select Substatusdes From Jobsubstatuscode Where Docno=@p0", a))
        Assert.Equal("Photo of the machine", Cell("Select Joblinkdes From Jobdoclink Where Docno=@p0", a))
        Assert.Equal({"BJ", "EA"}, Harness.Rows("Select Jobstatus From Jobstatus Where Docno=@p0 Order By Jobstatus", a).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
        Assert.Equal(7D, Stock("P001"))
        Assert.Equal(7D, CDec(Cell("Select Locationquan From Stcodelocation Where Stcode='P001'")))
        Assert.Equal(2, CInt(Cell("Select Jobnodocrun From Docno")))
        Assert.Equal(2, Count("Programlog", "Formname='Frm_job' And Eventdata='A'"))

        ' Found again through its seek dialog (by customer name), edited: three motors instead of two.
        Seek(f, "BtnSeekcode", b, , Sub(d)
                                         Dim s = DirectCast(d, Frm_seekjob)
                                         s.RadioButton4.Checked = True
                                         s.TxtSeek.Text = "Customer B"
                                     End Sub)
        Assert.Equal("Customer B", f.TxtArname.Text)
        Assert.Equal("P001", f.GridView.GetRowCellValue(0, "Stcode"))
        SetCell(f.GridView, 0, "Quan", 3D)
        f.TxtErrdes1.Text = "Noisy"
        Confirm(f, "ToolStripSave")
        Assert.Equal("Noisy", Cell("Select Errdes1 From Jobhead Where Docno=@p0", b))
        Assert.Equal(3D, CDec(Cell("Select Quan From Jobdetail Where Docno=@p0", b)))
        Assert.Equal(5D, Stock("P001"))

        ' Printed (job slip with its lines) and designed, then deleted: its parts go back to stock.
        SeekJob(f, "BtnSeekcode", b)
        f.ComboPrinttype.SelectedIndex = 1
        Assert.Equal(1, Print(f, "Jobdetail").Rows.Count)
        Design(f)
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Count("Jobhead", "Docno=@p0", b))
        Assert.Equal(0, Count("Jobdetail", "Docno=@p0", b))
        Assert.Equal(0, Count("Jobstatus", "Docno=@p0", b))
        Assert.Equal(8D, Stock("P001"))
        SaveEmpty(f, "Jobhead")
    End Sub

    <Fact>
    Public Sub StatusRowsTypedAtIntakeAreSavedWhereverTheFocusIs()
        Fresh()
        Dim f = Open(Of Frm_job)("ToolsBtnJob")
        Harness.Click(f.BtnAutorun)
        f.TxtArname.Text = "Customer A"
        SetCell(f.GridViewStatus, 0, "Jobstatus", "QT")
        f.GridViewStatus.FocusedRowHandle = 1
        Confirm(f, "ToolStripSave")
        Assert.Equal({"QT"}, Harness.Rows("Select Jobstatus From Jobstatus").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
    End Sub

    ''' <summary>A job found again and edited keeps an apostrophe in the customer and in a status description.</summary>
    <Fact>
    Public Sub JobEditedWithAnApostropheInTheCustomerAndTheStatusIsSaved()
        Fresh()
        Dim f = Open(Of Frm_job)("ToolsBtnJob")
        Dim b = Intake(f, "Customer B", Nothing, "P001", 1D)
        SeekJob(f, "BtnSeekcode", b)
        f.TxtArname.Text = "Ann O'Neil"
        f.TxtAraddr1.Text = "12 King's Road"
        SetCell(f.GridViewStatus, 0, "Jobdescript", "Taken in at the customer's")
        Confirm(f, "ToolStripSave")
        Dim head = Harness.Rows("Select Arname,Araddr1 From Jobhead Where Docno=@p0", b).Rows(0)
        Assert.Equal({"Ann O'Neil", "12 King's Road"}, {CStr(head(0)), CStr(head(1))})
        Assert.Equal("Taken in at the customer's", Cell("Select Jobdescript From Jobstatus Where Docno=@p0", b))
    End Sub

    <Fact>
    Public Sub AssignmentSetsTechniciansAndStatusEA()
        Dim jobs = Chain("BJ")
        Dim f = Open(Of Frm_EA)("mnuEA")
        Dim ea = Work(f, "09:01", "T01", jobs)
        Assert.Equal({"EA", "EA"}, jobs.Select(AddressOf Status).ToArray())
        Assert.Equal(2, Count("EAdetail", "Docno=@p0", ea))
        Assert.Equal("Somsak Chang", Cell("Select Personname From Jobperson Where Docno=@p0", jobs(0)))
        Assert.Equal(ea, Cell("Select Refdoc From Jobstatus Where Jobstatus='EA' And Docno=@p0", jobs(1)))

        ' Found and edited: the other technician takes both jobs.
        Seek(f, "BtnSeekdoc", ea)
        Assert.Equal(jobs(1), f.GridView.GetRowCellValue(1, "JobNo"))
        Type(f, "TxtPersoncode", "T02")
        Confirm(f, "ToolStripSave")
        Assert.Equal({"T02"}, Harness.Rows("Select Distinct Personcode From Jobperson").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
        Assert.Equal("EA", Status(jobs(0)))

        Seek(f, "BtnSeekdoc", ea)
        Assert.Equal(2, Print(f, "EAdetail").Rows.Count)
        Design(f)
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Count("EAhead"))
        Assert.Equal(0, Count("Jobperson"))
        Assert.Equal({"BJ", "BJ"}, jobs.Select(AddressOf Status).ToArray())
        SaveEmpty(f, "EAhead")
    End Sub

    ''' <summary>A technician whose name has an apostrophe is assigned like any other.</summary>
    <Fact>
    Public Sub AssignmentTakesATechnicianWithAnApostropheInTheName()
        Dim jobs = Chain("BJ")
        Exec("Insert Into Personcode(Personcode,Personname,Prguser) Values ('T03',@p0,'N')", "Ann O'Neil")
        Work(Open(Of Frm_EA)("mnuEA"), "09:01", "T03", jobs(0))
        Assert.Equal("EA", Status(jobs(0)))
        Assert.Equal("Ann O'Neil", Cell("Select Personname From Jobperson Where Docno=@p0", jobs(0)))
    End Sub

    <Fact>
    Public Sub WorkStartSetsStatusPD()
        Dim jobs = Chain("EA")
        Dim f = Open(Of Frm_PD)("mnuPD")
        Dim pd = Work(f, "09:02", "T01", jobs)
        Assert.Equal({"PD", "PD"}, jobs.Select(AddressOf Status).ToArray())
        Assert.Equal(2, Count("PDdetail", "Docno=@p0", pd))

        Seek(f, "BtnSeekdoc", pd)
        f.TxtTimes.Text = "09:12"
        Confirm(f, "ToolStripSave")
        Assert.Equal("09:12", Cell("Select Jobtime From Jobstatus Where Jobstatus='PD' And Docno=@p0", jobs(0)))
        Assert.Equal("PD", Status(jobs(1)))

        Seek(f, "BtnSeekdoc", pd)
        Assert.Equal(2, Print(f, "PDdetail").Rows.Count)
        Design(f)
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Count("PDdetail"))
        Assert.Equal({"EA", "EA"}, jobs.Select(AddressOf Status).ToArray())
        SaveEmpty(f, "PDhead")
    End Sub

    <Fact>
    Public Sub RepairCompletedSetsStatusRCAndRepairPositions()
        Dim jobs = Chain("PD")
        Dim f = Open(Of Frm_RC)("mnuRC")
        Dim rc = Work(f, "09:03", "T01", jobs)
        Assert.Equal({"RC", "RC"}, jobs.Select(AddressOf Status).ToArray())
        Assert.Equal(2, Count("RCdetail", "Docno=@p0", rc))

        ' The lines of the clicked job show below; their repair position is saved into the job.
        Seek(f, "BtnSeekdoc", rc)
        f.GridView.FocusedRowHandle = 0
        Raise(f.GridView, "Click", EventArgs.Empty)
        Assert.Equal(2, f.GridViewDes.RowCount)
        SetCell(f.GridViewDes, 0, "Repairposition", "Motor")
        Confirm(f, "BtnUpdateJob")
        Assert.Equal("Motor", Cell("Select Repairposition From Jobdetail Where Docno=@p0 And Item=1", jobs(0)))

        Assert.Equal(2, Print(f, "RCdetail").Rows.Count)
        Design(f)
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Count("RCdetail"))
        Assert.Equal({"PD", "PD"}, jobs.Select(AddressOf Status).ToArray())
        SaveEmpty(f, "RChead")
    End Sub

    <Fact>
    Public Sub CallTellsCustomersTheJobIsDone()
        Dim jobs = Chain("RC")
        Dim f = Open(Of Frm_calling)("mnuCalling")
        Harness.Click(f.BtnAutorun)
        f.TxtDays.DateTime = NextDay
        f.TxtTimes.Text = "09:04"
        SetCell(f.GridView, 0, "JobNo", jobs(0))
        SetCell(f.GridView, 0, "Callresult", "Will come tomorrow")
        SetCell(f.GridView, 1, "JobNo", jobs(1))
        Dim cl = f.TxtDocno.Text
        Confirm(f, "ToolStripSave")
        Assert.Equal({"C1", "C1"}, jobs.Select(AddressOf Status).ToArray())
        Assert.Equal("Will come tomorrow", Cell("Select Callresult From Callingdetail Where JobNo=@p0", jobs(0)))

        Seek(f, "BtnSeekdoc", cl)
        Assert.Equal(jobs(0), f.GridView.GetRowCellValue(0, "JobNo"))
        Assert.Equal(2, Print(f, "Callingdetail").Rows.Count)
        Design(f)
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Count("Callingdetail"))
        Assert.Equal({"RC", "RC"}, jobs.Select(AddressOf Status).ToArray())
        SaveEmpty(f, "Callinghead")
    End Sub

    <Fact>
    Public Sub QuotationQuotesPartsAndLabour()
        Dim jobs = Chain("C1")
        Dim f = Open(Of Frm_presale)("ToolsBtnPresale")
        Dim qt = Quote(f, jobs(0))
        Quote(f, jobs(1))
        Assert.Equal({"QT", "QT"}, jobs.Select(AddressOf Status).ToArray())
        Dim head = Harness.Rows("Select JobNo,Arname,Totalamount,Totalall From Presalehead Where Docno=@p0", qt).Rows(0)
        Assert.Equal({jobs(0), "Customer A", "450.00", "450.00"}, {CStr(head(0)), CStr(head(1)), Money(head(2)), Money(head(3))})
        Assert.Equal(2, Count("Presaledetail", "Docno=@p0", qt))
        Assert.Equal(7D, Stock("P001"))    ' only the three motors of the intakes are out of stock

        Seek(f, "BtnSeekcode", qt)
        Assert.Equal(jobs(0), f.TxtJobNo.Text)
        f.TxtComments.Text = "Valid 30 days"
        Confirm(f, "ToolStripSave")
        Assert.Equal("Valid 30 days", Cell("Select Comments From Presalehead Where Docno=@p0", qt))
        Assert.Equal("QT", Status(jobs(0)))

        Seek(f, "BtnSeekcode", qt)
        Assert.Equal(2, Print(f, "Presaledetail").Rows.Count)
        Design(f)
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Count("Presaledetail", "Docno=@p0", qt))
        Assert.Equal({"C1", "QT"}, jobs.Select(AddressOf Status).ToArray())
        SaveEmpty(f, "Presalehead")
    End Sub

    ''' <summary>A customer code that matches no customer leaves the shown customer's phone and fax as they are.</summary>
    <Fact>
    Public Sub UnknownCustomerCodeKeepsThePhoneAndFax()
        Fresh()
        Exec("Insert Into Arcode(Arcode,Arname) Values ('C01','Customer C')")
        Exec("Insert Into Arphone(Arcode,Arphonetype,Arphoneno) Values ('C01','1','02-1111111'),('C01','4','02-2222222')")
        Dim f = Open(Of Frm_presale)("ToolsBtnPresale")
        Type(f, "TxtArcode", "C01")
        Type(f, "TxtArcode", "C99")
        Assert.Equal({"02-1111111", "02-2222222"}, {f.TxtArtel.Text, f.TxtArfax.Text})
        Assert.Empty(Harness.Messages)
    End Sub

    ''' <summary>
    ''' An edited quotation keeps the cost it was saved with, not its grand total, and saves a
    ''' customer name and a comment with an apostrophe.
    ''' </summary>
    <Fact>
    Public Sub EditedQuotationKeepsItsCostAndTakesAnApostrophe()
        Fresh()
        Dim f = Open(Of Frm_presale)("ToolsBtnPresale")
        Harness.Click(f.BtnAutorun)
        SetCell(f.GridView, 0, "Stcode", "S001")
        Dim qt = f.TxtDocno.Text
        Confirm(f, "ToolStripSave")
        Dim cost = Money(Cell("Select Totalcost From Presalehead Where Docno=@p0", qt))
        Seek(f, "BtnSeekcode", qt)
        f.TxtArname.Text = "O'Neil"
        f.TxtComments.Text = "Customer's own part"
        Confirm(f, "ToolStripSave")
        Assert.Equal(cost, Money(Cell("Select Totalcost From Presalehead Where Docno=@p0", qt)))
        Dim head = Harness.Rows("Select Arname,Comments From Presalehead Where Docno=@p0", qt).Rows(0)
        Assert.Equal({"O'Neil", "Customer's own part"}, {CStr(head(0)), CStr(head(1))})
    End Sub

    <Fact>
    Public Sub BillClosesTheJob()
        Dim jobs = Chain("QT")
        Dim f = Open(Of Frm_jobbill)("ToolsBtnJobbill")
        Dim sv = Bill(f, jobs(0))
        Bill(f, jobs(1))
        Assert.Equal({"DC", "DC"}, jobs.Select(AddressOf Status).ToArray())
        Dim head = Harness.Rows("Select JobNo,Servicetaxdoc,Totalall,Totaltax From Jobbillhead Where Docno=@p0", sv).Rows(0)
        Assert.Equal({jobs(0), "SX00001", "600.00", "39.25"}, {CStr(head(0)), CStr(head(1)), Money(head(2)), Money(head(3))})
        Assert.Equal(2, Count("Jobbilldetail", "Docno=@p0", sv))
        Assert.Equal(600D, CDec(Cell("Select Paymoney From Jobbillpay Where Docno=@p0", sv)))
        Assert.Equal({2, 2}, {CInt(Cell("Select Servicedocrun From Docno")), CInt(Cell("Select Servicetaxdocrun From Docno"))})

        Seek(f, "BtnSeekcode", sv)
        Assert.Equal(jobs(0), f.TxtJobNo.Text)
        f.TxtComments.Text = "Paid at counter"
        Confirm(f, "ToolStripSave")
        Assert.Equal("Paid at counter", Cell("Select Comments From Jobbillhead Where Docno=@p0", sv))

        Seek(f, "BtnSeekcode", sv)
        Assert.Equal(2, Print(f, "View_jobbill").Rows.Count)
        Design(f)
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Count("Jobbillpay", "Docno=@p0", sv))
        Assert.Equal({"QT", "DC"}, jobs.Select(AddressOf Status).ToArray())
        SaveEmpty(f, "Jobbillhead")
    End Sub

    <Fact>
    Public Sub BillWithAnEmptiedCostCellIsSaved()
        Dim jobs = Chain("QT")
        Dim f = Open(Of Frm_jobbill)("ToolsBtnJobbill")
        Dim sv = Bill(f, jobs(0))
        Seek(f, "BtnSeekcode", sv)
        SetCell(f.GridView, 0, "Cost", DBNull.Value)
        Confirm(f, "ToolStripSave")
        Assert.Equal(0D, CDec(Cell("Select Cost From Jobbilldetail Where Docno=@p0 And Item=1", sv)))
        Assert.Equal(2, Count("Jobbilldetail", "Docno=@p0", sv))
    End Sub

    <Fact>
    Public Sub CancellationSetsStatusCL()
        Fresh()
        Dim job = Intake(Open(Of Frm_job)("ToolsBtnJob"), "Customer C", Nothing, "P001", 1D)
        Dim f = Open(Of Frm_canceljob)("ToolsBtnCanceljob")
        Harness.Click(f.BtnAutorun)
        f.TxtDays.DateTime = NextDay
        f.TxtTimes.Text = "09:07"
        Type(f, "TxtJobNo", job)
        Assert.Equal("Customer C", f.TxtArname.Text)
        f.ComboJobstatus.SelectedIndex = 0
        f.TxtCanceldes1.Text = "Customer changed mind"
        Dim cj = f.TxtDocno.Text
        Confirm(f, "ToolStripSave")
        Assert.Equal("CL", Status(job))
        Assert.Equal({job, "CL", "Customer changed mind"}, Harness.Rows("Select JobNo,Jobstatus,Canceldes1 From Canceljob Where Docno=@p0", cj).Rows(0).ItemArray.Select(Function(x) CStr(x)).ToArray())

        Seek(f, "BtnSeekcode", cj)
        Assert.Equal(job, f.TxtJobNo.Text)
        f.TxtComments.Text = "Returned unrepaired"
        Confirm(f, "ToolStripSave")
        Assert.Equal("Returned unrepaired", Cell("Select Comments From Canceljob Where Docno=@p0", cj))
        Assert.Equal("CL", Status(job))

        Seek(f, "BtnSeekcode", cj)
        Assert.Equal(1, Print(f, "Canceljob").Rows.Count)
        Design(f)
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Count("Canceljob"))
        Assert.Equal("BJ", Status(job))
        SaveEmpty(f, "Canceljob")
    End Sub

    <Fact>
    Public Sub ServiceCardSchedulesVisitsAndTechnicians()
        ' The visit schedule is worked out in the user's Thai regional settings (Buddhist years).
        InThai(Sub()
                   Dim f = Card(New Date(2027, 3, 31), Sub(d)
                                                           d.ComboCondition.SelectedIndex = 1
                                                           d.TxtDay.Value = 15
                                                       End Sub)
                   Assert.Equal(3, f.GridView.RowCount)
                   Technician(f, 0, "T01")
                   Dim cardno = f.TxtCardno.Text
                   Confirm(f, "ToolStripSave")
                   Assert.Equal("Customer A", Cell("Select Arname From Servicecardhead Where Cardno=@p0", cardno))
                   Assert.Equal({"2027-01-15", "2027-02-15", "2027-03-15"}, Harness.Rows("Select Dayappoint From Servicecarddetail Where Cardno=@p0 Order By Items", cardno).Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0)).ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)).ToArray())
                   Assert.Equal("Somsak Chang", Cell("Select Personname From Servicecardperson Where Cardno=@p0 And Items=1", cardno))

                   Seek(f, "BtnSeekCardno", cardno, "Cardno", Sub(d)
                                                                 DirectCast(Part(d, "RadioButton1"), RadioButton).Checked = True
                                                                 DirectCast(Part(d, "TxtSeek"), TextBox).Text = "Customer"
                                                             End Sub)
                   Assert.Equal("Customer A", f.TxtArname.Text)
                   f.TxtComments.Text = "Quarterly check"
                   Confirm(f, "ToolStripSave")
                   Assert.Equal("Quarterly check", Cell("Select Comments From Servicecardhead Where Cardno=@p0", cardno))

                   Seek(f, "BtnSeekCardno", cardno, "Cardno", Sub(d) DirectCast(Part(d, "TxtSeek"), TextBox).Text = "Customer")
                   Assert.Equal(3, Print(f, "Servicecarddetail").Rows.Count)
                   Design(f)
                   ' Deleting a card cancels it (status C); its visits stay on record.
                   Confirm(f, "ToolStripDel")
                   Assert.Equal("C", Cell("Select Cardstatus From Servicecardhead Where Cardno=@p0", cardno))
                   Assert.Equal(3, Count("Servicecarddetail"))
                   SaveEmpty(f, "Servicecardhead")
               End Sub)
    End Sub

    ''' <summary>Runs a service-card case in the user's Thai regional settings (Buddhist years).</summary>
    Private Shared Sub InThai(ByVal test As Action)
        Dim culture = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("th-TH")
        Try
            test()
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    ''' <summary>A new card of Customer A from 1 Jan 2027 to endDate, its visits worked out in Frm_calccard.</summary>
    Private Shared Function Card(ByVal endDate As Date, ByVal schedule As Action(Of Frm_calccard)) As Frm_servicecard
        Fresh()
        Dim f = Open(Of Frm_servicecard)("ToolsBtnServicecard")
        Harness.Click(f.BtnAutorun)
        f.TxtArname.Text = "Customer A"
        f.TxtBegincontract.DateTime = New Date(2027, 1, 1)
        f.TxtEndcontract.DateTime = endDate
        Calc(f.BtnCalc, schedule)
        Return f
    End Function

    ''' <summary>Presses the card's calculate (or continue) button and fills in Frm_calccard.</summary>
    Private Shared Sub Calc(ByVal button As Button, ByVal schedule As Action(Of Frm_calccard))
        Harness.OnDialog(Of Frm_calccard)(Sub(d)
                                              schedule(d)
                                              Harness.Click(d.BtnOK)
                                          End Sub)
        Harness.Click(button)
    End Sub

    Private Shared Function Visits(ByVal f As Frm_servicecard) As String()
        Return Enumerable.Range(0, f.GridView.RowCount).Select(Function(i) CDate(f.GridView.GetRowCellValue(i, "Dayappoint")).ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)).ToArray()
    End Function

    ''' <summary>A technician for the visit in row, Frm_personcard left as it opens (that line, pending visits only).</summary>
    Private Shared Sub Technician(ByVal f As Frm_servicecard, ByVal row As Integer, ByVal code As String)
        f.GridView.FocusedRowHandle = row
        Harness.OnDialog(Of Frm_personcard)(Sub(d)
                                                Harness.Click(d.BtnAddItem)
                                                SetCell(d.GridViewPerson, 0, "Personcode", code)
                                                Harness.Click(d.BtnOK)
                                            End Sub)
        Harness.Click(f.BtnPerson)
    End Sub

    <Fact>
    Public Sub ServiceCardVisitsOnDay31StopAtTheContractEnd()
        InThai(Sub()
                   Dim f = Card(New Date(2027, 3, 30), Sub(d)
                                                           d.ComboCondition.SelectedIndex = 1
                                                           d.TxtDay.Value = 31
                                                       End Sub)
                   Assert.Equal({"2027-01-31", "2027-02-28"}, Visits(f))
                   ' Continued from the last visit: 31 March is past the end there too.
                   Calc(f.BtnEdit, Sub(d)
                                       d.ComboCondition.SelectedIndex = 1
                                       d.TxtDay.Value = 31
                                   End Sub)
                   Assert.Equal({"2027-01-31", "2027-02-28"}, Visits(f))
               End Sub)
    End Sub

    <Fact>
    Public Sub ServiceCardWeeklyVisitsContinuedFromALaterMonthKeepTheirWeekday()
        InThai(Sub()
                   ' Tuesdays of January, then continued from March.
                   Dim f = Card(New Date(2027, 3, 31), Sub(d)
                                                           d.ComboCondition.SelectedIndex = 0
                                                           d.ComboWeek.SelectedIndex = 1
                                                           d.ComboEndmonth.SelectedIndex = 0
                                                       End Sub)
                   Assert.Equal({"2027-01-05", "2027-01-12", "2027-01-19", "2027-01-26"}, Visits(f))
                   Calc(f.BtnEdit, Sub(d)
                                       d.ComboCondition.SelectedIndex = 0
                                       d.ComboWeek.SelectedIndex = 1
                                       d.ComboBeginmonth.SelectedIndex = 2
                                   End Sub)
                   Assert.Equal({"2027-03-02", "2027-03-09", "2027-03-16", "2027-03-23", "2027-03-30"}, Visits(f).Skip(4).ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub ServiceCardSeekClosedWithoutAChoiceKeepsTheCard()
        InThai(Sub()
                   Dim f = Card(New Date(2027, 3, 31), Sub(d)
                                                           d.ComboCondition.SelectedIndex = 1
                                                           d.TxtDay.Value = 15
                                                       End Sub)
                   Dim cardno = f.TxtCardno.Text
                   Confirm(f, "ToolStripSave")
                   Seek(f, "BtnSeekCardno", cardno, "Cardno", Sub(d) DirectCast(Part(d, "TxtSeek"), TextBox).Text = "Customer")
                   Harness.OnDialog(Of Frm_seekservicecard)(Sub(d) d.Close())
                   Harness.Click(f.BtnSeekCardno)
                   Assert.Equal(3, f.GridView.RowCount)
               End Sub)
    End Sub

    <Fact>
    Public Sub ServiceCardFoundShowsItsTechnicians()
        InThai(Sub()
                   Dim f = Card(New Date(2027, 3, 31), Sub(d)
                                                           d.ComboCondition.SelectedIndex = 1
                                                           d.TxtDay.Value = 15
                                                       End Sub)
                   Technician(f, 0, "T01")
                   Dim cardno = f.TxtCardno.Text
                   Confirm(f, "ToolStripSave")
                   Seek(f, "BtnSeekCardno", cardno, "Cardno", Sub(d) DirectCast(Part(d, "TxtSeek"), TextBox).Text = "Customer")
                   Assert.Equal({"1 Somsak Chang"}, Enumerable.Range(0, f.GridViewPerson.RowCount).Select(Function(i) f.GridViewPerson.GetRowCellValue(i, "Items") & " " & f.GridViewPerson.GetRowCellValue(i, "Personname")).ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub ServiceCardTechniciansStayWithTheirVisit()
        InThai(Sub()
                   Dim f = Card(New Date(2027, 3, 31), Sub(d)
                                                           d.ComboCondition.SelectedIndex = 1
                                                           d.TxtDay.Value = 15
                                                       End Sub)
                   ' Visit 2 removed, so visit 3 is the second row.
                   f.GridView.FocusedRowHandle = 1
                   Harness.Click(f.BtnRemoveItem)
                   Technician(f, 1, "T01")
                   Technician(f, 0, "T02")
                   ' Visit 1 done: chosen again, it keeps its technician.
                   SetCell(f.GridView, 0, "Status", "Y")
                   Technician(f, 0, "T01")
                   Dim cardno = f.TxtCardno.Text
                   Confirm(f, "ToolStripSave")
                   Assert.Equal({"1 Wichai Chang", "3 Somsak Chang"}, Harness.Rows("Select Items,Personname From Servicecardperson Where Cardno=@p0 Order By Items", cardno).Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1)).ToArray())
               End Sub)
    End Sub

#End Region

#Region "Rules the jobs rest on"

    <Fact>
    Public Sub Numbering_TakesTheNextNumberOnSaveOnlyAndRefusesATakenNumber()
        Fresh()
        Dim f = Open(Of Frm_job)("ToolsBtnJob")
        Harness.Click(f.BtnAutorun)
        Harness.Click(f.BtnAutorun)
        Assert.Equal("JB00001", f.TxtDocno.Text)
        Assert.Equal(0, CInt(Cell("Select Jobnodocrun From Docno")))
        f.TxtArname.Text = "Customer A"
        Confirm(f, "ToolStripSave")
        Assert.Equal(1, CInt(Cell("Select Jobnodocrun From Docno")))

        ' A number typed by hand is kept as typed and leaves the counter alone; a taken one is refused.
        f.TxtDocno.Text = "JB-HAND"
        f.TxtArname.Text = "Customer B"
        Confirm(f, "ToolStripSave")
        Assert.Equal("Customer B", Cell("Select Arname From Jobhead Where Docno='JB-HAND'"))
        f.TxtDocno.Text = "JB00001"
        f.TxtArname.Text = "Customer C"
        Harness.Answer(DialogResult.Yes)
        Harness.Click(f.ToolStripSave)
        Assert.Contains(Harness.Messages, Function(m) m.Contains("ซ้ำ"))
        Assert.Equal("Customer A", Cell("Select Arname From Jobhead Where Docno='JB00001'"))
        Assert.Equal(2, Count("Jobhead"))
        Assert.Equal(1, CInt(Cell("Select Jobnodocrun From Docno")))
        Harness.Click(f.BtnAutorun)
        Assert.Equal("JB00002", f.TxtDocno.Text)
    End Sub

    <Fact>
    Public Sub Stock_SerialPartTakesTheFirstFreeSerialAndGivesItBackOnDelete()
        Fresh()
        Exec("Insert Into Stcodemain(Stcode,Stdes,Cuttype,Costtype,Stdcost,Stquan,Stcount,Locationmain,SNtype,Sttype) Values ('P002','Compressor','Y','1',900,2,'pcs','L1','Y','1')")
        Exec("Insert Into Stcodecount(Stcode,Stitem,Usecount,Stcut,PriceA) Values ('P002',1,'pcs',1,1500)")
        Exec("Insert Into Stcodelocation(Stcode,Locationcode,StLayer,StBox,StChannel,Locationquan) Values ('P002','L1','','','',2)")
        Exec("Insert Into StcodeSN(Stcode,Locationcode,SNLayer,SNBox,SNChannel,SN,SNstatus) Values ('P002','L1','','','','CP-2','Y'),('P002','L1','','','','CP-1','Y')")
        Dim f = Open(Of Frm_job)("ToolsBtnJob")
        Dim job = Intake(f, "Customer A", Nothing, "P002", 1D)
        Assert.Equal("CP-1", Cell("Select SN From Jobdetail Where Docno=@p0", job))
        Assert.Equal({"N", "Y"}, Harness.Rows("Select SNstatus From StcodeSN Order By SN").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
        Assert.Equal(1D, Stock("P002"))

        SeekJob(f, "BtnSeekcode", job)
        Confirm(f, "ToolStripDel")
        Assert.Equal({"Y", "Y"}, Harness.Rows("Select SNstatus From StcodeSN Order By SN").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
        Assert.Equal(2D, Stock("P002"))
    End Sub

    <Fact>
    Public Sub Status_DeletingAnEarlierDocumentKeepsTheNewestStatus()
        Dim jobs = Chain("PD")
        Dim f = Open(Of Frm_EA)("mnuEA")
        Seek(f, "BtnSeekdoc", "EA00001")
        Confirm(f, "ToolStripDel")
        Assert.Equal({"PD", "PD"}, jobs.Select(AddressOf Status).ToArray())
        Assert.Equal(0, Count("Jobstatus", "Jobstatus='EA'"))
        Assert.Equal(0, Count("Jobperson"))
    End Sub

    <Fact>
    Public Sub Status_BarcodeScanTakesOnlyJobsAtTheStepBefore()
        Dim jobs = Chain("BJ")
        Dim f = Open(Of Frm_EA)("mnuEA")
        Work(f, "09:01", "T01", jobs(0))
        ' Job A is assigned already: its scan is refused; job B, just taken in, is taken.
        For Each job In {jobs(0), jobs(1)}
            Harness.OnDialog(Of Frm_barcodejob)(Sub(d)
                                                    d.TxtJobno.Text = job
                                                    Leave(d.TxtJobno)
                                                    If Not d.IsDisposed AndAlso d.Visible Then Harness.Click(d.BtnClose)
                                                End Sub)
            Harness.Click(f.BtnBarcode)
        Next
        Assert.Equal(jobs(1), f.GridView.GetRowCellValue(0, "JobNo"))
        Assert.Equal("Customer B", f.GridView.GetRowCellValue(0, "Arname"))
        Assert.Equal("", CStr(f.GridView.GetRowCellValue(1, "JobNo")))
    End Sub

    <Fact>
    Public Sub Money_PartsOnlyJobWithItemDiscountAndTaxAdded()
        Fresh()
        Dim f = Open(Of Frm_job)("ToolsBtnJob")
        Harness.Click(f.BtnAutorun)
        f.TxtArname.Text = "Customer A"
        f.ComboPaytype.SelectedIndex = 0
        f.ComboTaxtype.SelectedIndex = 1
        SetCell(f.GridView, 0, "Stcode", "P001")
        SetCell(f.GridView, 0, "Quan", 2D)
        SetCell(f.GridView, 1, "Stcode", "S001")
        ' 10 % off the motors through the discount calculator of the line.
        f.GridView.FocusedRowHandle = 0
        Harness.OnDialog(Of Frm_seekcalreduce)(Sub(d)
                                                   d.TxtReducepercent.Value = 10
                                                   Harness.Click(d.BtnCal)
                                                   Harness.Click(d.BtnOK)
                                               End Sub)
        f.RpReduceitem.GetType().GetMethod("RaiseButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.RpReduceitem, {f.RpReduceitem})
        Harness.Click(f.BtnCalc)
        Confirm(f, "ToolStripSave")
        ' Parts only: 2 x 150 less 30, labour left out; 7 % tax added on top.
        Dim head = Harness.Rows("Select Totalamount,Totalreduceitem,Totaltrade,Totaltax,Totalall,Paytype,Taxtype From Jobhead").Rows(0)
        Assert.Equal({"270.00", "30.00", "270.00", "18.90", "288.90", "1", "2"},
                     {Money(head(0)), Money(head(1)), Money(head(2)), Money(head(3)), Money(head(4)), CStr(head(5)), CStr(head(6))})
        Assert.Equal(270D, CDec(Cell("Select Amount From Jobdetail Where Stcode='P001'")))
    End Sub

    <Fact>
    Public Sub Money_TypedJobDiscountStaysAtZeroPercent()
        Fresh()
        Dim f = Open(Of Frm_job)("ToolsBtnJob")
        Harness.Click(f.BtnAutorun)
        f.TxtArname.Text = "Customer A"
        SetCell(f.GridView, 0, "Stcode", "P001")
        SetCell(f.GridView, 0, "Quan", 2D)
        f.TxtTotalreduce.Value = 50
        Leave(f.TxtTotalreduce)
        Leave(f.TxtReducepercent)
        Confirm(f, "ToolStripSave")
        Assert.Equal({"50.00", "250.00"}, Harness.Rows("Select Totalreduce,Totalall From Jobhead").Rows(0).ItemArray.Select(AddressOf Money).ToArray())
    End Sub

#End Region

End Class

' Stock documents, each run as its user runs it: the main window's command
' opens the form, the user's own lines go into its grid cell by cell (the form looks each item,
' place and serial number up itself), the form's buttons save, find (seek dialog), edit, print,
' design and delete, and the test database shows the documents and the stock they moved
' (Stcodemain.Stquan, Stcodelocation.Locationquan, StcodeSN.SNstatus). Then the rules the jobs
' rest on: running numbers, stock cut and given back, serial numbers moving, PO pending status.
Imports System.Reflection
Imports DevExpress.XtraGrid.Views.Base
Imports Xunit

Public Class StockTests

#Region "Helpers"

    ''' <summary>Presses a button answering Yes to the form's question; no error may follow.</summary>
    Private Shared Sub Confirm(ByVal f As Form, ByVal button As String)
        Harness.Answer(DialogResult.Yes)
        Harness.Click(Part(f, button))
        NoError()
    End Sub

    Private Shared Sub NoError()
        Dim errors = Harness.Messages.Where(Function(m) m.StartsWith(ErrorPrefix) OrElse m.StartsWith("Error !")).ToList()
        Assert.True(errors.Count = 0, String.Join(" | ", errors))
    End Sub

    ''' <summary>The user types into a cell of a line: the row gets the focus, the cell the value.</summary>
    Private Shared Sub Type(ByVal view As ColumnView, ByVal row As Integer, ByVal field As String, ByVal value As Object)
        Assert.InRange(row, 0, view.RowCount - 1)
        view.GridControl.Focus()
        view.FocusedRowHandle = row
        view.SetFocusedRowCellValue(view.Columns(field), value)
        NoError()
    End Sub

    ''' <summary>
    ''' The user clicks the button at the right of a cell (the lookups of item, unit, place and
    ''' serial number): the row and cell get the focus, the click lands on the button.
    ''' </summary>
    Private Shared Sub PressCellButton(ByVal view As ColumnView, ByVal row As Integer, ByVal field As String)
        Dim grid = view.GridControl
        grid.Focus()
        view.FocusedRowHandle = row
        Application.DoEvents()
        Dim col = grid.Columns.Cast(Of DataGridViewColumn)().First(Function(c) DirectCast(c.Tag, DevExpress.XtraGrid.Columns.GridColumn).FieldName = field)
        grid.CurrentCell = grid.Rows(row).Cells(col.Index)
        Dim click As New DataGridViewCellMouseEventArgs(col.Index, row, col.Width - 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        GetType(DataGridView).GetMethod("OnCellMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {click})
        NoError()
    End Sub

    ''' <summary>A lookup of type T opened by a cell button: its row whose field holds key is double-clicked.</summary>
    Private Shared Sub PickInLookup(Of T As Form)(ByVal view As ColumnView, ByVal row As Integer, ByVal cell As String, ByVal field As String, ByVal key As String,
                                                 Optional ByVal prepare As Action(Of T) = Nothing)
        Dim rows = Pick(Of T)(field, key, prepare)
        PressCellButton(view, row, cell)
        Assert.Contains(key, rows)
    End Sub

    ''' <summary>
    ''' Presses the form's seek button; the lookup of type T searches with its own button (today's
    ''' documents) and the row whose column field holds key is double-clicked.
    ''' </summary>
    Private Shared Sub Seek(Of T As Form)(ByVal f As Form, ByVal button As Object, ByVal field As String, ByVal key As String)
        Dim rows = Pick(Of T)(field, key, Sub(d) Harness.Click(Part(d, "BtnSeek")))
        Harness.Click(button)
        Assert.Contains(key, rows)
        NoError()
    End Sub

    ''' <summary>F5: the report window shows the document's rows and the form's variables; returns the rows shown.</summary>
    Private Shared Function Print(ByVal f As Form, ByVal report As String, ByVal table As String) As Integer
        Dim w = Key(f, Keys.F5)
        NoError()
        Assert.NotNull(w)
        Assert.Equal(report, w.Name)
        Dim vars = DirectCast(w.Controls.Find("Variables", True).Single(), DataGridView)
        Assert.Contains(vars.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells(0).Value) = "Printname" AndAlso CStr(r.Cells(1).Value) = myUserName)
        Dim shown = DirectCast(w.Controls.Find(table, True).Single(), DataGridView).Rows.Count
        w.Close()
        Return shown
    End Function

    ''' <summary>F6: the designer opens (modal) on the same report.</summary>
    Private Shared Sub Design(ByVal f As Form, ByVal report As String)
        Harness.Design(f, report)
        NoError()
    End Sub

    ''' <summary>R (the next running number), then save.</summary>
    Private Shared Sub SaveWithAutorun(ByVal f As Form)
        Harness.Click(Part(f, "BtnAutorun"))
        Confirm(f, "ToolStripSave")
    End Sub

    ''' <summary>The rows of a query, each its values joined by spaces (numbers without decimals).</summary>
    Private Shared Function Lines(ByVal sql As String) As String()
        Return Harness.Rows(sql).Rows.Cast(Of DataRow)().
            Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) If(TypeOf v Is Decimal, CDec(v).ToString("0"), Trim(CStr(v))))).Trim()).ToArray()
    End Function

    ''' <summary>Stock of an item: "total | place=quantity ..." from Stcodemain and Stcodelocation.</summary>
    Private Shared Function Stock(ByVal code As String) As String
        Dim places = Harness.Rows("Select Locationcode,Locationquan From Stcodelocation Where Stcode=@p0 Order By Locationcode", code).Rows.Cast(Of DataRow)().
            Select(Function(r) Trim(CStr(r(0))) & "=" & CDec(r(1)).ToString("0.##"))
        Return CDec(Cell("Select Stquan From Stcodemain Where Stcode=@p0", code)).ToString("0.##") & " | " & String.Join(" ", places)
    End Function

    ''' <summary>Serial numbers of an item: "SN@place:status ...".</summary>
    Private Shared Function Serials(ByVal code As String) As String
        Return String.Join(" ", Harness.Rows("Select SN,Locationcode,SNstatus From StcodeSN Where Stcode=@p0 Order By SN", code).Rows.Cast(Of DataRow)().
            Select(Function(r) CStr(r(0)) & "@" & Trim(CStr(r(1))) & ":" & CStr(r(2))))
    End Function

    ''' <summary>
    ''' A fresh database with the master data the documents use: warehouses W1/W2, supplier AP1,
    ''' customer AR1, person EM1, and two items: P1 (battery, counted, 1 and a box of 10)
    ''' and S1 (phone, one serial number per piece), both kept in W1 with stock given here.
    ''' </summary>
    Private Shared Sub Fresh(ByVal p1 As Decimal, ByVal ParamArray serials As String())
        Harness.ResetDatabase()
        Exec("Insert Into Locationcode Values ('W1','คลังหลัก'),('W2','คลังสาขา')")
        Exec("Insert Into Apcode (Apcode,Aptitle,Apname,Apaddr1) Values ('AP1','บริษัท','ส่งของ จำกัด','1 ถนนพระราม 9')")
        Exec("Insert Into Arcode (Arcode,Artitle,Arname,Araddr1,Arpricetype) Values ('AR1','คุณ','สมศรี มีสุข','5 ซอยสุข','A')")
        Exec("Insert Into Personcode (Personcode,Personname,Prguser) Values ('EM1','ช่างหนึ่ง','N')")
        Exec("Insert Into Stcodemain (Stcode,Stdes,Stcount,Locationmain,Cuttype,Costtype,SNtype,Sttype,Stquan) Values " &
             "('P1','แบตเตอรี่','ก้อน','W1','Y','1','N','1',@p0),('S1','โทรศัพท์','เครื่อง','W1','Y','1','Y','1',@p1)", p1, serials.Length)
        Exec("Insert Into Stcodecount (Stcode,Stitem,Usecount,Stcut,PriceA) Values " &
             "('P1',1,'ก้อน',1,120),('P1',2,'กล่อง',10,1100),('S1',1,'เครื่อง',1,5000)")
        Exec("Insert Into Stcodelocation (Stcode,Locationcode,Locationquan) Values ('P1','W1',@p0),('S1','W1',@p1)", p1, serials.Length)
        For Each sn In serials
            Exec("Insert Into StcodeSN (Stcode,Locationcode,SN,SNstatus) Values ('S1','W1',@p0,'Y')", sn)
        Next
    End Sub

#End Region

#Region "Sale"

    ''' <summary>
    ''' A cash sale of three batteries and one phone (its first free serial number comes with
    ''' it) cuts W1 and marks the serial sold; found again, printed, edited (five batteries),
    ''' deleted (all back).
    ''' </summary>
    <Fact>
    Public Sub Sale()
        Fresh(20, "SN-A", "SN-B", "SN-C")
        Dim f = Open(Of Frm_sale)("ToolsBtnSale")
        SaveEmpty(f, "Salehead")

        Harness.Click(f.BtnAutorun)
        Harness.Click(f.BtnAutoruntax)
        Assert.Equal("SL00001", f.TxtDocno.Text)
        Assert.Equal("TX00001", f.TxtTaxdoc.Text)
        f.TxtArcode.Text = "AR1"
        Leave(f.TxtArcode)
        Assert.Equal("สมศรี มีสุข", f.TxtArname.Text)
        Dim g = f.GridView
        Type(g, 0, "Stcode", "P1")
        Assert.Equal("W1", Value(g, 0, "Locationmain"))
        Type(g, 0, "Quan", 3D)
        Assert.Equal(3D, CDec(g.GetRowCellValue(0, "Cutquan")))
        Type(g, 1, "Stcode", "S1")
        Assert.Equal("SN-A", Value(g, 1, "SN"))
        Assert.Equal(5360D, f.TxtTotalall.Value)
        Type(f.GridViewSalepay, 0, "Paymoney", f.TxtTotalall.Value)
        Confirm(f, "ToolStripSave")

        Assert.Equal(1, Count("Salehead", "Docno='SL00001' And Taxdoc='TX00001' And Arcode='AR1' And Totalall=5360"))
        Assert.Equal(2, Count("Saledetail", "Docno='SL00001'"))
        Assert.Equal(1, Count("Salepay", "Docno='SL00001' And Paymoney=5360"))
        Assert.Equal("1 1", Cell("Select Concat(Saledocrun,' ',Taxdocrun) From Docno"))
        Assert.Equal("17 | W1=17", Stock("P1"))
        Assert.Equal("2 | W1=2", Stock("S1"))
        Assert.Equal("SN-A@W1:N SN-B@W1:Y SN-C@W1:Y", Serials("S1"))

        Seek(Of Frm_seeksale)(f, f.BtnSeekcode, "Docno", "SL00001")
        Assert.Equal("E", ChkMode(f.Text))
        Assert.Equal("SN-A", Value(g, 1, "SN"))
        Assert.Equal(2, Print(f, "Rep_billtaxfull", "View_sale"))
        Design(f, "Rep_billtaxfull")

        Type(g, 0, "Quan", 5D)
        Type(f.GridViewSalepay, 0, "Paymoney", f.TxtTotalall.Value)
        Confirm(f, "ToolStripSave")
        Assert.Equal(1, Count("Salehead", "Docno='SL00001' And Totalall=5600"))
        Assert.Equal("15 | W1=15", Stock("P1"))
        Assert.Equal("2 | W1=2", Stock("S1"))
        Assert.Equal("SN-A@W1:N SN-B@W1:Y SN-C@W1:Y", Serials("S1"))

        f.TxtDocno.Text = "SL00001"
        Leave(f.TxtDocno)
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Count("Salehead") + Count("Saledetail") + Count("Salepay"))
        Assert.Equal("20 | W1=20", Stock("P1"))
        Assert.Equal("3 | W1=3", Stock("S1"))
        Assert.Equal("SN-A@W1:Y SN-B@W1:Y SN-C@W1:Y", Serials("S1"))
    End Sub

    ''' <summary>A sale whose customer is changed to one without phone or fax numbers keeps none of the first one's.</summary>
    <Fact>
    Public Sub SaleKeepsOnlyItsOwnCustomersNumbers()
        Fresh(10)
        Exec("Insert Into Arphone (Arcode,Arphonetype,Arphoneno,Arphoneext) Values ('AR1','3','02-1111111',''),('AR1','4','02-2222222','')")
        Exec("Insert Into Arcode (Arcode,Artitle,Arname,Araddr1,Arpricetype) Values ('AR2','คุณ','สมชาย ใจดี','9 ซอยสุข','A')")
        Dim f = Open(Of Frm_sale)("ToolsBtnSale")
        f.TxtArcode.Text = "AR1"
        Leave(f.TxtArcode)
        Assert.Equal("02-1111111 02-2222222", f.TxtArtel.Text & " " & f.TxtArfax.Text)
        f.TxtArcode.Text = "AR2"
        Leave(f.TxtArcode)
        Assert.Equal("สมชาย ใจดี", f.TxtArname.Text)
        Assert.Equal("", f.TxtArtel.Text & f.TxtArfax.Text)
    End Sub

#End Region

#Region "Issue"

    ''' <summary>
    ''' An issue to repair job JB1 of four batteries and a phone (its place typed: W2 has none,
    ''' W1 gives the first free serial), and five batteries marked WT (to be bought, no stock cut).
    ''' The stock lines go to the job's Jobdetail, the job gets status WT; found, printed, edited,
    ''' deleted.
    ''' </summary>
    <Fact>
    Public Sub Issue()
        Fresh(20, "SN-A", "SN-B")
        Exec("Insert Into Jobhead (Docno,Days,Arcode,Arname,Artel) Values ('JB1',CurDate(),'AR1','สมศรี มีสุข','081')")
        Dim f = Open(Of Frm_open)("ToolsBtnOpen")
        SaveEmpty(f, "Openhead")

        Harness.Click(f.BtnAutorun)
        Assert.Equal("OP00001", f.TxtDocno.Text)
        f.TxtJobNo.Text = "JB1"
        Leave(f.TxtJobNo)
        Assert.Equal("AR1", f.TxtArcode.Text)
        f.TxtPersoncode.Text = "EM1"
        Leave(f.TxtPersoncode)
        Assert.Equal("ช่างหนึ่ง", f.TxtPersonname.Text)
        Dim g = f.GridView
        Type(g, 0, "Stcode", "P1")
        Type(g, 0, "Quan", 4D)
        Assert.Equal(4D, CDec(g.GetRowCellValue(0, "Cutquan")))
        Type(g, 1, "Stcode", "S1")
        Type(g, 1, "Locationmain", "W2")
        Assert.Equal("", Value(g, 1, "Locationmain") & Value(g, 1, "SN"))
        Type(g, 1, "Locationmain", "W1")
        Assert.Equal("W1 SN-A", Value(g, 1, "Locationmain") & " " & Value(g, 1, "SN"))
        Type(g, 2, "Stcode", "P1")
        Type(g, 2, "Quan", 5D)
        Type(g, 2, "Openstatus", "WT")
        Confirm(f, "ToolStripSave")

        Assert.Equal(1, Count("Openhead", "Docno='OP00001' And JobNo='JB1' And Personcode='EM1'"))
        Assert.Equal({"1 P1 PR", "2 S1 PR", "3 P1 WT"}, Lines("Select Item,Stcode,Openstatus From Opendetail Order By Item"))
        Assert.Equal(2, Count("Jobdetail", "Docno='JB1' And Docrefno='OP00001'"))
        Assert.Equal("WT", Cell("Select Currstatus From Jobhead Where Docno='JB1'"))
        Assert.Equal("16 | W1=16", Stock("P1"))
        Assert.Equal("1 | W1=1", Stock("S1"))
        Assert.Equal("SN-A@W1:N SN-B@W1:Y", Serials("S1"))

        Seek(Of Frm_seekopen)(f, f.BtnSeekdoc, "Docno", "OP00001")
        Assert.Equal("E", ChkMode(f.Text))
        Assert.Equal(3, Print(f, "Rep_open", "Opendetail"))
        Design(f, "Rep_open")

        Type(g, 0, "Quan", 2D)
        Confirm(f, "ToolStripSave")
        Assert.Equal(2D, CDec(Cell("Select Quan From Opendetail Where Item=1")))
        Assert.Equal(2, Count("Jobdetail", "Docno='JB1'"))
        Assert.Equal("18 | W1=18", Stock("P1"))
        Assert.Equal("SN-A@W1:N SN-B@W1:Y", Serials("S1"))

        f.TxtDocno.Text = "OP00001"
        Leave(f.TxtDocno)
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Count("Openhead") + Count("Opendetail") + Count("Jobdetail"))
        Assert.Equal("20 | W1=20", Stock("P1"))
        Assert.Equal("2 | W1=2", Stock("S1"))
        Assert.Equal("SN-A@W1:Y SN-B@W1:Y", Serials("S1"))
    End Sub

    ''' <summary>
    ''' A serial number typed into a battery line and cleared again leaves the line working: the
    ''' quantity typed next still sets the amount cut from stock.
    ''' </summary>
    <Fact>
    Public Sub IssueLineTakesItsQuantityAfterItsSerialIsCleared()
        Fresh(20)
        Dim f = Open(Of Frm_open)("ToolsBtnOpen")
        Dim g = f.GridView
        Type(g, 0, "Stcode", "P1")
        Type(g, 0, "SN", "SN-X")
        Type(g, 0, "SN", "")
        Type(g, 0, "Quan", 4D)
        Assert.Equal(4D, CDec(g.GetRowCellValue(0, "Cutquan")))
    End Sub

    ''' <summary>
    ''' An issue to job JB1, found again and saved with a comment and a line description that hold
    ''' an apostrophe, keeps both: on the document, its line and the job's line.
    ''' </summary>
    <Fact>
    Public Sub EditedIssueKeepsAnApostropheInItsCommentAndLine()
        Fresh(20)
        Exec("Insert Into Jobhead (Docno,Days,Arcode,Arname,Artel) Values ('JB1',CurDate(),'AR1','สมศรี มีสุข','081')")
        Dim f = Open(Of Frm_open)("ToolsBtnOpen")
        Harness.Click(f.BtnAutorun)
        f.TxtJobNo.Text = "JB1"
        Leave(f.TxtJobNo)
        f.TxtPersoncode.Text = "EM1"
        Leave(f.TxtPersoncode)
        Type(f.GridView, 0, "Stcode", "P1")
        Confirm(f, "ToolStripSave")

        Seek(Of Frm_seekopen)(f, f.BtnSeekdoc, "Docno", "OP00001")
        Type(f.GridView, 0, "Stdes", "O'Neil's battery")
        f.TxtComments.Text = "For O'Neil"
        Confirm(f, "ToolStripSave")
        Assert.Equal("For O'Neil", Cell("Select Comments From Openhead Where Docno='OP00001'"))
        Assert.Equal({"O'Neil's battery", "O'Neil's battery"}, Lines("Select Stdes From Opendetail Union All Select Stdes From Jobdetail"))
    End Sub

#End Region

#Region "Return of issued goods"

    ''' <summary>
    ''' Issue OP1 gave EM1 six batteries and phone SN-A (stock already cut, as the issue job leaves it). The
    ''' test setup writes it directly.
    ''' </summary>
    Private Shared Sub IssuedToEM1()
        Fresh(14, "SN-A", "SN-B")
        Exec("Update StcodeSN Set SNstatus='N' Where SN='SN-A'")
        Exec("Update Stcodelocation Set Locationquan=1 Where Stcode='S1'")
        Exec("Update Stcodemain Set Stquan=1 Where Stcode='S1'")
        Exec("Insert Into Openhead (Docno,Days,Times,Opentype,Personcode,Personname,Keeptype,Usercode) Values ('OP1',CurDate(),'09:00','2','EM1','ช่างหนึ่ง','1','ADMIN')")
        Exec("Insert Into Opendetail (Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Cuttype,Costtype,SNtype,SN,Quan,Cutquan,Price,Openstatus,Recvstatus,Stockstatus) Values " &
             "('OP1',1,'P1','แบตเตอรี่',1,'ก้อน','W1',1,'Y','1','N','',6,6,120,'PR','-','Y'),('OP1',2,'S1','โทรศัพท์',1,'เครื่อง','W1',1,'Y','1','Y','SN-A',1,1,5000,'PR','-','Y')")
    End Sub

    ''' <summary>
    ''' EM1 brings back two of the six batteries and the phone; the return note lists what EM1
    ''' still holds, puts the returned ones back into W1 and onto the issue lines (Returnquan, the
    ''' phone's line closed); found, printed, edited (three batteries), deleted.
    ''' </summary>
    <Fact>
    Public Sub ReturnOfIssuedGoods()
        IssuedToEM1()
        Dim f = Open(Of Frm_adjust)("ToolsBtnAdjust")
        f.TxtPersoncode.Text = "EM1"
        Leave(f.TxtPersoncode)
        Dim g = f.GridView
        Assert.Equal({"OP1 1 P1 6", "OP1 2 S1 1"}, Enumerable.Range(0, g.RowCount).Select(Function(i) Value(g, i, "Refdoc") & " " & Value(g, i, "RefID") & " " & Value(g, i, "Stcode") & " " & CDec(g.GetRowCellValue(i, "Quan")).ToString("0")).ToArray())
        SaveEmpty(f, "Adjusthead")

        Harness.Click(f.BtnAutorun)
        Assert.Equal("AD00001", f.TxtDocno.Text)
        Type(g, 0, "Quan", 2D)
        Confirm(f, "ToolStripSave")

        Assert.Equal(1, Count("Adjusthead", "Docno='AD00001' And Personcode='EM1'"))
        Assert.Equal(2, Count("Adjustdetail", "Docno='AD00001' And Refdoc='OP1'"))
        Assert.Equal({"1 2 Y", "2 1 N"}, Lines("Select Item,Returnquan,Stockstatus From Opendetail Order By Item"))
        Assert.Equal("16 | W1=16", Stock("P1"))
        Assert.Equal("2 | W1=2", Stock("S1"))
        Assert.Equal("SN-A@W1:Y SN-B@W1:Y", Serials("S1"))

        Seek(Of Frm_seekadjust)(f, f.BtnSeekdoc, "Docno", "AD00001")
        Assert.Equal("E", ChkMode(f.Text))
        Assert.Equal(2, Print(f, "Rep_adjust", "Adjustdetail"))
        Design(f, "Rep_adjust")

        Type(g, 0, "Quan", 3D)
        Confirm(f, "ToolStripSave")
        Assert.Equal(3D, CDec(Cell("Select Returnquan From Opendetail Where Item=1")))
        Assert.Equal("17 | W1=17", Stock("P1"))
        Assert.Equal("2 | W1=2", Stock("S1"))

        f.TxtDocno.Text = "AD00001"
        Leave(f.TxtDocno)
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Count("Adjusthead") + Count("Adjustdetail"))
        Assert.Equal({"1 0 Y", "2 0 Y"}, Lines("Select Item,Returnquan,Stockstatus From Opendetail Order By Item"))
        Assert.Equal("14 | W1=14", Stock("P1"))
        Assert.Equal("1 | W1=1", Stock("S1"))
        Assert.Equal("SN-A@W1:N SN-B@W1:Y", Serials("S1"))
    End Sub

    ''' <summary>
    ''' A return note found again and saved with an apostrophe in its comment keeps the comment;
    ''' a number not used yet, typed after a note was shown, is saved as a new note.
    ''' </summary>
    <Fact>
    Public Sub ReturnNoteFoundAgainTakesAnApostropheAndANewNumberIsAdded()
        IssuedToEM1()
        Dim f = Open(Of Frm_adjust)("ToolsBtnAdjust")
        f.TxtPersoncode.Text = "EM1"
        Leave(f.TxtPersoncode)
        Type(f.GridView, 0, "Quan", 2D)
        Type(f.GridView, 1, "Quan", 0D)
        SaveWithAutorun(f)
        f.TxtDocno.Text = "AD00001"
        Leave(f.TxtDocno)
        f.TxtComments.Text = "O'Neil's phone"
        Confirm(f, "ToolStripSave")
        Assert.Equal("O'Neil's phone", Cell("Select Comments From Adjusthead Where Docno='AD00001'"))
        f.TxtDocno.Text = "AD00001"
        Leave(f.TxtDocno)
        f.TxtDocno.Text = "AD00002"
        Leave(f.TxtDocno)
        Confirm(f, "ToolStripSave")
        Assert.Equal(1, Count("Adjusthead", "Docno='AD00002'"))
    End Sub

#End Region

#Region "Purchase order"

    ''' <summary>Issue OP1 for job JB1 left five batteries waiting to be bought (WT); written directly.</summary>
    Private Shared Sub WaitingForBatteries()
        Fresh(0)
        Exec("Insert Into Jobhead (Docno,Days,Arcode,Arname) Values ('JB1',CurDate(),'AR1','สมศรี มีสุข')")
        Exec("Insert Into Openhead (Docno,Days,Times,Opentype,JobNo,Personcode,Personname,Keeptype,Usercode) Values ('OP1',CurDate(),'09:00','1','JB1','EM1','ช่างหนึ่ง','3','ADMIN')")
        Exec("Insert Into Opendetail (Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Cuttype,Costtype,SNtype,Quan,Cutquan,Openstatus,Recvstatus,Stockstatus) Values " &
             "('OP1',1,'P1','แบตเตอรี่',1,'ก้อน','W1',1,'Y','1','N',5,5,'WT','-','J')")
    End Sub

    ''' <summary>Pulls the waiting issue lines into the form through Frm_seekopenstatus (all selected).</summary>
    Private Shared Sub LinkWaitingLines(ByVal f As Form)
        Dim found = 0
        Harness.OnDialog(Of Frm_seekopenstatus)(
            Sub(d)
                Harness.Click(d.BtnSeek)
                found = d.GridView.RowCount
                Harness.Click(d.BtnSelectAll)
                Harness.Click(d.ToolStripAdd)
            End Sub)
        Harness.Click(Part(f, "BtnLinkopen"))
        NoError()
        Assert.Equal(1, found)
    End Sub

    ''' <summary>
    ''' A PO to AP1 for the five waiting batteries (pulled from the issue, which turns PO) and
    ''' two phones; found, printed, edited (three phones), deleted (the issue line waits again).
    ''' Stock does not move.
    ''' </summary>
    <Fact>
    Public Sub PurchaseOrder()
        WaitingForBatteries()
        Dim f = Open(Of Frm_po)("ToolsBtnPo")
        SaveEmpty(f, "Pohead")
        Harness.Click(f.BtnAutorun)
        Assert.Equal("PO00001", f.TxtDocno.Text)
        f.TxtApcode.Text = "AP1"
        Leave(f.TxtApcode)
        Assert.Equal("ส่งของ จำกัด", f.TxtApname.Text)
        LinkWaitingLines(f)
        Dim g = f.GridView
        Assert.Equal("P1 5", Value(g, 0, "Stcode") & " " & CDec(g.GetRowCellValue(0, "Quan")).ToString("0"))
        Type(g, 0, "Cost", 80D)
        Harness.Click(f.BtnAddItem)
        Type(g, 1, "Stcode", "S1")
        Type(g, 1, "Quan", 2D)
        Type(g, 1, "Cost", 4000D)
        Confirm(f, "ToolStripSave")

        Assert.Equal(1, Count("Pohead", "Docno='PO00001' And Apcode='AP1'"))
        Assert.Equal({"P1 5 400", "S1 2 8000"}, Lines("Select Stcode,Quan,Sumcost From Podetail Where Docno='PO00001' Order By Item"))
        Assert.Equal(1, Count("Porefer", "Docno='PO00001' And Opendoc='OP1' And Openitem=1 And Openquan=5"))
        Assert.Equal("PO", Cell("Select Openstatus From Opendetail Where Docno='OP1'"))
        Assert.Equal("0 | W1=0", Stock("P1"))

        Seek(Of Frm_seekpo)(f, f.BtnSeekcode, "Docno", "PO00001")
        Assert.Equal("E", ChkMode(f.Text))
        Assert.Equal(2, Print(f, "Rep_po", "Podetail"))
        Design(f, "Rep_po")

        Type(g, 1, "Quan", 3D)
        Confirm(f, "ToolStripSave")
        Assert.Equal(3D, CDec(Cell("Select Quan From Podetail Where Stcode='S1'")))
        Assert.Equal(1, Count("Porefer"))
        Assert.Equal("PO", Cell("Select Openstatus From Opendetail Where Docno='OP1'"))

        f.TxtDocno.Text = "PO00001"
        Leave(f.TxtDocno)
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Count("Pohead") + Count("Podetail") + Count("Porefer"))
        Assert.Equal("WT", Cell("Select Openstatus From Opendetail Where Docno='OP1'"))
    End Sub

    ''' <summary>The PO shows the supplier's phone in its phone box and the fax in the fax box only.</summary>
    <Fact>
    Public Sub PurchaseOrderShowsTheSupplierFaxOnlyAsFax()
        Fresh(0)
        Exec("Insert Into Apphone (Apcode,Apphonetype,Apphoneno,Apphoneext) Values ('AP1','3','02-111','12'),('AP1','4','02-222','')")
        Dim f = Open(Of Frm_po)("ToolsBtnPo")
        f.TxtApcode.Text = "AP1"
        Leave(f.TxtApcode)
        Assert.Equal("02-111-12", f.TxtAptel.Text)
        Assert.Equal("02-222", f.TxtApfax.Text)
    End Sub

#End Region

#Region "Goods receipt"

    ''' <summary>
    ''' A direct receipt of 12 batteries, a box of ten (unit picked in Frm_seekstcount) and two
    ''' phones with their serial numbers, paid in cash and by cheque, adds them to W1; found again,
    ''' printed, edited (one phone less), deleted (stock back to nothing).
    ''' </summary>
    <Fact>
    Public Sub GoodsReceipt()
        Fresh(0)
        Dim f = Open(Of Frm_recv)("ToolsBtnRecv")
        SaveEmpty(f, "Recvhead")
        Harness.Click(f.BtnAutorun)
        Assert.Equal("RV00001", f.TxtDocno.Text)
        f.TxtApcode.Text = "AP1"
        Leave(f.TxtApcode)
        Assert.Equal("ส่งของ จำกัด", f.TxtApname.Text)
        Dim g = f.GridView
        Type(g, 0, "Stcode", "P1")
        Assert.Equal("แบตเตอรี่", Value(g, 0, "Stdes"))
        Assert.Equal("W1", Value(g, 0, "Locationmain"))
        Type(g, 0, "Quan", 12D)
        Type(g, 0, "Cost", 80D)
        Type(g, 1, "Stcode", "S1")
        Type(g, 1, "SN", "IMEI-001")
        Type(g, 1, "Cost", 4000D)
        Type(g, 2, "Stcode", "S1")
        Type(g, 2, "SN", "IMEI-002")
        Type(g, 2, "Cost", 4000D)
        Type(g, 3, "Stcode", "P1")
        PickInLookup(Of Frm_seekstcount)(g, 3, "Stcount", "Usecount", "กล่อง")
        Assert.Equal("กล่อง 10", Value(g, 3, "Stcount") & " " & CDec(g.GetRowCellValue(3, "Addquan")).ToString("0"))
        Type(g, 3, "Cost", 750D)
        Type(f.GridViewRecvpay, 0, "Paymoney", 5000D)
        Type(f.GridViewRecvpay, 1, "Paytype", "3")
        Type(f.GridViewRecvpay, 1, "Accnumber", "CHQ-77")
        Type(f.GridViewRecvpay, 1, "Paymoney", 4710D)
        Confirm(f, "ToolStripSave")

        Assert.Equal(1, Count("Recvhead", "Docno='RV00001' And Apcode='AP1' And Totalall=9710"))
        Assert.Equal({"1 5000", "3 4710 CHQ-77"}, Lines("Select Paytype,Paymoney,Accnumber From Recvpay Where Docno='RV00001' Order By Item"))
        Assert.Equal({"1 P1 1 12", "2 S1 1 1", "3 S1 1 1", "4 P1 2 10"}, Lines("Select Item,Stcode,Stitem,Addquan From Recvdetail Where Docno='RV00001' Order By Item,Stcode"))
        Assert.Equal(1, CInt(Cell("Select Recvdocrun From Docno")))
        Assert.Equal("22 | W1=22", Stock("P1"))
        Assert.Equal("2 | W1=2", Stock("S1"))
        Assert.Equal("IMEI-001@W1:Y IMEI-002@W1:Y", Serials("S1"))

        Seek(Of Frm_seekrecv)(f, f.BtnSeekcode, "Docno", "RV00001")
        Assert.Equal("RV00001", f.TxtDocno.Text)
        Assert.Equal("E", ChkMode(f.Text))
        Assert.Equal(4, Print(f, "Rep_recv", "View_recv"))
        Design(f, "Rep_recv")

        Type(g, 2, "Stcode", "")
        Confirm(f, "ToolStripSave")
        Assert.Equal(3, Count("Recvdetail", "Docno='RV00001'"))
        Assert.Equal(2, Count("Recvpay", "Docno='RV00001'"))
        Assert.Equal("22 | W1=22", Stock("P1"))
        Assert.Equal("1 | W1=1", Stock("S1"))
        Assert.Equal("IMEI-001@W1:Y", Serials("S1"))

        f.TxtDocno.Text = "RV00001"
        Leave(f.TxtDocno)
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Count("Recvhead") + Count("Recvdetail") + Count("Recvpay"))
        Assert.Equal("0 | W1=0", Stock("P1"))
        Assert.Equal("", Serials("S1"))
    End Sub

    ''' <summary>
    ''' A receipt whose supplier is changed to one without phone or fax numbers is saved without the
    ''' first supplier's numbers.
    ''' </summary>
    <Fact>
    Public Sub ReceiptKeepsOnlyItsOwnSuppliersNumbers()
        Fresh(0)
        Exec("Insert Into Apcode (Apcode,Aptitle,Apname,Apaddr1) Values ('AP2','ร้าน','อะไหล่ดี','2 ถนนสุขุมวิท')")
        Exec("Insert Into Apphone (Apcode,Apphonetype,Apphoneno,Apphoneext) Values ('AP2','3','02-1111111',''),('AP2','4','02-2222222','')")
        Dim f = Open(Of Frm_recv)("ToolsBtnRecv")
        Harness.Click(f.BtnAutorun)
        f.TxtApcode.Text = "AP2"
        Leave(f.TxtApcode)
        Assert.Equal("02-1111111 02-2222222", f.TxtAptel.Text & " " & f.TxtApfax.Text)
        f.TxtApcode.Text = "AP1"
        Leave(f.TxtApcode)
        Type(f.GridView, 0, "Stcode", "P1")
        Confirm(f, "ToolStripSave")
        Assert.Equal(1, Count("Recvhead", "Docno='RV00001' And Apcode='AP1' And Aptel='' And Apfax=''"))
    End Sub

#End Region

#Region "Claim sent"

    ''' <summary>
    ''' Two faulty batteries and phone SN-B go back to supplier AP1 for claim: W1 is cut and
    ''' SN-B leaves stock; found, printed, edited (three batteries), deleted (all back).
    ''' </summary>
    <Fact>
    Public Sub ClaimSent()
        Fresh(10, "SN-A", "SN-B")
        Dim f = Open(Of Frm_came)("ToolsBtnCame")
        Dim g = f.GridView
        Type(g, 0, "Stcode", "P1")
        SaveEmpty(f, "Camehead")
        Harness.Click(f.BtnAutorun)
        Assert.Equal("CM00001", f.TxtDocno.Text)
        f.TxtApcode.Text = "AP1"
        Leave(f.TxtApcode)
        Assert.Equal("ส่งของ จำกัด", f.TxtApname.Text)
        f.TxtPersoncode.Text = "EM1"
        Leave(f.TxtPersoncode)
        Type(g, 0, "Quan", 2D)
        Type(g, 1, "Stcode", "S1")
        Type(g, 1, "SN", "SN-B")
        Assert.Equal("W1", Value(g, 1, "Locationmain"))
        Confirm(f, "ToolStripSave")

        Assert.Equal(1, Count("Camehead", "Docno='CM00001' And Apcode='AP1'"))
        Assert.Equal({"P1 2 1", "S1 1 1"}, Lines("Select Stcode,Cutquan,Camestatus From Camedetail Order By Item"))
        Assert.Equal("8 | W1=8", Stock("P1"))
        Assert.Equal("1 | W1=1", Stock("S1"))
        Assert.Equal("SN-A@W1:Y SN-B@W1:N", Serials("S1"))

        Seek(Of Frm_seekcame)(f, f.BtnSeekcode, "Docno", "CM00001")
        Assert.Equal("E", ChkMode(f.Text))
        Assert.Equal(2, Print(f, "Rep_came", "View_came"))
        Design(f, "Rep_came")

        Type(g, 0, "Quan", 3D)
        Confirm(f, "ToolStripSave")
        Assert.Equal("7 | W1=7", Stock("P1"))
        Assert.Equal("SN-A@W1:Y SN-B@W1:N", Serials("S1"))

        f.TxtDocno.Text = "CM00001"
        Leave(f.TxtDocno)
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Count("Camehead") + Count("Camedetail"))
        Assert.Equal("10 | W1=10", Stock("P1"))
        Assert.Equal("2 | W1=2", Stock("S1"))
        Assert.Equal("SN-A@W1:Y SN-B@W1:Y", Serials("S1"))
    End Sub

    ''' <summary>The claim shows the supplier's phone in its phone box and the fax in the fax box only.</summary>
    <Fact>
    Public Sub ClaimShowsTheSupplierFaxOnlyAsFax()
        Fresh(10)
        Exec("Insert Into Apphone (Apcode,Apphonetype,Apphoneno,Apphoneext) Values ('AP1','3','02-111','12'),('AP1','4','02-222','')")
        Dim f = Open(Of Frm_came)("ToolsBtnCame")
        f.TxtApcode.Text = "AP1"
        Leave(f.TxtApcode)
        Assert.Equal("02-111-12", f.TxtAptel.Text)
        Assert.Equal("02-222", f.TxtApfax.Text)
    End Sub

#End Region

#Region "Claim returned"

    ''' <summary>Claim CM1 sent two batteries and phone SN-B to AP1 (stock already cut, as the claim-sent job leaves it); written directly.</summary>
    Private Shared Sub ClaimAlreadySent()
        Fresh(8, "SN-A", "SN-B")
        Exec("Update StcodeSN Set SNstatus='N' Where SN='SN-B'")
        Exec("Update Stcodelocation Set Locationquan=1 Where Stcode='S1'")
        Exec("Update Stcodemain Set Stquan=1 Where Stcode='S1'")
        Exec("Insert Into Camehead (Docno,Days,Times,Apcode,Apname,Dateline,Personcode,Personname,Usercode) Values ('CM1',CurDate(),'09:00','AP1','ส่งของ จำกัด',CurDate(),'EM1','ช่างหนึ่ง','ADMIN')")
        Exec("Insert Into Camedetail (Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Cuttype,Costtype,SNtype,SN,Quan,Cutquan,Camestatus) Values " &
             "('CM1',1,'P1','แบตเตอรี่',1,'ก้อน','W1',1,'Y','1','N','',2,2,'1'),('CM1',2,'S1','โทรศัพท์',1,'เครื่อง','W1',1,'Y','1','Y','SN-B',1,1,'1')")
    End Sub

    ''' <summary>
    ''' AP1 sends claim CM1 back: its lines come into the form from the claim, go back into
    ''' W1 (SN-B in stock again) and close the claim lines; found, printed, edited, deleted (the
    ''' claim is open again and the stock out).
    ''' </summary>
    <Fact>
    Public Sub ClaimReturned()
        ClaimAlreadySent()
        Dim f = Open(Of Frm_cameback)("ToolsBtnCameback")
        SaveEmpty(f, "Camebackhead")
        Harness.Click(f.BtnAutorun)
        Assert.Equal("CB00001", f.TxtDocno.Text)
        f.TxtRefdoc.Text = "CM1"
        Leave(f.TxtRefdoc)
        Assert.Equal("AP1", f.TxtApcode.Text)
        Dim g = f.GridView
        Assert.Equal({"P1 2", "S1 SN-B"}, {Value(g, 0, "Stcode") & " " & CDec(g.GetRowCellValue(0, "Quan")).ToString("0"), Value(g, 1, "Stcode") & " " & Value(g, 1, "SN")})
        Confirm(f, "ToolStripSave")

        Assert.Equal(1, Count("Camebackhead", "Docno='CB00001' And Refdoc='CM1' And Apcode='AP1'"))
        Assert.Equal(2, Count("Camebackdetail", "Docno='CB00001'"))
        Assert.Equal({"2", "2"}, Lines("Select Camestatus From Camedetail Order By Item"))
        Assert.Equal("10 | W1=10", Stock("P1"))
        Assert.Equal("2 | W1=2", Stock("S1"))
        Assert.Equal("SN-A@W1:Y SN-B@W1:Y", Serials("S1"))

        Seek(Of Frm_seekcameback)(f, f.BtnSeekcode, "Docno", "CB00001")
        Assert.Equal("E", ChkMode(f.Text))
        Assert.Equal(2, Print(f, "Rep_cameback", "View_cameback"))
        Design(f, "Rep_cameback")

        f.TxtComments.Text = "ได้รับคืนครบ"
        Confirm(f, "ToolStripSave")
        Assert.Equal("ได้รับคืนครบ", Cell("Select Comments From Camebackhead Where Docno='CB00001'"))
        Assert.Equal("10 | W1=10", Stock("P1"))
        Assert.Equal("SN-A@W1:Y SN-B@W1:Y", Serials("S1"))

        f.TxtDocno.Text = "CB00001"
        Leave(f.TxtDocno)
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Count("Camebackhead") + Count("Camebackdetail"))
        Assert.Equal({"1", "1"}, Lines("Select Camestatus From Camedetail Order By Item"))
        Assert.Equal("8 | W1=8", Stock("P1"))
        Assert.Equal("1 | W1=1", Stock("S1"))
        Assert.Equal("SN-A@W1:Y SN-B@W1:N", Serials("S1"))
    End Sub

    ''' <summary>
    ''' A return saved under the number of a return already saved (typed, Save pressed on the
    ''' toolbar) is refused as a duplicate: the first return keeps its number alone.
    ''' </summary>
    <Fact>
    Public Sub ClaimReturnUnderAUsedNumberIsRefused()
        ClaimAlreadySent()
        Exec("Insert Into Camehead (Docno,Days,Times,Apcode,Apname,Dateline,Personcode,Personname,Usercode) Values ('CM2',CurDate(),'09:00','AP1','ส่งของ จำกัด',CurDate(),'EM1','ช่างหนึ่ง','ADMIN')")
        Exec("Insert Into Camedetail (Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Cuttype,Costtype,SNtype,SN,Quan,Cutquan,Camestatus) Values " &
             "('CM2',1,'P1','แบตเตอรี่',1,'ก้อน','W1',1,'Y','1','N','',1,1,'1')")
        Dim f = Open(Of Frm_cameback)("ToolsBtnCameback")
        Harness.Click(f.BtnAutorun)
        f.TxtRefdoc.Text = "CM1"
        Leave(f.TxtRefdoc)
        Confirm(f, "ToolStripSave")

        Harness.Click(f.ToolStripClear)
        f.TxtDocno.Text = "CB00001"
        f.TxtRefdoc.Text = "CM2"
        Leave(f.TxtRefdoc)
        Harness.Clear()
        Confirm(f, "ToolStripSave")
        Assert.Equal(2, Harness.Messages.Count)
        Assert.Equal(1, Count("Camebackhead", "Docno='CB00001'"))
        Assert.Equal("10 | W1=10", Stock("P1"))
    End Sub

#End Region

#Region "Rules: stock cut by unit, serial numbers chosen and moving"

    ''' <summary>
    ''' A sale line filled through the lookups as the user picks: the item (Frm_seekstsale), the
    ''' box of ten (Frm_seekstcount), the place (Frm_seekstlocation) and a phone's serial number
    ''' (Frm_seekstSN, not the first free one). A box cuts ten from stock; the chosen serial is the
    ''' one sold; a serial item takes no quantity above one and no serial twice in a bill.
    ''' </summary>
    <Fact>
    Public Sub SaleCutsByUnitAndTheChosenSerial()
        Fresh(25, "SN-A", "SN-B", "SN-C")
        Dim f = Open(Of Frm_sale)("ToolsBtnSale")
        Dim g = f.GridView
        PickInLookup(Of Frm_seekstsale)(g, 0, "Stcode", "Stcode", "P1", prepare:=Sub(d) Harness.Click(d.BtnSeek))
        Assert.Equal("P1 W1 1", Value(g, 0, "Stcode") & " " & Value(g, 0, "Locationmain") & " " & Value(g, 0, "Stitem"))
        PickInLookup(Of Frm_seekstcount)(g, 0, "Stcount", "Usecount", "กล่อง")
        Assert.Equal("กล่อง 10 1100", Value(g, 0, "Stcount") & " " & CDec(g.GetRowCellValue(0, "Cutquan")).ToString("0") & " " & CDec(g.GetRowCellValue(0, "Price")).ToString("0"))
        PickInLookup(Of Frm_seekstlocation)(g, 0, "Locationmain", "Locationcode", "W1")
        Assert.Equal("W1", Value(g, 0, "Locationmain"))

        PickInLookup(Of Frm_seekstsale)(g, 1, "Stcode", "Stcode", "S1", prepare:=Sub(d) Harness.Click(d.BtnSeek))
        Assert.Equal("SN-A", Value(g, 1, "SN"))
        PickInLookup(Of Frm_seekstSN)(g, 1, "SN", "SN", "SN-C")
        Assert.Equal("SN-C", Value(g, 1, "SN"))
        Harness.Clear()
        Type(g, 1, "Quan", 2D)
        Assert.Single(Harness.Messages)
        Assert.Equal(1D, CDec(g.GetRowCellValue(1, "Quan")))

        Type(g, 2, "Stcode", "S1")
        Type(g, 2, "SN", "SN-C")
        Harness.Click(f.BtnAutorun)
        Harness.Click(f.BtnAutoruntax)
        Type(f.GridViewSalepay, 0, "Paymoney", f.TxtTotalall.Value)
        Harness.Clear()
        Harness.Answer(DialogResult.Yes)
        Harness.Click(f.ToolStripSave)
        Assert.Equal({"หมายเลข S/N ซ้ำ โปรดตรวจสอบ ! "}, Harness.Messages.ToArray())
        Assert.Equal(0, Count("Salehead"))

        Type(g, 2, "Stcode", "")
        Type(g, 2, "SN", "")
        Type(f.GridViewSalepay, 0, "Paymoney", f.TxtTotalall.Value)
        Confirm(f, "ToolStripSave")
        Assert.Equal({"P1 2 1 10", "S1 1 1 1"}, Lines("Select Stcode,Stitem,Quan,Cutquan From Saledetail Order By Item"))
        Assert.Equal("15 | W1=15", Stock("P1"))
        Assert.Equal("2 | W1=2", Stock("S1"))
        Assert.Equal("SN-A@W1:Y SN-B@W1:Y SN-C@W1:N", Serials("S1"))

        ' The next sale is offered the first serial still in stock.
        Type(g, 0, "Stcode", "S1")
        Assert.Equal("SN-A", Value(g, 0, "SN"))
    End Sub

    ''' <summary>
    ''' The repeated-serial check reads every line of a bill, however long: 600 different serial
    ''' numbers are no repeat, and the first one again on the last line is.
    ''' </summary>
    <Fact>
    Public Sub SerialRepeatIsFoundOnTheLastLineOfALongBill()
        Dim f = Open(Of Frm_sale)("ToolsBtnSale")
        Dim lines = CType(f.GridControl.DataSource, DataTable)
        For i As Integer = 1 To 600
            Dim line = lines.NewRow()
            line("SN") = "SN-" & i
            lines.Rows.Add(line)
        Next
        Assert.False(LocateDupData(f.GridView, {f.SN}))
        lines.Rows(599)("SN") = "SN-1"
        Assert.True(LocateDupData(f.GridView, {f.SN}))
    End Sub

#End Region

#Region "Rules: a line without stock is bought for its job (PO pending status)"

    ''' <summary>
    ''' An issue line with no stock waits (WT) and cuts nothing; the PO that takes it turns it PO;
    ''' the receipt against that PO brings the stock and marks the line received (RE); the issue's
    ''' adjust button then issues it (PR): the stock is cut and the part reaches the job.
    ''' </summary>
    <Fact>
    Public Sub WaitingLineIsBoughtReceivedAndIssued()
        Fresh(0)
        Exec("Insert Into Jobhead (Docno,Days,Arcode,Arname) Values ('JB1',CurDate(),'AR1','สมศรี มีสุข')")
        Dim issue = Open(Of Frm_open)("ToolsBtnOpen")
        Harness.Click(issue.BtnAutorun)
        issue.TxtJobNo.Text = "JB1"
        Leave(issue.TxtJobNo)
        issue.TxtPersoncode.Text = "EM1"
        Leave(issue.TxtPersoncode)
        Type(issue.GridView, 0, "Stcode", "P1")
        Type(issue.GridView, 0, "Quan", 5D)
        Type(issue.GridView, 0, "Openstatus", "WT")
        Confirm(issue, "ToolStripSave")
        Dim line = Function() CStr(Cell("Select Concat(Openstatus,' ',Recvstatus) From Opendetail Where Docno='OP00001' And Item=1"))
        Assert.Equal("WT -", line())
        Assert.Equal("0 | W1=0", Stock("P1"))
        Assert.Equal(0, Count("Jobdetail"))
        Assert.Equal("WT", Cell("Select Currstatus From Jobhead Where Docno='JB1'"))

        Dim po = Open(Of Frm_po)("ToolsBtnPo")
        Harness.Click(po.BtnAutorun)
        po.TxtApcode.Text = "AP1"
        Leave(po.TxtApcode)
        LinkWaitingLines(po)
        Type(po.GridView, 0, "Cost", 80D)
        Confirm(po, "ToolStripSave")
        Assert.Equal("PO -", line())

        Dim recv = Open(Of Frm_recv)("ToolsBtnRecv")
        Harness.Click(recv.BtnAutorun)
        recv.TxtPodoc.Text = "PO00001"
        Leave(recv.TxtPodoc)
        Assert.Equal("AP1 P1 5", recv.TxtApcode.Text & " " & Value(recv.GridView, 0, "Stcode") & " " & CDec(recv.GridView.GetRowCellValue(0, "Addquan")).ToString("0"))
        Confirm(recv, "ToolStripSave")
        Assert.Equal(1, Count("Recvhead", "Docno='RV00001' And Podoc='PO00001'"))
        Assert.Equal(1, Count("Recvrefer", "Docno='RV00001' And Opendoc='OP00001' And Recvquan=5 And Remainstatus='0'"))
        Assert.Equal("PO RE", line())
        Assert.Equal("5 | W1=5", Stock("P1"))

        issue = Open(Of Frm_open)("ToolsBtnOpen")
        Seek(Of Frm_seekopen)(issue, issue.BtnSeekdoc, "Docno", "OP00001")
        Assert.True(issue.BtnAdjust.Visible)
        Confirm(issue, "BtnAdjust")
        Assert.Equal("PR RE", line())
        Assert.Equal("0 | W1=0", Stock("P1"))
        Assert.Equal(1, Count("Jobdetail", "Docno='JB1' And Stcode='P1' And Quan=5 And Docrefno='OP00001'"))
        Assert.Equal("PR", Cell("Select Currstatus From Jobhead Where Docno='JB1'"))
    End Sub

    ''' <summary>
    ''' A receipt that takes fewer parts than the three waiting lines it pulled in fills them one
    ''' after another: one in full, the next with what is left, the last with nothing (never less);
    ''' saved again after an edit, the same.
    ''' </summary>
    <Fact>
    Public Sub ShortReceiptFillsTheWaitingLinesInOrder()
        WaitingForBatteries()
        Exec("Insert Into Opendetail (Docno,Item,Stcode,Stdes,Stitem,Stcount,Locationmain,Stcut,Cuttype,Costtype,SNtype,Quan,Cutquan,Openstatus,Recvstatus,Stockstatus) Values " &
             "('OP1',2,'P1','แบตเตอรี่',1,'ก้อน','W1',1,'Y','1','N',5,5,'WT','-','J'),('OP1',3,'P1','แบตเตอรี่',1,'ก้อน','W1',1,'Y','1','N',5,5,'WT','-','J')")
        Dim recv = Open(Of Frm_recv)("ToolsBtnRecv")
        Harness.Click(recv.BtnAutorun)
        recv.TxtApcode.Text = "AP1"
        Leave(recv.TxtApcode)
        Harness.OnDialog(Of Frm_seekopenstatus)(
            Sub(d)
                Harness.Click(d.BtnSeek)
                Harness.Click(d.BtnSelectAll)
                Harness.Click(d.ToolStripAdd)
            End Sub)
        Harness.Click(recv.BtnLinkopen)
        NoError()
        Assert.Equal("P1 15", Value(recv.GridView, 0, "Stcode") & " " & CDec(recv.GridView.GetRowCellValue(0, "Quan")).ToString("0"))
        Type(recv.GridView, 0, "Quan", 8D)
        Confirm(recv, "ToolStripSave")
        Dim filled = {"0 1", "3 1", "5 0"}
        Assert.Equal(filled, Lines("Select Recvquan,Remainstatus From Recvrefer Where Docno='RV00001' Order By Recvquan"))

        Seek(Of Frm_seekrecv)(recv, recv.BtnSeekcode, "Docno", "RV00001")
        Confirm(recv, "ToolStripSave")
        Assert.Equal(filled, Lines("Select Recvquan,Remainstatus From Recvrefer Where Docno='RV00001' Order By Recvquan"))
    End Sub

#End Region

#Region "Rules: stock adds up across the documents"

    ''' <summary>
    ''' Each document reads what the one before wrote: goods received with serial numbers, sold,
    ''' issued to a person, partly returned by that person, sent for claim and returned from the
    ''' claim. After each, Stcodemain and Stcodelocation agree and each serial number is where it is.
    ''' </summary>
    <Fact>
    Public Sub StockAddsUpAcrossTheDocuments()
        Fresh(0)
        Dim recv = Open(Of Frm_recv)("ToolsBtnRecv")
        recv.TxtApcode.Text = "AP1"
        Leave(recv.TxtApcode)
        Type(recv.GridView, 0, "Stcode", "P1")
        Type(recv.GridView, 0, "Quan", 20D)
        For i = 1 To 3
            Type(recv.GridView, i, "Stcode", "S1")
            Type(recv.GridView, i, "SN", "SN" & i)
        Next
        SaveWithAutorun(recv)
        Assert.Equal("20 | W1=20", Stock("P1"))
        Assert.Equal("SN1@W1:Y SN2@W1:Y SN3@W1:Y", Serials("S1"))

        Dim sale = Open(Of Frm_sale)("ToolsBtnSale")
        Type(sale.GridView, 0, "Stcode", "P1")
        Type(sale.GridView, 0, "Quan", 3D)
        Type(sale.GridView, 1, "Stcode", "S1")
        Harness.Click(sale.BtnAutoruntax)
        Type(sale.GridViewSalepay, 0, "Paymoney", sale.TxtTotalall.Value)
        SaveWithAutorun(sale)
        Assert.Equal("17 | W1=17", Stock("P1"))
        Assert.Equal("SN1@W1:N SN2@W1:Y SN3@W1:Y", Serials("S1"))

        Dim issue = Open(Of Frm_open)("ToolsBtnOpen")
        issue.ComboOpentype.SelectedIndex = 1
        issue.ComboKeeptype.SelectedIndex = 0
        issue.TxtPersoncode.Text = "EM1"
        Leave(issue.TxtPersoncode)
        Type(issue.GridView, 0, "Stcode", "P1")
        Type(issue.GridView, 0, "Quan", 6D)
        Type(issue.GridView, 1, "Stcode", "S1")
        SaveWithAutorun(issue)
        Assert.Equal("11 | W1=11", Stock("P1"))
        Assert.Equal("SN1@W1:N SN2@W1:N SN3@W1:Y", Serials("S1"))

        Dim back = Open(Of Frm_adjust)("ToolsBtnAdjust")
        back.TxtPersoncode.Text = "EM1"
        Leave(back.TxtPersoncode)
        Assert.Equal(2, back.GridView.RowCount)
        Type(back.GridView, 0, "Quan", 2D)
        SaveWithAutorun(back)
        Assert.Equal("13 | W1=13", Stock("P1"))
        Assert.Equal("SN1@W1:N SN2@W1:Y SN3@W1:Y", Serials("S1"))

        Dim claim = Open(Of Frm_came)("ToolsBtnCame")
        claim.TxtApcode.Text = "AP1"
        Leave(claim.TxtApcode)
        Type(claim.GridView, 0, "Stcode", "P1")
        Type(claim.GridView, 1, "Stcode", "S1")
        Type(claim.GridView, 1, "SN", "SN3")
        SaveWithAutorun(claim)
        Assert.Equal("12 | W1=12", Stock("P1"))
        Assert.Equal("SN1@W1:N SN2@W1:Y SN3@W1:N", Serials("S1"))

        Dim claimBack = Open(Of Frm_cameback)("ToolsBtnCameback")
        claimBack.TxtRefdoc.Text = "CM00001"
        Leave(claimBack.TxtRefdoc)
        SaveWithAutorun(claimBack)
        Assert.Equal("13 | W1=13", Stock("P1"))
        Assert.Equal("2 | W1=2", Stock("S1"))
        Assert.Equal("SN1@W1:N SN2@W1:Y SN3@W1:Y", Serials("S1"))
    End Sub

#End Region

#Region "Rules: document numbers"

    ''' <summary>
    ''' Running numbers come from Docno when the document is saved, not when R is pressed (another
    ''' user's save in between moves the number on); a number typed by the user leaves the counters
    ''' alone and is refused when it is taken; a bill without tax takes the temporary series and
    ''' prints the temporary bill.
    ''' </summary>
    <Fact>
    Public Sub SaleNumbersComeFromDocnoOnSave()
        Fresh(10)
        Dim f = Open(Of Frm_sale)("ToolsBtnSale")
        Dim sell = Sub(docno As String, taxdoc As String)
                       Type(f.GridView, 0, "Stcode", "P1")
                       If docno Is Nothing Then Harness.Click(f.BtnAutorun) Else f.TxtDocno.Text = docno
                       If taxdoc Is Nothing Then Harness.Click(f.BtnAutoruntax) Else f.TxtTaxdoc.Text = taxdoc
                       Type(f.GridViewSalepay, 0, "Paymoney", f.TxtTotalall.Value)
                   End Sub
        f.ComboTaxtype.SelectedIndex = 2
        sell(Nothing, Nothing)
        Assert.Equal("SL00001 TR00001", f.TxtDocno.Text & " " & f.TxtTaxdoc.Text)
        Exec("Update Docno Set Saledocrun=1, Tempdocrun=4")
        Confirm(f, "ToolStripSave")
        Assert.Equal(1, Count("Salehead", "Docno='SL00002' And Taxdoc='TR00005' And Taxtype='3'"))
        Assert.Equal("2 5 0", Cell("Select Concat(Saledocrun,' ',Tempdocrun,' ',Taxdocrun) From Docno"))
        f.TxtDocno.Text = "SL00002"
        Leave(f.TxtDocno)
        Assert.Equal(1, Print(f, "Rep_billtempfull", "View_sale"))
        Harness.Click(f.ToolStripClear)

        sell("S-9", "T-9")
        Confirm(f, "ToolStripSave")
        Assert.Equal(1, Count("Salehead", "Docno='S-9' And Taxdoc='T-9'"))
        Assert.Equal("2 5 0", Cell("Select Concat(Saledocrun,' ',Tempdocrun,' ',Taxdocrun) From Docno"))

        sell("S-9", "T-10")
        Harness.Clear()
        Harness.Answer(DialogResult.Yes)
        Harness.Click(f.ToolStripSave)
        Assert.Equal(2, Harness.Messages.Count)
        Assert.Contains("ซ้ำ", Harness.Messages(1))
        Assert.Equal(2, Count("Salehead"))
        Assert.Equal("8 | W1=8", Stock("P1"))
    End Sub

#End Region

#Region "Rules: a serial number is received once"

    ''' <summary>
    ''' A receipt refuses a serial number that is already in stock and the same serial number on
    ''' two of its lines: the form warns and empties the cell; a new one is taken.
    ''' </summary>
    <Fact>
    Public Sub ReceiptTakesEachSerialNumberOnce()
        Fresh(0, "SN-A")
        Dim f = Open(Of Frm_recv)("ToolsBtnRecv")
        Dim g = f.GridView
        Type(g, 0, "Stcode", "S1")
        Harness.Clear()
        Type(g, 0, "SN", "SN-A")
        Assert.Single(Harness.Messages)
        Assert.Equal("", Value(g, 0, "SN"))
        Type(g, 0, "SN", "SN-B")
        Type(g, 1, "Stcode", "S1")
        Harness.Clear()
        Type(g, 1, "SN", "SN-B")
        Assert.Single(Harness.Messages)
        Assert.Equal("", Value(g, 1, "SN"))
        Type(g, 1, "SN", "SN-C")
        SaveWithAutorun(f)
        Assert.Equal("SN-A@W1:Y SN-B@W1:Y SN-C@W1:Y", Serials("S1"))
        Assert.Equal("3 | W1=3", Stock("S1"))
    End Sub

#End Region

    ''' <summary>A waiting issue line whose description holds a comma comes through Frm_seekopenstatus whole.</summary>
    <Fact>
    Public Sub LinkedLineWithACommaInItsDescription()
        WaitingForBatteries()
        Exec("Update Opendetail Set Stdes='แบตเตอรี่, 12V'")
        Dim f = Open(Of Frm_po)("ToolsBtnPo")
        LinkWaitingLines(f)
        Assert.Equal("P1 5", Value(f.GridView, 0, "Stcode") & " " & CDec(f.GridView.GetRowCellValue(0, "Quan")).ToString("0"))
    End Sub

    ''' <summary>A phone found by its serial number (serial search in Frm_seekstsale) comes with a serial number.</summary>
    <Fact>
    Public Sub SaleLineFoundBySerialNumberTakesASerial()
        Fresh(25, "SN-A", "SN-B")
        Dim f = Open(Of Frm_sale)("ToolsBtnSale")
        PickInLookup(Of Frm_seekstsale)(f.GridView, 0, "Stcode", "Stcode", "S1",
            prepare:=Sub(d)
                         d.RadioButton4.Checked = True
                         d.TxtSeek.Text = "SN-B"
                         Harness.Click(d.BtnSeek)
                     End Sub)
        Assert.Equal("S1 SN-A", Value(f.GridView, 0, "Stcode") & " " & Value(f.GridView, 0, "SN"))
    End Sub

End Class

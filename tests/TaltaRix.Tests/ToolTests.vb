' Tool stock jobs, each run as its user runs it: the main window's command
' opens the form, the user's own lines go into its grid cell by cell (the form looks each tool,
' unit, place and serial number up itself or through its lookup dialogs), the form's buttons save,
' find (seek dialog), edit, print, design and delete, and the test database shows the documents
' and the tool stock they moved (Toolcodemain.Toolquan, Toolcodelocation.Locationquan,
' ToolcodeSN.SNstatus). Then the rules the jobs rest on: running numbers, serial numbers that move
' with each document, what is still lent out.
Imports System.Reflection
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports Xunit

Public Class ToolTests

#Region "Helpers"

    ''' <summary>The user types into a cell of a line: the row gets the focus, the cell the value.</summary>
    Private Shared Sub Type(ByVal view As ColumnView, ByVal row As Integer, ByVal field As String, ByVal value As Object)
        view.FocusedRowHandle = row
        view.SetFocusedRowCellValue(view.Columns(field), value)
        NoError()
    End Sub

    Private Shared Function Num(ByVal view As ColumnView, ByVal row As Integer, ByVal field As String) As String
        Return CDec(view.GetRowCellValue(row, field)).ToString("0.##")
    End Function

    ''' <summary>The form's seek button; its lookup searches with its own button (today's documents).</summary>
    Private Shared Sub Seek(Of T As Form)(ByVal f As Form, ByVal button As String, ByVal key As String, Optional ByVal prepare As Action(Of T) = Nothing)
        Dim rows = Pick(Of T)("Docno", key, Sub(d)
                                                   If prepare IsNot Nothing Then prepare(d)
                                                   Harness.Click(Part(d, "BtnSeek"))
                                               End Sub)
        Harness.Click(Part(f, button))
        Assert.Contains(key, rows)
        NoError()
    End Sub

    ''' <summary>The button of a grid cell (a lookup) pressed on a line, as its column's editor raises it.</summary>
    Private Shared Sub CellButton(ByVal view As ColumnView, ByVal row As Integer, ByVal field As String)
        view.FocusedRowHandle = row
        Dim item = DirectCast(view.Columns(field).ColumnEdit, RepositoryItemButtonEdit)
        item.GetType().GetMethod("RaiseButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(item, {view.GridControl})
        Application.DoEvents()
        NoError()
    End Sub

    ''' <summary>F5: the report window shows the document's rows and the form's variables; returns the rows shown.</summary>
    Private Shared Function Print(ByVal f As Form, ByVal report As String, ByVal table As String) As Integer
        Dim w = Key(f, Keys.F5)
        NoError()
        Assert.NotNull(w)
        Assert.Equal(report, w.Name)
        Dim vars = DirectCast(w.Controls.Find("Variables", True).Single(), DataGridView)
        Assert.Contains(vars.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells(0).Value) = "Companyname" AndAlso CStr(r.Cells(1).Value) = myCompanyName)
        Dim shown = DirectCast(w.Controls.Find(table, True).Single(), DataGridView).Rows.Count
        w.Close()
        Return shown
    End Function

    ''' <summary>F6: the designer opens (modal) on the same report.</summary>
    Private Shared Sub Design(ByVal f As Form, ByVal report As String)
        Harness.Design(f, report)
        NoError()
    End Sub

    ''' <summary>Stock of a tool: "total | place=quantity ..." from Toolcodemain and Toolcodelocation.</summary>
    Private Shared Function Stock(ByVal code As String) As String
        Dim places = Harness.Rows("Select Locationcode,Locationquan From Toolcodelocation Where Toolcode=@p0 Order By Locationcode", code).Rows.Cast(Of DataRow)().
            Select(Function(r) Trim(CStr(r(0))) & "=" & CDec(r(1)).ToString("0.##"))
        Return CDec(Cell("Select Toolquan From Toolcodemain Where Toolcode=@p0", code)).ToString("0.##") & " | " & String.Join(" ", places)
    End Function

    ''' <summary>Serial numbers of a tool: "SN@place:status ...".</summary>
    Private Shared Function Serials(ByVal code As String) As String
        Return String.Join(" ", Harness.Rows("Select SN,Locationcode,SNstatus From ToolcodeSN Where Toolcode=@p0 Order By SN", code).Rows.Cast(Of DataRow)().
            Select(Function(r) CStr(r(0)) & "@" & Trim(CStr(r(1))) & ":" & CStr(r(2))))
    End Function

    ''' <summary>What the form wrote to the program log, in order: "APSED" (add, print, design, edit, delete).</summary>
    Private Shared Function Logged(ByVal form As String) As String
        Return String.Join("", Harness.Rows("Select Eventdata From Programlog Where Formname=@p0", form).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
    End Function

    ''' <summary>Lines of a lending: "item tool returned/lent status ...".</summary>
    Private Shared Function Lent(ByVal docno As String) As String
        Return String.Join(" ", Harness.Rows("Select Item,Toolcode,Returnquan,Quan,Stockstatus From Opentooldetail Where Docno=@p0 Order By Item", docno).Rows.Cast(Of DataRow)().
            Select(Function(r) r(0) & ":" & CStr(r(1)) & " " & CDec(r(2)).ToString("0.##") & "/" & CDec(r(3)).ToString("0.##") & " " & CStr(r(4))))
    End Function

    ''' <summary>
    ''' A fresh database with the master data the documents use: stores W1/W2, supplier AP1,
    ''' employee EM1 and two tools as Frm_toolcode keeps them (a place row per store): T1 (drill,
    ''' counted, 1 piece or a box of 10) and T2 (meter, one serial number per piece), both kept in
    ''' W1; t1 pieces of T1 in W1, and the serial numbers of T2 given here in W1.
    ''' </summary>
    Private Shared Sub Fresh(ByVal t1 As Decimal, ByVal ParamArray serials As String())
        Harness.ResetDatabase()
        Exec("Insert Into Locationcode Values ('W1','คลังเครื่องมือ'),('W2','รถบริการ')")
        Exec("Insert Into Apcode (Apcode,Aptitle,Apname,Apaddr1) Values ('AP1','บริษัท','เครื่องมือช่าง จำกัด','9 ถนนรามอินทรา')")
        Exec("Insert Into Personcode (Personcode,Persontitle,Personname,Prguser) Values ('EM1','นาย','ช่างหนึ่ง','N')")
        Exec("Insert Into Toolcodemain (Toolcode,Tooldes,Toolcount,Locationmain,Cuttype,Toolsntype,Toolquan) Values " &
             "('T1','สว่านไฟฟ้า','ตัว','W1','Y','N',@p0),('T2','มิเตอร์วัดไฟ','เครื่อง','W1','Y','Y',@p1)", t1, serials.Length)
        Exec("Insert Into Toolcodecount (Toolcode,Toolitem,Usecount,Toolcut,Cost) Values " &
             "('T1',1,'ตัว',1,500),('T1',2,'กล่อง',10,4500),('T2',1,'เครื่อง',1,2000)")
        Exec("Insert Into Toolcodelocation (Toolcode,Locationcode,Locationquan) Values ('T1','W1',@p0),('T1','W2',0),('T2','W1',@p1),('T2','W2',0)", t1, serials.Length)
        For Each sn In serials
            Exec("Insert Into ToolcodeSN (Toolcode,Locationcode,SN,SNstatus) Values ('T2','W1',@p0,'Y')", sn)
        Next
    End Sub

#End Region

#Region "Tool receipt"

    ''' <summary>
    ''' A receipt of three drills, a box of ten drills into W2 (unit and place picked in their
    ''' lookups) and three meters with their serial numbers adds them to stock; found again,
    ''' printed, edited (five drills, one meter less), deleted (stock back to nothing).
    ''' </summary>
    <Fact>
    Public Sub ToolReceipt()
        Fresh(0)
        Dim f = Open(Of Frm_recvtool)("mnuRecvtool")
        SaveEmpty(f, "Recvtoolhead")

        Harness.Click(f.BtnAutorun)
        Assert.Equal("RT00001", f.TxtDocno.Text)
        f.TxtApcode.Text = "AP1"
        Leave(f.TxtApcode)
        Assert.Equal("เครื่องมือช่าง จำกัด", f.TxtApname.Text)
        Dim g = f.GridView
        Type(g, 0, "Toolcode", "T1")
        Assert.Equal("สว่านไฟฟ้า W1 1", Value(g, 0, "Tooldes") & " " & Value(g, 0, "Locationmain") & " " & Num(g, 0, "Quan"))
        Type(g, 0, "Quan", 3D)
        Type(g, 0, "Cost", 500D)
        Pick(Of Frm_seektoolcode)("Toolcode", "T1", Sub(d) Harness.Click(d.BtnSeek))
        CellButton(g, 1, "Toolcode")
        Assert.Equal("T1", Value(g, 1, "Toolcode"))
        Pick(Of Frm_seektoolcount)("Toolitem", "2")
        CellButton(g, 1, "Toolcount")
        Assert.Equal("กล่อง 10", Value(g, 1, "Toolcount") & " " & Num(g, 1, "Addquan"))
        Pick(Of Frm_seektoollocation)("Locationcode", "W2")
        CellButton(g, 1, "Locationmain")
        Assert.Equal("W2", Value(g, 1, "Locationmain"))
        Type(g, 1, "Cost", 4500D)
        For i = 0 To 2
            Type(g, 2 + i, "Toolcode", "T2")
            Type(g, 2 + i, "SN", "SN-" & ChrW(AscW("A"c) + i))
            Type(g, 2 + i, "Cost", 2000D)
        Next
        Assert.Equal(12000D, f.TxtTotalcost.Value)
        Confirm(f, "ToolStripSave")

        Assert.Equal(1, Count("Recvtoolhead", "Docno='RT00001' And Apcode='AP1' And Totalcost=12000"))
        Assert.Equal(5, Count("Recvtooldetail", "Docno='RT00001'"))
        Assert.Equal(1, CInt(Cell("Select Recvtooldocrun From Docno")))
        Assert.Equal("13 | W1=3 W2=10", Stock("T1"))
        Assert.Equal("3 | W1=3 W2=0", Stock("T2"))
        Assert.Equal("SN-A@W1:Y SN-B@W1:Y SN-C@W1:Y", Serials("T2"))

        Seek(Of Frm_seekrecvtool)(f, "BtnSeekcode", "RT00001")
        Assert.Equal("RT00001", f.TxtDocno.Text)
        Assert.Equal("E", ChkMode(f.Text))
        Assert.Equal(5, Print(f, "Rep_recvtool", "View_recvtool"))
        Design(f, "Rep_recvtool")

        Type(g, 0, "Quan", 5D)
        g.FocusedRowHandle = 4
        Harness.Click(f.BtnRemoveitem)
        Confirm(f, "ToolStripSave")
        Assert.Equal(4, Count("Recvtooldetail", "Docno='RT00001'"))
        Assert.Equal("15 | W1=5 W2=10", Stock("T1"))
        Assert.Equal("2 | W1=2 W2=0", Stock("T2"))
        Assert.Equal("SN-A@W1:Y SN-B@W1:Y", Serials("T2"))

        f.TxtDocno.Text = "RT00001"
        Leave(f.TxtDocno)
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Count("Recvtoolhead") + Count("Recvtooldetail"))
        Assert.Equal("0 | W1=0 W2=0", Stock("T1"))
        Assert.Equal("0 | W1=0 W2=0", Stock("T2"))
        Assert.Equal("", Serials("T2"))
        Assert.Equal("APSED", Logged("Frm_recvtool"))
    End Sub

    ''' <summary>
    ''' A tool code typed, erased and typed again on a receipt line is looked up again, and the
    ''' quantity then typed is what the receipt adds to stock.
    ''' </summary>
    <Fact>
    Public Sub ReceiptLineTakesItsCodeAgainAfterTheCodeWasErased()
        Fresh(0)
        Dim f = Open(Of Frm_recvtool)("mnuRecvtool")
        Harness.Click(f.BtnAutorun)
        Dim g = f.GridView
        Type(g, 0, "Toolcode", "T2")
        Type(g, 0, "Toolcode", "")
        Type(g, 0, "Toolcode", "T1")
        Type(g, 0, "Quan", 3D)
        Assert.Equal("สว่านไฟฟ้า 3", Value(g, 0, "Tooldes") & " " & Num(g, 0, "Addquan"))
        Confirm(f, "ToolStripSave")
        Assert.Equal("3 | W1=3 W2=0", Stock("T1"))
    End Sub

#End Region

#Region "Lending tools"

    ''' <summary>
    ''' Lending EM1 four drills and two meters (the first free serial comes with the code; the
    ''' second meter picked in the tool lookup, its serial in the serial lookup) cuts W1 and marks
    ''' the serials lent; found again, printed, edited (two drills), deleted (all back).
    ''' </summary>
    <Fact>
    Public Sub LendingTools()
        Fresh(10, "SN-A", "SN-B", "SN-C")
        Dim f = Open(Of Frm_opentool)("mnuOpentool")
        SaveEmpty(f, "Opentoolhead")

        Harness.Click(f.BtnAutorun)
        Assert.Equal("OT00001", f.TxtDocno.Text)
        f.TxtPersoncode.Text = "EM1"
        Leave(f.TxtPersoncode)
        Assert.Equal("ช่างหนึ่ง", f.TxtPersonname.Text)
        Assert.Equal(0, f.ComboOpentype.SelectedIndex)
        Dim g = f.GridView
        Type(g, 0, "Toolcode", "T1")
        Assert.Equal("สว่านไฟฟ้า W1 500", Value(g, 0, "Tooldes") & " " & Value(g, 0, "Locationmain") & " " & Num(g, 0, "Cost"))
        Type(g, 0, "Quan", 4D)
        Assert.Equal("4", Num(g, 0, "Cutquan"))
        Type(g, 1, "Toolcode", "T2")
        Assert.Equal("W1 SN-A", Value(g, 1, "Locationmain") & " " & Value(g, 1, "SN"))
        Pick(Of Frm_seektooldata)("Toolcode", "T2", Sub(d) Harness.Click(d.BtnSeek))
        CellButton(g, 2, "Toolcode")
        Assert.Equal("T2", Value(g, 2, "Toolcode"))
        Pick(Of Frm_seektoolSN)("SN", "SN-C")
        CellButton(g, 2, "SN")
        Assert.Equal("W1 SN-C", Value(g, 2, "Locationmain") & " " & Value(g, 2, "SN"))
        Assert.Equal(6000D, f.TxtTotalcost.Value)
        Confirm(f, "ToolStripSave")

        Assert.Equal(1, Count("Opentoolhead", "Docno='OT00001' And Personcode='EM1' And Opentype='1' And Totalcost=6000"))
        Assert.Equal("1:T1 0/4 Y 2:T2 0/1 Y 3:T2 0/1 Y", Lent("OT00001"))
        Assert.Equal(1, CInt(Cell("Select Opentooldocrun From Docno")))
        Assert.Equal("6 | W1=6 W2=0", Stock("T1"))
        Assert.Equal("1 | W1=1 W2=0", Stock("T2"))
        Assert.Equal("SN-A@W1:N SN-B@W1:Y SN-C@W1:N", Serials("T2"))

        Seek(Of Frm_seekopentool)(f, "BtnSeekcode", "OT00001")
        Assert.Equal("E", ChkMode(f.Text))
        Assert.Equal(3, Print(f, "Rep_opentool", "View_opentool"))
        Design(f, "Rep_opentool")

        Type(g, 0, "Quan", 2D)
        Confirm(f, "ToolStripSave")
        Assert.Equal("1:T1 0/2 Y 2:T2 0/1 Y 3:T2 0/1 Y", Lent("OT00001"))
        Assert.Equal("8 | W1=8 W2=0", Stock("T1"))
        Assert.Equal("1 | W1=1 W2=0", Stock("T2"))
        Assert.Equal("SN-A@W1:N SN-B@W1:Y SN-C@W1:N", Serials("T2"))

        f.TxtDocno.Text = "OT00001"
        Leave(f.TxtDocno)
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Count("Opentoolhead") + Count("Opentooldetail"))
        Assert.Equal("10 | W1=10 W2=0", Stock("T1"))
        Assert.Equal("3 | W1=3 W2=0", Stock("T2"))
        Assert.Equal("SN-A@W1:Y SN-B@W1:Y SN-C@W1:Y", Serials("T2"))
        Assert.Equal("APSED", Logged("Frm_opentool"))
    End Sub

#End Region

#Region "Tool return"

    ''' <summary>
    ''' Receives drills and meters (serial numbers given) with Frm_recvtool as its user does.
    ''' </summary>
    Private Shared Sub Receive(ByVal drills As Decimal, ByVal ParamArray serials As String())
        Dim f = Open(Of Frm_recvtool)("mnuRecvtool")
        Harness.Click(f.BtnAutorun)
        Dim g = f.GridView
        Type(g, 0, "Toolcode", "T1")
        Type(g, 0, "Quan", drills)
        For i = 0 To serials.Length - 1
            Type(g, 1 + i, "Toolcode", "T2")
            Type(g, 1 + i, "SN", serials(i))
        Next
        Confirm(f, "ToolStripSave")
        f.Close()
    End Sub

    ''' <summary>Lends EM1 drills and the meters of the serial numbers given with Frm_opentool.</summary>
    Private Shared Sub Lend(ByVal drills As Decimal, ByVal ParamArray serials As String())
        Dim f = Open(Of Frm_opentool)("mnuOpentool")
        Harness.Click(f.BtnAutorun)
        f.TxtPersoncode.Text = "EM1"
        Leave(f.TxtPersoncode)
        Dim g = f.GridView
        Type(g, 0, "Toolcode", "T1")
        Type(g, 0, "Quan", drills)
        For i = 0 To serials.Length - 1
            Type(g, 1 + i, "Toolcode", "T2")
            Type(g, 1 + i, "SN", serials(i))
        Next
        Confirm(f, "ToolStripSave")
        f.Close()
    End Sub

    ''' <summary>
    ''' EM1 brings back three of the four
    ''' drills and one of the two meters of lending OT00001 (its open lines taken through the lending
    ''' lookup), which puts them back in W1 and marks what is fully returned; found again, printed,
    ''' edited (the fourth drill too), deleted (all lent again).
    ''' </summary>
    <Fact>
    Public Sub ToolReturn()
        Fresh(0)
        Receive(10, "SN-A", "SN-B")
        Assert.Equal("10 | W1=10 W2=0", Stock("T1"))
        Assert.Equal("2 | W1=2 W2=0", Stock("T2"))
        Assert.Equal("SN-A@W1:Y SN-B@W1:Y", Serials("T2"))
        Lend(4, "SN-A", "SN-B")
        Assert.Equal("1:T1 0/4 Y 2:T2 0/1 Y 3:T2 0/1 Y", Lent("OT00001"))
        Assert.Equal("6 | W1=6 W2=0", Stock("T1"))
        Assert.Equal("0 | W1=0 W2=0", Stock("T2"))
        Assert.Equal("SN-A@W1:N SN-B@W1:N", Serials("T2"))

        Dim f = Open(Of Frm_returntool)("mnuReturntool")
        SaveEmpty(f, "Returntoolhead")
        Harness.Click(f.BtnAutorun)
        Assert.Equal("RN00001", f.TxtDocno.Text)
        Pick(Of Frm_seekopentool)("Docno", "OT00001", Sub(d) Harness.Click(d.BtnSeek))
        Harness.Click(f.BtnSeekopen)
        NoError()
        Assert.Equal("OT00001 EM1 ช่างหนึ่ง", f.TxtRefdoc.Text & " " & f.TxtPersoncode.Text & " " & f.TxtPersonname.Text)
        Dim g = f.GridView
        Assert.Equal(3, g.RowCount)
        Assert.Equal("T1 4 SN-A SN-B", Value(g, 0, "Toolcode") & " " & Num(g, 0, "Quan") & " " & Value(g, 1, "SN") & " " & Value(g, 2, "SN"))
        Type(g, 0, "Quan", 3D)
        g.FocusedRowHandle = 2
        Harness.Click(f.BtnRemoveitem)
        Assert.Equal(3500D, f.TxtTotalcost.Value)
        Confirm(f, "ToolStripSave")

        Assert.Equal(1, Count("Returntoolhead", "Docno='RN00001' And Refdoc='OT00001' And Personcode='EM1' And Totalcost=3500"))
        Assert.Equal(2, Count("Returntooldetail", "Docno='RN00001'"))
        Assert.Equal(1, CInt(Cell("Select Returntooldocrun From Docno")))
        Assert.Equal("1:T1 3/4 Y 2:T2 1/1 N 3:T2 0/1 Y", Lent("OT00001"))
        Assert.Equal("9 | W1=9 W2=0", Stock("T1"))
        Assert.Equal("1 | W1=1 W2=0", Stock("T2"))
        Assert.Equal("SN-A@W1:Y SN-B@W1:N", Serials("T2"))

        Seek(Of Frm_seekreturntool)(f, "BtnSeekcode", "RN00001")
        Assert.Equal("E", ChkMode(f.Text))
        Assert.Equal(2, Print(f, "Rep_returntool", "View_returntool"))
        Design(f, "Rep_returntool")

        Type(g, 0, "Quan", 4D)
        Confirm(f, "ToolStripSave")
        Assert.Equal("1:T1 4/4 N 2:T2 1/1 N 3:T2 0/1 Y", Lent("OT00001"))
        Assert.Equal("10 | W1=10 W2=0", Stock("T1"))
        Assert.Equal("1 | W1=1 W2=0", Stock("T2"))

        f.TxtDocno.Text = "RN00001"
        Leave(f.TxtDocno)
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Count("Returntoolhead") + Count("Returntooldetail"))
        Assert.Equal("1:T1 0/4 Y 2:T2 0/1 Y 3:T2 0/1 Y", Lent("OT00001"))
        Assert.Equal("6 | W1=6 W2=0", Stock("T1"))
        Assert.Equal("0 | W1=0 W2=0", Stock("T2"))
        Assert.Equal("SN-A@W1:N SN-B@W1:N", Serials("T2"))
        Assert.Equal("APSED", Logged("Frm_returntool"))
    End Sub

#End Region

#Region "Rules"

    ''' <summary>
    ''' Editing one lending gives back and cuts again only its own serial numbers: a meter lent on
    ''' another document stays lent, so the next lending cannot take it again.
    ''' </summary>
    <Fact>
    Public Sub EditingALendingLeavesOtherLentSerialsOut()
        Fresh(10, "SN-A", "SN-B", "SN-C")
        Lend(1, "SN-A")
        Lend(1, "SN-B")
        Assert.Equal("SN-A@W1:N SN-B@W1:N SN-C@W1:Y", Serials("T2"))

        Dim f = Open(Of Frm_opentool)("mnuOpentool")
        f.TxtDocno.Text = "OT00001"
        Leave(f.TxtDocno)
        Assert.Equal("E", ChkMode(f.Text))
        Type(f.GridView, 0, "Quan", 3D)
        Confirm(f, "ToolStripSave")
        Assert.Equal("6 | W1=6 W2=0", Stock("T1"))
        Assert.Equal("1 | W1=1 W2=0", Stock("T2"))
        Assert.Equal("SN-A@W1:N SN-B@W1:N SN-C@W1:Y", Serials("T2"))

        ' A meter typed now comes with the one free serial number.
        Type(f.GridView, 0, "Toolcode", "T2")
        Assert.Equal("SN-C", Value(f.GridView, 0, "SN"))
    End Sub

    ''' <summary>
    ''' A receipt takes a serial number only once: one already in stock or already on another line
    ''' is refused with the form's warning and cleared, and a meter line without one is not saved.
    ''' </summary>
    <Fact>
    Public Sub ReceiptTakesEachSerialNumberOnce()
        Fresh(0, "SN-A")
        Dim f = Open(Of Frm_recvtool)("mnuRecvtool")
        Harness.Click(f.BtnAutorun)
        Dim g = f.GridView
        Type(g, 0, "Toolcode", "T2")
        Type(g, 0, "SN", "SN-A")
        Assert.StartsWith("Series สินค้าในรหัสคลังนี้ซ้ำ", Assert.Single(Harness.Messages))
        Assert.Equal("", Value(g, 0, "SN"))
        Type(g, 0, "SN", "SN-X")
        Type(g, 1, "Toolcode", "T2")
        Harness.Clear()
        Type(g, 1, "SN", "SN-X")
        Assert.StartsWith("หมายเลข S/N ซ้ำ", Assert.Single(Harness.Messages))
        Assert.Equal("SN-X|", Value(g, 0, "SN") & "|" & Value(g, 1, "SN"))

        Harness.Clear()
        Confirm(f, "ToolStripSave")
        Assert.Contains(Harness.Messages, Function(m) m.StartsWith("ไม่มีการป้อน Series Number"))
        Assert.Equal(0, Count("Recvtoolhead"))
        Type(g, 1, "SN", "SN-Y")
        Confirm(f, "ToolStripSave")
        Assert.Equal("3 | W1=3 W2=0", Stock("T2"))
        Assert.Equal("SN-A@W1:Y SN-X@W1:Y SN-Y@W1:Y", Serials("T2"))
    End Sub

    ''' <summary>
    ''' A typed document number leaves the running number alone and is refused once it is taken;
    ''' the automatic number is taken from the counter when the document is saved.
    ''' </summary>
    <Fact>
    Public Sub ReceiptNumbersComeFromTheCounterOnlyWhenAutomatic()
        Fresh(0)
        Dim f = Open(Of Frm_recvtool)("mnuRecvtool")
        Dim shown As New List(Of String)
        For Each docno In {"INV-77", "INV-77", ""}
            Harness.Clear()
            If docno = "" Then Harness.Click(f.BtnAutorun) Else f.TxtDocno.Text = docno
            Type(f.GridView, 0, "Toolcode", "T1")
            Confirm(f, "ToolStripSave")
            shown.Add(String.Join("|", Harness.Messages.Skip(1)))
        Next
        Assert.Equal("", shown(0) & shown(2))
        Assert.StartsWith("ข้อมูลซ้ำ", shown(1))
        Assert.Equal({"INV-77", "RT00001"}, Harness.Rows("Select Docno From Recvtoolhead Order By Docno").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        Assert.Equal(1, CInt(Cell("Select Recvtooldocrun From Docno")))
        Assert.Equal("2 | W1=2 W2=0", Stock("T1"))
    End Sub

    ''' <summary>
    ''' What is lent stays open for return until all of it is back: a second return offers only
    ''' what the first left out, and a lending fully returned leaves the return's lending lookup
    ''' (the lending form still finds it).
    ''' </summary>
    <Fact>
    Public Sub ReturnsOfferWhatIsStillLent()
        Fresh(10, "SN-A")
        Lend(4, "SN-A")
        Dim lending As Func(Of Frm_returntool, List(Of String)) =
            Function(r)
                Dim rows = Pick(Of Frm_seekopentool)("Docno", "OT00001", Sub(d) Harness.Click(d.BtnSeek))
                Harness.Click(r.BtnSeekopen)
                NoError()
                Return rows
            End Function

        Dim f = Open(Of Frm_returntool)("mnuReturntool")
        Harness.Click(f.BtnAutorun)
        lending(f)
        Type(f.GridView, 0, "Quan", 1D)
        f.GridView.FocusedRowHandle = 1
        Harness.Click(f.BtnRemoveitem)
        Confirm(f, "ToolStripSave")
        Assert.Equal("1:T1 1/4 Y 2:T2 0/1 Y", Lent("OT00001"))

        Harness.Click(f.BtnAutorun)
        Assert.Equal({"OT00001"}, lending(f))
        Dim g = f.GridView
        Assert.Equal("T1 3 | T2 1 SN-A", Value(g, 0, "Toolcode") & " " & Num(g, 0, "Quan") & " | " & Value(g, 1, "Toolcode") & " " & Num(g, 1, "Quan") & " " & Value(g, 1, "SN"))
        Confirm(f, "ToolStripSave")
        Assert.Equal("RN00002", Cell("Select Max(Docno) From Returntoolhead"))
        Assert.Equal("1:T1 4/4 N 2:T2 1/1 N", Lent("OT00001"))
        Assert.Equal("10 | W1=10 W2=0", Stock("T1"))
        Assert.Equal("SN-A@W1:Y", Serials("T2"))

        Harness.Click(f.BtnAutorun)
        Assert.Empty(lending(f))
        Dim o = Open(Of Frm_opentool)("mnuOpentool")
        Seek(Of Frm_seekopentool)(o, "BtnSeekcode", "OT00001")
    End Sub

#End Region

    ''' <summary>A meter found by its serial number (serial search in Frm_seektooldata) is lent with a serial number.</summary>
    <Fact>
    Public Sub LendingLineFoundBySerialNumberTakesASerial()
        Fresh(0, "SN-A", "SN-B")
        Dim f = Open(Of Frm_opentool)("mnuOpentool")
        Pick(Of Frm_seektooldata)("Toolcode", "T2",
            Sub(d)
                d.RadioButton4.Checked = True
                d.TxtSeek.Text = "SN-B"
                Harness.Click(d.BtnSeek)
            End Sub)
        CellButton(f.GridView, 0, "Toolcode")
        Assert.Equal("T2 W1 SN-A", Value(f.GridView, 0, "Toolcode") & " " & Value(f.GridView, 0, "Locationmain") & " " & Value(f.GridView, 0, "SN"))
    End Sub

End Class

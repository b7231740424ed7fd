' Forms the program opened but lacked: the company profile, the issue report
' and the layer / box / channel lookups of the item master, each run from its caller.
Imports System.Reflection
Imports DevExpress.XtraGrid.Views.Base
Imports Xunit

Public Class LackedFormsTests

    <Fact>
    Public Sub CompanyProfileSavedAndLoadedAtNextLogin()
        Harness.ResetDatabase()
        Dim f = Open(Of Frm_company)("ToolsBtnCompany")
        Assert.Equal(CStr(Harness.Rows("Select Companyname From Company").Rows(0)(0)), f.TxtCompanyname.Text)
        f.TxtCompanyname.Text = "บริษัท ทดสอบ จำกัด"
        f.TxtCompanySname.Text = "TST"
        f.TxtCompanytel.Text = "02-123-4567"
        f.TxtTaxrate.Value = 10
        f.ComboPrintbilltype.SelectedIndex = 2
        Harness.Answer(DialogResult.Yes)
        Key(f, Keys.F2)
        Dim row = Harness.Rows("Select * From Company").Rows
        Assert.Equal(1, row.Count)
        Assert.Equal("TST", row(0)("CompanySname"))
        Assert.Equal(10D, CDec(row(0)("Taxrate")))
        Assert.Equal("3", row(0)("Printbilltype"))

        ' The next login (the main window's login command) loads the row into the globals.
        Dim main = Harness.LoggedIn()
        Harness.OnDialog(Of Frm_login)(Sub(l) Harness.LogIn(l))
        Harness.Click(main.BtnQLogin)
        Harness.WaitFor(Function() myCompanySName = "TST", "the company row at login")
        Assert.Equal("บริษัท ทดสอบ จำกัด", myCompanyName)
        Assert.Equal("02-123-4567", myCompanyTel)
        Assert.Equal(10D, myTaxrate)
        Assert.Equal("3", myPrintbilltype)

        ' The globals outlive the test: log in again on the seed company for the tests after it.
        Harness.ResetDatabase()
        Harness.OnDialog(Of Frm_login)(Sub(l) Harness.LogIn(l))
        Harness.Click(main.BtnQLogin)
        Harness.WaitFor(Function() myTaxrate = 7D, "the seed company at login")
    End Sub

    <Fact>
    Public Sub IssueReportListsTheIssueDocuments()
        Harness.ResetDatabase()
        Harness.Rows("Insert Into Openhead(Docno,Days,Opentype,JobNo,Personcode,Carcode) Values ('OP001',CurDate(),'1','J001','P01','C01'),('OP002',CurDate(),'2','','P02','C02'),('OP000','2001-01-01','1','J001','P01','C01')")
        Harness.Rows("Insert Into Opendetail(Docno,Item,Stcode,Stdes,Quan,Cutquan) Values ('OP001',1,'S1','Part 1',1,1),('OP002',1,'S2','Part 2',2,2),('OP000',1,'S3','Part 3',3,3)")
        Dim f = Open(Of Frm_repopen)("mnuRepopen")
        Dim w = Key(f, Keys.F5)
        Assert.NotNull(w)
        Assert.Equal("Rep_openbyday", w.Name)
        Dim grid = DirectCast(w.Controls.Find("View_open", True).Single(), DataGridView)
        Assert.Equal({"OP001", "OP002"}, grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Docno").Value)).ToArray())
        w.Close()

        ' By person: only that person's issue in the range.
        f.RadioButton2.Checked = True
        Harness.Click(f.RadioButton2)
        f.TxtCode1.Text = "P02"
        w = Key(f, Keys.F5)
        Assert.Equal("Rep_openbyperson", w.Name)
        grid = DirectCast(w.Controls.Find("View_open", True).Single(), DataGridView)
        Assert.Equal({"OP002"}, grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Docno").Value)).ToArray())
        w.Close()
        Assert.DoesNotContain(Harness.Messages, Function(m) m.StartsWith("ไม่สามารถจัดการข้อมูล"))
    End Sub

    <Theory>
    <InlineData("Layer", "BtnLayer", "StLayer")>
    <InlineData("Box", "BtnBox", "StBox")>
    <InlineData("Channel", "BtnChannel", "StChannel")>
    Public Sub ItemStorageLookupReturnsTheChosenCode(ByVal table As String, ByVal button As String, ByVal column As String)
        Harness.ResetDatabase()
        Harness.Rows("Insert Into " & table & " Values ('A-1'),('B-2')")
        Dim f = Open(Of Frm_stcode)("mnuStcode")
        Harness.Click(Part(f, "BtnAddItemStcodelocation"))
        Dim view = DirectCast(Part(f, "GridViewLocation"), ColumnView)
        Dim listed As Integer = -1
        Harness.OnDialog(Of Form)(
            Sub(d)
                Assert.Equal("Frm_seek" & table.ToLower(), d.Name)
                Dim seek = DirectCast(Part(d, "GridView"), ColumnView)
                listed = seek.RowCount
                DoubleClickRow(seek, 1)
            End Sub)
        Dim btn = Part(f, button)
        btn.GetType().GetMethod("RaiseButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(btn, {btn})
        Harness.WaitFor(Function() listed >= 0, "the lookup")
        Assert.Equal(2, listed)
        Assert.Equal("B-2", CStr(view.GetFocusedRowCellValue(column)))
    End Sub

End Class

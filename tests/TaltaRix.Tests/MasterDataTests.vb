' Master-data jobs, each run as its user runs it: the main window's command
' opens the form, the form's own buttons add, find (seek dialog), edit, print, design and delete,
' and the test database shows what was written. Then the rules the jobs rest on: running codes
' from Docno, stock taken from serial numbers, the per-form rights.
Imports DevExpress.XtraGrid.Views.Base
Imports Xunit

Public Class MasterDataTests

#Region "Helpers"

    ''' <summary>Writes a grid cell as the user's edit does.</summary>
    Private Shared Sub SetCell(ByVal view As ColumnView, ByVal rowHandle As Integer, ByVal field As String, ByVal value As Object)
        view.SetRowCellValue(rowHandle, view.Columns(field), value)
    End Sub

    Private Shared mFound As Integer

    ''' <summary>
    ''' For the next lookup dialog: type text, search with its own button and double-click the
    ''' single row found (the way a seek dialog hands back its choice).
    ''' </summary>
    Private Shared Sub Pick(ByVal text As String, Optional ByVal box As String = "TxtSeek", Optional ByVal search As String = "BtnSeek")
        mFound = -1
        Harness.OnDialog(Of Form)(
            Sub(d)
                Assert.StartsWith("Frm_seek", d.GetType().Name)
                DirectCast(Part(d, box), TextBox).Text = text
                Harness.Click(Part(d, search))
                Dim view = DirectCast(Part(d, "GridView"), ColumnView)
                mFound = view.RowCount
                DoubleClickRow(view, 0)
            End Sub)
    End Sub

    ''' <summary>The form's seek button, then the lookup as in Pick.</summary>
    Private Shared Sub Seek(ByVal f As Form, ByVal button As String, ByVal text As String)
        Pick(text)
        Harness.Click(Part(f, button))
        Assert.Equal(1, mFound)
    End Sub

    ''' <summary>The button of a grid cell's editor, then the lookup as in Pick.</summary>
    Private Shared Sub SeekInCell(ByVal editor As Object, ByVal text As String, Optional ByVal box As String = "TxtSeek", Optional ByVal search As String = "BtnSeek")
        Pick(text, box, search)
        Raise(editor, "ButtonClick", New DevExpress.XtraEditors.Controls.ButtonPressedEventArgs(New DevExpress.XtraEditors.Controls.EditorButton()))
        Application.DoEvents()
        Assert.Equal(1, mFound)
    End Sub

    ''' <summary>F5: the report window shows the form's variables and its tables; returns the first.</summary>
    Private Shared Function Print(ByVal f As Form, ByVal report As String) As DataTable
        Dim w = Key(f, Keys.F5)
        Assert.NotNull(w)
        Assert.Equal(report, w.Name)
        Dim grids = w.Controls.Find("Variables", True).Concat(Descendants(w).OfType(Of DataGridView)()).Cast(Of DataGridView)().Distinct().ToList()
        Dim vars = DirectCast(grids(0).DataSource, DataTable)
        Assert.Contains(vars.Rows.Cast(Of DataRow)(), Function(r) CStr(r(0)) = "Companyname" AndAlso CStr(r(1)) = myCompanyName)
        Dim first = DirectCast(grids(1).DataSource, DataTable)
        w.Close()
        Return first
    End Function

    ''' <summary>The user picks a small PNG in the form's file dialog (BtnOpenFile); its path.</summary>
    Private Shared Function ChoosePicture(ByVal f As Form) As String
        Dim pic = IO.Path.Combine(IO.Path.GetTempPath(), "md-picture.png")
        Using b As New Bitmap(8, 6)
            b.Save(pic, Imaging.ImageFormat.Png)
        End Using
        Dim dialog = DirectCast(Part(f, "OpenFileDialog"), OpenFileDialog)
        Harness.OnDialog(Of Form)(Sub(d)
                                      dialog.FileName = pic
                                      d.DialogResult = DialogResult.OK
                                  End Sub)
        Harness.Click(Part(f, "BtnOpenFile"))
        Return pic
    End Function

    Private Shared Sub Fresh()
        Harness.ResetDatabase()
    End Sub

#End Region

#Region "Code lists: one code, descriptions, seek dialog"

    ''' <summary>
    ''' The code forms: table T has the code column T and the description columns fields; the form
    ''' has TxtT and Txt+field, BtnSeek opens Frm_seekt; Rep_t.mrt lists the rows (rows printed: all,
    ''' or only the code on screen for the fault codes).
    ''' </summary>
    <Theory>
    <InlineData("mnuArgroupcode", "Argroupcode", "Argroupdes", 2)>
    <InlineData("mnuApgroupcode", "Apgroupcode", "Apgroupdes", 2)>
    <InlineData("mnuPdcode", "Pdcode", "Pddes", 2)>
    <InlineData("mnuMachinelocationcode", "Machinelocationcode", "Machinelocationdes", 2)>
    <InlineData("mnuBrandcode", "Brandcode", "Branddes", 2)>
    <InlineData("mnuStgroupcode", "Stgroupcode", "Stgroupdes", 2)>
    <InlineData("mnuLocationcode", "Locationcode", "Locationdes", 2)>
    <InlineData("mnuCarcode", "Carcode", "Carbrand,Carclass,Carmodel,Carcolor,Carregno", 2)>
    <InlineData("mnuErrorcode", "Errorcode", "Errdes1,Errdes2,Repairdes1,Repairdes5,Brandcode,Branddes,Pdcode,Pddes", 1)>
    <InlineData("mnuSubstatuscode", "Substatuscode", "Substatusdes", 2)>
    <InlineData("mnuCancelcode", "Cancelcode", "Canceldes1,Canceldes2", 2)>
    Public Sub CodeListJob(ByVal command As String, ByVal table As String, ByVal fields As String, ByVal printed As Integer)
        Fresh()
        Dim f = Open(Of Form)(command)
        Assert.Equal("Frm_" & table.ToLower(), f.Name)
        Dim des = fields.Split(","c)
        Dim box = Function(name As String) DirectCast(Part(f, "Txt" & name), TextBox)
        SaveEmpty(f, table)

        ' Two rows of the user's own input (the first description word is searched for later).
        For Each row In {New With {.Code = "K1", .Word = "Alpha"}, New With {.Code = "K2", .Word = "Bravo"}}
            box(table).Text = row.Code
            For i = 0 To des.Length - 1
                box(des(i)).Text = row.Word & " " & des(i) & " ทดสอบ"
            Next
            Confirm(f, "ToolStripSave")
            Assert.Equal("", box(table).Text)
        Next
        Dim stored = Harness.Rows("Select * From " & table & " Order By " & table)
        Assert.Equal({"K1", "K2"}, stored.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(table))).ToArray())
        For Each d In des
            Assert.Equal("Bravo " & d & " ทดสอบ", CStr(stored.Rows(1)(d)))
        Next

        ' The same code again is refused.
        box(table).Text = "K1"
        Harness.Clear()
        Harness.Answer(DialogResult.Yes)
        Harness.Click(Part(f, "ToolStripSave"))
        Assert.Equal(2, Harness.Messages.Count)
        Assert.Contains("ซ้ำ", Harness.Messages(1))
        Assert.Equal(2, Harness.Rows("Select * From " & table).Rows.Count)
        Harness.Click(Part(f, "ToolStripClear"))

        ' Found again through the lookup: the form shows the row in edit mode.
        Seek(f, "BtnSeek", "Bravo")
        Assert.Equal("K2", box(table).Text)
        Assert.Equal("Bravo " & des(0) & " ทดสอบ", box(des(0)).Text)
        Assert.Equal("E", ChkMode(f.Text))

        Assert.Equal(printed, Print(f, "Rep_" & table.ToLower()).Rows.Count)
        Design(f, "Rep_" & table.ToLower())

        box(des(0)).Text = "Charlie แก้ไข"
        If table = "Errorcode" Then
            ' A fault code's brand and product group come from their lookups.
            Exec("Insert Into Brandcode Values ('BR9','Brand nine')")
            Exec("Insert Into Pdcode Values ('PD9','Printer')")
            Seek(f, "BtnSeekBrandcode", "nine")
            Seek(f, "BtnSeekPdcode", "Printer")
            Assert.Equal("Brand nine", box("Branddes").Text)
        End If
        Confirm(f, "ToolStripSave")
        Assert.Equal("Charlie แก้ไข", Cell("Select " & des(0) & " From " & table & " Where " & table & "='K2'"))
        If table = "Errorcode" Then Assert.Equal("BR9|PD9|Printer", Cell("Select Concat(Brandcode,'|',Pdcode,'|',Pddes) From Errorcode Where Errorcode='K2'"))
        Assert.Equal("A", ChkMode(f.Text))

        box(table).Text = "K1"
        Confirm(f, "ToolStripDel")
        Assert.Equal({"K2"}, Harness.Rows("Select * From " & table).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(table))).ToArray())
        Assert.Equal("", box(table).Text)
    End Sub

    ''' <summary>
    ''' With the clear-after-save setting off, an edited code stays on screen in edit mode: saving
    ''' it again updates the same row.
    ''' </summary>
    <Theory>
    <InlineData("mnuCarcode", "Carcode", "Carbrand")>
    <InlineData("mnuBrandcode", "Brandcode", "Branddes")>
    <InlineData("mnuMachinelocationcode", "Machinelocationcode", "Machinelocationdes")>
    <InlineData("mnuLocationcode", "Locationcode", "Locationdes")>
    <InlineData("mnuErrorcode", "Errorcode", "Errdes1")>
    Public Sub EditedCodeSavesAgainWithoutClear(ByVal command As String, ByVal table As String, ByVal field As String)
        Fresh()
        Exec("Insert Into " & table & " (" & table & "," & field & ") Values ('K1','Alpha')")
        Dim f = Open(Of Form)(command)
        Dim keep = myClearText
        myClearText = "N"
        Harness.Clear()
        Try
            Seek(f, "BtnSeek", "Alpha")
            For Each word In {"Bravo", "Charlie"}
                DirectCast(Part(f, "Txt" & field), TextBox).Text = word
                Harness.Clear()
                Confirm(f, "ToolStripSave")
                Assert.Single(Harness.Messages)
                Assert.Equal(word, Cell("Select " & field & " From " & table & " Where " & table & "='K1'"))
            Next
        Finally
            myClearText = keep
        End Try
    End Sub

#End Region

#Region "Lists edited in a grid"

    ''' <summary>
    ''' Layers, boxes, channels and repair positions: the whole table is one grid; the first save
    ''' inserts the rows, a later one replaces the list, delete empties the table.
    ''' </summary>
    <Theory>
    <InlineData("mnuLayer", "Layer")>
    <InlineData("mnuBox", "Box")>
    <InlineData("mnuChannel", "Channel")>
    <InlineData("mnuRepairposition", "Repairposition")>
    Public Sub GridListJob(ByVal command As String, ByVal table As String)
        Fresh()
        Dim f = Open(Of Form)(command)
        Dim view = DirectCast(Part(f, "GridView"), ColumnView)
        Dim list = Function() Harness.Rows("Select * From " & table & " Order By " & table).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray()

        For Each value As String In {"A-1", "B-2"}
            If view.RowCount = 0 OrElse CStr(view.GetRowCellValue(view.RowCount - 1, table) & "") <> "" Then Harness.Click(Part(f, "BtnAddItem"))
            SetCell(view, view.RowCount - 1, table, value)
        Next
        Confirm(f, "ToolStripSave")
        Assert.Equal({"A-1", "B-2"}, list())
        Assert.Equal(2, view.RowCount)

        Assert.Equal(2, Print(f, "Rep_" & table.ToLower()).Rows.Count)
        Design(f, "Rep_" & table.ToLower())

        ' The grid is the list: a changed and a removed row reach the table on the next save.
        SetCell(view, 0, table, "A-9")
        view.FocusedRowHandle = 1
        Harness.Click(Part(f, "BtnRemoveItem"))
        Harness.Click(Part(f, "BtnAddItem"))
        SetCell(view, view.RowCount - 1, table, "C-3")
        Confirm(f, "ToolStripSave")
        Assert.Equal({"A-9", "C-3"}, list())

        Confirm(f, "ToolStripDel")
        Assert.Empty(list())
    End Sub

    ''' <summary>With the clear-after-save setting off, a list saved once is replaced by the next save.</summary>
    <Theory>
    <InlineData("mnuLayer", "Layer")>
    <InlineData("mnuBox", "Box")>
    <InlineData("mnuChannel", "Channel")>
    Public Sub GridListSavesAgainWithoutClear(ByVal command As String, ByVal table As String)
        Fresh()
        Dim f = Open(Of Form)(command)
        Dim view = DirectCast(Part(f, "GridView"), ColumnView)
        Dim keep = myClearText
        myClearText = "N"
        Try
            If view.RowCount = 0 OrElse CStr(view.GetRowCellValue(view.RowCount - 1, table) & "") <> "" Then Harness.Click(Part(f, "BtnAddItem"))
            SetCell(view, view.RowCount - 1, table, "A-1")
            Confirm(f, "ToolStripSave")
            SetCell(view, 0, table, "A-9")
            Confirm(f, "ToolStripSave")
            Assert.Equal({"A-9"}, Harness.Rows("Select * From " & table).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        Finally
            myClearText = keep
        End Try
    End Sub

#End Region

#Region "Customers and suppliers with phones and contacts"

    ''' <summary>
    ''' A customer (supplier) with the running code, a group, a phone, a contact and a picture, and
    ''' a second one with a typed code; found by name, printed, edited (address, phones), deleted
    ''' with its phones and contacts.
    ''' </summary>
    <Theory>
    <InlineData("mnuArcode", "Ar", "BtnAutorun", "BtnSeekcode", "BtnAddPhone")>
    <InlineData("mnuApcode", "Ap", "BtnRundoc", "BtnSeek", "BtnAddItem")>
    Public Sub PartnerJob(ByVal command As String, ByVal p As String, ByVal autorun As String, ByVal seekButton As String, ByVal addPhone As String)
        Fresh()
        Exec("Insert Into " & p & "groupcode Values ('G1','กลุ่มหนึ่ง')")
        Dim f = Open(Of Form)(command)
        Dim box = Function(name As String) DirectCast(Part(f, "Txt" & p & name), TextBox)
        SaveEmpty(f, p & "code")

        ' The first one takes the running code; it has a phone and a contact person.
        Harness.Click(Part(f, autorun))
        Assert.Equal(p.ToUpper() & "00001", box("code").Text)
        box("name").Text = "สมชาย ใจดี"
        box("addr1").Text = "1 ถนนสุขุมวิท"
        DirectCast(Part(f, "Combo" & p & "type"), ComboBox).SelectedIndex = 1
        Dim phones = DirectCast(Part(f, "GridView"), ColumnView)
        SetCell(phones, 0, p & "phonetype", "1 = มือถือ")
        SetCell(phones, 0, p & "phoneno", "0812345678")
        Dim people = DirectCast(Part(f, "GridViewContact"), ColumnView)
        SetCell(people, 0, p & "contactname", "มาลี")
        SetCell(people, 0, p & "contacttel", "021234567")
        ' A picture chosen in the file dialog is kept with the record.
        Dim pic = ChoosePicture(f)
        Confirm(f, "ToolStripSave")

        box("code").Text = "X-2"
        box("name").Text = "Wichai Trading"
        Confirm(f, "ToolStripSave")

        Dim code1 = p.ToUpper() & "00001"
        Dim one = Harness.Rows("Select * From " & p & "code Where " & p & "code=@p0", code1)
        Assert.Equal(1, one.Rows.Count)
        Assert.Equal("สมชาย ใจดี", one.Rows(0)(p & "name"))
        Assert.Equal("2", one.Rows(0)(p & "type"))
        Assert.Equal("G1", Trim(CStr(one.Rows(0)(p & "groupcode"))))
        Assert.Equal(1, CInt(Cell("Select " & p & "docrun From Docno")))
        Assert.Equal("0812345678", Cell("Select " & p & "phoneno From " & p & "phone Where " & p & "code=@p0 And " & p & "phonetype='1'", code1))
        Assert.Equal("มาลี", Cell("Select " & p & "contactname From " & p & "contact Where " & p & "code=@p0", code1))
        Assert.Equal(2, Harness.Rows("Select * From " & p & "code").Rows.Count)
        Assert.Equal(IO.File.ReadAllBytes(pic), DirectCast(one.Rows(0)(p & "picture"), Byte()))

        ' Found by name in the lookup, printed, edited.
        Seek(f, seekButton, "Wichai")
        Assert.Equal("X-2", box("code").Text)
        Assert.Equal(1, Print(f, "Rep_" & p.ToLower() & "code").Rows.Count)
        Design(f, "Rep_" & p.ToLower() & "code")
        box("addr1").Text = "99 ถนนพระราม 4"
        Harness.Click(Part(f, addPhone))
        SetCell(phones, phones.RowCount - 1, p & "phoneno", "029999999")
        Confirm(f, "ToolStripSave")
        Assert.Equal("99 ถนนพระราม 4", Cell("Select " & p & "addr1 From " & p & "code Where " & p & "code='X-2'"))
        Assert.Equal("029999999", Cell("Select " & p & "phoneno From " & p & "phone Where " & p & "code='X-2'"))

        Seek(f, seekButton, "สมชาย")
        Assert.Equal(code1, box("code").Text)
        Assert.Contains(Descendants(f).OfType(Of PictureBox)(), Function(x) x.Image IsNot Nothing AndAlso x.Image.Width = 8)
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Harness.Rows("Select * From " & p & "code Where " & p & "code=@p0", code1).Rows.Count)
        Assert.Equal(0, Harness.Rows("Select * From " & p & "phone Where " & p & "code=@p0", code1).Rows.Count)
        Assert.Equal(0, Harness.Rows("Select * From " & p & "contact Where " & p & "code=@p0", code1).Rows.Count)
    End Sub

    ''' <summary>
    ''' Where the decimal separator is a comma, a customer (supplier) with a credit amount that has
    ''' a fraction is added, found and edited; the table holds each amount.
    ''' </summary>
    <Theory>
    <InlineData("mnuArcode", "Ar", "BtnSeekcode")>
    <InlineData("mnuApcode", "Ap", "BtnSeek")>
    Public Sub CreditWithAFractionSavesWhereTheDecimalSeparatorIsAComma(ByVal command As String, ByVal p As String, ByVal seekButton As String)
        Fresh()
        Dim saved = Threading.Thread.CurrentThread.CurrentCulture
        Dim comma = DirectCast(saved.Clone(), Globalization.CultureInfo)
        comma.NumberFormat.NumberDecimalSeparator = ","
        Try
            Threading.Thread.CurrentThread.CurrentCulture = comma
            Dim f = Open(Of Form)(command)
            Dim credit = DirectCast(Part(f, "Txt" & p & "creditmoney"), DevExpress.XtraEditors.CalcEdit)
            Dim stored = Function() CDec(Cell("Select " & p & "creditmoney From " & p & "code Where " & p & "code='CR-1'"))
            DirectCast(Part(f, "Txt" & p & "code"), TextBox).Text = "CR-1"
            DirectCast(Part(f, "Txt" & p & "name"), TextBox).Text = "Credit Trading"
            credit.Value = 1500.5D
            Confirm(f, "ToolStripSave")
            Assert.Equal(1500.5D, stored())
            Seek(f, seekButton, "Credit")
            credit.Value = 2500.75D
            Confirm(f, "ToolStripSave")
            Assert.Equal(2500.75D, stored())
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = saved
        End Try
    End Sub

#End Region

#Region "Goods/parts and tools"

    ''' <summary>An item with two units, stock in two places, found, printed, edited, deleted.</summary>
    <Fact>
    Public Sub GoodsAndParts()
        Fresh()
        Exec("Insert Into Stgroupcode Values ('SG','อะไหล่')")
        Exec("Insert Into Pdcode Values ('PD','โทรศัพท์')")
        Exec("Insert Into Brandcode Values ('BR','Brand')")
        Exec("Insert Into Locationcode Values ('W1','คลังหนึ่ง'),('W2','คลังสอง')")
        Exec("Insert Into Layer Values ('L1')")
        Exec("Insert Into Box Values ('BX1')")
        Exec("Insert Into Channel Values ('CH1')")
        Dim f = Open(Of Frm_stcode)("mnuStcode")
        SaveEmpty(f, "Stcodemain")

        Harness.Click(f.BtnAutorun)
        Assert.Equal("ST00001", f.TxtStcode.Text)
        f.TxtStdes.Text = "จอ LCD รุ่นทดสอบ"
        f.TxtStcount.Text = "ชิ้น"
        Leave(f.TxtStcount)
        SetCell(f.GridView, 0, "PriceA", 150D)
        Harness.Click(f.BtnAddItem)
        Dim u = f.GridView.RowCount - 1
        SetCell(f.GridView, u, "Usecount", "กล่อง")
        SetCell(f.GridView, u, "Stcut", 10D)
        SetCell(f.GridView, u, "PriceA", 1400D)
        SetCell(f.GridViewLocation, 0, "Locationquan", 5D)
        ' The second place is picked through the lookups of the grid's cells.
        Harness.Click(f.BtnAddItemStcodelocation)
        Dim l = f.GridViewLocation.RowCount - 1
        Assert.Equal(l, f.GridViewLocation.FocusedRowHandle)
        SeekInCell(f.RpLocationcode, "สอง")
        SeekInCell(f.BtnLayer, "L", "TxtDes", "BtnSeekcode")
        SeekInCell(f.BtnBox, "X", "TxtDes", "BtnSeekcode")
        SeekInCell(f.BtnChannel, "H", "TxtDes", "BtnSeekcode")
        SetCell(f.GridViewLocation, l, "Locationquan", 3D)
        ChoosePicture(f)
        Confirm(f, "ToolStripSave")

        Dim item = Harness.Rows("Select * From Stcodemain Where Stcode='ST00001'")
        Assert.Equal(1, item.Rows.Count)
        Assert.Equal("SG", Trim(CStr(item.Rows(0)("Stgroupcode"))))
        Assert.Equal("W1", Trim(CStr(item.Rows(0)("Locationmain"))))
        Assert.Equal(1, CInt(Cell("Select Stcoderun From Docno")))
        Assert.Equal({"1 ชิ้น 1 150", "2 กล่อง 10 1400"},
                     Harness.Rows("Select Stitem,Usecount,Stcut,PriceA From Stcodecount Where Stcode='ST00001' Order By Stitem").Rows.Cast(Of DataRow)().
                         Select(Function(r) CInt(r(0)) & " " & CStr(r(1)) & " " & CDec(r(2)).ToString("0") & " " & CDec(r(3)).ToString("0")).ToArray())
        Assert.Equal({"W1||||5", "W2|L1|BX1|CH1|3"},
                     Harness.Rows("Select * From Stcodelocation Where Stcode='ST00001' Order By Locationcode").Rows.Cast(Of DataRow)().
                         Select(Function(r) String.Join("|", Trim(CStr(r("Locationcode"))), r("StLayer"), r("StBox"), r("StChannel"), CDec(r("Locationquan")).ToString("0"))).ToArray())

        f.TxtStcode.Text = "P-2"
        f.TxtStdes.Text = "สายไฟ"
        f.TxtStcount.Text = "เส้น"
        Leave(f.TxtStcount)
        Confirm(f, "ToolStripSave")
        Assert.Equal(2, Harness.Rows("Select * From Stcodemain").Rows.Count)
        ' The first item's picture stays with it alone.
        Assert.NotNull(Cell("Select Stpicture From Stcodemain Where Stcode='ST00001'"))
        Assert.True(IsDBNull(Cell("Select Stpicture From Stcodemain Where Stcode='P-2'")))

        Seek(f, "BtnSeekcode", "LCD")
        Assert.Equal("ST00001", f.TxtStcode.Text)
        Assert.Equal(2, f.GridView.RowCount)
        Assert.Equal(1, Print(f, "Rep_stcode").Rows.Count)
        Design(f, "Rep_stcode")
        f.TxtStdes.Text = "จอ LCD แก้ไข"
        SetCell(f.GridViewLocation, 0, "Locationquan", 7D)
        Confirm(f, "ToolStripSave")
        Assert.Equal("จอ LCD แก้ไข", Cell("Select Stdes From Stcodemain Where Stcode='ST00001'"))
        Assert.Equal(7D, CDec(Cell("Select Locationquan From Stcodelocation Where Stcode='ST00001' And Locationcode='W1'")))
        Assert.Equal(2, CInt(Cell("Select Count(*) From Stcodecount Where Stcode='ST00001'")))

        f.TxtStcode.Text = "ST00001"
        Confirm(f, "ToolStripDel")
        For Each t In {"Stcodemain", "Stcodecount", "Stcodelocation", "StcodeSN"}
            Assert.Equal(0, CInt(Cell("Select Count(*) From " & t & " Where Stcode='ST00001'")))
        Next
    End Sub

    ''' <summary>A tool kept by serial number (its stock counts the serials in the store), found, printed, edited, deleted.</summary>
    <Fact>
    Public Sub Tools()
        Fresh()
        Exec("Insert Into Brandcode Values ('BR','Brand')")
        Exec("Insert Into Locationcode Values ('W1','คลังหนึ่ง')")
        Dim f = Open(Of Frm_toolcode)("mnuToolcode")
        SaveEmpty(f, "Toolcodemain")

        Harness.Click(f.BtnAutorun)
        Assert.Equal("TL00001", f.TxtToolcode.Text)
        f.TxtTooldes.Text = "สว่านไฟฟ้า"
        f.TxtToolcount.Text = "ตัว"
        Leave(f.TxtToolcount)
        f.ComboToolsntype.SelectedIndex = f.ComboToolsntype.FindStringExact("Y")
        For Each sn In {"D-01", "D-02", "D-03"}
            If f.GridViewSN.RowCount = 0 OrElse CStr(f.GridViewSN.GetRowCellValue(f.GridViewSN.RowCount - 1, "SN") & "") <> "" Then Harness.Click(f.BtnAdditemSN)
            Dim h = f.GridViewSN.RowCount - 1
            SetCell(f.GridViewSN, h, "Locationcode", "W1")
            SetCell(f.GridViewSN, h, "SN", sn)
            SetCell(f.GridViewSN, h, "SNstatus", If(sn = "D-03", "N", "Y"))
        Next
        Confirm(f, "ToolStripSave")
        f.TxtToolcode.Text = "T-2"
        f.TxtTooldes.Text = "ไขควง"
        f.TxtToolcount.Text = "อัน"
        Leave(f.TxtToolcount)
        Confirm(f, "ToolStripSave")

        Assert.Equal(2, Harness.Rows("Select * From Toolcodemain").Rows.Count)
        Assert.Equal(1, CInt(Cell("Select Toolcoderun From Docno")))
        Assert.Equal("ตัว", Cell("Select Usecount From Toolcodecount Where Toolcode='TL00001' And Toolitem='1'"))
        Assert.Equal(3, CInt(Cell("Select Count(*) From ToolcodeSN Where Toolcode='TL00001'")))
        Assert.Equal(2D, CDec(Cell("Select Locationquan From Toolcodelocation Where Toolcode='TL00001' And Locationcode='W1'")))
        Assert.Equal(2D, CDec(Cell("Select Toolquan From Toolcodemain Where Toolcode='TL00001'")))

        Seek(f, "BtnSeekcode", "สว่าน")
        Assert.Equal("TL00001", f.TxtToolcode.Text)
        Assert.Equal(1, Print(f, "Rep_toolcode").Rows.Count)
        Design(f, "Rep_toolcode")
        f.TxtTooldes.Text = "สว่านแก้ไข"
        Confirm(f, "ToolStripSave")
        Assert.Equal("สว่านแก้ไข", Cell("Select Tooldes From Toolcodemain Where Toolcode='TL00001'"))

        f.TxtToolcode.Text = "TL00001"
        Confirm(f, "ToolStripDel")
        For Each t In {"Toolcodemain", "Toolcodecount", "Toolcodelocation", "ToolcodeSN"}
            Assert.Equal(0, CInt(Cell("Select Count(*) From " & t & " Where Toolcode='TL00001'")))
        Next
    End Sub

#End Region

#Region "Employees and program users"

    <Fact>
    Public Sub EmployeesAndUsers()
        Fresh()
        Dim main = Harness.LoggedIn()
        Dim f = DirectCast(Harness.Click(main.ToolsBtnPersoncode), Frm_personcode)
        Harness.Clear()
        Harness.Click(f.ToolStripSave)
        Assert.Single(Harness.Messages)
        Assert.Equal(1, Harness.Rows("Select * From Personcode").Rows.Count)

        Harness.Click(f.BtnRundoc)
        Dim code1 = Trim(myCompanyBranchcode) & "EM00001"
        Assert.Equal(code1, f.TxtPersoncode.Text)
        f.TxtPersonname.Text = "ช่างสมศักดิ์"
        f.ComboPrguser.SelectedIndex = 0
        f.TxtPasswords.Text = "pw1"
        SetCell(f.GridView, 0, "Personphonetype", "1 = มือถือ")
        SetCell(f.GridView, 0, "Personphoneno", "0899999999")
        Confirm(f, "ToolStripSave")
        f.TxtPersoncode.Text = "P-2"
        f.TxtPersonname.Text = "Somsri"
        f.ComboPrguser.SelectedIndex = 1
        Confirm(f, "ToolStripSave")

        Dim one = Harness.Rows("Select * From Personcode Where Personcode=@p0", code1)
        Assert.Equal("ช่างสมศักดิ์", one.Rows(0)("Personname"))
        Assert.Equal("Y", one.Rows(0)("Prguser"))
        Assert.Equal("pw1", one.Rows(0)("Passwords"))
        Assert.Equal("N", Cell("Select Prguser From Personcode Where Personcode='P-2'"))
        Assert.Equal(1, CInt(Cell("Select Personcoderun From Docno")))
        Assert.Equal("0899999999", Cell("Select Personphoneno From Personphone Where Personcode=@p0", code1))

        Seek(f, "BtnSeek", "Somsri")
        Assert.Equal("P-2", f.TxtPersoncode.Text)
        Assert.Equal(1, Print(f, "Rep_personcode").Rows.Count)
        Design(f, "Rep_personcode")
        f.TxtPositions.Text = "ช่างซ่อม"
        Confirm(f, "ToolStripSave")
        Assert.Equal("ช่างซ่อม", Cell("Select Positions From Personcode Where Personcode='P-2'"))

        f.TxtPersoncode.Text = code1
        Confirm(f, "ToolStripDel")
        Assert.Equal(0, Harness.Rows("Select * From Personcode Where Personcode=@p0", code1).Rows.Count)
        Assert.Equal(0, Harness.Rows("Select * From Personphone Where Personcode=@p0", code1).Rows.Count)
    End Sub

#End Region

#Region "Rules the jobs rest on"

    ''' <summary>Running numbers: the digit setting pads the number, a longer number stays whole.</summary>
    <Fact>
    Public Sub RunDigitPadsToTheCompanysSetting()
        Dim saved = myRunDigit
        Try
            Dim cases = {("3", 7, "007"), ("3", 1234, "1234"), ("4", 42, "0042"), ("5", 999, "00999"),
                         ("5", 100000, "100000"), ("6", 10000, "010000"), ("7", 1, "0000001")}
            For Each c In cases
                myRunDigit = c.Item1
                Assert.Equal(c.Item3, RunDigit(c.Item2))
            Next
        Finally
            myRunDigit = saved
        End Try
    End Sub

    ''' <summary>
    ''' Each auto-run code continues from its own counter in Docno; the number is taken only with
    ''' a saved record, and a counter set by Frm_docno is followed.
    ''' </summary>
    <Fact>
    Public Sub AutoRunCodesFollowTheirOwnCounter()
        Fresh()
        Exec("Update Docno Set Ardocref='CU', Ardocrun=41, Stcoderun=7")
        Dim f = Open(Of Frm_arcode)("mnuArcode")
        Harness.Click(f.BtnAutorun)
        Assert.Equal("CU00042", f.TxtArcode.Text)
        ' Leaving without saving takes no number.
        Harness.Click(f.ToolStripClear)
        Harness.Click(f.BtnAutorun)
        Assert.Equal("CU00042", f.TxtArcode.Text)
        f.TxtArname.Text = "One"
        Confirm(f, "ToolStripSave")
        Harness.Click(f.BtnAutorun)
        Assert.Equal("CU00043", f.TxtArcode.Text)
        f.TxtArname.Text = "Two"
        Confirm(f, "ToolStripSave")
        Assert.Equal({"CU00042", "CU00043"}, Harness.Rows("Select Arcode From Arcode Order By Arcode").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        Assert.Equal(43, CInt(Cell("Select Ardocrun From Docno")))
        Assert.Equal(7, CInt(Cell("Select Stcoderun From Docno")))
        Assert.Equal(2, CInt(Cell("Select Count(*) From Programlog Where Formname='Frm_arcode' And Eventdata='A'")))
    End Sub

    ''' <summary>
    ''' An item kept by serial number: its stock per place is the count of serials still in stock
    ''' (status Y) in that place, and its quantity their total.
    ''' </summary>
    <Fact>
    Public Sub SerialNumbersMakeTheStockOfAnItem()
        Fresh()
        Exec("Insert Into Locationcode Values ('W1','คลังหนึ่ง'),('W2','คลังสอง')")
        Dim f = Open(Of Frm_stcode)("mnuStcode")
        f.TxtStcode.Text = "SN-ITEM"
        f.TxtStdes.Text = "มือถือ"
        f.TxtStcount.Text = "เครื่อง"
        Leave(f.TxtStcount)
        f.ComboSNtype.SelectedIndex = f.ComboSNtype.FindStringExact("Y")
        Dim sn = f.GridViewSN
        Dim rows = {("W1", "A1", "Y"), ("W1", "A2", "Y"), ("W2", "B1", "Y"), ("W2", "B2", "N")}
        For i = 0 To rows.Length - 1
            If i > 0 Then Harness.Click(f.BtnAdditemSN)
            Dim h = sn.RowCount - 1
            SetCell(sn, h, "Locationcode", rows(i).Item1)
            SetCell(sn, h, "SN", rows(i).Item2)
            SetCell(sn, h, "SNstatus", rows(i).Item3)
        Next
        Confirm(f, "ToolStripSave")
        Assert.Equal(4, CInt(Cell("Select Count(*) From StcodeSN Where Stcode='SN-ITEM'")))
        Assert.Equal({"W1 2", "W2 1"},
                     Harness.Rows("Select Locationcode,Locationquan From Stcodelocation Where Stcode='SN-ITEM' Order By Locationcode").Rows.Cast(Of DataRow)().
                         Select(Function(r) Trim(CStr(r(0))) & " " & CDec(r(1)).ToString("0")).ToArray())
        Assert.Equal(3D, CDec(Cell("Select Stquan From Stcodemain Where Stcode='SN-ITEM'")))
    End Sub

    ''' <summary>
    ''' The rights of a Permission row hold in the form: no add/edit keeps Save from writing, no
    ''' delete keeps the row, no print/design leaves those buttons off; no open keeps the command
    ''' from opening the form.
    ''' </summary>
    <Fact>
    Public Sub PermissionRowLimitsTheForm()
        Fresh()
        Exec("Insert Into Brandcode Values ('B1','One')")
        Exec("Insert Into Permission (Usercode,Formname,Canopen,Canadd,Canedit,Candelete,Canprint,Candesign) Values ('ADMIN','Frm_brandcode','Y','N','N','N','N','N')")
        Dim f = Open(Of Frm_brandcode)("mnuBrandcode")
        Harness.Clear()
        Assert.False(f.ToolStripSave.Enabled)
        Assert.False(f.ToolStripDel.Enabled)
        Assert.False(f.ToolStripPrint.Enabled)
        Assert.False(f.ToolStripDesign.Enabled)
        ' The function keys reach the same routines as the disabled buttons.
        f.TxtBrandcode.Text = "B2"
        f.TxtBranddes.Text = "Two"
        Key(f, Keys.F2)
        f.TxtBrandcode.Text = "B1"
        Key(f, Keys.F3)
        Assert.Null(Key(f, Keys.F5))
        Key(f, Keys.F6)
        Assert.Equal({"B1"}, Harness.Rows("Select Brandcode From Brandcode").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        Assert.Empty(Harness.Messages)
        Assert.Empty(Harness.Opened)

        f.Close()
        Exec("Update Permission Set Canopen='N' Where Formname='Frm_brandcode'")
        Dim main = Harness.LoggedIn()
        Harness.Click(main.mnuBrandcode)
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(x) TypeOf x Is Frm_brandcode)
    End Sub

    ''' <summary>
    ''' Remove on the base unit row keeps that row, and the places' quantities still make the
    ''' item's stock.
    ''' </summary>
    <Fact>
    Public Sub StockFollowsThePlacesAfterTheBaseUnitIsKept()
        Fresh()
        Exec("Insert Into Locationcode Values ('W1','คลังหนึ่ง')")
        Dim f = Open(Of Frm_stcode)("mnuStcode")
        f.TxtStcode.Text = "P-1"
        f.TxtStdes.Text = "สายไฟ"
        f.TxtStcount.Text = "เส้น"
        Leave(f.TxtStcount)
        Harness.Click(f.BtnRemoveItem)
        Assert.Equal(1, f.GridView.RowCount)
        SetCell(f.GridViewLocation, 0, "Locationquan", 5D)
        Confirm(f, "ToolStripSave")
        Assert.Equal(5D, CDec(Cell("Select Stquan From Stcodemain Where Stcode='P-1'")))
    End Sub

    ''' <summary>An item whose serials lie in more than a hundred places is edited and saved.</summary>
    <Fact>
    Public Sub AnItemWithSerialsInManyPlacesIsEdited()
        Fresh()
        Exec("Insert Into Locationcode Values ('W1','คลังหนึ่ง')")
        Dim f = Open(Of Frm_stcode)("mnuStcode")
        f.TxtStcode.Text = "SN-ITEM"
        f.TxtStdes.Text = "มือถือ"
        f.TxtStcount.Text = "เครื่อง"
        Leave(f.TxtStcount)
        f.ComboSNtype.SelectedIndex = f.ComboSNtype.FindStringExact("Y")
        SetCell(f.GridViewSN, f.GridViewSN.RowCount - 1, "Locationcode", "W1")
        SetCell(f.GridViewSN, f.GridViewSN.RowCount - 1, "SN", "A0")
        Confirm(f, "ToolStripSave")
        ' 101 more serials, each on its own layer of the store.
        Exec("Insert Into StcodeSN (Stcode,Locationcode,SNLayer,SNBox,SNChannel,SN,SNstatus) " &
             String.Join(" Union All ", Enumerable.Range(1, 101).Select(Function(i) "Select 'SN-ITEM','W1','L" & i & "','','','A" & i & "','Y'")))
        Seek(f, "BtnSeekcode", "มือถือ")
        Assert.Equal(102, f.GridViewSN.RowCount)
        f.TxtStdes.Text = "มือถือ แก้ไข"
        Confirm(f, "ToolStripSave")
        Assert.Equal("มือถือ แก้ไข", Cell("Select Stdes From Stcodemain Where Stcode='SN-ITEM'"))
        Assert.Equal(102D, CDec(Cell("Select Stquan From Stcodemain Where Stcode='SN-ITEM'")))
    End Sub

#End Region

End Class

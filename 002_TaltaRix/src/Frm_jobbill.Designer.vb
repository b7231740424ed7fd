Partial Class Frm_jobbill
    Inherits System.Windows.Forms.Form

    'Windows Form Designer ต้องการส่วนนี้
    'อาจจะปรับเปลี่ยนได้โดยใช้ Windows Form Designer.  
    'อย่าแก้ไขโดยใช้ Code Editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_jobbill))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Apphoneext = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemButtonEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.LbArtaxid = New System.Windows.Forms.Label
        Me.TxtArbranchcode = New System.Windows.Forms.TextBox
        Me.LbArbranchcode = New System.Windows.Forms.Label
        Me.TxtArtaxid = New System.Windows.Forms.TextBox
        Me.BtnBarcode = New System.Windows.Forms.Button
        Me.LbDoctype = New System.Windows.Forms.Label
        Me.ComboDoctype = New System.Windows.Forms.ComboBox
        Me.LbJobNo = New System.Windows.Forms.Label
        Me.TxtJobNo = New System.Windows.Forms.TextBox
        Me.TxtServicetaxdoc = New System.Windows.Forms.TextBox
        Me.TxtArmobile = New System.Windows.Forms.TextBox
        Me.TxtArwebsite = New System.Windows.Forms.TextBox
        Me.TxtAremail = New System.Windows.Forms.TextBox
        Me.TxtArtitle = New System.Windows.Forms.TextBox
        Me.TxtArfax = New System.Windows.Forms.TextBox
        Me.TxtArtel = New System.Windows.Forms.TextBox
        Me.TxtArcode = New System.Windows.Forms.TextBox
        Me.TxtComments = New System.Windows.Forms.TextBox
        Me.TxtAraddr2 = New System.Windows.Forms.TextBox
        Me.TxtAraddr1 = New System.Windows.Forms.TextBox
        Me.TxtArname = New System.Windows.Forms.TextBox
        Me.TxtDocno = New System.Windows.Forms.TextBox
        Me.BtnSeekJobno = New System.Windows.Forms.Button
        Me.TxtSendday = New DevExpress.XtraEditors.DateEdit
        Me.LbSendday = New System.Windows.Forms.Label
        Me.TxtDateline = New DevExpress.XtraEditors.DateEdit
        Me.LbDateline = New System.Windows.Forms.Label
        Me.ComboSaletype = New System.Windows.Forms.ComboBox
        Me.LbSaletype = New System.Windows.Forms.Label
        Me.BtnAutorunTax = New System.Windows.Forms.Button
        Me.LbServicetaxdoc = New System.Windows.Forms.Label
        Me.BtnCalc = New System.Windows.Forms.Button
        Me.LbArmobile = New System.Windows.Forms.Label
        Me.ComboArpricetype = New System.Windows.Forms.ComboBox
        Me.LbArpricetype = New System.Windows.Forms.Label
        Me.LbArwebsite = New System.Windows.Forms.Label
        Me.LbAremail = New System.Windows.Forms.Label
        Me.TxtTimes = New System.Windows.Forms.MaskedTextBox
        Me.ComboServicetype = New System.Windows.Forms.ComboBox
        Me.LbServicetype = New System.Windows.Forms.Label
        Me.TxtTotaltax = New DevExpress.XtraEditors.CalcEdit
        Me.LbTotaltax = New System.Windows.Forms.Label
        Me.TxtTotaltrade = New DevExpress.XtraEditors.CalcEdit
        Me.LbTotalreduce = New System.Windows.Forms.Label
        Me.TxtTotalall = New DevExpress.XtraEditors.CalcEdit
        Me.LbTotalall = New System.Windows.Forms.Label
        Me.TxtTotalreduce = New DevExpress.XtraEditors.CalcEdit
        Me.LbTotaltrade = New System.Windows.Forms.Label
        Me.TxtReducepercent = New DevExpress.XtraEditors.CalcEdit
        Me.LbReducepercent = New System.Windows.Forms.Label
        Me.TxtTotalamount = New DevExpress.XtraEditors.CalcEdit
        Me.LbTotalamount = New System.Windows.Forms.Label
        Me.BtnRemoveitem = New System.Windows.Forms.Button
        Me.BtnAdditem = New System.Windows.Forms.Button
        Me.GridControl = New DevExpress.XtraGrid.GridControl
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Docno = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Item = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Stcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpStcode = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.Stdes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Stitem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Stcount = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpStcount = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.Locationmain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpLocationmain = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.Stcut = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Layer = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Box = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Channel = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Cuttype = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Costtype = New DevExpress.XtraGrid.Columns.GridColumn
        Me.SNtype = New DevExpress.XtraGrid.Columns.GridColumn
        Me.SN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpStSN = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.Quan = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpQuan = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Cutquan = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Cost = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Price = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RePrice = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Sumcost = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Sumprice = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Reduceitempercent = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Reduceitem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpReduceitem = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.Amount = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpAmount = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Sttype = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Docref = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Docrefno = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.RepositoryItemCalcEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RpJobNo = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LbArtitle = New System.Windows.Forms.Label
        Me.LbArfax = New System.Windows.Forms.Label
        Me.LbArtel = New System.Windows.Forms.Label
        Me.TxtTaxrate = New DevExpress.XtraEditors.CalcEdit
        Me.LbTaxrate = New System.Windows.Forms.Label
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit
        Me.LbDays = New System.Windows.Forms.Label
        Me.LbTimes = New System.Windows.Forms.Label
        Me.LbArcode = New System.Windows.Forms.Label
        Me.LbComments = New System.Windows.Forms.Label
        Me.ComboTaxtype = New System.Windows.Forms.ComboBox
        Me.LbTaxtype = New System.Windows.Forms.Label
        Me.BtnSeekAr = New System.Windows.Forms.Button
        Me.LbAraddr = New System.Windows.Forms.Label
        Me.BtnAutorun = New System.Windows.Forms.Button
        Me.LbArname = New System.Windows.Forms.Label
        Me.BtnSeekcode = New System.Windows.Forms.Button
        Me.LbDocno = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.CheckBoxSalestatus = New System.Windows.Forms.CheckBox
        Me.LbMachinelocationdes = New System.Windows.Forms.Label
        Me.LbMachinelocationcode = New System.Windows.Forms.Label
        Me.TxtMachinelocationdes = New System.Windows.Forms.TextBox
        Me.TxtMachinelocationcode = New System.Windows.Forms.TextBox
        Me.TxtTransferjobno = New System.Windows.Forms.TextBox
        Me.TxtWarrantycardno = New System.Windows.Forms.TextBox
        Me.TxtMachineENV2 = New System.Windows.Forms.TextBox
        Me.TxtMachineENV1 = New System.Windows.Forms.TextBox
        Me.TxtAccessory2 = New System.Windows.Forms.TextBox
        Me.TxtAccessory1 = New System.Windows.Forms.TextBox
        Me.TxtErrdes4 = New System.Windows.Forms.TextBox
        Me.TxtErrdes3 = New System.Windows.Forms.TextBox
        Me.TxtErrdes2 = New System.Windows.Forms.TextBox
        Me.TxtErrdes1 = New System.Windows.Forms.TextBox
        Me.TxtErrorcode = New System.Windows.Forms.TextBox
        Me.TxtMachineno = New System.Windows.Forms.TextBox
        Me.TxtBrandcode = New System.Windows.Forms.TextBox
        Me.TxtPdclass = New System.Windows.Forms.TextBox
        Me.TxtPdcode = New System.Windows.Forms.TextBox
        Me.BtnSeekMachine = New System.Windows.Forms.Button
        Me.ComboPaytype = New System.Windows.Forms.ComboBox
        Me.LbPaytype = New System.Windows.Forms.Label
        Me.ComboJobtype = New System.Windows.Forms.ComboBox
        Me.LbJobtype = New System.Windows.Forms.Label
        Me.LbTransferjobno = New System.Windows.Forms.Label
        Me.TxtWarrantyexp = New System.Windows.Forms.MaskedTextBox
        Me.LbWarrantyexp = New System.Windows.Forms.Label
        Me.LbWarrantycardno = New System.Windows.Forms.Label
        Me.ComboWarrantytype = New System.Windows.Forms.ComboBox
        Me.LbWarrantytype = New System.Windows.Forms.Label
        Me.LbMachineENV = New System.Windows.Forms.Label
        Me.LbAccessory = New System.Windows.Forms.Label
        Me.LbErrdes = New System.Windows.Forms.Label
        Me.LbErrorcode = New System.Windows.Forms.Label
        Me.BtnSeekError = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.LbBrandcode = New System.Windows.Forms.Label
        Me.BtnSeekBrand = New System.Windows.Forms.Button
        Me.LbPdclass = New System.Windows.Forms.Label
        Me.LbPdcode = New System.Windows.Forms.Label
        Me.BtnSeekStgroup = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.BtnSortItem = New System.Windows.Forms.Button
        Me.BtnRemoveitemPerson = New System.Windows.Forms.Button
        Me.BtnAdditemPerson = New System.Windows.Forms.Button
        Me.GridControlPay = New DevExpress.XtraGrid.GridControl
        Me.GridViewPay = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Items = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Paytype = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpPaytype = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.Part = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Accnumber = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Accdays = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.Paymoney = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.PrintBillSlip = New System.Drawing.Printing.PrintDocument
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtSendday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtSendday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDateline.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDateline.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaltax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaltrade.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalreduce.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtReducepercent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalamount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpStcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpStcount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpLocationmain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpStSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpQuan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RePrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpReduceitem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpJobNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.GridControlPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpPaytype, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Apphoneext
        '
        Me.Apphoneext.Caption = "เบอร์ต่อ"
        Me.Apphoneext.FieldName = "Apphoneext"
        Me.Apphoneext.Name = "Apphoneext"
        Me.Apphoneext.Visible = True
        Me.Apphoneext.VisibleIndex = 2
        Me.Apphoneext.Width = 200
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'RepositoryItemCalcEdit3
        '
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        '
        'RepositoryItemButtonEdit3
        '
        Me.RepositoryItemButtonEdit3.AutoHeight = False
        Me.RepositoryItemButtonEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit3.Name = "RepositoryItemButtonEdit3"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "เลขที่เอกสาร"
        Me.GridColumn1.FieldName = "Docno"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Width = 80
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "รหัสช่าง"
        Me.GridColumn2.FieldName = "Personcode"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsFilter.AllowFilter = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 153
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "ชื่อ"
        Me.GridColumn3.FieldName = "Personname"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsFilter.AllowFilter = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        Me.GridColumn3.Width = 664
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator3, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator4, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(874, 31)
        Me.ToolStrip.TabIndex = 54
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripSave
        '
        Me.ToolStripSave.Image = CType(resources.GetObject("ToolStripSave.Image"), System.Drawing.Image)
        Me.ToolStripSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSave.Name = "ToolStripSave"
        Me.ToolStripSave.Size = New System.Drawing.Size(86, 28)
        Me.ToolStripSave.Text = "บันทึก (F2)"
        Me.ToolStripSave.ToolTipText = "บันทึกข้อมูล"
        '
        'ToolStripDel
        '
        Me.ToolStripDel.Image = CType(resources.GetObject("ToolStripDel.Image"), System.Drawing.Image)
        Me.ToolStripDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDel.Name = "ToolStripDel"
        Me.ToolStripDel.Size = New System.Drawing.Size(71, 28)
        Me.ToolStripDel.Text = "ลบ (F3)"
        Me.ToolStripDel.ToolTipText = "ลบข้อมูล"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripClear
        '
        Me.ToolStripClear.Image = CType(resources.GetObject("ToolStripClear.Image"), System.Drawing.Image)
        Me.ToolStripClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Size = New System.Drawing.Size(74, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)"
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Image = CType(resources.GetObject("ToolStripPrint.Image"), System.Drawing.Image)
        Me.ToolStripPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Size = New System.Drawing.Size(81, 28)
        Me.ToolStripPrint.Text = "พิมพ์ (F5)"
        Me.ToolStripPrint.ToolTipText = "พิมพ์ข้อมูล"
        '
        'ToolStripDesign
        '
        Me.ToolStripDesign.Image = CType(resources.GetObject("ToolStripDesign.Image"), System.Drawing.Image)
        Me.ToolStripDesign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDesign.Name = "ToolStripDesign"
        Me.ToolStripDesign.Size = New System.Drawing.Size(97, 28)
        Me.ToolStripDesign.Text = "ออกแบบ (F6)"
        Me.ToolStripDesign.ToolTipText = "ออกแบบรายงาน"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripExit.Text = "ออก (F9)"
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(874, 540)
        Me.TabControl.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.LbArtaxid)
        Me.TabPage1.Controls.Add(Me.TxtArbranchcode)
        Me.TabPage1.Controls.Add(Me.LbArbranchcode)
        Me.TabPage1.Controls.Add(Me.TxtArtaxid)
        Me.TabPage1.Controls.Add(Me.BtnBarcode)
        Me.TabPage1.Controls.Add(Me.LbDoctype)
        Me.TabPage1.Controls.Add(Me.ComboDoctype)
        Me.TabPage1.Controls.Add(Me.LbJobNo)
        Me.TabPage1.Controls.Add(Me.TxtJobNo)
        Me.TabPage1.Controls.Add(Me.TxtServicetaxdoc)
        Me.TabPage1.Controls.Add(Me.TxtArmobile)
        Me.TabPage1.Controls.Add(Me.TxtArwebsite)
        Me.TabPage1.Controls.Add(Me.TxtAremail)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.TxtArfax)
        Me.TabPage1.Controls.Add(Me.TxtArtel)
        Me.TabPage1.Controls.Add(Me.TxtArcode)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.TxtDocno)
        Me.TabPage1.Controls.Add(Me.BtnSeekJobno)
        Me.TabPage1.Controls.Add(Me.TxtSendday)
        Me.TabPage1.Controls.Add(Me.LbSendday)
        Me.TabPage1.Controls.Add(Me.TxtDateline)
        Me.TabPage1.Controls.Add(Me.LbDateline)
        Me.TabPage1.Controls.Add(Me.ComboSaletype)
        Me.TabPage1.Controls.Add(Me.LbSaletype)
        Me.TabPage1.Controls.Add(Me.BtnAutorunTax)
        Me.TabPage1.Controls.Add(Me.LbServicetaxdoc)
        Me.TabPage1.Controls.Add(Me.BtnCalc)
        Me.TabPage1.Controls.Add(Me.LbArmobile)
        Me.TabPage1.Controls.Add(Me.ComboArpricetype)
        Me.TabPage1.Controls.Add(Me.LbArpricetype)
        Me.TabPage1.Controls.Add(Me.LbArwebsite)
        Me.TabPage1.Controls.Add(Me.LbAremail)
        Me.TabPage1.Controls.Add(Me.TxtTimes)
        Me.TabPage1.Controls.Add(Me.ComboServicetype)
        Me.TabPage1.Controls.Add(Me.LbServicetype)
        Me.TabPage1.Controls.Add(Me.TxtTotaltax)
        Me.TabPage1.Controls.Add(Me.LbTotaltax)
        Me.TabPage1.Controls.Add(Me.TxtTotaltrade)
        Me.TabPage1.Controls.Add(Me.LbTotalreduce)
        Me.TabPage1.Controls.Add(Me.TxtTotalall)
        Me.TabPage1.Controls.Add(Me.LbTotalall)
        Me.TabPage1.Controls.Add(Me.TxtTotalreduce)
        Me.TabPage1.Controls.Add(Me.LbTotaltrade)
        Me.TabPage1.Controls.Add(Me.TxtReducepercent)
        Me.TabPage1.Controls.Add(Me.LbReducepercent)
        Me.TabPage1.Controls.Add(Me.TxtTotalamount)
        Me.TabPage1.Controls.Add(Me.LbTotalamount)
        Me.TabPage1.Controls.Add(Me.BtnRemoveitem)
        Me.TabPage1.Controls.Add(Me.BtnAdditem)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Controls.Add(Me.LbArtitle)
        Me.TabPage1.Controls.Add(Me.LbArfax)
        Me.TabPage1.Controls.Add(Me.LbArtel)
        Me.TabPage1.Controls.Add(Me.TxtTaxrate)
        Me.TabPage1.Controls.Add(Me.LbTaxrate)
        Me.TabPage1.Controls.Add(Me.TxtDays)
        Me.TabPage1.Controls.Add(Me.LbDays)
        Me.TabPage1.Controls.Add(Me.LbTimes)
        Me.TabPage1.Controls.Add(Me.LbArcode)
        Me.TabPage1.Controls.Add(Me.LbComments)
        Me.TabPage1.Controls.Add(Me.ComboTaxtype)
        Me.TabPage1.Controls.Add(Me.LbTaxtype)
        Me.TabPage1.Controls.Add(Me.BtnSeekAr)
        Me.TabPage1.Controls.Add(Me.LbAraddr)
        Me.TabPage1.Controls.Add(Me.BtnAutorun)
        Me.TabPage1.Controls.Add(Me.LbArname)
        Me.TabPage1.Controls.Add(Me.BtnSeekcode)
        Me.TabPage1.Controls.Add(Me.LbDocno)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(866, 513)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "  รายละเอียดใบรับงานซ่อม"
        '
        'LbArtaxid
        '
        Me.LbArtaxid.AutoSize = True
        Me.LbArtaxid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtaxid.Location = New System.Drawing.Point(564, 61)
        Me.LbArtaxid.Name = "LbArtaxid"
        Me.LbArtaxid.Size = New System.Drawing.Size(111, 13)
        Me.LbArtaxid.TabIndex = 361
        Me.LbArtaxid.Text = "เลขประจำตัวผู้เสียภาษี"
        Me.LbArtaxid.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtArbranchcode
        '
        Me.TxtArbranchcode.Location = New System.Drawing.Point(686, 85)
        Me.TxtArbranchcode.MaxLength = 30
        Me.TxtArbranchcode.Name = "TxtArbranchcode"
        Me.TxtArbranchcode.Size = New System.Drawing.Size(139, 20)
        Me.TxtArbranchcode.TabIndex = 11
        '
        'LbArbranchcode
        '
        Me.LbArbranchcode.AutoSize = True
        Me.LbArbranchcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArbranchcode.Location = New System.Drawing.Point(633, 88)
        Me.LbArbranchcode.Name = "LbArbranchcode"
        Me.LbArbranchcode.Size = New System.Drawing.Size(42, 13)
        Me.LbArbranchcode.TabIndex = 362
        Me.LbArbranchcode.Text = "รหัสาขา"
        Me.LbArbranchcode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtArtaxid
        '
        Me.TxtArtaxid.Location = New System.Drawing.Point(686, 59)
        Me.TxtArtaxid.MaxLength = 30
        Me.TxtArtaxid.Name = "TxtArtaxid"
        Me.TxtArtaxid.Size = New System.Drawing.Size(139, 20)
        Me.TxtArtaxid.TabIndex = 9
        '
        'BtnBarcode
        '
        Me.BtnBarcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnBarcode.Image = CType(resources.GetObject("BtnBarcode.Image"), System.Drawing.Image)
        Me.BtnBarcode.Location = New System.Drawing.Point(690, 216)
        Me.BtnBarcode.Name = "BtnBarcode"
        Me.BtnBarcode.Size = New System.Drawing.Size(76, 47)
        Me.BtnBarcode.TabIndex = 358
        Me.BtnBarcode.TabStop = False
        Me.BtnBarcode.UseVisualStyleBackColor = True
        '
        'LbDoctype
        '
        Me.LbDoctype.AutoSize = True
        Me.LbDoctype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDoctype.Location = New System.Drawing.Point(11, 219)
        Me.LbDoctype.Name = "LbDoctype"
        Me.LbDoctype.Size = New System.Drawing.Size(70, 13)
        Me.LbDoctype.TabIndex = 357
        Me.LbDoctype.Text = "ชนิดการพิมพ์"
        '
        'ComboDoctype
        '
        Me.ComboDoctype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDoctype.FormattingEnabled = True
        Me.ComboDoctype.Location = New System.Drawing.Point(95, 216)
        Me.ComboDoctype.Name = "ComboDoctype"
        Me.ComboDoctype.Size = New System.Drawing.Size(201, 21)
        Me.ComboDoctype.TabIndex = 23
        '
        'LbJobNo
        '
        Me.LbJobNo.AutoSize = True
        Me.LbJobNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbJobNo.Location = New System.Drawing.Point(604, 10)
        Me.LbJobNo.Name = "LbJobNo"
        Me.LbJobNo.Size = New System.Drawing.Size(75, 13)
        Me.LbJobNo.TabIndex = 355
        Me.LbJobNo.Text = "เลขที่ใบรับงาน"
        '
        'TxtJobNo
        '
        Me.TxtJobNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtJobNo.Location = New System.Drawing.Point(686, 6)
        Me.TxtJobNo.MaxLength = 30
        Me.TxtJobNo.Name = "TxtJobNo"
        Me.TxtJobNo.Size = New System.Drawing.Size(139, 20)
        Me.TxtJobNo.TabIndex = 3
        '
        'TxtServicetaxdoc
        '
        Me.TxtServicetaxdoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtServicetaxdoc.Location = New System.Drawing.Point(396, 216)
        Me.TxtServicetaxdoc.MaxLength = 30
        Me.TxtServicetaxdoc.Name = "TxtServicetaxdoc"
        Me.TxtServicetaxdoc.Size = New System.Drawing.Size(166, 20)
        Me.TxtServicetaxdoc.TabIndex = 24
        '
        'TxtArmobile
        '
        Me.TxtArmobile.Location = New System.Drawing.Point(690, 137)
        Me.TxtArmobile.MaxLength = 100
        Me.TxtArmobile.Name = "TxtArmobile"
        Me.TxtArmobile.Size = New System.Drawing.Size(168, 20)
        Me.TxtArmobile.TabIndex = 16
        '
        'TxtArwebsite
        '
        Me.TxtArwebsite.Location = New System.Drawing.Point(396, 163)
        Me.TxtArwebsite.MaxLength = 100
        Me.TxtArwebsite.Name = "TxtArwebsite"
        Me.TxtArwebsite.Size = New System.Drawing.Size(202, 20)
        Me.TxtArwebsite.TabIndex = 18
        '
        'TxtAremail
        '
        Me.TxtAremail.Location = New System.Drawing.Point(95, 163)
        Me.TxtAremail.MaxLength = 100
        Me.TxtAremail.Name = "TxtAremail"
        Me.TxtAremail.Size = New System.Drawing.Size(201, 20)
        Me.TxtAremail.TabIndex = 17
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(396, 59)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(166, 20)
        Me.TxtArtitle.TabIndex = 8
        '
        'TxtArfax
        '
        Me.TxtArfax.Location = New System.Drawing.Point(396, 137)
        Me.TxtArfax.MaxLength = 100
        Me.TxtArfax.Name = "TxtArfax"
        Me.TxtArfax.Size = New System.Drawing.Size(202, 20)
        Me.TxtArfax.TabIndex = 15
        '
        'TxtArtel
        '
        Me.TxtArtel.Location = New System.Drawing.Point(95, 137)
        Me.TxtArtel.MaxLength = 100
        Me.TxtArtel.Name = "TxtArtel"
        Me.TxtArtel.Size = New System.Drawing.Size(201, 20)
        Me.TxtArtel.TabIndex = 14
        '
        'TxtArcode
        '
        Me.TxtArcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArcode.Location = New System.Drawing.Point(95, 59)
        Me.TxtArcode.MaxLength = 30
        Me.TxtArcode.Name = "TxtArcode"
        Me.TxtArcode.Size = New System.Drawing.Size(168, 20)
        Me.TxtArcode.TabIndex = 7
        '
        'TxtComments
        '
        Me.TxtComments.AcceptsReturn = True
        Me.TxtComments.Location = New System.Drawing.Point(95, 242)
        Me.TxtComments.MaxLength = 255
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(589, 20)
        Me.TxtComments.TabIndex = 25
        '
        'TxtAraddr2
        '
        Me.TxtAraddr2.Location = New System.Drawing.Point(396, 111)
        Me.TxtAraddr2.MaxLength = 100
        Me.TxtAraddr2.Name = "TxtAraddr2"
        Me.TxtAraddr2.Size = New System.Drawing.Size(462, 20)
        Me.TxtAraddr2.TabIndex = 13
        '
        'TxtAraddr1
        '
        Me.TxtAraddr1.Location = New System.Drawing.Point(95, 111)
        Me.TxtAraddr1.MaxLength = 100
        Me.TxtAraddr1.Name = "TxtAraddr1"
        Me.TxtAraddr1.Size = New System.Drawing.Size(295, 20)
        Me.TxtAraddr1.TabIndex = 12
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(95, 85)
        Me.TxtArname.MaxLength = 100
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(467, 20)
        Me.TxtArname.TabIndex = 10
        '
        'TxtDocno
        '
        Me.TxtDocno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDocno.Location = New System.Drawing.Point(95, 6)
        Me.TxtDocno.MaxLength = 30
        Me.TxtDocno.Name = "TxtDocno"
        Me.TxtDocno.Size = New System.Drawing.Size(141, 20)
        Me.TxtDocno.TabIndex = 0
        '
        'BtnSeekJobno
        '
        Me.BtnSeekJobno.Image = CType(resources.GetObject("BtnSeekJobno.Image"), System.Drawing.Image)
        Me.BtnSeekJobno.Location = New System.Drawing.Point(831, 3)
        Me.BtnSeekJobno.Name = "BtnSeekJobno"
        Me.BtnSeekJobno.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekJobno.TabIndex = 354
        Me.BtnSeekJobno.TabStop = False
        Me.BtnSeekJobno.UseVisualStyleBackColor = True
        '
        'TxtSendday
        '
        Me.TxtSendday.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtSendday.Location = New System.Drawing.Point(686, 33)
        Me.TxtSendday.Name = "TxtSendday"
        Me.TxtSendday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtSendday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtSendday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtSendday.Size = New System.Drawing.Size(139, 20)
        Me.TxtSendday.TabIndex = 6
        '
        'LbSendday
        '
        Me.LbSendday.AutoSize = True
        Me.LbSendday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbSendday.Location = New System.Drawing.Point(604, 36)
        Me.LbSendday.Name = "LbSendday"
        Me.LbSendday.Size = New System.Drawing.Size(71, 13)
        Me.LbSendday.TabIndex = 352
        Me.LbSendday.Text = "วันที่ซ่อมเสร็จ"
        '
        'TxtDateline
        '
        Me.TxtDateline.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDateline.Location = New System.Drawing.Point(396, 33)
        Me.TxtDateline.Name = "TxtDateline"
        Me.TxtDateline.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDateline.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDateline.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDateline.Size = New System.Drawing.Size(166, 20)
        Me.TxtDateline.TabIndex = 5
        '
        'LbDateline
        '
        Me.LbDateline.AutoSize = True
        Me.LbDateline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDateline.Location = New System.Drawing.Point(308, 35)
        Me.LbDateline.Name = "LbDateline"
        Me.LbDateline.Size = New System.Drawing.Size(82, 13)
        Me.LbDateline.TabIndex = 350
        Me.LbDateline.Text = "กำหนดชำระเงิน"
        '
        'ComboSaletype
        '
        Me.ComboSaletype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSaletype.FormattingEnabled = True
        Me.ComboSaletype.Items.AddRange(New Object() {"1 = สด", "2 = เชื่อ", "3 = ฟรี", "4 = อื่นๆ"})
        Me.ComboSaletype.Location = New System.Drawing.Point(690, 190)
        Me.ComboSaletype.Name = "ComboSaletype"
        Me.ComboSaletype.Size = New System.Drawing.Size(168, 21)
        Me.ComboSaletype.TabIndex = 22
        '
        'LbSaletype
        '
        Me.LbSaletype.AutoSize = True
        Me.LbSaletype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbSaletype.Location = New System.Drawing.Point(604, 194)
        Me.LbSaletype.Name = "LbSaletype"
        Me.LbSaletype.Size = New System.Drawing.Size(80, 13)
        Me.LbSaletype.TabIndex = 330
        Me.LbSaletype.Text = "ประเภทการขาย"
        '
        'BtnAutorunTax
        '
        Me.BtnAutorunTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorunTax.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorunTax.Location = New System.Drawing.Point(571, 214)
        Me.BtnAutorunTax.Name = "BtnAutorunTax"
        Me.BtnAutorunTax.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorunTax.TabIndex = 328
        Me.BtnAutorunTax.TabStop = False
        Me.BtnAutorunTax.Text = "R"
        Me.BtnAutorunTax.UseVisualStyleBackColor = True
        '
        'LbServicetaxdoc
        '
        Me.LbServicetaxdoc.AutoSize = True
        Me.LbServicetaxdoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbServicetaxdoc.Location = New System.Drawing.Point(308, 219)
        Me.LbServicetaxdoc.Name = "LbServicetaxdoc"
        Me.LbServicetaxdoc.Size = New System.Drawing.Size(67, 13)
        Me.LbServicetaxdoc.TabIndex = 327
        Me.LbServicetaxdoc.Text = "เลขที่ใบเสร็จ"
        '
        'BtnCalc
        '
        Me.BtnCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnCalc.Image = CType(resources.GetObject("BtnCalc.Image"), System.Drawing.Image)
        Me.BtnCalc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCalc.Location = New System.Drawing.Point(772, 215)
        Me.BtnCalc.Name = "BtnCalc"
        Me.BtnCalc.Size = New System.Drawing.Size(86, 47)
        Me.BtnCalc.TabIndex = 19
        Me.BtnCalc.TabStop = False
        Me.BtnCalc.Text = "คำนวณ"
        Me.BtnCalc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCalc.UseVisualStyleBackColor = True
        '
        'LbArmobile
        '
        Me.LbArmobile.AutoSize = True
        Me.LbArmobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArmobile.Location = New System.Drawing.Point(604, 140)
        Me.LbArmobile.Name = "LbArmobile"
        Me.LbArmobile.Size = New System.Drawing.Size(33, 13)
        Me.LbArmobile.TabIndex = 325
        Me.LbArmobile.Text = "มือถือ"
        '
        'ComboArpricetype
        '
        Me.ComboArpricetype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArpricetype.FormattingEnabled = True
        Me.ComboArpricetype.Items.AddRange(New Object() {"A", "B", "C", "D", "E"})
        Me.ComboArpricetype.Location = New System.Drawing.Point(690, 163)
        Me.ComboArpricetype.Name = "ComboArpricetype"
        Me.ComboArpricetype.Size = New System.Drawing.Size(168, 21)
        Me.ComboArpricetype.TabIndex = 19
        '
        'LbArpricetype
        '
        Me.LbArpricetype.AutoSize = True
        Me.LbArpricetype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArpricetype.Location = New System.Drawing.Point(604, 166)
        Me.LbArpricetype.Name = "LbArpricetype"
        Me.LbArpricetype.Size = New System.Drawing.Size(50, 13)
        Me.LbArpricetype.TabIndex = 323
        Me.LbArpricetype.Text = "ราคาที่ใช้"
        '
        'LbArwebsite
        '
        Me.LbArwebsite.AutoSize = True
        Me.LbArwebsite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArwebsite.Location = New System.Drawing.Point(308, 168)
        Me.LbArwebsite.Name = "LbArwebsite"
        Me.LbArwebsite.Size = New System.Drawing.Size(46, 13)
        Me.LbArwebsite.TabIndex = 321
        Me.LbArwebsite.Text = "Website"
        '
        'LbAremail
        '
        Me.LbAremail.AutoSize = True
        Me.LbAremail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAremail.Location = New System.Drawing.Point(11, 165)
        Me.LbAremail.Name = "LbAremail"
        Me.LbAremail.Size = New System.Drawing.Size(35, 13)
        Me.LbAremail.TabIndex = 320
        Me.LbAremail.Text = "E-mail"
        '
        'TxtTimes
        '
        Me.TxtTimes.Location = New System.Drawing.Point(521, 7)
        Me.TxtTimes.Mask = "00:00"
        Me.TxtTimes.Name = "TxtTimes"
        Me.TxtTimes.Size = New System.Drawing.Size(41, 20)
        Me.TxtTimes.TabIndex = 2
        Me.TxtTimes.ValidatingType = GetType(Date)
        '
        'ComboServicetype
        '
        Me.ComboServicetype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboServicetype.FormattingEnabled = True
        Me.ComboServicetype.Items.AddRange(New Object() {"1 = บริการภายใน", "2 = บริการตามบ้าน", "3 = รับจากร้านค้า "})
        Me.ComboServicetype.Location = New System.Drawing.Point(95, 32)
        Me.ComboServicetype.Name = "ComboServicetype"
        Me.ComboServicetype.Size = New System.Drawing.Size(201, 21)
        Me.ComboServicetype.TabIndex = 4
        '
        'LbServicetype
        '
        Me.LbServicetype.AutoSize = True
        Me.LbServicetype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbServicetype.Location = New System.Drawing.Point(11, 35)
        Me.LbServicetype.Name = "LbServicetype"
        Me.LbServicetype.Size = New System.Drawing.Size(78, 13)
        Me.LbServicetype.TabIndex = 316
        Me.LbServicetype.Text = "ชนิดการบริการ"
        '
        'TxtTotaltax
        '
        Me.TxtTotaltax.Location = New System.Drawing.Point(167, 482)
        Me.TxtTotaltax.Name = "TxtTotaltax"
        Me.TxtTotaltax.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaltax.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaltax.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaltax.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltax.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaltax.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltax.Properties.Mask.EditMask = "n2"
        Me.TxtTotaltax.Size = New System.Drawing.Size(129, 20)
        Me.TxtTotaltax.TabIndex = 30
        '
        'LbTotaltax
        '
        Me.LbTotaltax.AutoSize = True
        Me.LbTotaltax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotaltax.Location = New System.Drawing.Point(110, 485)
        Me.LbTotaltax.Name = "LbTotaltax"
        Me.LbTotaltax.Size = New System.Drawing.Size(46, 13)
        Me.LbTotaltax.TabIndex = 306
        Me.LbTotaltax.Text = "รวมภาษี"
        '
        'TxtTotaltrade
        '
        Me.TxtTotaltrade.Location = New System.Drawing.Point(447, 483)
        Me.TxtTotaltrade.Name = "TxtTotaltrade"
        Me.TxtTotaltrade.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaltrade.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaltrade.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaltrade.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltrade.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaltrade.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltrade.Properties.Mask.EditMask = "n2"
        Me.TxtTotaltrade.Size = New System.Drawing.Size(129, 20)
        Me.TxtTotaltrade.TabIndex = 31
        '
        'LbTotalreduce
        '
        Me.LbTotalreduce.AutoSize = True
        Me.LbTotalreduce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalreduce.Location = New System.Drawing.Point(664, 461)
        Me.LbTotalreduce.Name = "LbTotalreduce"
        Me.LbTotalreduce.Size = New System.Drawing.Size(59, 13)
        Me.LbTotalreduce.TabIndex = 305
        Me.LbTotalreduce.Text = "รวมส่วนลด"
        '
        'TxtTotalall
        '
        Me.TxtTotalall.Location = New System.Drawing.Point(729, 483)
        Me.TxtTotalall.Name = "TxtTotalall"
        Me.TxtTotalall.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalall.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalall.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.Mask.EditMask = "n2"
        Me.TxtTotalall.Size = New System.Drawing.Size(129, 20)
        Me.TxtTotalall.TabIndex = 32
        '
        'LbTotalall
        '
        Me.LbTotalall.AutoSize = True
        Me.LbTotalall.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalall.Location = New System.Drawing.Point(664, 486)
        Me.LbTotalall.Name = "LbTotalall"
        Me.LbTotalall.Size = New System.Drawing.Size(52, 13)
        Me.LbTotalall.TabIndex = 304
        Me.LbTotalall.Text = "รวมทั้งสิ้น"
        '
        'TxtTotalreduce
        '
        Me.TxtTotalreduce.Location = New System.Drawing.Point(729, 457)
        Me.TxtTotalreduce.Name = "TxtTotalreduce"
        Me.TxtTotalreduce.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalreduce.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalreduce.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalreduce.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduce.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalreduce.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduce.Properties.Mask.EditMask = "n2"
        Me.TxtTotalreduce.Size = New System.Drawing.Size(129, 20)
        Me.TxtTotalreduce.TabIndex = 29
        '
        'LbTotaltrade
        '
        Me.LbTotaltrade.AutoSize = True
        Me.LbTotaltrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotaltrade.Location = New System.Drawing.Point(354, 485)
        Me.LbTotaltrade.Name = "LbTotaltrade"
        Me.LbTotaltrade.Size = New System.Drawing.Size(58, 13)
        Me.LbTotaltrade.TabIndex = 303
        Me.LbTotaltrade.Text = "มูลค่าสินค้า"
        '
        'TxtReducepercent
        '
        Me.TxtReducepercent.Location = New System.Drawing.Point(447, 457)
        Me.TxtReducepercent.Name = "TxtReducepercent"
        Me.TxtReducepercent.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtReducepercent.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtReducepercent.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtReducepercent.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReducepercent.Properties.EditFormat.FormatString = "n2"
        Me.TxtReducepercent.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReducepercent.Properties.Mask.EditMask = "n2"
        Me.TxtReducepercent.Size = New System.Drawing.Size(129, 20)
        Me.TxtReducepercent.TabIndex = 28
        '
        'LbReducepercent
        '
        Me.LbReducepercent.AutoSize = True
        Me.LbReducepercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbReducepercent.Location = New System.Drawing.Point(354, 461)
        Me.LbReducepercent.Name = "LbReducepercent"
        Me.LbReducepercent.Size = New System.Drawing.Size(89, 13)
        Me.LbReducepercent.TabIndex = 302
        Me.LbReducepercent.Text = "ส่วนลดท้ายบิล (%)"
        '
        'TxtTotalamount
        '
        Me.TxtTotalamount.Location = New System.Drawing.Point(167, 456)
        Me.TxtTotalamount.Name = "TxtTotalamount"
        Me.TxtTotalamount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalamount.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalamount.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalamount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalamount.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalamount.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalamount.Properties.Mask.EditMask = "n2"
        Me.TxtTotalamount.Size = New System.Drawing.Size(129, 20)
        Me.TxtTotalamount.TabIndex = 27
        '
        'LbTotalamount
        '
        Me.LbTotalamount.AutoSize = True
        Me.LbTotalamount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalamount.Location = New System.Drawing.Point(110, 458)
        Me.LbTotalamount.Name = "LbTotalamount"
        Me.LbTotalamount.Size = New System.Drawing.Size(44, 13)
        Me.LbTotalamount.TabIndex = 301
        Me.LbTotalamount.Text = "รวมเงิน"
        '
        'BtnRemoveitem
        '
        Me.BtnRemoveitem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveitem.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveitem.Location = New System.Drawing.Point(42, 457)
        Me.BtnRemoveitem.Name = "BtnRemoveitem"
        Me.BtnRemoveitem.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveitem.TabIndex = 292
        Me.BtnRemoveitem.TabStop = False
        Me.BtnRemoveitem.Text = "-"
        Me.BtnRemoveitem.UseVisualStyleBackColor = True
        '
        'BtnAdditem
        '
        Me.BtnAdditem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditem.ForeColor = System.Drawing.Color.Blue
        Me.BtnAdditem.Location = New System.Drawing.Point(8, 457)
        Me.BtnAdditem.Name = "BtnAdditem"
        Me.BtnAdditem.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditem.TabIndex = 291
        Me.BtnAdditem.TabStop = False
        Me.BtnAdditem.Text = "+"
        Me.BtnAdditem.UseVisualStyleBackColor = True
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(8, 268)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox, Me.RpStcode, Me.RpStcount, Me.RpQuan, Me.RepositoryItemCalcEdit5, Me.RepositoryItemCalcEdit6, Me.RepositoryItemDateEdit1, Me.RepositoryItemCalcEdit7, Me.RepositoryItemCalcEdit8, Me.RpAmount, Me.RpLocationmain, Me.RepositoryItemComboBox2, Me.RepositoryItemComboBox3, Me.RpReduceitem, Me.RpJobNo, Me.RePrice, Me.RpStSN})
        Me.GridControl.Size = New System.Drawing.Size(850, 179)
        Me.GridControl.TabIndex = 26
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView, Me.GridView2})
        '
        'GridView
        '
        Me.GridView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridView.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridView.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridView.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridView.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridView.Appearance.Empty.Options.UseBackColor = True
        Me.GridView.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridView.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridView.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridView.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridView.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridView.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridView.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridView.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridView.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridView.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridView.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridView.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridView.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridView.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridView.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridView.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridView.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridView.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridView.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridView.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridView.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridView.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridView.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridView.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridView.Appearance.GroupRow.Options.UseFont = True
        Me.GridView.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridView.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridView.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridView.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridView.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridView.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridView.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridView.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.OddRow.Options.UseBackColor = True
        Me.GridView.Appearance.OddRow.Options.UseForeColor = True
        Me.GridView.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridView.Appearance.Preview.Options.UseBackColor = True
        Me.GridView.Appearance.Preview.Options.UseForeColor = True
        Me.GridView.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.Row.Options.UseBackColor = True
        Me.GridView.Appearance.Row.Options.UseForeColor = True
        Me.GridView.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridView.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridView.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridView.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridView.Appearance.VertLine.Options.UseBackColor = True
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Docno, Me.Item, Me.Stcode, Me.Stdes, Me.Stitem, Me.Stcount, Me.Locationmain, Me.Stcut, Me.Layer, Me.Box, Me.Channel, Me.Cuttype, Me.Costtype, Me.SNtype, Me.SN, Me.Quan, Me.Cutquan, Me.Cost, Me.Price, Me.Sumcost, Me.Sumprice, Me.Reduceitempercent, Me.Reduceitem, Me.Amount, Me.Sttype, Me.Docref, Me.Docrefno})
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsBehavior.AutoPopulateColumns = False
        Me.GridView.OptionsCustomization.AllowColumnMoving = False
        Me.GridView.OptionsCustomization.AllowGroup = False
        Me.GridView.OptionsNavigation.AutoFocusNewRow = True
        Me.GridView.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView.OptionsView.EnableAppearanceOddRow = True
        Me.GridView.OptionsView.ShowGroupPanel = False
        Me.GridView.OptionsView.ShowIndicator = False
        Me.GridView.PaintStyleName = "Office2003"
        '
        'Docno
        '
        Me.Docno.Caption = "เลขที่เอกสาร"
        Me.Docno.FieldName = "Docno"
        Me.Docno.Name = "Docno"
        Me.Docno.Width = 59
        '
        'Item
        '
        Me.Item.Caption = "No."
        Me.Item.FieldName = "Item"
        Me.Item.Name = "Item"
        Me.Item.Width = 40
        '
        'Stcode
        '
        Me.Stcode.Caption = "รหัส"
        Me.Stcode.ColumnEdit = Me.RpStcode
        Me.Stcode.FieldName = "Stcode"
        Me.Stcode.Name = "Stcode"
        Me.Stcode.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Stcode.OptionsFilter.AllowFilter = False
        Me.Stcode.Visible = True
        Me.Stcode.VisibleIndex = 0
        Me.Stcode.Width = 83
        '
        'RpStcode
        '
        Me.RpStcode.AutoHeight = False
        Me.RpStcode.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpStcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RpStcode.Name = "RpStcode"
        '
        'Stdes
        '
        Me.Stdes.Caption = "รายละเอียด"
        Me.Stdes.FieldName = "Stdes"
        Me.Stdes.Name = "Stdes"
        Me.Stdes.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Stdes.OptionsFilter.AllowFilter = False
        Me.Stdes.Visible = True
        Me.Stdes.VisibleIndex = 1
        Me.Stdes.Width = 191
        '
        'Stitem
        '
        Me.Stitem.Caption = "รหัสหน่วยนับ"
        Me.Stitem.FieldName = "Stitem"
        Me.Stitem.Name = "Stitem"
        Me.Stitem.OptionsFilter.AllowFilter = False
        Me.Stitem.Width = 84
        '
        'Stcount
        '
        Me.Stcount.Caption = "หน่วยนับ"
        Me.Stcount.ColumnEdit = Me.RpStcount
        Me.Stcount.FieldName = "Stcount"
        Me.Stcount.Name = "Stcount"
        Me.Stcount.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Stcount.OptionsFilter.AllowFilter = False
        Me.Stcount.Visible = True
        Me.Stcount.VisibleIndex = 2
        Me.Stcount.Width = 72
        '
        'RpStcount
        '
        Me.RpStcount.AutoHeight = False
        Me.RpStcount.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpStcount.Name = "RpStcount"
        '
        'Locationmain
        '
        Me.Locationmain.Caption = "รหัสคลัง"
        Me.Locationmain.ColumnEdit = Me.RpLocationmain
        Me.Locationmain.FieldName = "Locationmain"
        Me.Locationmain.Name = "Locationmain"
        Me.Locationmain.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Locationmain.OptionsFilter.AllowFilter = False
        Me.Locationmain.Visible = True
        Me.Locationmain.VisibleIndex = 3
        Me.Locationmain.Width = 62
        '
        'RpLocationmain
        '
        Me.RpLocationmain.AutoHeight = False
        Me.RpLocationmain.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpLocationmain.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RpLocationmain.Name = "RpLocationmain"
        '
        'Stcut
        '
        Me.Stcut.Caption = "อัตราส่วนตัดสต็อก"
        Me.Stcut.FieldName = "Stcut"
        Me.Stcut.Name = "Stcut"
        Me.Stcut.OptionsFilter.AllowFilter = False
        Me.Stcut.Width = 39
        '
        'Layer
        '
        Me.Layer.Caption = "Layer"
        Me.Layer.FieldName = "Layer"
        Me.Layer.Name = "Layer"
        '
        'Box
        '
        Me.Box.Caption = "Box"
        Me.Box.FieldName = "Box"
        Me.Box.Name = "Box"
        '
        'Channel
        '
        Me.Channel.Caption = "Channel"
        Me.Channel.FieldName = "Channel"
        Me.Channel.Name = "Channel"
        '
        'Cuttype
        '
        Me.Cuttype.Caption = "ประเภท"
        Me.Cuttype.FieldName = "Cuttype"
        Me.Cuttype.Name = "Cuttype"
        Me.Cuttype.OptionsColumn.AllowEdit = False
        Me.Cuttype.OptionsColumn.AllowFocus = False
        Me.Cuttype.OptionsFilter.AllowFilter = False
        Me.Cuttype.Width = 39
        '
        'Costtype
        '
        Me.Costtype.Caption = "ชนิดต้นทุน"
        Me.Costtype.FieldName = "Costtype"
        Me.Costtype.Name = "Costtype"
        Me.Costtype.OptionsColumn.AllowEdit = False
        Me.Costtype.OptionsColumn.AllowFocus = False
        Me.Costtype.OptionsFilter.AllowFilter = False
        '
        'SNtype
        '
        Me.SNtype.Caption = "Series"
        Me.SNtype.FieldName = "SNtype"
        Me.SNtype.Name = "SNtype"
        Me.SNtype.OptionsColumn.AllowEdit = False
        Me.SNtype.OptionsColumn.AllowFocus = False
        Me.SNtype.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.SNtype.OptionsFilter.AllowFilter = False
        Me.SNtype.Width = 41
        '
        'SN
        '
        Me.SN.Caption = "SN"
        Me.SN.ColumnEdit = Me.RpStSN
        Me.SN.FieldName = "SN"
        Me.SN.Name = "SN"
        Me.SN.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.SN.OptionsFilter.AllowFilter = False
        Me.SN.Visible = True
        Me.SN.VisibleIndex = 4
        Me.SN.Width = 68
        '
        'RpStSN
        '
        Me.RpStSN.AutoHeight = False
        Me.RpStSN.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpStSN.Name = "RpStSN"
        '
        'Quan
        '
        Me.Quan.Caption = "จำนวน"
        Me.Quan.ColumnEdit = Me.RpQuan
        Me.Quan.DisplayFormat.FormatString = "n2"
        Me.Quan.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Quan.FieldName = "Quan"
        Me.Quan.Name = "Quan"
        Me.Quan.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Quan.OptionsFilter.AllowFilter = False
        Me.Quan.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Quan.Visible = True
        Me.Quan.VisibleIndex = 5
        Me.Quan.Width = 52
        '
        'RpQuan
        '
        Me.RpQuan.AutoHeight = False
        Me.RpQuan.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpQuan.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RpQuan.Name = "RpQuan"
        '
        'Cutquan
        '
        Me.Cutquan.Caption = "จำนวนตัดสต็อก"
        Me.Cutquan.FieldName = "Cutquan"
        Me.Cutquan.Name = "Cutquan"
        Me.Cutquan.OptionsColumn.AllowEdit = False
        Me.Cutquan.OptionsColumn.AllowFocus = False
        Me.Cutquan.OptionsFilter.AllowFilter = False
        Me.Cutquan.Width = 39
        '
        'Cost
        '
        Me.Cost.Caption = "ต้นทุน"
        Me.Cost.ColumnEdit = Me.RepositoryItemCalcEdit5
        Me.Cost.DisplayFormat.FormatString = "n2"
        Me.Cost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Cost.FieldName = "Cost"
        Me.Cost.Name = "Cost"
        Me.Cost.OptionsColumn.AllowEdit = False
        Me.Cost.OptionsColumn.AllowFocus = False
        Me.Cost.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Cost.OptionsFilter.AllowFilter = False
        Me.Cost.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        '
        'RepositoryItemCalcEdit5
        '
        Me.RepositoryItemCalcEdit5.AutoHeight = False
        Me.RepositoryItemCalcEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit5.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit5.Name = "RepositoryItemCalcEdit5"
        '
        'Price
        '
        Me.Price.Caption = "ราคา/@"
        Me.Price.ColumnEdit = Me.RePrice
        Me.Price.DisplayFormat.FormatString = "n2"
        Me.Price.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Price.FieldName = "Price"
        Me.Price.Name = "Price"
        Me.Price.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Price.Visible = True
        Me.Price.VisibleIndex = 6
        '
        'RePrice
        '
        Me.RePrice.AutoHeight = False
        Me.RePrice.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RePrice.DisplayFormat.FormatString = "n2"
        Me.RePrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RePrice.EditFormat.FormatString = "n2"
        Me.RePrice.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RePrice.Mask.EditMask = "n2"
        Me.RePrice.Name = "RePrice"
        '
        'Sumcost
        '
        Me.Sumcost.Caption = "รวมทุน"
        Me.Sumcost.ColumnEdit = Me.RepositoryItemCalcEdit6
        Me.Sumcost.FieldName = "Sumcost"
        Me.Sumcost.Name = "Sumcost"
        Me.Sumcost.OptionsColumn.AllowEdit = False
        Me.Sumcost.OptionsColumn.AllowFocus = False
        Me.Sumcost.OptionsFilter.AllowFilter = False
        Me.Sumcost.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Sumcost.Width = 39
        '
        'RepositoryItemCalcEdit6
        '
        Me.RepositoryItemCalcEdit6.AutoHeight = False
        Me.RepositoryItemCalcEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit6.Name = "RepositoryItemCalcEdit6"
        '
        'Sumprice
        '
        Me.Sumprice.Caption = "GridColumn1"
        Me.Sumprice.FieldName = "Sumprice"
        Me.Sumprice.Name = "Sumprice"
        Me.Sumprice.OptionsColumn.AllowEdit = False
        Me.Sumprice.OptionsColumn.AllowFocus = False
        '
        'Reduceitempercent
        '
        Me.Reduceitempercent.Caption = "ส่วนลด%"
        Me.Reduceitempercent.ColumnEdit = Me.RepositoryItemCalcEdit7
        Me.Reduceitempercent.DisplayFormat.FormatString = "n2"
        Me.Reduceitempercent.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Reduceitempercent.FieldName = "Reduceitempercent"
        Me.Reduceitempercent.Name = "Reduceitempercent"
        Me.Reduceitempercent.OptionsColumn.AllowEdit = False
        Me.Reduceitempercent.OptionsColumn.AllowFocus = False
        Me.Reduceitempercent.OptionsFilter.AllowFilter = False
        Me.Reduceitempercent.Width = 65
        '
        'RepositoryItemCalcEdit7
        '
        Me.RepositoryItemCalcEdit7.AutoHeight = False
        Me.RepositoryItemCalcEdit7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit7.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit7.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit7.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit7.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit7.Name = "RepositoryItemCalcEdit7"
        '
        'Reduceitem
        '
        Me.Reduceitem.Caption = "ส่วนลดเป็นเงิน"
        Me.Reduceitem.ColumnEdit = Me.RpReduceitem
        Me.Reduceitem.DisplayFormat.FormatString = "n2"
        Me.Reduceitem.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Reduceitem.FieldName = "Reduceitem"
        Me.Reduceitem.Name = "Reduceitem"
        Me.Reduceitem.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Reduceitem.OptionsFilter.AllowFilter = False
        Me.Reduceitem.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Reduceitem.Visible = True
        Me.Reduceitem.VisibleIndex = 7
        '
        'RpReduceitem
        '
        Me.RpReduceitem.AutoHeight = False
        Me.RpReduceitem.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpReduceitem.DisplayFormat.FormatString = "n2"
        Me.RpReduceitem.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpReduceitem.EditFormat.FormatString = "n2"
        Me.RpReduceitem.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpReduceitem.Name = "RpReduceitem"
        '
        'Amount
        '
        Me.Amount.Caption = "รวมเงิน"
        Me.Amount.ColumnEdit = Me.RpAmount
        Me.Amount.DisplayFormat.FormatString = "n2"
        Me.Amount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Amount.FieldName = "Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Amount.OptionsFilter.AllowFilter = False
        Me.Amount.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Amount.Visible = True
        Me.Amount.VisibleIndex = 8
        '
        'RpAmount
        '
        Me.RpAmount.AutoHeight = False
        Me.RpAmount.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpAmount.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RpAmount.DisplayFormat.FormatString = "n2"
        Me.RpAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpAmount.EditFormat.FormatString = "n2"
        Me.RpAmount.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpAmount.Name = "RpAmount"
        '
        'Sttype
        '
        Me.Sttype.Caption = "ชนิดสินค้า"
        Me.Sttype.FieldName = "Sttype"
        Me.Sttype.Name = "Sttype"
        Me.Sttype.OptionsColumn.AllowEdit = False
        Me.Sttype.OptionsColumn.AllowFocus = False
        '
        'Docref
        '
        Me.Docref.Caption = "Transdoc"
        Me.Docref.FieldName = "Docref"
        Me.Docref.Name = "Docref"
        Me.Docref.OptionsColumn.AllowEdit = False
        Me.Docref.OptionsColumn.AllowFocus = False
        '
        'Docrefno
        '
        Me.Docrefno.Caption = "เลขที่อ้างอิง"
        Me.Docrefno.FieldName = "Docrefno"
        Me.Docrefno.Name = "Docrefno"
        Me.Docrefno.OptionsColumn.AllowEdit = False
        Me.Docrefno.OptionsColumn.AllowFocus = False
        '
        'RepositoryItemComboBox
        '
        Me.RepositoryItemComboBox.AutoHeight = False
        Me.RepositoryItemComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox.Items.AddRange(New Object() {"1 = มือถือ", "2 = ที่บ้าน", "3 = ที่ทำงาน", "4 = แฟกซ์", "5 = อื่นๆ"})
        Me.RepositoryItemComboBox.Name = "RepositoryItemComboBox"
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'RepositoryItemCalcEdit8
        '
        Me.RepositoryItemCalcEdit8.AutoHeight = False
        Me.RepositoryItemCalcEdit8.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit8.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit8.Name = "RepositoryItemCalcEdit8"
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.Items.AddRange(New Object() {"Y = สินค้าเป็นชุด", "N = สินค้าไม่เป็นชุด"})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        '
        'RepositoryItemComboBox3
        '
        Me.RepositoryItemComboBox3.AutoHeight = False
        Me.RepositoryItemComboBox3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox3.Items.AddRange(New Object() {"Y = สินค้าเป็น Sereis", "N = สินค้าไม่เป็น Sereis"})
        Me.RepositoryItemComboBox3.Name = "RepositoryItemComboBox3"
        '
        'RpJobNo
        '
        Me.RpJobNo.AutoHeight = False
        Me.RpJobNo.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpJobNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RpJobNo.Name = "RpJobNo"
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridControl
        Me.GridView2.Name = "GridView2"
        '
        'LbArtitle
        '
        Me.LbArtitle.AutoSize = True
        Me.LbArtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtitle.Location = New System.Drawing.Point(308, 61)
        Me.LbArtitle.Name = "LbArtitle"
        Me.LbArtitle.Size = New System.Drawing.Size(65, 13)
        Me.LbArtitle.TabIndex = 281
        Me.LbArtitle.Text = "คำนำหน้าชื่อ"
        '
        'LbArfax
        '
        Me.LbArfax.AutoSize = True
        Me.LbArfax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArfax.Location = New System.Drawing.Point(308, 140)
        Me.LbArfax.Name = "LbArfax"
        Me.LbArfax.Size = New System.Drawing.Size(37, 13)
        Me.LbArfax.TabIndex = 277
        Me.LbArfax.Text = "แฟกซ์"
        '
        'LbArtel
        '
        Me.LbArtel.AutoSize = True
        Me.LbArtel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtel.Location = New System.Drawing.Point(11, 140)
        Me.LbArtel.Name = "LbArtel"
        Me.LbArtel.Size = New System.Drawing.Size(48, 13)
        Me.LbArtel.TabIndex = 276
        Me.LbArtel.Text = "โทรศัพท์"
        '
        'TxtTaxrate
        '
        Me.TxtTaxrate.Location = New System.Drawing.Point(396, 189)
        Me.TxtTaxrate.Name = "TxtTaxrate"
        Me.TxtTaxrate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTaxrate.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTaxrate.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.EditFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.Mask.EditMask = "n2"
        Me.TxtTaxrate.Size = New System.Drawing.Size(166, 20)
        Me.TxtTaxrate.TabIndex = 21
        '
        'LbTaxrate
        '
        Me.LbTaxrate.AutoSize = True
        Me.LbTaxrate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxrate.Location = New System.Drawing.Point(308, 192)
        Me.LbTaxrate.Name = "LbTaxrate"
        Me.LbTaxrate.Size = New System.Drawing.Size(68, 13)
        Me.LbTaxrate.TabIndex = 275
        Me.LbTaxrate.Text = "อัตราภาษี (%)"
        '
        'TxtDays
        '
        Me.TxtDays.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDays.Location = New System.Drawing.Point(396, 6)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDays.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDays.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDays.Size = New System.Drawing.Size(87, 20)
        Me.TxtDays.TabIndex = 1
        '
        'LbDays
        '
        Me.LbDays.AutoSize = True
        Me.LbDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDays.Location = New System.Drawing.Point(308, 9)
        Me.LbDays.Name = "LbDays"
        Me.LbDays.Size = New System.Drawing.Size(28, 13)
        Me.LbDays.TabIndex = 273
        Me.LbDays.Text = "วันที่"
        '
        'LbTimes
        '
        Me.LbTimes.AutoSize = True
        Me.LbTimes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTimes.Location = New System.Drawing.Point(489, 10)
        Me.LbTimes.Name = "LbTimes"
        Me.LbTimes.Size = New System.Drawing.Size(29, 13)
        Me.LbTimes.TabIndex = 272
        Me.LbTimes.Text = "เวลา"
        '
        'LbArcode
        '
        Me.LbArcode.AutoSize = True
        Me.LbArcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArcode.Location = New System.Drawing.Point(11, 62)
        Me.LbArcode.Name = "LbArcode"
        Me.LbArcode.Size = New System.Drawing.Size(51, 13)
        Me.LbArcode.TabIndex = 271
        Me.LbArcode.Text = "รหัสลูกค้า"
        '
        'LbComments
        '
        Me.LbComments.AutoSize = True
        Me.LbComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbComments.Location = New System.Drawing.Point(11, 245)
        Me.LbComments.Name = "LbComments"
        Me.LbComments.Size = New System.Drawing.Size(52, 13)
        Me.LbComments.TabIndex = 270
        Me.LbComments.Text = "หมายเหตุ"
        '
        'ComboTaxtype
        '
        Me.ComboTaxtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTaxtype.FormattingEnabled = True
        Me.ComboTaxtype.Items.AddRange(New Object() {"1 = สินค้ารวมภาษี", "2 = สินค้าแยกภาษี", "3 = สินค้าไม่คิดภาษี"})
        Me.ComboTaxtype.Location = New System.Drawing.Point(95, 189)
        Me.ComboTaxtype.Name = "ComboTaxtype"
        Me.ComboTaxtype.Size = New System.Drawing.Size(201, 21)
        Me.ComboTaxtype.TabIndex = 20
        '
        'LbTaxtype
        '
        Me.LbTaxtype.AutoSize = True
        Me.LbTaxtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxtype.Location = New System.Drawing.Point(11, 192)
        Me.LbTaxtype.Name = "LbTaxtype"
        Me.LbTaxtype.Size = New System.Drawing.Size(49, 13)
        Me.LbTaxtype.TabIndex = 269
        Me.LbTaxtype.Text = "ชนิดภาษี"
        '
        'BtnSeekAr
        '
        Me.BtnSeekAr.Image = CType(resources.GetObject("BtnSeekAr.Image"), System.Drawing.Image)
        Me.BtnSeekAr.Location = New System.Drawing.Point(271, 56)
        Me.BtnSeekAr.Name = "BtnSeekAr"
        Me.BtnSeekAr.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekAr.TabIndex = 268
        Me.BtnSeekAr.TabStop = False
        Me.BtnSeekAr.UseVisualStyleBackColor = True
        '
        'LbAraddr
        '
        Me.LbAraddr.AutoSize = True
        Me.LbAraddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAraddr.Location = New System.Drawing.Point(11, 113)
        Me.LbAraddr.Name = "LbAraddr"
        Me.LbAraddr.Size = New System.Drawing.Size(27, 13)
        Me.LbAraddr.TabIndex = 267
        Me.LbAraddr.Text = "ที่อยู่"
        '
        'BtnAutorun
        '
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(242, 5)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 266
        Me.BtnAutorun.TabStop = False
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        '
        'LbArname
        '
        Me.LbArname.AutoSize = True
        Me.LbArname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArname.Location = New System.Drawing.Point(11, 88)
        Me.LbArname.Name = "LbArname"
        Me.LbArname.Size = New System.Drawing.Size(20, 13)
        Me.LbArname.TabIndex = 265
        Me.LbArname.Text = "ชื่อ"
        '
        'BtnSeekcode
        '
        Me.BtnSeekcode.Image = CType(resources.GetObject("BtnSeekcode.Image"), System.Drawing.Image)
        Me.BtnSeekcode.Location = New System.Drawing.Point(271, 5)
        Me.BtnSeekcode.Name = "BtnSeekcode"
        Me.BtnSeekcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekcode.TabIndex = 262
        Me.BtnSeekcode.TabStop = False
        Me.BtnSeekcode.UseVisualStyleBackColor = True
        '
        'LbDocno
        '
        Me.LbDocno.AutoSize = True
        Me.LbDocno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDocno.Location = New System.Drawing.Point(11, 7)
        Me.LbDocno.Name = "LbDocno"
        Me.LbDocno.Size = New System.Drawing.Size(66, 13)
        Me.LbDocno.TabIndex = 263
        Me.LbDocno.Text = "เลขที่เอกสาร"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.CheckBoxSalestatus)
        Me.TabPage2.Controls.Add(Me.LbMachinelocationdes)
        Me.TabPage2.Controls.Add(Me.LbMachinelocationcode)
        Me.TabPage2.Controls.Add(Me.TxtMachinelocationdes)
        Me.TabPage2.Controls.Add(Me.TxtMachinelocationcode)
        Me.TabPage2.Controls.Add(Me.TxtTransferjobno)
        Me.TabPage2.Controls.Add(Me.TxtWarrantycardno)
        Me.TabPage2.Controls.Add(Me.TxtMachineENV2)
        Me.TabPage2.Controls.Add(Me.TxtMachineENV1)
        Me.TabPage2.Controls.Add(Me.TxtAccessory2)
        Me.TabPage2.Controls.Add(Me.TxtAccessory1)
        Me.TabPage2.Controls.Add(Me.TxtErrdes4)
        Me.TabPage2.Controls.Add(Me.TxtErrdes3)
        Me.TabPage2.Controls.Add(Me.TxtErrdes2)
        Me.TabPage2.Controls.Add(Me.TxtErrdes1)
        Me.TabPage2.Controls.Add(Me.TxtErrorcode)
        Me.TabPage2.Controls.Add(Me.TxtMachineno)
        Me.TabPage2.Controls.Add(Me.TxtBrandcode)
        Me.TabPage2.Controls.Add(Me.TxtPdclass)
        Me.TabPage2.Controls.Add(Me.TxtPdcode)
        Me.TabPage2.Controls.Add(Me.BtnSeekMachine)
        Me.TabPage2.Controls.Add(Me.ComboPaytype)
        Me.TabPage2.Controls.Add(Me.LbPaytype)
        Me.TabPage2.Controls.Add(Me.ComboJobtype)
        Me.TabPage2.Controls.Add(Me.LbJobtype)
        Me.TabPage2.Controls.Add(Me.LbTransferjobno)
        Me.TabPage2.Controls.Add(Me.TxtWarrantyexp)
        Me.TabPage2.Controls.Add(Me.LbWarrantyexp)
        Me.TabPage2.Controls.Add(Me.LbWarrantycardno)
        Me.TabPage2.Controls.Add(Me.ComboWarrantytype)
        Me.TabPage2.Controls.Add(Me.LbWarrantytype)
        Me.TabPage2.Controls.Add(Me.LbMachineENV)
        Me.TabPage2.Controls.Add(Me.LbAccessory)
        Me.TabPage2.Controls.Add(Me.LbErrdes)
        Me.TabPage2.Controls.Add(Me.LbErrorcode)
        Me.TabPage2.Controls.Add(Me.BtnSeekError)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.LbBrandcode)
        Me.TabPage2.Controls.Add(Me.BtnSeekBrand)
        Me.TabPage2.Controls.Add(Me.LbPdclass)
        Me.TabPage2.Controls.Add(Me.LbPdcode)
        Me.TabPage2.Controls.Add(Me.BtnSeekStgroup)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(866, 513)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "  รายละเอียดเครื่องซ่อม"
        '
        'CheckBoxSalestatus
        '
        Me.CheckBoxSalestatus.AutoSize = True
        Me.CheckBoxSalestatus.Location = New System.Drawing.Point(800, 489)
        Me.CheckBoxSalestatus.Name = "CheckBoxSalestatus"
        Me.CheckBoxSalestatus.Size = New System.Drawing.Size(58, 17)
        Me.CheckBoxSalestatus.TabIndex = 347
        Me.CheckBoxSalestatus.Text = "ยกเลิก"
        Me.CheckBoxSalestatus.UseVisualStyleBackColor = True
        '
        'LbMachinelocationdes
        '
        Me.LbMachinelocationdes.AutoSize = True
        Me.LbMachinelocationdes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbMachinelocationdes.Location = New System.Drawing.Point(10, 405)
        Me.LbMachinelocationdes.Name = "LbMachinelocationdes"
        Me.LbMachinelocationdes.Size = New System.Drawing.Size(61, 13)
        Me.LbMachinelocationdes.TabIndex = 346
        Me.LbMachinelocationdes.Text = "รายละเอียด"
        '
        'LbMachinelocationcode
        '
        Me.LbMachinelocationcode.AutoSize = True
        Me.LbMachinelocationcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbMachinelocationcode.Location = New System.Drawing.Point(10, 379)
        Me.LbMachinelocationcode.Name = "LbMachinelocationcode"
        Me.LbMachinelocationcode.Size = New System.Drawing.Size(107, 13)
        Me.LbMachinelocationcode.TabIndex = 345
        Me.LbMachinelocationcode.Text = "รหัสสถานที่เก็บเครื่อง"
        '
        'TxtMachinelocationdes
        '
        Me.TxtMachinelocationdes.Location = New System.Drawing.Point(121, 402)
        Me.TxtMachinelocationdes.MaxLength = 100
        Me.TxtMachinelocationdes.Name = "TxtMachinelocationdes"
        Me.TxtMachinelocationdes.Size = New System.Drawing.Size(543, 20)
        Me.TxtMachinelocationdes.TabIndex = 20
        '
        'TxtMachinelocationcode
        '
        Me.TxtMachinelocationcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMachinelocationcode.Location = New System.Drawing.Point(121, 376)
        Me.TxtMachinelocationcode.MaxLength = 30
        Me.TxtMachinelocationcode.Name = "TxtMachinelocationcode"
        Me.TxtMachinelocationcode.Size = New System.Drawing.Size(179, 20)
        Me.TxtMachinelocationcode.TabIndex = 19
        '
        'TxtTransferjobno
        '
        Me.TxtTransferjobno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTransferjobno.Location = New System.Drawing.Point(457, 322)
        Me.TxtTransferjobno.MaxLength = 30
        Me.TxtTransferjobno.Name = "TxtTransferjobno"
        Me.TxtTransferjobno.Size = New System.Drawing.Size(207, 20)
        Me.TxtTransferjobno.TabIndex = 16
        '
        'TxtWarrantycardno
        '
        Me.TxtWarrantycardno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtWarrantycardno.Location = New System.Drawing.Point(457, 296)
        Me.TxtWarrantycardno.MaxLength = 30
        Me.TxtWarrantycardno.Name = "TxtWarrantycardno"
        Me.TxtWarrantycardno.Size = New System.Drawing.Size(207, 20)
        Me.TxtWarrantycardno.TabIndex = 14
        '
        'TxtMachineENV2
        '
        Me.TxtMachineENV2.Location = New System.Drawing.Point(121, 270)
        Me.TxtMachineENV2.MaxLength = 255
        Me.TxtMachineENV2.Name = "TxtMachineENV2"
        Me.TxtMachineENV2.Size = New System.Drawing.Size(543, 20)
        Me.TxtMachineENV2.TabIndex = 12
        '
        'TxtMachineENV1
        '
        Me.TxtMachineENV1.Location = New System.Drawing.Point(121, 244)
        Me.TxtMachineENV1.MaxLength = 255
        Me.TxtMachineENV1.Name = "TxtMachineENV1"
        Me.TxtMachineENV1.Size = New System.Drawing.Size(543, 20)
        Me.TxtMachineENV1.TabIndex = 11
        '
        'TxtAccessory2
        '
        Me.TxtAccessory2.Location = New System.Drawing.Point(121, 218)
        Me.TxtAccessory2.MaxLength = 255
        Me.TxtAccessory2.Name = "TxtAccessory2"
        Me.TxtAccessory2.Size = New System.Drawing.Size(543, 20)
        Me.TxtAccessory2.TabIndex = 10
        '
        'TxtAccessory1
        '
        Me.TxtAccessory1.Location = New System.Drawing.Point(121, 192)
        Me.TxtAccessory1.MaxLength = 255
        Me.TxtAccessory1.Name = "TxtAccessory1"
        Me.TxtAccessory1.Size = New System.Drawing.Size(543, 20)
        Me.TxtAccessory1.TabIndex = 9
        '
        'TxtErrdes4
        '
        Me.TxtErrdes4.Location = New System.Drawing.Point(121, 166)
        Me.TxtErrdes4.MaxLength = 255
        Me.TxtErrdes4.Name = "TxtErrdes4"
        Me.TxtErrdes4.Size = New System.Drawing.Size(543, 20)
        Me.TxtErrdes4.TabIndex = 8
        '
        'TxtErrdes3
        '
        Me.TxtErrdes3.Location = New System.Drawing.Point(121, 140)
        Me.TxtErrdes3.MaxLength = 255
        Me.TxtErrdes3.Name = "TxtErrdes3"
        Me.TxtErrdes3.Size = New System.Drawing.Size(543, 20)
        Me.TxtErrdes3.TabIndex = 7
        '
        'TxtErrdes2
        '
        Me.TxtErrdes2.Location = New System.Drawing.Point(121, 114)
        Me.TxtErrdes2.MaxLength = 255
        Me.TxtErrdes2.Name = "TxtErrdes2"
        Me.TxtErrdes2.Size = New System.Drawing.Size(543, 20)
        Me.TxtErrdes2.TabIndex = 6
        '
        'TxtErrdes1
        '
        Me.TxtErrdes1.Location = New System.Drawing.Point(121, 88)
        Me.TxtErrdes1.MaxLength = 255
        Me.TxtErrdes1.Name = "TxtErrdes1"
        Me.TxtErrdes1.Size = New System.Drawing.Size(543, 20)
        Me.TxtErrdes1.TabIndex = 5
        '
        'TxtErrorcode
        '
        Me.TxtErrorcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtErrorcode.Location = New System.Drawing.Point(121, 62)
        Me.TxtErrorcode.MaxLength = 30
        Me.TxtErrorcode.Name = "TxtErrorcode"
        Me.TxtErrorcode.Size = New System.Drawing.Size(179, 20)
        Me.TxtErrorcode.TabIndex = 4
        '
        'TxtMachineno
        '
        Me.TxtMachineno.Location = New System.Drawing.Point(457, 36)
        Me.TxtMachineno.MaxLength = 30
        Me.TxtMachineno.Name = "TxtMachineno"
        Me.TxtMachineno.Size = New System.Drawing.Size(207, 20)
        Me.TxtMachineno.TabIndex = 3
        '
        'TxtBrandcode
        '
        Me.TxtBrandcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBrandcode.Location = New System.Drawing.Point(457, 10)
        Me.TxtBrandcode.MaxLength = 30
        Me.TxtBrandcode.Name = "TxtBrandcode"
        Me.TxtBrandcode.Size = New System.Drawing.Size(174, 20)
        Me.TxtBrandcode.TabIndex = 1
        '
        'TxtPdclass
        '
        Me.TxtPdclass.Location = New System.Drawing.Point(121, 36)
        Me.TxtPdclass.MaxLength = 80
        Me.TxtPdclass.Name = "TxtPdclass"
        Me.TxtPdclass.Size = New System.Drawing.Size(212, 20)
        Me.TxtPdclass.TabIndex = 2
        '
        'TxtPdcode
        '
        Me.TxtPdcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPdcode.Location = New System.Drawing.Point(121, 10)
        Me.TxtPdcode.MaxLength = 30
        Me.TxtPdcode.Name = "TxtPdcode"
        Me.TxtPdcode.Size = New System.Drawing.Size(179, 20)
        Me.TxtPdcode.TabIndex = 0
        '
        'BtnSeekMachine
        '
        Me.BtnSeekMachine.Image = CType(resources.GetObject("BtnSeekMachine.Image"), System.Drawing.Image)
        Me.BtnSeekMachine.Location = New System.Drawing.Point(306, 374)
        Me.BtnSeekMachine.Name = "BtnSeekMachine"
        Me.BtnSeekMachine.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekMachine.TabIndex = 338
        Me.BtnSeekMachine.TabStop = False
        Me.BtnSeekMachine.UseVisualStyleBackColor = True
        '
        'ComboPaytype
        '
        Me.ComboPaytype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPaytype.FormattingEnabled = True
        Me.ComboPaytype.Items.AddRange(New Object() {"1 = คิดเฉพาะค่าอะไหล่", "2 = คิดเฉพาะค่าบริการ", "3 = คิดค่าอะไหล่และบริการ", "4 = ฟรี"})
        Me.ComboPaytype.Location = New System.Drawing.Point(457, 348)
        Me.ComboPaytype.Name = "ComboPaytype"
        Me.ComboPaytype.Size = New System.Drawing.Size(207, 21)
        Me.ComboPaytype.TabIndex = 18
        '
        'LbPaytype
        '
        Me.LbPaytype.AutoSize = True
        Me.LbPaytype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPaytype.Location = New System.Drawing.Point(339, 352)
        Me.LbPaytype.Name = "LbPaytype"
        Me.LbPaytype.Size = New System.Drawing.Size(93, 13)
        Me.LbPaytype.TabIndex = 328
        Me.LbPaytype.Text = "ประเภทการบริการ"
        '
        'ComboJobtype
        '
        Me.ComboJobtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboJobtype.FormattingEnabled = True
        Me.ComboJobtype.Items.AddRange(New Object() {"1 = ปกติ", "2 = ตีกลับอาการเดิม", "3 = ตีกลับอาการใหม่"})
        Me.ComboJobtype.Location = New System.Drawing.Point(121, 349)
        Me.ComboJobtype.Name = "ComboJobtype"
        Me.ComboJobtype.Size = New System.Drawing.Size(212, 21)
        Me.ComboJobtype.TabIndex = 17
        '
        'LbJobtype
        '
        Me.LbJobtype.AutoSize = True
        Me.LbJobtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbJobtype.Location = New System.Drawing.Point(10, 352)
        Me.LbJobtype.Name = "LbJobtype"
        Me.LbJobtype.Size = New System.Drawing.Size(47, 13)
        Me.LbJobtype.TabIndex = 326
        Me.LbJobtype.Text = "ชนิดงาน"
        '
        'LbTransferjobno
        '
        Me.LbTransferjobno.AutoSize = True
        Me.LbTransferjobno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTransferjobno.Location = New System.Drawing.Point(339, 326)
        Me.LbTransferjobno.Name = "LbTransferjobno"
        Me.LbTransferjobno.Size = New System.Drawing.Size(112, 13)
        Me.LbTransferjobno.TabIndex = 324
        Me.LbTransferjobno.Text = "โอนจากใบรับงานเลขที่"
        '
        'TxtWarrantyexp
        '
        Me.TxtWarrantyexp.Location = New System.Drawing.Point(121, 323)
        Me.TxtWarrantyexp.Mask = "00/00/0000"
        Me.TxtWarrantyexp.Name = "TxtWarrantyexp"
        Me.TxtWarrantyexp.Size = New System.Drawing.Size(212, 20)
        Me.TxtWarrantyexp.TabIndex = 15
        Me.TxtWarrantyexp.ValidatingType = GetType(Date)
        '
        'LbWarrantyexp
        '
        Me.LbWarrantyexp.AutoSize = True
        Me.LbWarrantyexp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbWarrantyexp.Location = New System.Drawing.Point(10, 326)
        Me.LbWarrantyexp.Name = "LbWarrantyexp"
        Me.LbWarrantyexp.Size = New System.Drawing.Size(67, 13)
        Me.LbWarrantyexp.TabIndex = 322
        Me.LbWarrantyexp.Text = "หมดอายุวันที่"
        '
        'LbWarrantycardno
        '
        Me.LbWarrantycardno.AutoSize = True
        Me.LbWarrantycardno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbWarrantycardno.Location = New System.Drawing.Point(339, 300)
        Me.LbWarrantycardno.Name = "LbWarrantycardno"
        Me.LbWarrantycardno.Size = New System.Drawing.Size(90, 13)
        Me.LbWarrantycardno.TabIndex = 320
        Me.LbWarrantycardno.Text = "เลขที่ใบรับประกัน"
        '
        'ComboWarrantytype
        '
        Me.ComboWarrantytype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboWarrantytype.FormattingEnabled = True
        Me.ComboWarrantytype.Items.AddRange(New Object() {"1 = ในประกัน", "2 = นอกประกัน", "3 = โอนมาจากใบรับงาน"})
        Me.ComboWarrantytype.Location = New System.Drawing.Point(121, 296)
        Me.ComboWarrantytype.Name = "ComboWarrantytype"
        Me.ComboWarrantytype.Size = New System.Drawing.Size(212, 21)
        Me.ComboWarrantytype.TabIndex = 13
        '
        'LbWarrantytype
        '
        Me.LbWarrantytype.AutoSize = True
        Me.LbWarrantytype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbWarrantytype.Location = New System.Drawing.Point(10, 299)
        Me.LbWarrantytype.Name = "LbWarrantytype"
        Me.LbWarrantytype.Size = New System.Drawing.Size(93, 13)
        Me.LbWarrantytype.TabIndex = 318
        Me.LbWarrantytype.Text = "ชนิดการรับประกัน"
        '
        'LbMachineENV
        '
        Me.LbMachineENV.AutoSize = True
        Me.LbMachineENV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbMachineENV.Location = New System.Drawing.Point(10, 247)
        Me.LbMachineENV.Name = "LbMachineENV"
        Me.LbMachineENV.Size = New System.Drawing.Size(62, 13)
        Me.LbMachineENV.TabIndex = 308
        Me.LbMachineENV.Text = "สภาพเครื่อง"
        '
        'LbAccessory
        '
        Me.LbAccessory.AutoSize = True
        Me.LbAccessory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAccessory.Location = New System.Drawing.Point(10, 195)
        Me.LbAccessory.Name = "LbAccessory"
        Me.LbAccessory.Size = New System.Drawing.Size(75, 13)
        Me.LbAccessory.TabIndex = 304
        Me.LbAccessory.Text = "อุปกรณ์ที่ติดมา"
        '
        'LbErrdes
        '
        Me.LbErrdes.AutoSize = True
        Me.LbErrdes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbErrdes.Location = New System.Drawing.Point(10, 91)
        Me.LbErrdes.Name = "LbErrdes"
        Me.LbErrdes.Size = New System.Drawing.Size(61, 13)
        Me.LbErrdes.TabIndex = 296
        Me.LbErrdes.Text = "รายละเอียด"
        '
        'LbErrorcode
        '
        Me.LbErrorcode.AutoSize = True
        Me.LbErrorcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbErrorcode.Location = New System.Drawing.Point(10, 65)
        Me.LbErrorcode.Name = "LbErrorcode"
        Me.LbErrorcode.Size = New System.Drawing.Size(73, 13)
        Me.LbErrorcode.TabIndex = 294
        Me.LbErrorcode.Text = "รหัสอาการเสีย"
        '
        'BtnSeekError
        '
        Me.BtnSeekError.Image = CType(resources.GetObject("BtnSeekError.Image"), System.Drawing.Image)
        Me.BtnSeekError.Location = New System.Drawing.Point(306, 60)
        Me.BtnSeekError.Name = "BtnSeekError"
        Me.BtnSeekError.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekError.TabIndex = 293
        Me.BtnSeekError.TabStop = False
        Me.BtnSeekError.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label27.Location = New System.Drawing.Point(344, 39)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(79, 13)
        Me.Label27.TabIndex = 291
        Me.Label27.Text = "หมายเลขเครื่อง"
        '
        'LbBrandcode
        '
        Me.LbBrandcode.AutoSize = True
        Me.LbBrandcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBrandcode.Location = New System.Drawing.Point(344, 13)
        Me.LbBrandcode.Name = "LbBrandcode"
        Me.LbBrandcode.Size = New System.Drawing.Size(107, 13)
        Me.LbBrandcode.TabIndex = 289
        Me.LbBrandcode.Text = "รหัสยี่ห้อสินค้า/อะไหล่"
        '
        'BtnSeekBrand
        '
        Me.BtnSeekBrand.Image = CType(resources.GetObject("BtnSeekBrand.Image"), System.Drawing.Image)
        Me.BtnSeekBrand.Location = New System.Drawing.Point(637, 8)
        Me.BtnSeekBrand.Name = "BtnSeekBrand"
        Me.BtnSeekBrand.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekBrand.TabIndex = 288
        Me.BtnSeekBrand.TabStop = False
        Me.BtnSeekBrand.UseVisualStyleBackColor = True
        '
        'LbPdclass
        '
        Me.LbPdclass.AutoSize = True
        Me.LbPdclass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdclass.Location = New System.Drawing.Point(10, 39)
        Me.LbPdclass.Name = "LbPdclass"
        Me.LbPdclass.Size = New System.Drawing.Size(21, 13)
        Me.LbPdclass.TabIndex = 286
        Me.LbPdclass.Text = "รุ่น"
        '
        'LbPdcode
        '
        Me.LbPdcode.AutoSize = True
        Me.LbPdcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdcode.Location = New System.Drawing.Point(10, 12)
        Me.LbPdcode.Name = "LbPdcode"
        Me.LbPdcode.Size = New System.Drawing.Size(90, 13)
        Me.LbPdcode.TabIndex = 285
        Me.LbPdcode.Text = "รหัสกลุ่มผลิตภัณฑ์"
        '
        'BtnSeekStgroup
        '
        Me.BtnSeekStgroup.Image = CType(resources.GetObject("BtnSeekStgroup.Image"), System.Drawing.Image)
        Me.BtnSeekStgroup.Location = New System.Drawing.Point(306, 7)
        Me.BtnSeekStgroup.Name = "BtnSeekStgroup"
        Me.BtnSeekStgroup.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekStgroup.TabIndex = 284
        Me.BtnSeekStgroup.TabStop = False
        Me.BtnSeekStgroup.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.BtnSortItem)
        Me.TabPage3.Controls.Add(Me.BtnRemoveitemPerson)
        Me.TabPage3.Controls.Add(Me.BtnAdditemPerson)
        Me.TabPage3.Controls.Add(Me.GridControlPay)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(866, 513)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "  รายละเอียดการชำระเงิน  "
        '
        'BtnSortItem
        '
        Me.BtnSortItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnSortItem.ForeColor = System.Drawing.Color.Green
        Me.BtnSortItem.Location = New System.Drawing.Point(73, 479)
        Me.BtnSortItem.Name = "BtnSortItem"
        Me.BtnSortItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnSortItem.TabIndex = 276
        Me.BtnSortItem.TabStop = False
        Me.BtnSortItem.Text = "i"
        Me.BtnSortItem.UseVisualStyleBackColor = True
        '
        'BtnRemoveitemPerson
        '
        Me.BtnRemoveitemPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveitemPerson.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveitemPerson.Location = New System.Drawing.Point(40, 479)
        Me.BtnRemoveitemPerson.Name = "BtnRemoveitemPerson"
        Me.BtnRemoveitemPerson.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveitemPerson.TabIndex = 275
        Me.BtnRemoveitemPerson.TabStop = False
        Me.BtnRemoveitemPerson.Text = "-"
        Me.BtnRemoveitemPerson.UseVisualStyleBackColor = True
        '
        'BtnAdditemPerson
        '
        Me.BtnAdditemPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditemPerson.ForeColor = System.Drawing.Color.Blue
        Me.BtnAdditemPerson.Location = New System.Drawing.Point(7, 479)
        Me.BtnAdditemPerson.Name = "BtnAdditemPerson"
        Me.BtnAdditemPerson.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditemPerson.TabIndex = 274
        Me.BtnAdditemPerson.TabStop = False
        Me.BtnAdditemPerson.Text = "+"
        Me.BtnAdditemPerson.UseVisualStyleBackColor = True
        '
        'GridControlPay
        '
        Me.GridControlPay.Location = New System.Drawing.Point(8, 9)
        Me.GridControlPay.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlPay.MainView = Me.GridViewPay
        Me.GridControlPay.Name = "GridControlPay"
        Me.GridControlPay.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit2, Me.RpPaytype, Me.RepositoryItemCalcEdit4})
        Me.GridControlPay.Size = New System.Drawing.Size(850, 464)
        Me.GridControlPay.TabIndex = 273
        Me.GridControlPay.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewPay, Me.GridView1})
        '
        'GridViewPay
        '
        Me.GridViewPay.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPay.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPay.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPay.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewPay.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPay.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewPay.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewPay.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewPay.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewPay.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewPay.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewPay.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewPay.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPay.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewPay.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewPay.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewPay.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewPay.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewPay.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewPay.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewPay.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewPay.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewPay.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPay.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPay.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPay.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewPay.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPay.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewPay.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewPay.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewPay.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewPay.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewPay.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewPay.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewPay.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewPay.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewPay.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewPay.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewPay.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewPay.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewPay.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewPay.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewPay.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewPay.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewPay.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPay.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPay.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPay.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewPay.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPay.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewPay.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewPay.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewPay.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPay.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPay.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewPay.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewPay.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewPay.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewPay.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPay.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPay.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewPay.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewPay.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewPay.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewPay.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewPay.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPay.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewPay.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewPay.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPay.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPay.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewPay.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewPay.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewPay.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewPay.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewPay.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewPay.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPay.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPay.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPay.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewPay.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPay.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewPay.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewPay.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewPay.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPay.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewPay.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewPay.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewPay.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewPay.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewPay.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewPay.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewPay.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewPay.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewPay.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewPay.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewPay.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewPay.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewPay.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewPay.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewPay.Appearance.Row.Options.UseBackColor = True
        Me.GridViewPay.Appearance.Row.Options.UseForeColor = True
        Me.GridViewPay.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewPay.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewPay.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewPay.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewPay.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewPay.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewPay.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewPay.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewPay.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Items, Me.Paytype, Me.Part, Me.Accnumber, Me.Accdays, Me.Paymoney})
        Me.GridViewPay.GridControl = Me.GridControlPay
        Me.GridViewPay.Name = "GridViewPay"
        Me.GridViewPay.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewPay.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewPay.OptionsCustomization.AllowGroup = False
        Me.GridViewPay.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewPay.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewPay.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewPay.OptionsView.ShowGroupPanel = False
        Me.GridViewPay.OptionsView.ShowIndicator = False
        Me.GridViewPay.PaintStyleName = "Office2003"
        '
        'Items
        '
        Me.Items.Caption = "No."
        Me.Items.FieldName = "Item"
        Me.Items.Name = "Items"
        Me.Items.OptionsColumn.AllowEdit = False
        Me.Items.OptionsColumn.AllowFocus = False
        Me.Items.Visible = True
        Me.Items.VisibleIndex = 0
        Me.Items.Width = 52
        '
        'Paytype
        '
        Me.Paytype.Caption = "ชนิดการชำระ"
        Me.Paytype.ColumnEdit = Me.RpPaytype
        Me.Paytype.FieldName = "Paytype"
        Me.Paytype.Name = "Paytype"
        Me.Paytype.OptionsFilter.AllowFilter = False
        Me.Paytype.Visible = True
        Me.Paytype.VisibleIndex = 1
        Me.Paytype.Width = 107
        '
        'RpPaytype
        '
        Me.RpPaytype.AutoHeight = False
        Me.RpPaytype.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpPaytype.Items.AddRange(New Object() {"1 = เงินสด", "2 = บัตรเครดิต", "3 = เช็ค", "4 = เงินโอน", "5 = อื่น ๆ"})
        Me.RpPaytype.Name = "RpPaytype"
        '
        'Part
        '
        Me.Part.Caption = "รายการ"
        Me.Part.FieldName = "Part"
        Me.Part.Name = "Part"
        Me.Part.OptionsFilter.AllowFilter = False
        Me.Part.Visible = True
        Me.Part.VisibleIndex = 2
        Me.Part.Width = 296
        '
        'Accnumber
        '
        Me.Accnumber.Caption = "หมายเลขบัตรเครดิต/เช็ค"
        Me.Accnumber.FieldName = "Accnumber"
        Me.Accnumber.Name = "Accnumber"
        Me.Accnumber.Visible = True
        Me.Accnumber.VisibleIndex = 3
        Me.Accnumber.Width = 138
        '
        'Accdays
        '
        Me.Accdays.Caption = "ลงวันที่"
        Me.Accdays.ColumnEdit = Me.RepositoryItemTextEdit2
        Me.Accdays.FieldName = "Accdays"
        Me.Accdays.Name = "Accdays"
        Me.Accdays.Visible = True
        Me.Accdays.VisibleIndex = 4
        Me.Accdays.Width = 105
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Mask.EditMask = "99/99/9999"
        Me.RepositoryItemTextEdit2.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'Paymoney
        '
        Me.Paymoney.Caption = "จำนวนเงินชำระ"
        Me.Paymoney.ColumnEdit = Me.RepositoryItemCalcEdit4
        Me.Paymoney.DisplayFormat.FormatString = "n2"
        Me.Paymoney.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Paymoney.FieldName = "Paymoney"
        Me.Paymoney.Name = "Paymoney"
        Me.Paymoney.UnboundType = DevExpress.Data.UnboundColumnType.[Integer]
        Me.Paymoney.Visible = True
        Me.Paymoney.VisibleIndex = 5
        Me.Paymoney.Width = 119
        '
        'RepositoryItemCalcEdit4
        '
        Me.RepositoryItemCalcEdit4.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.RepositoryItemCalcEdit4.AutoHeight = False
        Me.RepositoryItemCalcEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit4.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit4.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit4.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit4.Name = "RepositoryItemCalcEdit4"
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControlPay
        Me.GridView1.Name = "GridView1"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        Me.ImageList.Images.SetKeyName(1, "configure.png")
        Me.ImageList.Images.SetKeyName(2, "cashier.png")
        '
        'Frm_jobbill
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_jobbill"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกใบเสร็จรับเงินค่าซ่อม"
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtSendday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtSendday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDateline.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDateline.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaltax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaltrade.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalreduce.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtReducepercent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalamount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpStcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpStcount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpLocationmain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpStSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpQuan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RePrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpReduceitem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpJobNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.GridControlPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpPaytype, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

Partial Class Frm_presale
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_presale))
        Me.Apphonetype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Apphoneno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Apphoneext = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.LbTotalall = New System.Windows.Forms.Label()
        Me.LbTotalamount = New System.Windows.Forms.Label()
        Me.LbReducepercent = New System.Windows.Forms.Label()
        Me.LbTotaltax = New System.Windows.Forms.Label()
        Me.LbTotaltrade = New System.Windows.Forms.Label()
        Me.LbTotalprice = New System.Windows.Forms.Label()
        Me.BtnRemoveItem = New System.Windows.Forms.Button()
        Me.BtnAddItem = New System.Windows.Forms.Button()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Docno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.Item = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Stcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Stdes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Stitem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Stcount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Locationmain = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Stcut = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Layer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Box = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Channel = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Cuttype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Costtype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SNtype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Quan = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Cutquan = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Cost = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Price = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Sumcost = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Sumprice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Reduceitempercent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Reduceitem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Amount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Sttype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TxtCondition3 = New System.Windows.Forms.TextBox()
        Me.TxtCondition2 = New System.Windows.Forms.TextBox()
        Me.LbTaxrate = New System.Windows.Forms.Label()
        Me.LbTaxtype = New System.Windows.Forms.Label()
        Me.ComboTaxtype = New System.Windows.Forms.ComboBox()
        Me.LbSendtime = New System.Windows.Forms.Label()
        Me.LbDateline = New System.Windows.Forms.Label()
        Me.ComboArpricetype = New System.Windows.Forms.ComboBox()
        Me.TxtErrdes4 = New System.Windows.Forms.TextBox()
        Me.TxtErrdes3 = New System.Windows.Forms.TextBox()
        Me.TxtErrdes2 = New System.Windows.Forms.TextBox()
        Me.LbErrdes = New System.Windows.Forms.Label()
        Me.TxtErrdes1 = New System.Windows.Forms.TextBox()
        Me.BtnSeekErrorcode = New System.Windows.Forms.Button()
        Me.TxtPdmodel = New System.Windows.Forms.TextBox()
        Me.LbPdmodel = New System.Windows.Forms.Label()
        Me.LbPdclass = New System.Windows.Forms.Label()
        Me.TxtPdclass = New System.Windows.Forms.TextBox()
        Me.BtnSeekBrandcode = New System.Windows.Forms.Button()
        Me.LbBrandcode = New System.Windows.Forms.Label()
        Me.BtnSeekPdcode = New System.Windows.Forms.Button()
        Me.TxtPdcode = New System.Windows.Forms.TextBox()
        Me.LbPdcode = New System.Windows.Forms.Label()
        Me.LbArfax = New System.Windows.Forms.Label()
        Me.TxtArtel = New System.Windows.Forms.TextBox()
        Me.BtnSeekArcode = New System.Windows.Forms.Button()
        Me.LbArcode = New System.Windows.Forms.Label()
        Me.TxtArcode = New System.Windows.Forms.TextBox()
        Me.LbJobNo = New System.Windows.Forms.Label()
        Me.LbTimes = New System.Windows.Forms.Label()
        Me.LbDays = New System.Windows.Forms.Label()
        Me.BtnSeekcode = New System.Windows.Forms.Button()
        Me.TxtCondition1 = New System.Windows.Forms.TextBox()
        Me.LbCondition = New System.Windows.Forms.Label()
        Me.TxtComments = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LbSaletype = New System.Windows.Forms.Label()
        Me.ComboSaletype = New System.Windows.Forms.ComboBox()
        Me.LbErrorcode = New System.Windows.Forms.Label()
        Me.LbSendday = New System.Windows.Forms.Label()
        Me.LbArpricetype = New System.Windows.Forms.Label()
        Me.TxtErrorcode = New System.Windows.Forms.TextBox()
        Me.TxtPdSN = New System.Windows.Forms.TextBox()
        Me.LbPdSN = New System.Windows.Forms.Label()
        Me.TxtBrandcode = New System.Windows.Forms.TextBox()
        Me.TxtPddes = New System.Windows.Forms.TextBox()
        Me.LbPddes = New System.Windows.Forms.Label()
        Me.TxtArfax = New System.Windows.Forms.TextBox()
        Me.TxtAraddr2 = New System.Windows.Forms.TextBox()
        Me.TxtAraddr1 = New System.Windows.Forms.TextBox()
        Me.LbArtel = New System.Windows.Forms.Label()
        Me.LbAraddr = New System.Windows.Forms.Label()
        Me.TxtJobNo = New System.Windows.Forms.TextBox()
        Me.TxtArname = New System.Windows.Forms.TextBox()
        Me.BtnAutorun = New System.Windows.Forms.Button()
        Me.LbArname = New System.Windows.Forms.Label()
        Me.LbDocno = New System.Windows.Forms.Label()
        Me.LbArtitle = New System.Windows.Forms.Label()
        Me.TxtDocno = New System.Windows.Forms.TextBox()
        Me.TxtArtitle = New System.Windows.Forms.TextBox()
        Me.TxtTimes = New System.Windows.Forms.MaskedTextBox()
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit()
        Me.TxtSendday = New DevExpress.XtraEditors.DateEdit()
        Me.TxtDateline = New DevExpress.XtraEditors.DateEdit()
        Me.TxtTaxrate = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtTotalprice = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtTotaltax = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtReducepercent = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtTotaltrade = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtTotalreduce = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtTotalall = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtTotalreduceitem = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtTotalamount = New DevExpress.XtraEditors.CalcEdit()
        Me.LbPresalestatus = New System.Windows.Forms.Label()
        Me.ComboPresalestatus = New System.Windows.Forms.ComboBox()
        Me.LbSalecode = New System.Windows.Forms.Label()
        Me.TxtSalecode = New System.Windows.Forms.TextBox()
        Me.TxtSendtime = New System.Windows.Forms.MaskedTextBox()
        Me.TxtTotalcost = New DevExpress.XtraEditors.CalcEdit()
        Me.BtnSeekPerson = New System.Windows.Forms.Button()
        Me.BtnSeekJob = New System.Windows.Forms.Button()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.LbTotalreduce = New System.Windows.Forms.Label()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtSendday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtSendday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDateline.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDateline.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalprice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaltax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtReducepercent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaltrade.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalreduce.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalreduceitem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalamount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalcost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Apphonetype
        '
        Me.Apphonetype.Name = "Apphonetype"
        '
        'Apphoneno
        '
        Me.Apphoneno.Name = "Apphoneno"
        '
        'Apphoneext
        '
        Me.Apphoneext.Name = "Apphoneext"
        '
        'GridView1
        '
        Me.GridView1.Name = "GridView1"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 31)
        '
        'GridView2
        '
        Me.GridView2.Name = "GridView2"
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
        'ToolStripDesign
        '
        Me.ToolStripDesign.Image = CType(resources.GetObject("ToolStripDesign.Image"), System.Drawing.Image)
        Me.ToolStripDesign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDesign.Name = "ToolStripDesign"
        Me.ToolStripDesign.Size = New System.Drawing.Size(97, 28)
        Me.ToolStripDesign.Text = "ออกแบบ (F6)"
        Me.ToolStripDesign.ToolTipText = "ออกแบบรายงาน"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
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
        'ToolStripSave
        '
        Me.ToolStripSave.Image = CType(resources.GetObject("ToolStripSave.Image"), System.Drawing.Image)
        Me.ToolStripSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSave.Name = "ToolStripSave"
        Me.ToolStripSave.Size = New System.Drawing.Size(86, 28)
        Me.ToolStripSave.Text = "บันทึก (F2)"
        Me.ToolStripSave.ToolTipText = "บันทึกข้อมูล"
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
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator3, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator4, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(874, 31)
        Me.ToolStrip.TabIndex = 44
        Me.ToolStrip.Text = "เพิ่ม"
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
        'LbTotalall
        '
        Me.LbTotalall.AutoSize = True
        Me.LbTotalall.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalall.Location = New System.Drawing.Point(645, 491)
        Me.LbTotalall.Name = "LbTotalall"
        Me.LbTotalall.Size = New System.Drawing.Size(52, 13)
        Me.LbTotalall.TabIndex = 328
        Me.LbTotalall.Text = "รวมทั้งสิ้น"
        '
        'LbTotalamount
        '
        Me.LbTotalamount.AutoSize = True
        Me.LbTotalamount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalamount.Location = New System.Drawing.Point(543, 465)
        Me.LbTotalamount.Name = "LbTotalamount"
        Me.LbTotalamount.Size = New System.Drawing.Size(44, 13)
        Me.LbTotalamount.TabIndex = 327
        Me.LbTotalamount.Text = "รวมเงิน"
        Me.LbTotalamount.Visible = False
        '
        'LbReducepercent
        '
        Me.LbReducepercent.AutoSize = True
        Me.LbReducepercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbReducepercent.Location = New System.Drawing.Point(301, 465)
        Me.LbReducepercent.Name = "LbReducepercent"
        Me.LbReducepercent.Size = New System.Drawing.Size(89, 13)
        Me.LbReducepercent.TabIndex = 326
        Me.LbReducepercent.Text = "ส่วนลดท้ายบิล (%)"
        '
        'LbTotaltax
        '
        Me.LbTotaltax.AutoSize = True
        Me.LbTotaltax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotaltax.Location = New System.Drawing.Point(76, 490)
        Me.LbTotaltax.Name = "LbTotaltax"
        Me.LbTotaltax.Size = New System.Drawing.Size(27, 13)
        Me.LbTotaltax.TabIndex = 325
        Me.LbTotaltax.Text = "ภาษี"
        '
        'LbTotaltrade
        '
        Me.LbTotaltrade.AutoSize = True
        Me.LbTotaltrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotaltrade.Location = New System.Drawing.Point(301, 489)
        Me.LbTotaltrade.Name = "LbTotaltrade"
        Me.LbTotaltrade.Size = New System.Drawing.Size(58, 13)
        Me.LbTotaltrade.TabIndex = 323
        Me.LbTotaltrade.Text = "มูลค่าสินค้า"
        '
        'LbTotalprice
        '
        Me.LbTotalprice.AutoSize = True
        Me.LbTotalprice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalprice.Location = New System.Drawing.Point(76, 464)
        Me.LbTotalprice.Name = "LbTotalprice"
        Me.LbTotalprice.Size = New System.Drawing.Size(44, 13)
        Me.LbTotalprice.TabIndex = 322
        Me.LbTotalprice.Text = "รวมเงิน"
        '
        'BtnRemoveItem
        '
        Me.BtnRemoveItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveItem.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveItem.Location = New System.Drawing.Point(38, 460)
        Me.BtnRemoveItem.Name = "BtnRemoveItem"
        Me.BtnRemoveItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveItem.TabIndex = 321
        Me.BtnRemoveItem.TabStop = False
        Me.BtnRemoveItem.Text = "-"
        Me.BtnRemoveItem.UseVisualStyleBackColor = True
        '
        'BtnAddItem
        '
        Me.BtnAddItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnAddItem.Location = New System.Drawing.Point(5, 460)
        Me.BtnAddItem.Name = "BtnAddItem"
        Me.BtnAddItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddItem.TabIndex = 320
        Me.BtnAddItem.TabStop = False
        Me.BtnAddItem.Text = "+"
        Me.BtnAddItem.UseVisualStyleBackColor = True
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(8, 355)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox, Me.RepositoryItemButtonEdit2, Me.RepositoryItemButtonEdit1, Me.RepositoryItemCalcEdit1, Me.RepositoryItemCalcEdit2, Me.RepositoryItemCalcEdit3, Me.RepositoryItemCalcEdit4})
        Me.GridControl.Size = New System.Drawing.Size(850, 100)
        Me.GridControl.TabIndex = 35
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView})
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
        Me.GridView.Appearance.GroupRow.Font = CType(New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold), System.Drawing.Font)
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
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Docno, Me.Item, Me.Stcode, Me.Stdes, Me.Stitem, Me.Stcount, Me.Locationmain, Me.Stcut, Me.Layer, Me.Box, Me.Channel, Me.Cuttype, Me.Costtype, Me.SNtype, Me.SN, Me.Quan, Me.Cutquan, Me.Cost, Me.Price, Me.Sumcost, Me.Sumprice, Me.Reduceitempercent, Me.Reduceitem, Me.Amount, Me.Sttype})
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
        Me.Docno.ColumnEdit = Me.RepositoryItemComboBox
        Me.Docno.FieldName = "Docno"
        Me.Docno.Name = "Docno"
        Me.Docno.Width = 93
        '
        'RepositoryItemComboBox
        '
        Me.RepositoryItemComboBox.AutoHeight = False
        Me.RepositoryItemComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox.Items.AddRange(New Object() {"1 = มือถือ", "2 = ที่บ้าน", "3 = ที่ทำงาน", "4 = แฟกซ์", "5 = อื่นๆ"})
        Me.RepositoryItemComboBox.Name = "RepositoryItemComboBox"
        '
        'Item
        '
        Me.Item.Caption = "ลำดับ"
        Me.Item.FieldName = "Item"
        Me.Item.Name = "Item"
        Me.Item.Width = 55
        '
        'Stcode
        '
        Me.Stcode.Caption = "รหัส"
        Me.Stcode.ColumnEdit = Me.RepositoryItemButtonEdit2
        Me.Stcode.FieldName = "Stcode"
        Me.Stcode.Name = "Stcode"
        Me.Stcode.Visible = True
        Me.Stcode.VisibleIndex = 0
        Me.Stcode.Width = 103
        '
        'RepositoryItemButtonEdit2
        '
        Me.RepositoryItemButtonEdit2.AutoHeight = False
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        '
        'Stdes
        '
        Me.Stdes.Caption = "รายละเอียด"
        Me.Stdes.FieldName = "Stdes"
        Me.Stdes.Name = "Stdes"
        Me.Stdes.Visible = True
        Me.Stdes.VisibleIndex = 1
        Me.Stdes.Width = 244
        '
        'Stitem
        '
        Me.Stitem.Caption = "รหัสหน่วยนับ"
        Me.Stitem.FieldName = "Stitem"
        Me.Stitem.Name = "Stitem"
        Me.Stitem.Width = 71
        '
        'Stcount
        '
        Me.Stcount.Caption = "หน่วยนับ"
        Me.Stcount.ColumnEdit = Me.RepositoryItemButtonEdit1
        Me.Stcount.FieldName = "Stcount"
        Me.Stcount.Name = "Stcount"
        Me.Stcount.Visible = True
        Me.Stcount.VisibleIndex = 2
        Me.Stcount.Width = 99
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'Locationmain
        '
        Me.Locationmain.Caption = "รหัสคลังสำหรับตัดสต็อก"
        Me.Locationmain.FieldName = "Locationmain"
        Me.Locationmain.Name = "Locationmain"
        Me.Locationmain.Width = 89
        '
        'Stcut
        '
        Me.Stcut.Caption = "อัตราส่วนตัดส็อก"
        Me.Stcut.FieldName = "Stcut"
        Me.Stcut.Name = "Stcut"
        Me.Stcut.Width = 66
        '
        'Layer
        '
        Me.Layer.Caption = "ชั้นที่เก็บ"
        Me.Layer.FieldName = "Layer"
        Me.Layer.Name = "Layer"
        Me.Layer.Width = 78
        '
        'Box
        '
        Me.Box.Caption = "กล่องที่เก็บ"
        Me.Box.FieldName = "Box"
        Me.Box.Name = "Box"
        Me.Box.Width = 62
        '
        'Channel
        '
        Me.Channel.Caption = "ช่องที่เก็บ"
        Me.Channel.FieldName = "Channel"
        Me.Channel.Name = "Channel"
        Me.Channel.Width = 20
        '
        'Cuttype
        '
        Me.Cuttype.Caption = "ประเภทการตัดสต็อก"
        Me.Cuttype.FieldName = "Cuttype"
        Me.Cuttype.Name = "Cuttype"
        Me.Cuttype.Width = 50
        '
        'Costtype
        '
        Me.Costtype.Caption = "ชนิดต้นทุน"
        Me.Costtype.FieldName = "Costtype"
        Me.Costtype.Name = "Costtype"
        Me.Costtype.Width = 20
        '
        'SNtype
        '
        Me.SNtype.Caption = "Series"
        Me.SNtype.FieldName = "SNtype"
        Me.SNtype.Name = "SNtype"
        Me.SNtype.Width = 20
        '
        'SN
        '
        Me.SN.Caption = "หมายเลข Series Number"
        Me.SN.FieldName = "SN"
        Me.SN.Name = "SN"
        Me.SN.Width = 20
        '
        'Quan
        '
        Me.Quan.Caption = "จำนวน"
        Me.Quan.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.Quan.DisplayFormat.FormatString = "n2"
        Me.Quan.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Quan.FieldName = "Quan"
        Me.Quan.Name = "Quan"
        Me.Quan.Visible = True
        Me.Quan.VisibleIndex = 3
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'Cutquan
        '
        Me.Cutquan.Caption = "จำนวนตัดสต็อก"
        Me.Cutquan.FieldName = "Cutquan"
        Me.Cutquan.Name = "Cutquan"
        Me.Cutquan.Width = 20
        '
        'Cost
        '
        Me.Cost.Caption = "ราคาทุน/@"
        Me.Cost.FieldName = "Cost"
        Me.Cost.Name = "Cost"
        Me.Cost.Width = 20
        '
        'Price
        '
        Me.Price.Caption = "ราคาขาย/@"
        Me.Price.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.Price.DisplayFormat.FormatString = "n2"
        Me.Price.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Price.FieldName = "Price"
        Me.Price.Name = "Price"
        Me.Price.Visible = True
        Me.Price.VisibleIndex = 4
        Me.Price.Width = 94
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'Sumcost
        '
        Me.Sumcost.Caption = "รวมทุน"
        Me.Sumcost.FieldName = "Sumcost"
        Me.Sumcost.Name = "Sumcost"
        Me.Sumcost.Width = 20
        '
        'Sumprice
        '
        Me.Sumprice.Caption = "รวมขาย"
        Me.Sumprice.FieldName = "Sumprice"
        Me.Sumprice.Name = "Sumprice"
        Me.Sumprice.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Sumprice.Width = 20
        '
        'Reduceitempercent
        '
        Me.Reduceitempercent.Caption = "สวนลด%"
        Me.Reduceitempercent.FieldName = "Reduceitempercent"
        Me.Reduceitempercent.Name = "Reduceitempercent"
        Me.Reduceitempercent.Width = 20
        '
        'Reduceitem
        '
        Me.Reduceitem.Caption = "ส่วนลดเป็นเงิน"
        Me.Reduceitem.ColumnEdit = Me.RepositoryItemCalcEdit3
        Me.Reduceitem.DisplayFormat.FormatString = "n2"
        Me.Reduceitem.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Reduceitem.FieldName = "Reduceitem"
        Me.Reduceitem.Name = "Reduceitem"
        Me.Reduceitem.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "ReduceItem", "")})
        Me.Reduceitem.Visible = True
        Me.Reduceitem.VisibleIndex = 5
        Me.Reduceitem.Width = 94
        '
        'RepositoryItemCalcEdit3
        '
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        '
        'Amount
        '
        Me.Amount.Caption = "รวมเป็นเงิน"
        Me.Amount.ColumnEdit = Me.RepositoryItemCalcEdit4
        Me.Amount.DisplayFormat.FormatString = "n2"
        Me.Amount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Amount.FieldName = "Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Amount.Visible = True
        Me.Amount.VisibleIndex = 6
        Me.Amount.Width = 104
        '
        'RepositoryItemCalcEdit4
        '
        Me.RepositoryItemCalcEdit4.AutoHeight = False
        Me.RepositoryItemCalcEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit4.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit4.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit4.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit4.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit4.Name = "RepositoryItemCalcEdit4"
        '
        'Sttype
        '
        Me.Sttype.Caption = "ชนิดสินค้า"
        Me.Sttype.FieldName = "Sttype"
        Me.Sttype.Name = "Sttype"
        Me.Sttype.Width = 27
        '
        'TxtCondition3
        '
        Me.TxtCondition3.AcceptsReturn = True
        Me.TxtCondition3.Location = New System.Drawing.Point(451, 304)
        Me.TxtCondition3.MaxLength = 200
        Me.TxtCondition3.Name = "TxtCondition3"
        Me.TxtCondition3.Size = New System.Drawing.Size(407, 20)
        Me.TxtCondition3.TabIndex = 33
        '
        'TxtCondition2
        '
        Me.TxtCondition2.AcceptsReturn = True
        Me.TxtCondition2.Location = New System.Drawing.Point(99, 304)
        Me.TxtCondition2.MaxLength = 200
        Me.TxtCondition2.Name = "TxtCondition2"
        Me.TxtCondition2.Size = New System.Drawing.Size(344, 20)
        Me.TxtCondition2.TabIndex = 32
        '
        'LbTaxrate
        '
        Me.LbTaxrate.AutoSize = True
        Me.LbTaxrate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxrate.Location = New System.Drawing.Point(555, 257)
        Me.LbTaxrate.Name = "LbTaxrate"
        Me.LbTaxrate.Size = New System.Drawing.Size(51, 13)
        Me.LbTaxrate.TabIndex = 316
        Me.LbTaxrate.Text = "อัตราภาษี"
        '
        'LbTaxtype
        '
        Me.LbTaxtype.AutoSize = True
        Me.LbTaxtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxtype.Location = New System.Drawing.Point(555, 229)
        Me.LbTaxtype.Name = "LbTaxtype"
        Me.LbTaxtype.Size = New System.Drawing.Size(49, 13)
        Me.LbTaxtype.TabIndex = 314
        Me.LbTaxtype.Text = "ชนิดภาษี"
        '
        'ComboTaxtype
        '
        Me.ComboTaxtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTaxtype.FormattingEnabled = True
        Me.ComboTaxtype.Items.AddRange(New Object() {"1 = สินค้ารวมภาษี", "2 = สินค้าแยกภาษี", "3 = สินค้าไม่คิดภาษี"})
        Me.ComboTaxtype.Location = New System.Drawing.Point(679, 226)
        Me.ComboTaxtype.MaxLength = 1
        Me.ComboTaxtype.Name = "ComboTaxtype"
        Me.ComboTaxtype.Size = New System.Drawing.Size(178, 21)
        Me.ComboTaxtype.TabIndex = 26
        '
        'LbSendtime
        '
        Me.LbSendtime.AutoSize = True
        Me.LbSendtime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbSendtime.Location = New System.Drawing.Point(315, 257)
        Me.LbSendtime.Name = "LbSendtime"
        Me.LbSendtime.Size = New System.Drawing.Size(52, 13)
        Me.LbSendtime.TabIndex = 312
        Me.LbSendtime.Text = "เวลาเสร็จ"
        '
        'LbDateline
        '
        Me.LbDateline.AutoSize = True
        Me.LbDateline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDateline.Location = New System.Drawing.Point(587, 33)
        Me.LbDateline.Name = "LbDateline"
        Me.LbDateline.Size = New System.Drawing.Size(82, 13)
        Me.LbDateline.TabIndex = 310
        Me.LbDateline.Text = "กำหนดชำระเงิน"
        '
        'ComboArpricetype
        '
        Me.ComboArpricetype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArpricetype.FormattingEnabled = True
        Me.ComboArpricetype.Items.AddRange(New Object() {"A", "B", "C", "D", "E"})
        Me.ComboArpricetype.Location = New System.Drawing.Point(99, 227)
        Me.ComboArpricetype.MaxLength = 1
        Me.ComboArpricetype.Name = "ComboArpricetype"
        Me.ComboArpricetype.Size = New System.Drawing.Size(147, 21)
        Me.ComboArpricetype.TabIndex = 24
        '
        'TxtErrdes4
        '
        Me.TxtErrdes4.Location = New System.Drawing.Point(448, 202)
        Me.TxtErrdes4.MaxLength = 255
        Me.TxtErrdes4.Name = "TxtErrdes4"
        Me.TxtErrdes4.Size = New System.Drawing.Size(408, 20)
        Me.TxtErrdes4.TabIndex = 23
        '
        'TxtErrdes3
        '
        Me.TxtErrdes3.Location = New System.Drawing.Point(99, 202)
        Me.TxtErrdes3.MaxLength = 255
        Me.TxtErrdes3.Name = "TxtErrdes3"
        Me.TxtErrdes3.Size = New System.Drawing.Size(343, 20)
        Me.TxtErrdes3.TabIndex = 22
        '
        'TxtErrdes2
        '
        Me.TxtErrdes2.Location = New System.Drawing.Point(448, 176)
        Me.TxtErrdes2.MaxLength = 255
        Me.TxtErrdes2.Name = "TxtErrdes2"
        Me.TxtErrdes2.Size = New System.Drawing.Size(408, 20)
        Me.TxtErrdes2.TabIndex = 21
        '
        'LbErrdes
        '
        Me.LbErrdes.AutoSize = True
        Me.LbErrdes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbErrdes.Location = New System.Drawing.Point(9, 179)
        Me.LbErrdes.Name = "LbErrdes"
        Me.LbErrdes.Size = New System.Drawing.Size(61, 13)
        Me.LbErrdes.TabIndex = 304
        Me.LbErrdes.Text = "รายละเอียด"
        '
        'TxtErrdes1
        '
        Me.TxtErrdes1.Location = New System.Drawing.Point(99, 176)
        Me.TxtErrdes1.MaxLength = 255
        Me.TxtErrdes1.Name = "TxtErrdes1"
        Me.TxtErrdes1.Size = New System.Drawing.Size(343, 20)
        Me.TxtErrdes1.TabIndex = 20
        '
        'BtnSeekErrorcode
        '
        Me.BtnSeekErrorcode.Image = CType(resources.GetObject("BtnSeekErrorcode.Image"), System.Drawing.Image)
        Me.BtnSeekErrorcode.Location = New System.Drawing.Point(829, 150)
        Me.BtnSeekErrorcode.Name = "BtnSeekErrorcode"
        Me.BtnSeekErrorcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekErrorcode.TabIndex = 302
        Me.BtnSeekErrorcode.TabStop = False
        Me.BtnSeekErrorcode.UseVisualStyleBackColor = True
        '
        'TxtPdmodel
        '
        Me.TxtPdmodel.AcceptsReturn = True
        Me.TxtPdmodel.Location = New System.Drawing.Point(99, 151)
        Me.TxtPdmodel.MaxLength = 80
        Me.TxtPdmodel.Name = "TxtPdmodel"
        Me.TxtPdmodel.Size = New System.Drawing.Size(210, 20)
        Me.TxtPdmodel.TabIndex = 17
        '
        'LbPdmodel
        '
        Me.LbPdmodel.AutoSize = True
        Me.LbPdmodel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdmodel.Location = New System.Drawing.Point(9, 154)
        Me.LbPdmodel.Name = "LbPdmodel"
        Me.LbPdmodel.Size = New System.Drawing.Size(29, 13)
        Me.LbPdmodel.TabIndex = 300
        Me.LbPdmodel.Text = "แบบ"
        '
        'LbPdclass
        '
        Me.LbPdclass.AutoSize = True
        Me.LbPdclass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdclass.Location = New System.Drawing.Point(587, 128)
        Me.LbPdclass.Name = "LbPdclass"
        Me.LbPdclass.Size = New System.Drawing.Size(21, 13)
        Me.LbPdclass.TabIndex = 299
        Me.LbPdclass.Text = "รุ่น"
        '
        'TxtPdclass
        '
        Me.TxtPdclass.AcceptsReturn = True
        Me.TxtPdclass.Location = New System.Drawing.Point(679, 127)
        Me.TxtPdclass.MaxLength = 80
        Me.TxtPdclass.Name = "TxtPdclass"
        Me.TxtPdclass.Size = New System.Drawing.Size(178, 20)
        Me.TxtPdclass.TabIndex = 16
        '
        'BtnSeekBrandcode
        '
        Me.BtnSeekBrandcode.Image = CType(resources.GetObject("BtnSeekBrandcode.Image"), System.Drawing.Image)
        Me.BtnSeekBrandcode.Location = New System.Drawing.Point(554, 123)
        Me.BtnSeekBrandcode.Name = "BtnSeekBrandcode"
        Me.BtnSeekBrandcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekBrandcode.TabIndex = 297
        Me.BtnSeekBrandcode.TabStop = False
        Me.BtnSeekBrandcode.UseVisualStyleBackColor = True
        '
        'LbBrandcode
        '
        Me.LbBrandcode.AutoSize = True
        Me.LbBrandcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBrandcode.Location = New System.Drawing.Point(315, 128)
        Me.LbBrandcode.Name = "LbBrandcode"
        Me.LbBrandcode.Size = New System.Drawing.Size(46, 13)
        Me.LbBrandcode.TabIndex = 296
        Me.LbBrandcode.Text = "รหัสยี่ห้อ"
        '
        'BtnSeekPdcode
        '
        Me.BtnSeekPdcode.Image = CType(resources.GetObject("BtnSeekPdcode.Image"), System.Drawing.Image)
        Me.BtnSeekPdcode.Location = New System.Drawing.Point(828, 100)
        Me.BtnSeekPdcode.Name = "BtnSeekPdcode"
        Me.BtnSeekPdcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekPdcode.TabIndex = 295
        Me.BtnSeekPdcode.TabStop = False
        Me.BtnSeekPdcode.UseVisualStyleBackColor = True
        '
        'TxtPdcode
        '
        Me.TxtPdcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPdcode.Location = New System.Drawing.Point(679, 103)
        Me.TxtPdcode.MaxLength = 30
        Me.TxtPdcode.Name = "TxtPdcode"
        Me.TxtPdcode.Size = New System.Drawing.Size(143, 20)
        Me.TxtPdcode.TabIndex = 13
        '
        'LbPdcode
        '
        Me.LbPdcode.AutoSize = True
        Me.LbPdcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdcode.Location = New System.Drawing.Point(587, 106)
        Me.LbPdcode.Name = "LbPdcode"
        Me.LbPdcode.Size = New System.Drawing.Size(90, 13)
        Me.LbPdcode.TabIndex = 293
        Me.LbPdcode.Text = "รหัสกลุ่มผลิตภัณฑ์"
        '
        'LbArfax
        '
        Me.LbArfax.AutoSize = True
        Me.LbArfax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArfax.Location = New System.Drawing.Point(315, 105)
        Me.LbArfax.Name = "LbArfax"
        Me.LbArfax.Size = New System.Drawing.Size(37, 13)
        Me.LbArfax.TabIndex = 292
        Me.LbArfax.Text = "แฟกซ์"
        '
        'TxtArtel
        '
        Me.TxtArtel.Location = New System.Drawing.Point(99, 101)
        Me.TxtArtel.MaxLength = 100
        Me.TxtArtel.Name = "TxtArtel"
        Me.TxtArtel.Size = New System.Drawing.Size(210, 20)
        Me.TxtArtel.TabIndex = 11
        '
        'BtnSeekArcode
        '
        Me.BtnSeekArcode.Image = CType(resources.GetObject("BtnSeekArcode.Image"), System.Drawing.Image)
        Me.BtnSeekArcode.Location = New System.Drawing.Point(282, 27)
        Me.BtnSeekArcode.Name = "BtnSeekArcode"
        Me.BtnSeekArcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekArcode.TabIndex = 290
        Me.BtnSeekArcode.TabStop = False
        Me.BtnSeekArcode.UseVisualStyleBackColor = True
        '
        'LbArcode
        '
        Me.LbArcode.AutoSize = True
        Me.LbArcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArcode.Location = New System.Drawing.Point(9, 32)
        Me.LbArcode.Name = "LbArcode"
        Me.LbArcode.Size = New System.Drawing.Size(51, 13)
        Me.LbArcode.TabIndex = 289
        Me.LbArcode.Text = "รหัสลูกค้า"
        '
        'TxtArcode
        '
        Me.TxtArcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArcode.Location = New System.Drawing.Point(99, 30)
        Me.TxtArcode.MaxLength = 30
        Me.TxtArcode.Name = "TxtArcode"
        Me.TxtArcode.Size = New System.Drawing.Size(180, 20)
        Me.TxtArcode.TabIndex = 4
        '
        'LbJobNo
        '
        Me.LbJobNo.AutoSize = True
        Me.LbJobNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbJobNo.Location = New System.Drawing.Point(587, 9)
        Me.LbJobNo.Name = "LbJobNo"
        Me.LbJobNo.Size = New System.Drawing.Size(75, 13)
        Me.LbJobNo.TabIndex = 287
        Me.LbJobNo.Text = "เลขที่ใบรับงาน"
        '
        'LbTimes
        '
        Me.LbTimes.AutoSize = True
        Me.LbTimes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTimes.Location = New System.Drawing.Point(505, 9)
        Me.LbTimes.Name = "LbTimes"
        Me.LbTimes.Size = New System.Drawing.Size(29, 13)
        Me.LbTimes.TabIndex = 286
        Me.LbTimes.Text = "เวลา"
        '
        'LbDays
        '
        Me.LbDays.AutoSize = True
        Me.LbDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDays.Location = New System.Drawing.Point(315, 9)
        Me.LbDays.Name = "LbDays"
        Me.LbDays.Size = New System.Drawing.Size(28, 13)
        Me.LbDays.TabIndex = 283
        Me.LbDays.Text = "วันที่"
        '
        'BtnSeekcode
        '
        Me.BtnSeekcode.Image = CType(resources.GetObject("BtnSeekcode.Image"), System.Drawing.Image)
        Me.BtnSeekcode.Location = New System.Drawing.Point(282, 4)
        Me.BtnSeekcode.Name = "BtnSeekcode"
        Me.BtnSeekcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekcode.TabIndex = 282
        Me.BtnSeekcode.TabStop = False
        Me.BtnSeekcode.UseVisualStyleBackColor = True
        '
        'TxtCondition1
        '
        Me.TxtCondition1.AcceptsReturn = True
        Me.TxtCondition1.Location = New System.Drawing.Point(99, 280)
        Me.TxtCondition1.MaxLength = 200
        Me.TxtCondition1.Name = "TxtCondition1"
        Me.TxtCondition1.Size = New System.Drawing.Size(445, 20)
        Me.TxtCondition1.TabIndex = 30
        '
        'LbCondition
        '
        Me.LbCondition.AutoSize = True
        Me.LbCondition.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCondition.Location = New System.Drawing.Point(9, 283)
        Me.LbCondition.Name = "LbCondition"
        Me.LbCondition.Size = New System.Drawing.Size(43, 13)
        Me.LbCondition.TabIndex = 281
        Me.LbCondition.Text = "เงื่อนไข"
        '
        'TxtComments
        '
        Me.TxtComments.Location = New System.Drawing.Point(99, 329)
        Me.TxtComments.MaxLength = 255
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(758, 20)
        Me.TxtComments.TabIndex = 34
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(9, 332)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 13)
        Me.Label17.TabIndex = 280
        Me.Label17.Text = "หมายเหตุ"
        '
        'LbSaletype
        '
        Me.LbSaletype.AutoSize = True
        Me.LbSaletype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbSaletype.Location = New System.Drawing.Point(315, 229)
        Me.LbSaletype.Name = "LbSaletype"
        Me.LbSaletype.Size = New System.Drawing.Size(80, 13)
        Me.LbSaletype.TabIndex = 279
        Me.LbSaletype.Text = "ประเภทการขาย"
        '
        'ComboSaletype
        '
        Me.ComboSaletype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSaletype.FormattingEnabled = True
        Me.ComboSaletype.Items.AddRange(New Object() {"1 = สด", "2 = เชื่อ", "3 = ฟรี", "4 = อื่นๆ"})
        Me.ComboSaletype.Location = New System.Drawing.Point(400, 226)
        Me.ComboSaletype.MaxLength = 1
        Me.ComboSaletype.Name = "ComboSaletype"
        Me.ComboSaletype.Size = New System.Drawing.Size(144, 21)
        Me.ComboSaletype.TabIndex = 25
        '
        'LbErrorcode
        '
        Me.LbErrorcode.AutoSize = True
        Me.LbErrorcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbErrorcode.Location = New System.Drawing.Point(587, 156)
        Me.LbErrorcode.Name = "LbErrorcode"
        Me.LbErrorcode.Size = New System.Drawing.Size(73, 13)
        Me.LbErrorcode.TabIndex = 278
        Me.LbErrorcode.Text = "รหัสอาการเสีย"
        '
        'LbSendday
        '
        Me.LbSendday.AutoSize = True
        Me.LbSendday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbSendday.Location = New System.Drawing.Point(9, 257)
        Me.LbSendday.Name = "LbSendday"
        Me.LbSendday.Size = New System.Drawing.Size(82, 13)
        Me.LbSendday.TabIndex = 277
        Me.LbSendday.Text = "กำหนดงานเสร็จ"
        '
        'LbArpricetype
        '
        Me.LbArpricetype.AutoSize = True
        Me.LbArpricetype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArpricetype.Location = New System.Drawing.Point(9, 229)
        Me.LbArpricetype.Name = "LbArpricetype"
        Me.LbArpricetype.Size = New System.Drawing.Size(50, 13)
        Me.LbArpricetype.TabIndex = 276
        Me.LbArpricetype.Text = "ราคาที่ใช้"
        '
        'TxtErrorcode
        '
        Me.TxtErrorcode.AcceptsReturn = True
        Me.TxtErrorcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtErrorcode.Location = New System.Drawing.Point(679, 152)
        Me.TxtErrorcode.MaxLength = 30
        Me.TxtErrorcode.Name = "TxtErrorcode"
        Me.TxtErrorcode.Size = New System.Drawing.Size(143, 20)
        Me.TxtErrorcode.TabIndex = 19
        '
        'TxtPdSN
        '
        Me.TxtPdSN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPdSN.Location = New System.Drawing.Point(400, 150)
        Me.TxtPdSN.MaxLength = 80
        Me.TxtPdSN.Name = "TxtPdSN"
        Me.TxtPdSN.Size = New System.Drawing.Size(181, 20)
        Me.TxtPdSN.TabIndex = 18
        '
        'LbPdSN
        '
        Me.LbPdSN.AutoSize = True
        Me.LbPdSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdSN.Location = New System.Drawing.Point(315, 154)
        Me.LbPdSN.Name = "LbPdSN"
        Me.LbPdSN.Size = New System.Drawing.Size(79, 13)
        Me.LbPdSN.TabIndex = 275
        Me.LbPdSN.Text = "หมายเลขเครื่อง"
        '
        'TxtBrandcode
        '
        Me.TxtBrandcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBrandcode.Location = New System.Drawing.Point(400, 125)
        Me.TxtBrandcode.MaxLength = 30
        Me.TxtBrandcode.Name = "TxtBrandcode"
        Me.TxtBrandcode.Size = New System.Drawing.Size(144, 20)
        Me.TxtBrandcode.TabIndex = 15
        '
        'TxtPddes
        '
        Me.TxtPddes.Location = New System.Drawing.Point(99, 125)
        Me.TxtPddes.MaxLength = 100
        Me.TxtPddes.Name = "TxtPddes"
        Me.TxtPddes.Size = New System.Drawing.Size(210, 20)
        Me.TxtPddes.TabIndex = 14
        '
        'LbPddes
        '
        Me.LbPddes.AutoSize = True
        Me.LbPddes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPddes.Location = New System.Drawing.Point(9, 128)
        Me.LbPddes.Name = "LbPddes"
        Me.LbPddes.Size = New System.Drawing.Size(61, 13)
        Me.LbPddes.TabIndex = 274
        Me.LbPddes.Text = "รายละเอียด"
        '
        'TxtArfax
        '
        Me.TxtArfax.Location = New System.Drawing.Point(400, 101)
        Me.TxtArfax.MaxLength = 100
        Me.TxtArfax.Name = "TxtArfax"
        Me.TxtArfax.Size = New System.Drawing.Size(181, 20)
        Me.TxtArfax.TabIndex = 12
        '
        'TxtAraddr2
        '
        Me.TxtAraddr2.Location = New System.Drawing.Point(448, 77)
        Me.TxtAraddr2.MaxLength = 100
        Me.TxtAraddr2.Name = "TxtAraddr2"
        Me.TxtAraddr2.Size = New System.Drawing.Size(407, 20)
        Me.TxtAraddr2.TabIndex = 10
        '
        'TxtAraddr1
        '
        Me.TxtAraddr1.Location = New System.Drawing.Point(99, 77)
        Me.TxtAraddr1.MaxLength = 100
        Me.TxtAraddr1.Name = "TxtAraddr1"
        Me.TxtAraddr1.Size = New System.Drawing.Size(343, 20)
        Me.TxtAraddr1.TabIndex = 9
        '
        'LbArtel
        '
        Me.LbArtel.AutoSize = True
        Me.LbArtel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtel.Location = New System.Drawing.Point(9, 104)
        Me.LbArtel.Name = "LbArtel"
        Me.LbArtel.Size = New System.Drawing.Size(48, 13)
        Me.LbArtel.TabIndex = 273
        Me.LbArtel.Text = "โทรศัพท์"
        '
        'LbAraddr
        '
        Me.LbAraddr.AutoSize = True
        Me.LbAraddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAraddr.Location = New System.Drawing.Point(9, 80)
        Me.LbAraddr.Name = "LbAraddr"
        Me.LbAraddr.Size = New System.Drawing.Size(27, 13)
        Me.LbAraddr.TabIndex = 272
        Me.LbAraddr.Text = "ที่อยู่"
        '
        'TxtJobNo
        '
        Me.TxtJobNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtJobNo.Location = New System.Drawing.Point(679, 6)
        Me.TxtJobNo.MaxLength = 30
        Me.TxtJobNo.Name = "TxtJobNo"
        Me.TxtJobNo.Size = New System.Drawing.Size(144, 20)
        Me.TxtJobNo.TabIndex = 3
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(99, 54)
        Me.TxtArname.MaxLength = 100
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(482, 20)
        Me.TxtArname.TabIndex = 7
        '
        'BtnAutorun
        '
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(252, 4)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 271
        Me.BtnAutorun.TabStop = False
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        '
        'LbArname
        '
        Me.LbArname.AutoSize = True
        Me.LbArname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArname.Location = New System.Drawing.Point(9, 54)
        Me.LbArname.Name = "LbArname"
        Me.LbArname.Size = New System.Drawing.Size(20, 13)
        Me.LbArname.TabIndex = 270
        Me.LbArname.Text = "ชื่อ"
        '
        'LbDocno
        '
        Me.LbDocno.AutoSize = True
        Me.LbDocno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDocno.Location = New System.Drawing.Point(9, 10)
        Me.LbDocno.Name = "LbDocno"
        Me.LbDocno.Size = New System.Drawing.Size(66, 13)
        Me.LbDocno.TabIndex = 268
        Me.LbDocno.Text = "เลขที่เอกสาร"
        '
        'LbArtitle
        '
        Me.LbArtitle.AutoSize = True
        Me.LbArtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtitle.Location = New System.Drawing.Point(315, 35)
        Me.LbArtitle.Name = "LbArtitle"
        Me.LbArtitle.Size = New System.Drawing.Size(65, 13)
        Me.LbArtitle.TabIndex = 269
        Me.LbArtitle.Text = "คำนำหน้าชื่อ"
        '
        'TxtDocno
        '
        Me.TxtDocno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDocno.Location = New System.Drawing.Point(99, 6)
        Me.TxtDocno.MaxLength = 30
        Me.TxtDocno.Name = "TxtDocno"
        Me.TxtDocno.Size = New System.Drawing.Size(147, 20)
        Me.TxtDocno.TabIndex = 0
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(400, 30)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(181, 20)
        Me.TxtArtitle.TabIndex = 5
        '
        'TxtTimes
        '
        Me.TxtTimes.Location = New System.Drawing.Point(540, 6)
        Me.TxtTimes.Mask = "00:00"
        Me.TxtTimes.Name = "TxtTimes"
        Me.TxtTimes.Size = New System.Drawing.Size(41, 20)
        Me.TxtTimes.TabIndex = 2
        Me.TxtTimes.ValidatingType = GetType(Date)
        '
        'TxtDays
        '
        Me.TxtDays.EditValue = Nothing
        Me.TxtDays.Location = New System.Drawing.Point(400, 6)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDays.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDays.Size = New System.Drawing.Size(99, 20)
        Me.TxtDays.TabIndex = 1
        '
        'TxtSendday
        '
        Me.TxtSendday.EditValue = Nothing
        Me.TxtSendday.Location = New System.Drawing.Point(99, 254)
        Me.TxtSendday.Name = "TxtSendday"
        Me.TxtSendday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtSendday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtSendday.Size = New System.Drawing.Size(147, 20)
        Me.TxtSendday.TabIndex = 27
        '
        'TxtDateline
        '
        Me.TxtDateline.EditValue = Nothing
        Me.TxtDateline.Location = New System.Drawing.Point(680, 30)
        Me.TxtDateline.Name = "TxtDateline"
        Me.TxtDateline.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDateline.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDateline.Size = New System.Drawing.Size(142, 20)
        Me.TxtDateline.TabIndex = 6
        '
        'TxtTaxrate
        '
        Me.TxtTaxrate.Location = New System.Drawing.Point(679, 252)
        Me.TxtTaxrate.Name = "TxtTaxrate"
        Me.TxtTaxrate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTaxrate.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTaxrate.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.EditFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.Mask.EditMask = "n2"
        Me.TxtTaxrate.Size = New System.Drawing.Size(177, 20)
        Me.TxtTaxrate.TabIndex = 29
        '
        'TxtTotalprice
        '
        Me.TxtTotalprice.Location = New System.Drawing.Point(126, 461)
        Me.TxtTotalprice.Name = "TxtTotalprice"
        Me.TxtTotalprice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalprice.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalprice.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalprice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalprice.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalprice.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalprice.Properties.Mask.EditMask = "n2"
        Me.TxtTotalprice.Size = New System.Drawing.Size(129, 20)
        Me.TxtTotalprice.TabIndex = 36
        '
        'TxtTotaltax
        '
        Me.TxtTotaltax.Location = New System.Drawing.Point(126, 488)
        Me.TxtTotaltax.Name = "TxtTotaltax"
        Me.TxtTotaltax.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaltax.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaltax.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaltax.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltax.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaltax.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltax.Properties.Mask.EditMask = "n2"
        Me.TxtTotaltax.Size = New System.Drawing.Size(129, 20)
        Me.TxtTotaltax.TabIndex = 39
        '
        'TxtReducepercent
        '
        Me.TxtReducepercent.Location = New System.Drawing.Point(393, 461)
        Me.TxtReducepercent.Name = "TxtReducepercent"
        Me.TxtReducepercent.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtReducepercent.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtReducepercent.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtReducepercent.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReducepercent.Properties.EditFormat.FormatString = "n2"
        Me.TxtReducepercent.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReducepercent.Properties.Mask.EditMask = "n2"
        Me.TxtReducepercent.Size = New System.Drawing.Size(147, 20)
        Me.TxtReducepercent.TabIndex = 37
        '
        'TxtTotaltrade
        '
        Me.TxtTotaltrade.Location = New System.Drawing.Point(393, 486)
        Me.TxtTotaltrade.Name = "TxtTotaltrade"
        Me.TxtTotaltrade.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaltrade.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaltrade.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaltrade.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltrade.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaltrade.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltrade.Properties.Mask.EditMask = "n2"
        Me.TxtTotaltrade.Size = New System.Drawing.Size(147, 20)
        Me.TxtTotaltrade.TabIndex = 40
        '
        'TxtTotalreduce
        '
        Me.TxtTotalreduce.Location = New System.Drawing.Point(710, 462)
        Me.TxtTotalreduce.Name = "TxtTotalreduce"
        Me.TxtTotalreduce.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalreduce.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalreduce.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalreduce.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduce.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalreduce.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduce.Properties.Mask.EditMask = "n2"
        Me.TxtTotalreduce.Size = New System.Drawing.Size(147, 20)
        Me.TxtTotalreduce.TabIndex = 343
        '
        'TxtTotalall
        '
        Me.TxtTotalall.Location = New System.Drawing.Point(710, 489)
        Me.TxtTotalall.Name = "TxtTotalall"
        Me.TxtTotalall.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalall.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalall.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.Mask.EditMask = "n2"
        Me.TxtTotalall.Size = New System.Drawing.Size(147, 20)
        Me.TxtTotalall.TabIndex = 41
        '
        'TxtTotalreduceitem
        '
        Me.TxtTotalreduceitem.Location = New System.Drawing.Point(261, 462)
        Me.TxtTotalreduceitem.Name = "TxtTotalreduceitem"
        Me.TxtTotalreduceitem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalreduceitem.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalreduceitem.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalreduceitem.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduceitem.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalreduceitem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduceitem.Properties.Mask.EditMask = "n2"
        Me.TxtTotalreduceitem.Size = New System.Drawing.Size(34, 20)
        Me.TxtTotalreduceitem.TabIndex = 38
        Me.TxtTotalreduceitem.Visible = False
        '
        'TxtTotalamount
        '
        Me.TxtTotalamount.Location = New System.Drawing.Point(593, 463)
        Me.TxtTotalamount.Name = "TxtTotalamount"
        Me.TxtTotalamount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalamount.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalamount.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalamount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalamount.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalamount.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalamount.Properties.Mask.EditMask = "n2"
        Me.TxtTotalamount.Size = New System.Drawing.Size(42, 20)
        Me.TxtTotalamount.TabIndex = 38
        Me.TxtTotalamount.Visible = False
        '
        'LbPresalestatus
        '
        Me.LbPresalestatus.AutoSize = True
        Me.LbPresalestatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPresalestatus.Location = New System.Drawing.Point(587, 54)
        Me.LbPresalestatus.Name = "LbPresalestatus"
        Me.LbPresalestatus.Size = New System.Drawing.Size(38, 13)
        Me.LbPresalestatus.TabIndex = 348
        Me.LbPresalestatus.Text = "สถานะ"
        '
        'ComboPresalestatus
        '
        Me.ComboPresalestatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPresalestatus.FormattingEnabled = True
        Me.ComboPresalestatus.Items.AddRange(New Object() {"0 = เสนอราคา", "1 = รออนุมัติ", "2 = อนุมัติ", "3 = ไม่อนุมัติ"})
        Me.ComboPresalestatus.Location = New System.Drawing.Point(679, 53)
        Me.ComboPresalestatus.Name = "ComboPresalestatus"
        Me.ComboPresalestatus.Size = New System.Drawing.Size(178, 21)
        Me.ComboPresalestatus.TabIndex = 8
        '
        'LbSalecode
        '
        Me.LbSalecode.AutoSize = True
        Me.LbSalecode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbSalecode.Location = New System.Drawing.Point(555, 282)
        Me.LbSalecode.Name = "LbSalecode"
        Me.LbSalecode.Size = New System.Drawing.Size(122, 13)
        Me.LbSalecode.TabIndex = 350
        Me.LbSalecode.Text = "รหัสพนักงานผู้เสนอราคา"
        '
        'TxtSalecode
        '
        Me.TxtSalecode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSalecode.Location = New System.Drawing.Point(680, 279)
        Me.TxtSalecode.MaxLength = 30
        Me.TxtSalecode.Name = "TxtSalecode"
        Me.TxtSalecode.Size = New System.Drawing.Size(143, 20)
        Me.TxtSalecode.TabIndex = 31
        '
        'TxtSendtime
        '
        Me.TxtSendtime.Location = New System.Drawing.Point(400, 252)
        Me.TxtSendtime.Mask = "00:00"
        Me.TxtSendtime.Name = "TxtSendtime"
        Me.TxtSendtime.Size = New System.Drawing.Size(43, 20)
        Me.TxtSendtime.TabIndex = 28
        Me.TxtSendtime.ValidatingType = GetType(Date)
        '
        'TxtTotalcost
        '
        Me.TxtTotalcost.Location = New System.Drawing.Point(546, 486)
        Me.TxtTotalcost.Name = "TxtTotalcost"
        Me.TxtTotalcost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalcost.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalcost.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalcost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalcost.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalcost.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalcost.Properties.Mask.EditMask = "n2"
        Me.TxtTotalcost.Size = New System.Drawing.Size(89, 20)
        Me.TxtTotalcost.TabIndex = 42
        Me.TxtTotalcost.Visible = False
        '
        'BtnSeekPerson
        '
        Me.BtnSeekPerson.Image = CType(resources.GetObject("BtnSeekPerson.Image"), System.Drawing.Image)
        Me.BtnSeekPerson.Location = New System.Drawing.Point(829, 277)
        Me.BtnSeekPerson.Name = "BtnSeekPerson"
        Me.BtnSeekPerson.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekPerson.TabIndex = 351
        Me.BtnSeekPerson.TabStop = False
        Me.BtnSeekPerson.UseVisualStyleBackColor = True
        '
        'BtnSeekJob
        '
        Me.BtnSeekJob.Image = CType(resources.GetObject("BtnSeekJob.Image"), System.Drawing.Image)
        Me.BtnSeekJob.Location = New System.Drawing.Point(830, 4)
        Me.BtnSeekJob.Name = "BtnSeekJob"
        Me.BtnSeekJob.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekJob.TabIndex = 352
        Me.BtnSeekJob.TabStop = False
        Me.BtnSeekJob.UseVisualStyleBackColor = True
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(874, 540)
        Me.TabControl.TabIndex = 353
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.LbTotalreduce)
        Me.TabPage1.Controls.Add(Me.TxtDocno)
        Me.TabPage1.Controls.Add(Me.BtnSeekJob)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.BtnSeekPerson)
        Me.TabPage1.Controls.Add(Me.LbArtitle)
        Me.TabPage1.Controls.Add(Me.TxtSendtime)
        Me.TabPage1.Controls.Add(Me.LbDocno)
        Me.TabPage1.Controls.Add(Me.TxtSalecode)
        Me.TabPage1.Controls.Add(Me.LbArname)
        Me.TabPage1.Controls.Add(Me.LbSalecode)
        Me.TabPage1.Controls.Add(Me.BtnAutorun)
        Me.TabPage1.Controls.Add(Me.ComboPresalestatus)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.LbPresalestatus)
        Me.TabPage1.Controls.Add(Me.TxtJobNo)
        Me.TabPage1.Controls.Add(Me.TxtTotalcost)
        Me.TabPage1.Controls.Add(Me.LbAraddr)
        Me.TabPage1.Controls.Add(Me.TxtTotalamount)
        Me.TabPage1.Controls.Add(Me.LbArtel)
        Me.TabPage1.Controls.Add(Me.TxtTotalreduceitem)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1)
        Me.TabPage1.Controls.Add(Me.TxtTotalall)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2)
        Me.TabPage1.Controls.Add(Me.TxtTotalreduce)
        Me.TabPage1.Controls.Add(Me.TxtArfax)
        Me.TabPage1.Controls.Add(Me.TxtTotaltrade)
        Me.TabPage1.Controls.Add(Me.LbPddes)
        Me.TabPage1.Controls.Add(Me.TxtReducepercent)
        Me.TabPage1.Controls.Add(Me.TxtPddes)
        Me.TabPage1.Controls.Add(Me.TxtTotaltax)
        Me.TabPage1.Controls.Add(Me.TxtBrandcode)
        Me.TabPage1.Controls.Add(Me.TxtTotalprice)
        Me.TabPage1.Controls.Add(Me.LbPdSN)
        Me.TabPage1.Controls.Add(Me.TxtTaxrate)
        Me.TabPage1.Controls.Add(Me.TxtPdSN)
        Me.TabPage1.Controls.Add(Me.TxtDateline)
        Me.TabPage1.Controls.Add(Me.TxtErrorcode)
        Me.TabPage1.Controls.Add(Me.TxtSendday)
        Me.TabPage1.Controls.Add(Me.LbArpricetype)
        Me.TabPage1.Controls.Add(Me.TxtDays)
        Me.TabPage1.Controls.Add(Me.LbSendday)
        Me.TabPage1.Controls.Add(Me.TxtTimes)
        Me.TabPage1.Controls.Add(Me.LbErrorcode)
        Me.TabPage1.Controls.Add(Me.LbTotalall)
        Me.TabPage1.Controls.Add(Me.ComboSaletype)
        Me.TabPage1.Controls.Add(Me.LbTotalamount)
        Me.TabPage1.Controls.Add(Me.LbSaletype)
        Me.TabPage1.Controls.Add(Me.LbReducepercent)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.LbTotaltax)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Controls.Add(Me.LbTotaltrade)
        Me.TabPage1.Controls.Add(Me.LbCondition)
        Me.TabPage1.Controls.Add(Me.LbTotalprice)
        Me.TabPage1.Controls.Add(Me.TxtCondition1)
        Me.TabPage1.Controls.Add(Me.BtnRemoveItem)
        Me.TabPage1.Controls.Add(Me.BtnSeekcode)
        Me.TabPage1.Controls.Add(Me.BtnAddItem)
        Me.TabPage1.Controls.Add(Me.LbDays)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Controls.Add(Me.LbTimes)
        Me.TabPage1.Controls.Add(Me.TxtCondition3)
        Me.TabPage1.Controls.Add(Me.LbJobNo)
        Me.TabPage1.Controls.Add(Me.TxtCondition2)
        Me.TabPage1.Controls.Add(Me.TxtArcode)
        Me.TabPage1.Controls.Add(Me.LbTaxrate)
        Me.TabPage1.Controls.Add(Me.LbArcode)
        Me.TabPage1.Controls.Add(Me.LbTaxtype)
        Me.TabPage1.Controls.Add(Me.BtnSeekArcode)
        Me.TabPage1.Controls.Add(Me.ComboTaxtype)
        Me.TabPage1.Controls.Add(Me.TxtArtel)
        Me.TabPage1.Controls.Add(Me.LbSendtime)
        Me.TabPage1.Controls.Add(Me.LbArfax)
        Me.TabPage1.Controls.Add(Me.LbDateline)
        Me.TabPage1.Controls.Add(Me.LbPdcode)
        Me.TabPage1.Controls.Add(Me.ComboArpricetype)
        Me.TabPage1.Controls.Add(Me.TxtPdcode)
        Me.TabPage1.Controls.Add(Me.TxtErrdes4)
        Me.TabPage1.Controls.Add(Me.BtnSeekPdcode)
        Me.TabPage1.Controls.Add(Me.TxtErrdes3)
        Me.TabPage1.Controls.Add(Me.LbBrandcode)
        Me.TabPage1.Controls.Add(Me.TxtErrdes2)
        Me.TabPage1.Controls.Add(Me.BtnSeekBrandcode)
        Me.TabPage1.Controls.Add(Me.LbErrdes)
        Me.TabPage1.Controls.Add(Me.TxtPdclass)
        Me.TabPage1.Controls.Add(Me.TxtErrdes1)
        Me.TabPage1.Controls.Add(Me.LbPdclass)
        Me.TabPage1.Controls.Add(Me.BtnSeekErrorcode)
        Me.TabPage1.Controls.Add(Me.LbPdmodel)
        Me.TabPage1.Controls.Add(Me.TxtPdmodel)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(866, 513)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "รายละเอียดใบเสนอราคาการซ่อม"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        '
        'LbTotalreduce
        '
        Me.LbTotalreduce.AutoSize = True
        Me.LbTotalreduce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalreduce.Location = New System.Drawing.Point(645, 464)
        Me.LbTotalreduce.Name = "LbTotalreduce"
        Me.LbTotalreduce.Size = New System.Drawing.Size(59, 13)
        Me.LbTotalreduce.TabIndex = 353
        Me.LbTotalreduce.Text = "รวมส่วนลด"
        '
        'Frm_presale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_presale"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกใบเสนอราคาการซ่อม"
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtSendday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtSendday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDateline.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDateline.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalprice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaltax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtReducepercent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaltrade.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalreduce.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalreduceitem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalamount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalcost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

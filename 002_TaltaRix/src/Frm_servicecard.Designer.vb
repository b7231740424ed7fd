Partial Class Frm_servicecard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_servicecard))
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
        Me.LbTotalamount = New System.Windows.Forms.Label()
        Me.LbTaxtype = New System.Windows.Forms.Label()
        Me.ComboTaxtype = New System.Windows.Forms.ComboBox()
        Me.LbEnddaycontract = New System.Windows.Forms.Label()
        Me.TxtPart4 = New System.Windows.Forms.TextBox()
        Me.TxtPart3 = New System.Windows.Forms.TextBox()
        Me.TxtPart2 = New System.Windows.Forms.TextBox()
        Me.LbErrdes = New System.Windows.Forms.Label()
        Me.TxtPart1 = New System.Windows.Forms.TextBox()
        Me.LbArfax = New System.Windows.Forms.Label()
        Me.TxtArtel = New System.Windows.Forms.TextBox()
        Me.BtnSeekArcode = New System.Windows.Forms.Button()
        Me.LbArcode = New System.Windows.Forms.Label()
        Me.TxtArcode = New System.Windows.Forms.TextBox()
        Me.LbRefno = New System.Windows.Forms.Label()
        Me.LbBegindaycontract = New System.Windows.Forms.Label()
        Me.BtnSeekCardno = New System.Windows.Forms.Button()
        Me.LbSaletype = New System.Windows.Forms.Label()
        Me.ComboServicepaytype = New System.Windows.Forms.ComboBox()
        Me.TxtArfax = New System.Windows.Forms.TextBox()
        Me.TxtAraddr2 = New System.Windows.Forms.TextBox()
        Me.TxtAraddr1 = New System.Windows.Forms.TextBox()
        Me.LbArtel = New System.Windows.Forms.Label()
        Me.LbAraddr = New System.Windows.Forms.Label()
        Me.TxtRefno = New System.Windows.Forms.TextBox()
        Me.TxtArname = New System.Windows.Forms.TextBox()
        Me.BtnAutorun = New System.Windows.Forms.Button()
        Me.LbArname = New System.Windows.Forms.Label()
        Me.LbCardno = New System.Windows.Forms.Label()
        Me.LbArtitle = New System.Windows.Forms.Label()
        Me.TxtCardno = New System.Windows.Forms.TextBox()
        Me.TxtArtitle = New System.Windows.Forms.TextBox()
        Me.TxtBegincontract = New DevExpress.XtraEditors.DateEdit()
        Me.TxtEndcontract = New DevExpress.XtraEditors.DateEdit()
        Me.TxtTotalamount = New DevExpress.XtraEditors.CalcEdit()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LbArmobile = New System.Windows.Forms.Label()
        Me.TxtArmobile = New System.Windows.Forms.TextBox()
        Me.TxtPart5 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtComments = New System.Windows.Forms.TextBox()
        Me.LbPdSN = New System.Windows.Forms.Label()
        Me.TxtArcontact = New System.Windows.Forms.TextBox()
        Me.LbPdmodel = New System.Windows.Forms.Label()
        Me.TxtAremail = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TxtDate = New System.Windows.Forms.TextBox()
        Me.TxtEndmonth = New System.Windows.Forms.TextBox()
        Me.TxtEndyear = New System.Windows.Forms.TextBox()
        Me.TxtBeginyear = New System.Windows.Forms.TextBox()
        Me.TxtBeginmonth = New System.Windows.Forms.TextBox()
        Me.TxtCondition = New System.Windows.Forms.TextBox()
        Me.BtnPerson = New System.Windows.Forms.Button()
        Me.BtnRemoveItem = New System.Windows.Forms.Button()
        Me.BtnAddItem = New System.Windows.Forms.Button()
        Me.GridControlPerson = New DevExpress.XtraGrid.GridControl()
        Me.GridViewPerson = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Itemperson = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Personcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpPersoncode = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Personname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Labor = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Commition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnCalc = New System.Windows.Forms.Button()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Items = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Dayappoint = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.Dayservice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.Description = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Moneytype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.Refsaleno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpSaledoc = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Servicemoney = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit9 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Status = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnSort = New System.Windows.Forms.Button()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.TxtBegincontract.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBegincontract.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtEndcontract.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtEndcontract.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalamount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.GridControlPerson, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewPerson, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpPersoncode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpSaledoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'LbTotalamount
        '
        Me.LbTotalamount.AutoSize = True
        Me.LbTotalamount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalamount.Location = New System.Drawing.Point(322, 270)
        Me.LbTotalamount.Name = "LbTotalamount"
        Me.LbTotalamount.Size = New System.Drawing.Size(74, 13)
        Me.LbTotalamount.TabIndex = 322
        Me.LbTotalamount.Text = "อัตราค่าบริการ"
        '
        'LbTaxtype
        '
        Me.LbTaxtype.AutoSize = True
        Me.LbTaxtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxtype.Location = New System.Drawing.Point(10, 270)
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
        Me.ComboTaxtype.Location = New System.Drawing.Point(113, 267)
        Me.ComboTaxtype.MaxLength = 1
        Me.ComboTaxtype.Name = "ComboTaxtype"
        Me.ComboTaxtype.Size = New System.Drawing.Size(172, 21)
        Me.ComboTaxtype.TabIndex = 15
        '
        'LbEnddaycontract
        '
        Me.LbEnddaycontract.AutoSize = True
        Me.LbEnddaycontract.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEnddaycontract.Location = New System.Drawing.Point(322, 35)
        Me.LbEnddaycontract.Name = "LbEnddaycontract"
        Me.LbEnddaycontract.Size = New System.Drawing.Size(84, 13)
        Me.LbEnddaycontract.TabIndex = 310
        Me.LbEnddaycontract.Text = "วันที่สิ้นสุดสัญญา"
        '
        'TxtPart4
        '
        Me.TxtPart4.Location = New System.Drawing.Point(113, 372)
        Me.TxtPart4.MaxLength = 255
        Me.TxtPart4.Name = "TxtPart4"
        Me.TxtPart4.Size = New System.Drawing.Size(667, 20)
        Me.TxtPart4.TabIndex = 20
        '
        'TxtPart3
        '
        Me.TxtPart3.Location = New System.Drawing.Point(113, 346)
        Me.TxtPart3.MaxLength = 255
        Me.TxtPart3.Name = "TxtPart3"
        Me.TxtPart3.Size = New System.Drawing.Size(667, 20)
        Me.TxtPart3.TabIndex = 19
        '
        'TxtPart2
        '
        Me.TxtPart2.Location = New System.Drawing.Point(113, 320)
        Me.TxtPart2.MaxLength = 255
        Me.TxtPart2.Name = "TxtPart2"
        Me.TxtPart2.Size = New System.Drawing.Size(667, 20)
        Me.TxtPart2.TabIndex = 18
        '
        'LbErrdes
        '
        Me.LbErrdes.AutoSize = True
        Me.LbErrdes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbErrdes.Location = New System.Drawing.Point(9, 297)
        Me.LbErrdes.Name = "LbErrdes"
        Me.LbErrdes.Size = New System.Drawing.Size(92, 13)
        Me.LbErrdes.TabIndex = 304
        Me.LbErrdes.Text = "รายละเอียดบริการ"
        '
        'TxtPart1
        '
        Me.TxtPart1.Location = New System.Drawing.Point(113, 294)
        Me.TxtPart1.MaxLength = 255
        Me.TxtPart1.Name = "TxtPart1"
        Me.TxtPart1.Size = New System.Drawing.Size(667, 20)
        Me.TxtPart1.TabIndex = 17
        '
        'LbArfax
        '
        Me.LbArfax.AutoSize = True
        Me.LbArfax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArfax.Location = New System.Drawing.Point(322, 165)
        Me.LbArfax.Name = "LbArfax"
        Me.LbArfax.Size = New System.Drawing.Size(37, 13)
        Me.LbArfax.TabIndex = 292
        Me.LbArfax.Text = "แฟกซ์"
        '
        'TxtArtel
        '
        Me.TxtArtel.Location = New System.Drawing.Point(113, 162)
        Me.TxtArtel.MaxLength = 100
        Me.TxtArtel.Name = "TxtArtel"
        Me.TxtArtel.Size = New System.Drawing.Size(202, 20)
        Me.TxtArtel.TabIndex = 9
        '
        'BtnSeekArcode
        '
        Me.BtnSeekArcode.Image = CType(resources.GetObject("BtnSeekArcode.Image"), System.Drawing.Image)
        Me.BtnSeekArcode.Location = New System.Drawing.Point(288, 55)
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
        Me.LbArcode.Location = New System.Drawing.Point(9, 58)
        Me.LbArcode.Name = "LbArcode"
        Me.LbArcode.Size = New System.Drawing.Size(51, 13)
        Me.LbArcode.TabIndex = 289
        Me.LbArcode.Text = "รหัสลูกค้า"
        '
        'TxtArcode
        '
        Me.TxtArcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArcode.Location = New System.Drawing.Point(113, 58)
        Me.TxtArcode.MaxLength = 30
        Me.TxtArcode.Name = "TxtArcode"
        Me.TxtArcode.Size = New System.Drawing.Size(172, 20)
        Me.TxtArcode.TabIndex = 4
        '
        'LbRefno
        '
        Me.LbRefno.AutoSize = True
        Me.LbRefno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbRefno.Location = New System.Drawing.Point(322, 10)
        Me.LbRefno.Name = "LbRefno"
        Me.LbRefno.Size = New System.Drawing.Size(88, 13)
        Me.LbRefno.TabIndex = 287
        Me.LbRefno.Text = "อ้างถึงเลขที่สัญญา"
        '
        'LbBegindaycontract
        '
        Me.LbBegindaycontract.AutoSize = True
        Me.LbBegindaycontract.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBegindaycontract.Location = New System.Drawing.Point(10, 35)
        Me.LbBegindaycontract.Name = "LbBegindaycontract"
        Me.LbBegindaycontract.Size = New System.Drawing.Size(75, 13)
        Me.LbBegindaycontract.TabIndex = 283
        Me.LbBegindaycontract.Text = "วันที่เริ่มสัญญา"
        '
        'BtnSeekCardno
        '
        Me.BtnSeekCardno.Image = CType(resources.GetObject("BtnSeekCardno.Image"), System.Drawing.Image)
        Me.BtnSeekCardno.Location = New System.Drawing.Point(288, 4)
        Me.BtnSeekCardno.Name = "BtnSeekCardno"
        Me.BtnSeekCardno.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCardno.TabIndex = 282
        Me.BtnSeekCardno.TabStop = False
        Me.BtnSeekCardno.UseVisualStyleBackColor = True
        '
        'LbSaletype
        '
        Me.LbSaletype.AutoSize = True
        Me.LbSaletype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbSaletype.Location = New System.Drawing.Point(10, 217)
        Me.LbSaletype.Name = "LbSaletype"
        Me.LbSaletype.Size = New System.Drawing.Size(97, 13)
        Me.LbSaletype.TabIndex = 279
        Me.LbSaletype.Text = "เงื่อนไขการจ่ายเงิน"
        '
        'ComboServicepaytype
        '
        Me.ComboServicepaytype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboServicepaytype.FormattingEnabled = True
        Me.ComboServicepaytype.Items.AddRange(New Object() {"1 = จ่ายครั้งเดียว", "2 = จ่ายตามจำนวณครั้งที่บริการ", "3 = อยู่ในการรับประกัน"})
        Me.ComboServicepaytype.Location = New System.Drawing.Point(113, 214)
        Me.ComboServicepaytype.MaxLength = 1
        Me.ComboServicepaytype.Name = "ComboServicepaytype"
        Me.ComboServicepaytype.Size = New System.Drawing.Size(202, 21)
        Me.ComboServicepaytype.TabIndex = 13
        '
        'TxtArfax
        '
        Me.TxtArfax.Location = New System.Drawing.Point(425, 162)
        Me.TxtArfax.MaxLength = 100
        Me.TxtArfax.Name = "TxtArfax"
        Me.TxtArfax.Size = New System.Drawing.Size(197, 20)
        Me.TxtArfax.TabIndex = 10
        '
        'TxtAraddr2
        '
        Me.TxtAraddr2.Location = New System.Drawing.Point(113, 136)
        Me.TxtAraddr2.MaxLength = 100
        Me.TxtAraddr2.Name = "TxtAraddr2"
        Me.TxtAraddr2.Size = New System.Drawing.Size(508, 20)
        Me.TxtAraddr2.TabIndex = 8
        '
        'TxtAraddr1
        '
        Me.TxtAraddr1.Location = New System.Drawing.Point(113, 110)
        Me.TxtAraddr1.MaxLength = 100
        Me.TxtAraddr1.Name = "TxtAraddr1"
        Me.TxtAraddr1.Size = New System.Drawing.Size(508, 20)
        Me.TxtAraddr1.TabIndex = 7
        '
        'LbArtel
        '
        Me.LbArtel.AutoSize = True
        Me.LbArtel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtel.Location = New System.Drawing.Point(9, 165)
        Me.LbArtel.Name = "LbArtel"
        Me.LbArtel.Size = New System.Drawing.Size(48, 13)
        Me.LbArtel.TabIndex = 273
        Me.LbArtel.Text = "โทรศัพท์"
        '
        'LbAraddr
        '
        Me.LbAraddr.AutoSize = True
        Me.LbAraddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAraddr.Location = New System.Drawing.Point(9, 113)
        Me.LbAraddr.Name = "LbAraddr"
        Me.LbAraddr.Size = New System.Drawing.Size(27, 13)
        Me.LbAraddr.TabIndex = 272
        Me.LbAraddr.Text = "ที่อยู่"
        '
        'TxtRefno
        '
        Me.TxtRefno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRefno.Location = New System.Drawing.Point(425, 6)
        Me.TxtRefno.MaxLength = 30
        Me.TxtRefno.Name = "TxtRefno"
        Me.TxtRefno.Size = New System.Drawing.Size(196, 20)
        Me.TxtRefno.TabIndex = 1
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(113, 84)
        Me.TxtArname.MaxLength = 100
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(508, 20)
        Me.TxtArname.TabIndex = 6
        '
        'BtnAutorun
        '
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(258, 4)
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
        Me.LbArname.Location = New System.Drawing.Point(10, 87)
        Me.LbArname.Name = "LbArname"
        Me.LbArname.Size = New System.Drawing.Size(20, 13)
        Me.LbArname.TabIndex = 270
        Me.LbArname.Text = "ชื่อ"
        '
        'LbCardno
        '
        Me.LbCardno.AutoSize = True
        Me.LbCardno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardno.Location = New System.Drawing.Point(9, 10)
        Me.LbCardno.Name = "LbCardno"
        Me.LbCardno.Size = New System.Drawing.Size(66, 13)
        Me.LbCardno.TabIndex = 268
        Me.LbCardno.Text = "เลขที่เอกสาร"
        '
        'LbArtitle
        '
        Me.LbArtitle.AutoSize = True
        Me.LbArtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtitle.Location = New System.Drawing.Point(322, 60)
        Me.LbArtitle.Name = "LbArtitle"
        Me.LbArtitle.Size = New System.Drawing.Size(65, 13)
        Me.LbArtitle.TabIndex = 269
        Me.LbArtitle.Text = "คำนำหน้าชื่อ"
        '
        'TxtCardno
        '
        Me.TxtCardno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCardno.Location = New System.Drawing.Point(113, 6)
        Me.TxtCardno.MaxLength = 30
        Me.TxtCardno.Name = "TxtCardno"
        Me.TxtCardno.Size = New System.Drawing.Size(139, 20)
        Me.TxtCardno.TabIndex = 0
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(425, 58)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(197, 20)
        Me.TxtArtitle.TabIndex = 5
        '
        'TxtBegincontract
        '
        Me.TxtBegincontract.EditValue = Nothing
        Me.TxtBegincontract.Location = New System.Drawing.Point(113, 32)
        Me.TxtBegincontract.Name = "TxtBegincontract"
        Me.TxtBegincontract.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBegincontract.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtBegincontract.Size = New System.Drawing.Size(172, 20)
        Me.TxtBegincontract.TabIndex = 2
        '
        'TxtEndcontract
        '
        Me.TxtEndcontract.EditValue = Nothing
        Me.TxtEndcontract.Location = New System.Drawing.Point(425, 32)
        Me.TxtEndcontract.Name = "TxtEndcontract"
        Me.TxtEndcontract.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtEndcontract.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtEndcontract.Size = New System.Drawing.Size(196, 20)
        Me.TxtEndcontract.TabIndex = 3
        '
        'TxtTotalamount
        '
        Me.TxtTotalamount.Location = New System.Drawing.Point(425, 267)
        Me.TxtTotalamount.Name = "TxtTotalamount"
        Me.TxtTotalamount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalamount.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalamount.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalamount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalamount.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalamount.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalamount.Properties.Mask.EditMask = "n2"
        Me.TxtTotalamount.Size = New System.Drawing.Size(196, 20)
        Me.TxtTotalamount.TabIndex = 16
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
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
        Me.TabPage1.Controls.Add(Me.LbArmobile)
        Me.TabPage1.Controls.Add(Me.TxtArmobile)
        Me.TabPage1.Controls.Add(Me.TxtPart5)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Controls.Add(Me.LbPdSN)
        Me.TabPage1.Controls.Add(Me.TxtArcontact)
        Me.TabPage1.Controls.Add(Me.LbPdmodel)
        Me.TabPage1.Controls.Add(Me.TxtAremail)
        Me.TabPage1.Controls.Add(Me.TxtCardno)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.LbArtitle)
        Me.TabPage1.Controls.Add(Me.LbCardno)
        Me.TabPage1.Controls.Add(Me.LbArname)
        Me.TabPage1.Controls.Add(Me.BtnAutorun)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.TxtRefno)
        Me.TabPage1.Controls.Add(Me.LbAraddr)
        Me.TabPage1.Controls.Add(Me.LbArtel)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2)
        Me.TabPage1.Controls.Add(Me.TxtArfax)
        Me.TabPage1.Controls.Add(Me.TxtTotalamount)
        Me.TabPage1.Controls.Add(Me.TxtEndcontract)
        Me.TabPage1.Controls.Add(Me.TxtBegincontract)
        Me.TabPage1.Controls.Add(Me.ComboServicepaytype)
        Me.TabPage1.Controls.Add(Me.LbSaletype)
        Me.TabPage1.Controls.Add(Me.LbTotalamount)
        Me.TabPage1.Controls.Add(Me.BtnSeekCardno)
        Me.TabPage1.Controls.Add(Me.LbBegindaycontract)
        Me.TabPage1.Controls.Add(Me.LbRefno)
        Me.TabPage1.Controls.Add(Me.TxtArcode)
        Me.TabPage1.Controls.Add(Me.LbArcode)
        Me.TabPage1.Controls.Add(Me.LbTaxtype)
        Me.TabPage1.Controls.Add(Me.BtnSeekArcode)
        Me.TabPage1.Controls.Add(Me.ComboTaxtype)
        Me.TabPage1.Controls.Add(Me.TxtArtel)
        Me.TabPage1.Controls.Add(Me.LbArfax)
        Me.TabPage1.Controls.Add(Me.LbEnddaycontract)
        Me.TabPage1.Controls.Add(Me.TxtPart4)
        Me.TabPage1.Controls.Add(Me.TxtPart3)
        Me.TabPage1.Controls.Add(Me.TxtPart2)
        Me.TabPage1.Controls.Add(Me.LbErrdes)
        Me.TabPage1.Controls.Add(Me.TxtPart1)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(866, 513)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "การ์ดบริการ"
        '
        'LbArmobile
        '
        Me.LbArmobile.AutoSize = True
        Me.LbArmobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArmobile.Location = New System.Drawing.Point(9, 191)
        Me.LbArmobile.Name = "LbArmobile"
        Me.LbArmobile.Size = New System.Drawing.Size(33, 13)
        Me.LbArmobile.TabIndex = 351
        Me.LbArmobile.Text = "มือถือ"
        '
        'TxtArmobile
        '
        Me.TxtArmobile.AcceptsReturn = True
        Me.TxtArmobile.Location = New System.Drawing.Point(113, 188)
        Me.TxtArmobile.MaxLength = 100
        Me.TxtArmobile.Name = "TxtArmobile"
        Me.TxtArmobile.Size = New System.Drawing.Size(202, 20)
        Me.TxtArmobile.TabIndex = 11
        '
        'TxtPart5
        '
        Me.TxtPart5.AcceptsReturn = True
        Me.TxtPart5.Location = New System.Drawing.Point(113, 398)
        Me.TxtPart5.MaxLength = 255
        Me.TxtPart5.Name = "TxtPart5"
        Me.TxtPart5.Size = New System.Drawing.Size(667, 20)
        Me.TxtPart5.TabIndex = 21
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(9, 427)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 13)
        Me.Label17.TabIndex = 349
        Me.Label17.Text = "หมายเหตุ"
        '
        'TxtComments
        '
        Me.TxtComments.Location = New System.Drawing.Point(113, 424)
        Me.TxtComments.MaxLength = 255
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(667, 20)
        Me.TxtComments.TabIndex = 22
        '
        'LbPdSN
        '
        Me.LbPdSN.AutoSize = True
        Me.LbPdSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdSN.Location = New System.Drawing.Point(9, 244)
        Me.LbPdSN.Name = "LbPdSN"
        Me.LbPdSN.Size = New System.Drawing.Size(48, 13)
        Me.LbPdSN.TabIndex = 346
        Me.LbPdSN.Text = "ติดต่อกับ"
        '
        'TxtArcontact
        '
        Me.TxtArcontact.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArcontact.Location = New System.Drawing.Point(113, 241)
        Me.TxtArcontact.MaxLength = 100
        Me.TxtArcontact.Name = "TxtArcontact"
        Me.TxtArcontact.Size = New System.Drawing.Size(508, 20)
        Me.TxtArcontact.TabIndex = 14
        '
        'LbPdmodel
        '
        Me.LbPdmodel.AutoSize = True
        Me.LbPdmodel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdmodel.Location = New System.Drawing.Point(322, 191)
        Me.LbPdmodel.Name = "LbPdmodel"
        Me.LbPdmodel.Size = New System.Drawing.Size(38, 13)
        Me.LbPdmodel.TabIndex = 347
        Me.LbPdmodel.Text = "E- mail"
        '
        'TxtAremail
        '
        Me.TxtAremail.AcceptsReturn = True
        Me.TxtAremail.Location = New System.Drawing.Point(425, 188)
        Me.TxtAremail.MaxLength = 100
        Me.TxtAremail.Name = "TxtAremail"
        Me.TxtAremail.Size = New System.Drawing.Size(197, 20)
        Me.TxtAremail.TabIndex = 12
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.BtnSort)
        Me.TabPage2.Controls.Add(Me.TxtDate)
        Me.TabPage2.Controls.Add(Me.TxtEndmonth)
        Me.TabPage2.Controls.Add(Me.TxtEndyear)
        Me.TabPage2.Controls.Add(Me.TxtBeginyear)
        Me.TabPage2.Controls.Add(Me.TxtBeginmonth)
        Me.TabPage2.Controls.Add(Me.TxtCondition)
        Me.TabPage2.Controls.Add(Me.BtnPerson)
        Me.TabPage2.Controls.Add(Me.BtnRemoveItem)
        Me.TabPage2.Controls.Add(Me.BtnAddItem)
        Me.TabPage2.Controls.Add(Me.GridControlPerson)
        Me.TabPage2.Controls.Add(Me.BtnEdit)
        Me.TabPage2.Controls.Add(Me.BtnCalc)
        Me.TabPage2.Controls.Add(Me.GridControl)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(866, 513)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "รายละเอียดการ์ดบริการ"
        '
        'TxtDate
        '
        Me.TxtDate.Location = New System.Drawing.Point(409, 32)
        Me.TxtDate.MaxLength = 30
        Me.TxtDate.Name = "TxtDate"
        Me.TxtDate.Size = New System.Drawing.Size(63, 20)
        Me.TxtDate.TabIndex = 365
        Me.TxtDate.Visible = False
        '
        'TxtEndmonth
        '
        Me.TxtEndmonth.Location = New System.Drawing.Point(271, 32)
        Me.TxtEndmonth.MaxLength = 30
        Me.TxtEndmonth.Name = "TxtEndmonth"
        Me.TxtEndmonth.Size = New System.Drawing.Size(63, 20)
        Me.TxtEndmonth.TabIndex = 364
        Me.TxtEndmonth.Visible = False
        '
        'TxtEndyear
        '
        Me.TxtEndyear.Location = New System.Drawing.Point(340, 32)
        Me.TxtEndyear.MaxLength = 30
        Me.TxtEndyear.Name = "TxtEndyear"
        Me.TxtEndyear.Size = New System.Drawing.Size(63, 20)
        Me.TxtEndyear.TabIndex = 363
        Me.TxtEndyear.Visible = False
        '
        'TxtBeginyear
        '
        Me.TxtBeginyear.Location = New System.Drawing.Point(409, 6)
        Me.TxtBeginyear.MaxLength = 30
        Me.TxtBeginyear.Name = "TxtBeginyear"
        Me.TxtBeginyear.Size = New System.Drawing.Size(63, 20)
        Me.TxtBeginyear.TabIndex = 362
        Me.TxtBeginyear.Visible = False
        '
        'TxtBeginmonth
        '
        Me.TxtBeginmonth.Location = New System.Drawing.Point(340, 6)
        Me.TxtBeginmonth.MaxLength = 30
        Me.TxtBeginmonth.Name = "TxtBeginmonth"
        Me.TxtBeginmonth.Size = New System.Drawing.Size(63, 20)
        Me.TxtBeginmonth.TabIndex = 361
        Me.TxtBeginmonth.Visible = False
        '
        'TxtCondition
        '
        Me.TxtCondition.Location = New System.Drawing.Point(271, 6)
        Me.TxtCondition.MaxLength = 30
        Me.TxtCondition.Name = "TxtCondition"
        Me.TxtCondition.Size = New System.Drawing.Size(63, 20)
        Me.TxtCondition.TabIndex = 360
        Me.TxtCondition.Visible = False
        '
        'BtnPerson
        '
        Me.BtnPerson.Image = CType(resources.GetObject("BtnPerson.Image"), System.Drawing.Image)
        Me.BtnPerson.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPerson.Location = New System.Drawing.Point(747, 3)
        Me.BtnPerson.Name = "BtnPerson"
        Me.BtnPerson.Size = New System.Drawing.Size(113, 50)
        Me.BtnPerson.TabIndex = 359
        Me.BtnPerson.TabStop = False
        Me.BtnPerson.Text = "กำหนดช่าง"
        Me.BtnPerson.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnPerson.UseVisualStyleBackColor = True
        '
        'BtnRemoveItem
        '
        Me.BtnRemoveItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveItem.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveItem.Location = New System.Drawing.Point(39, 364)
        Me.BtnRemoveItem.Name = "BtnRemoveItem"
        Me.BtnRemoveItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveItem.TabIndex = 358
        Me.BtnRemoveItem.TabStop = False
        Me.BtnRemoveItem.Text = "-"
        Me.BtnRemoveItem.UseVisualStyleBackColor = True
        '
        'BtnAddItem
        '
        Me.BtnAddItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddItem.ForeColor = System.Drawing.Color.Blue
        Me.BtnAddItem.Location = New System.Drawing.Point(6, 364)
        Me.BtnAddItem.Name = "BtnAddItem"
        Me.BtnAddItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddItem.TabIndex = 357
        Me.BtnAddItem.TabStop = False
        Me.BtnAddItem.Text = "+"
        Me.BtnAddItem.UseVisualStyleBackColor = True
        '
        'GridControlPerson
        '
        Me.GridControlPerson.Location = New System.Drawing.Point(6, 393)
        Me.GridControlPerson.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlPerson.MainView = Me.GridViewPerson
        Me.GridControlPerson.Name = "GridControlPerson"
        Me.GridControlPerson.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpPersoncode, Me.RepositoryItemCalcEdit1, Me.RepositoryItemCalcEdit2})
        Me.GridControlPerson.Size = New System.Drawing.Size(852, 114)
        Me.GridControlPerson.TabIndex = 356
        Me.GridControlPerson.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewPerson})
        '
        'GridViewPerson
        '
        Me.GridViewPerson.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPerson.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPerson.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPerson.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPerson.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewPerson.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewPerson.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewPerson.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewPerson.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPerson.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewPerson.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewPerson.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewPerson.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPerson.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPerson.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPerson.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPerson.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewPerson.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewPerson.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewPerson.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewPerson.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewPerson.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewPerson.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewPerson.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPerson.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPerson.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPerson.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPerson.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewPerson.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPerson.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPerson.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewPerson.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPerson.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPerson.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewPerson.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewPerson.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPerson.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPerson.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPerson.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewPerson.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewPerson.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewPerson.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPerson.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPerson.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPerson.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPerson.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewPerson.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPerson.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewPerson.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewPerson.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewPerson.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewPerson.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewPerson.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewPerson.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.Row.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.Row.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewPerson.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewPerson.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewPerson.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewPerson.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewPerson.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Itemperson, Me.Personcode, Me.Personname, Me.Labor, Me.Commition})
        Me.GridViewPerson.GridControl = Me.GridControlPerson
        Me.GridViewPerson.Name = "GridViewPerson"
        Me.GridViewPerson.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewPerson.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewPerson.OptionsCustomization.AllowGroup = False
        Me.GridViewPerson.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewPerson.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewPerson.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewPerson.OptionsView.ShowGroupPanel = False
        Me.GridViewPerson.OptionsView.ShowIndicator = False
        Me.GridViewPerson.PaintStyleName = "Office2003"
        '
        'Itemperson
        '
        Me.Itemperson.Caption = "No."
        Me.Itemperson.FieldName = "Items"
        Me.Itemperson.Name = "Itemperson"
        Me.Itemperson.OptionsColumn.AllowEdit = False
        Me.Itemperson.OptionsColumn.AllowFocus = False
        Me.Itemperson.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Itemperson.OptionsFilter.AllowAutoFilter = False
        Me.Itemperson.OptionsFilter.AllowFilter = False
        Me.Itemperson.Visible = True
        Me.Itemperson.VisibleIndex = 0
        Me.Itemperson.Width = 40
        '
        'Personcode
        '
        Me.Personcode.Caption = "รหัช่าง"
        Me.Personcode.ColumnEdit = Me.RpPersoncode
        Me.Personcode.FieldName = "Personcode"
        Me.Personcode.Name = "Personcode"
        Me.Personcode.OptionsColumn.AllowEdit = False
        Me.Personcode.OptionsColumn.AllowFocus = False
        Me.Personcode.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Personcode.OptionsFilter.AllowAutoFilter = False
        Me.Personcode.OptionsFilter.AllowFilter = False
        Me.Personcode.Visible = True
        Me.Personcode.VisibleIndex = 1
        Me.Personcode.Width = 140
        '
        'RpPersoncode
        '
        Me.RpPersoncode.AutoHeight = False
        Me.RpPersoncode.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpPersoncode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RpPersoncode.Name = "RpPersoncode"
        '
        'Personname
        '
        Me.Personname.Caption = "ชื่อ"
        Me.Personname.FieldName = "Personname"
        Me.Personname.Name = "Personname"
        Me.Personname.OptionsColumn.AllowEdit = False
        Me.Personname.OptionsColumn.AllowFocus = False
        Me.Personname.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Personname.OptionsFilter.AllowAutoFilter = False
        Me.Personname.OptionsFilter.AllowFilter = False
        Me.Personname.Visible = True
        Me.Personname.VisibleIndex = 2
        Me.Personname.Width = 400
        '
        'Labor
        '
        Me.Labor.Caption = "ค่าแรง"
        Me.Labor.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.Labor.DisplayFormat.FormatString = "n2"
        Me.Labor.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Labor.FieldName = "Labor"
        Me.Labor.Name = "Labor"
        Me.Labor.OptionsColumn.AllowEdit = False
        Me.Labor.OptionsColumn.AllowFocus = False
        Me.Labor.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Labor.OptionsFilter.AllowAutoFilter = False
        Me.Labor.OptionsFilter.AllowFilter = False
        Me.Labor.Visible = True
        Me.Labor.VisibleIndex = 3
        Me.Labor.Width = 135
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'Commition
        '
        Me.Commition.Caption = "คอมมิชชั่น"
        Me.Commition.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.Commition.DisplayFormat.FormatString = "n2"
        Me.Commition.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Commition.FieldName = "Commition"
        Me.Commition.Name = "Commition"
        Me.Commition.OptionsColumn.AllowEdit = False
        Me.Commition.OptionsColumn.AllowFocus = False
        Me.Commition.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Commition.OptionsFilter.AllowAutoFilter = False
        Me.Commition.OptionsFilter.AllowFilter = False
        Me.Commition.Visible = True
        Me.Commition.VisibleIndex = 4
        Me.Commition.Width = 130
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
        'BtnEdit
        '
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEdit.Location = New System.Drawing.Point(614, 3)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(127, 50)
        Me.BtnEdit.TabIndex = 355
        Me.BtnEdit.TabStop = False
        Me.BtnEdit.Text = "ต่อสัญญาการ์ด"
        Me.BtnEdit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnCalc
        '
        Me.BtnCalc.Image = CType(resources.GetObject("BtnCalc.Image"), System.Drawing.Image)
        Me.BtnCalc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCalc.Location = New System.Drawing.Point(478, 3)
        Me.BtnCalc.Name = "BtnCalc"
        Me.BtnCalc.Size = New System.Drawing.Size(130, 50)
        Me.BtnCalc.TabIndex = 354
        Me.BtnCalc.TabStop = False
        Me.BtnCalc.Text = "คำนวณการ์ดใหม่"
        Me.BtnCalc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCalc.UseVisualStyleBackColor = True
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(6, 59)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1, Me.RepositoryItemComboBox2, Me.RepositoryItemCalcEdit9, Me.RepositoryItemDateEdit1, Me.RepositoryItemDateEdit2, Me.RepositoryItemComboBox3, Me.RpSaledoc})
        Me.GridControl.Size = New System.Drawing.Size(854, 299)
        Me.GridControl.TabIndex = 353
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
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Items, Me.Dayappoint, Me.Dayservice, Me.Description, Me.Moneytype, Me.Refsaleno, Me.Servicemoney, Me.Status})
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
        'Items
        '
        Me.Items.Caption = "No."
        Me.Items.FieldName = "Items"
        Me.Items.Name = "Items"
        Me.Items.OptionsColumn.AllowEdit = False
        Me.Items.OptionsColumn.AllowFocus = False
        Me.Items.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Items.OptionsFilter.AllowAutoFilter = False
        Me.Items.OptionsFilter.AllowFilter = False
        Me.Items.Visible = True
        Me.Items.VisibleIndex = 0
        Me.Items.Width = 41
        '
        'Dayappoint
        '
        Me.Dayappoint.Caption = "วันที่นัดหมาย"
        Me.Dayappoint.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.Dayappoint.FieldName = "Dayappoint"
        Me.Dayappoint.Name = "Dayappoint"
        Me.Dayappoint.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Dayappoint.OptionsFilter.AllowAutoFilter = False
        Me.Dayappoint.OptionsFilter.AllowFilter = False
        Me.Dayappoint.Visible = True
        Me.Dayappoint.VisibleIndex = 1
        Me.Dayappoint.Width = 100
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'Dayservice
        '
        Me.Dayservice.Caption = "วันที่ให้บริการ"
        Me.Dayservice.ColumnEdit = Me.RepositoryItemDateEdit2
        Me.Dayservice.FieldName = "Dayservice"
        Me.Dayservice.Name = "Dayservice"
        Me.Dayservice.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Dayservice.OptionsFilter.AllowAutoFilter = False
        Me.Dayservice.OptionsFilter.AllowFilter = False
        Me.Dayservice.Visible = True
        Me.Dayservice.VisibleIndex = 2
        Me.Dayservice.Width = 90
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        Me.RepositoryItemDateEdit2.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'Description
        '
        Me.Description.Caption = "รายละเอียด"
        Me.Description.FieldName = "Description"
        Me.Description.Name = "Description"
        Me.Description.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Description.OptionsFilter.AllowAutoFilter = False
        Me.Description.OptionsFilter.AllowFilter = False
        Me.Description.Visible = True
        Me.Description.VisibleIndex = 3
        Me.Description.Width = 276
        '
        'Moneytype
        '
        Me.Moneytype.Caption = "คิดค่าบริกการ"
        Me.Moneytype.ColumnEdit = Me.RepositoryItemComboBox3
        Me.Moneytype.FieldName = "Moneytype"
        Me.Moneytype.Name = "Moneytype"
        Me.Moneytype.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Moneytype.OptionsFilter.AllowAutoFilter = False
        Me.Moneytype.OptionsFilter.AllowFilter = False
        Me.Moneytype.Visible = True
        Me.Moneytype.VisibleIndex = 4
        Me.Moneytype.Width = 78
        '
        'RepositoryItemComboBox3
        '
        Me.RepositoryItemComboBox3.AutoHeight = False
        Me.RepositoryItemComboBox3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox3.Items.AddRange(New Object() {"Y", "N"})
        Me.RepositoryItemComboBox3.Name = "RepositoryItemComboBox3"
        '
        'Refsaleno
        '
        Me.Refsaleno.Caption = "อ้างถึงเอกสารการขาย"
        Me.Refsaleno.ColumnEdit = Me.RpSaledoc
        Me.Refsaleno.FieldName = "Refsaleno"
        Me.Refsaleno.Name = "Refsaleno"
        Me.Refsaleno.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Refsaleno.OptionsFilter.AllowAutoFilter = False
        Me.Refsaleno.OptionsFilter.AllowFilter = False
        Me.Refsaleno.Visible = True
        Me.Refsaleno.VisibleIndex = 5
        Me.Refsaleno.Width = 116
        '
        'RpSaledoc
        '
        Me.RpSaledoc.AutoHeight = False
        Me.RpSaledoc.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpSaledoc.Name = "RpSaledoc"
        '
        'Servicemoney
        '
        Me.Servicemoney.Caption = "ค่าบริการ"
        Me.Servicemoney.ColumnEdit = Me.RepositoryItemCalcEdit9
        Me.Servicemoney.DisplayFormat.FormatString = "n2"
        Me.Servicemoney.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Servicemoney.FieldName = "Servicemoney"
        Me.Servicemoney.Name = "Servicemoney"
        Me.Servicemoney.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Servicemoney.OptionsFilter.AllowAutoFilter = False
        Me.Servicemoney.OptionsFilter.AllowFilter = False
        Me.Servicemoney.Visible = True
        Me.Servicemoney.VisibleIndex = 6
        Me.Servicemoney.Width = 106
        '
        'RepositoryItemCalcEdit9
        '
        Me.RepositoryItemCalcEdit9.AutoHeight = False
        Me.RepositoryItemCalcEdit9.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit9.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit9.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit9.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit9.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit9.Name = "RepositoryItemCalcEdit9"
        '
        'Status
        '
        Me.Status.Caption = "สถานะ"
        Me.Status.ColumnEdit = Me.RepositoryItemComboBox2
        Me.Status.FieldName = "Status"
        Me.Status.Name = "Status"
        Me.Status.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Status.OptionsFilter.AllowAutoFilter = False
        Me.Status.OptionsFilter.AllowFilter = False
        Me.Status.Visible = True
        Me.Status.VisibleIndex = 7
        Me.Status.Width = 45
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.Items.AddRange(New Object() {"N", "Y"})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        Me.ImageList.Images.SetKeyName(1, "configure.png")
        Me.ImageList.Images.SetKeyName(2, "user1.png")
        Me.ImageList.Images.SetKeyName(3, "flash.png")
        Me.ImageList.Images.SetKeyName(4, "book_green.png")
        '
        'BtnSort
        '
        Me.BtnSort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnSort.ForeColor = System.Drawing.Color.Green
        Me.BtnSort.Location = New System.Drawing.Point(72, 364)
        Me.BtnSort.Name = "BtnSort"
        Me.BtnSort.Size = New System.Drawing.Size(27, 23)
        Me.BtnSort.TabIndex = 366
        Me.BtnSort.TabStop = False
        Me.BtnSort.Text = "i"
        Me.BtnSort.UseVisualStyleBackColor = True
        '
        'Frm_servicecard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_servicecard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกการ์ดบริการ"
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.TxtBegincontract.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBegincontract.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtEndcontract.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtEndcontract.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalamount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.GridControlPerson, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewPerson, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpPersoncode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpSaledoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

Partial Class Frm_adjust
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_adjust))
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
        Me.BtnSeekPersoncode = New System.Windows.Forms.Button()
        Me.TxtPersoncode = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BtnSeekdoc = New System.Windows.Forms.Button()
        Me.TxtPersonname = New System.Windows.Forms.TextBox()
        Me.BtnAutorun = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtDocno = New System.Windows.Forms.TextBox()
        Me.TxtTimes = New System.Windows.Forms.MaskedTextBox()
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnSeekCar = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtCarcode = New System.Windows.Forms.TextBox()
        Me.TxtCarregno = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtComments = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.RpJobNo = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RpOpen = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Item = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Refdoc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RefID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Causecode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpCausecode = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.JobNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Stcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Stdes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Stitem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Stcount = New DevExpress.XtraGrid.Columns.GridColumn()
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
        Me.Addquan = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Cost = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Price = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Sumcost = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Sumprice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.RpStcode = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RpLocation = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RpSN = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.TxtTotalcost = New DevExpress.XtraEditors.CalcEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.BtnRemoveitem = New System.Windows.Forms.Button()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPagePersoncode = New System.Windows.Forms.TabPage()
        Me.ComboKeeptype = New System.Windows.Forms.ComboBox()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpJobNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpCausecode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpStcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalcost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPagePersoncode.SuspendLayout()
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
        'BtnSeekPersoncode
        '
        Me.BtnSeekPersoncode.Image = CType(resources.GetObject("BtnSeekPersoncode.Image"), System.Drawing.Image)
        Me.BtnSeekPersoncode.Location = New System.Drawing.Point(299, 57)
        Me.BtnSeekPersoncode.Name = "BtnSeekPersoncode"
        Me.BtnSeekPersoncode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekPersoncode.TabIndex = 290
        Me.BtnSeekPersoncode.TabStop = False
        Me.BtnSeekPersoncode.UseVisualStyleBackColor = True
        '
        'TxtPersoncode
        '
        Me.TxtPersoncode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPersoncode.Location = New System.Drawing.Point(113, 59)
        Me.TxtPersoncode.MaxLength = 30
        Me.TxtPersoncode.Name = "TxtPersoncode"
        Me.TxtPersoncode.Size = New System.Drawing.Size(180, 20)
        Me.TxtPersoncode.TabIndex = 4
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.Location = New System.Drawing.Point(490, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 13)
        Me.Label18.TabIndex = 286
        Me.Label18.Text = "เวลา"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(350, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(28, 13)
        Me.Label13.TabIndex = 283
        Me.Label13.Text = "วันที่"
        '
        'BtnSeekdoc
        '
        Me.BtnSeekdoc.Image = CType(resources.GetObject("BtnSeekdoc.Image"), System.Drawing.Image)
        Me.BtnSeekdoc.Location = New System.Drawing.Point(299, 4)
        Me.BtnSeekdoc.Name = "BtnSeekdoc"
        Me.BtnSeekdoc.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekdoc.TabIndex = 282
        Me.BtnSeekdoc.TabStop = False
        Me.BtnSeekdoc.UseVisualStyleBackColor = True
        '
        'TxtPersonname
        '
        Me.TxtPersonname.Location = New System.Drawing.Point(402, 59)
        Me.TxtPersonname.MaxLength = 100
        Me.TxtPersonname.Name = "TxtPersonname"
        Me.TxtPersonname.Size = New System.Drawing.Size(456, 20)
        Me.TxtPersonname.TabIndex = 5
        '
        'BtnAutorun
        '
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(266, 4)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 271
        Me.BtnAutorun.TabStop = False
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(350, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 270
        Me.Label2.Text = "ชื่อ"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 268
        Me.Label1.Text = "เลขที่เอกสาร"
        '
        'TxtDocno
        '
        Me.TxtDocno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDocno.Location = New System.Drawing.Point(113, 6)
        Me.TxtDocno.MaxLength = 30
        Me.TxtDocno.Name = "TxtDocno"
        Me.TxtDocno.Size = New System.Drawing.Size(147, 20)
        Me.TxtDocno.TabIndex = 0
        '
        'TxtTimes
        '
        Me.TxtTimes.Location = New System.Drawing.Point(525, 6)
        Me.TxtTimes.Mask = "00:00"
        Me.TxtTimes.Name = "TxtTimes"
        Me.TxtTimes.Size = New System.Drawing.Size(38, 20)
        Me.TxtTimes.TabIndex = 2
        Me.TxtTimes.ValidatingType = GetType(Date)
        '
        'TxtDays
        '
        Me.TxtDays.EditValue = New Date(2009, 8, 11, 0, 0, 0, 0)
        Me.TxtDays.Location = New System.Drawing.Point(384, 6)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDays.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDays.Size = New System.Drawing.Size(100, 20)
        Me.TxtDays.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 13)
        Me.Label3.TabIndex = 323
        Me.Label3.Text = "ชนิดการเก็บลงสต๊อก"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 327
        Me.Label4.Text = "รหัสผู้คืน"
        '
        'BtnSeekCar
        '
        Me.BtnSeekCar.Image = CType(resources.GetObject("BtnSeekCar.Image"), System.Drawing.Image)
        Me.BtnSeekCar.Location = New System.Drawing.Point(299, 83)
        Me.BtnSeekCar.Name = "BtnSeekCar"
        Me.BtnSeekCar.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCar.TabIndex = 333
        Me.BtnSeekCar.TabStop = False
        Me.BtnSeekCar.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 332
        Me.Label6.Text = "รหัสรถ"
        '
        'TxtCarcode
        '
        Me.TxtCarcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCarcode.Location = New System.Drawing.Point(113, 85)
        Me.TxtCarcode.MaxLength = 30
        Me.TxtCarcode.Name = "TxtCarcode"
        Me.TxtCarcode.Size = New System.Drawing.Size(180, 20)
        Me.TxtCarcode.TabIndex = 6
        '
        'TxtCarregno
        '
        Me.TxtCarregno.Location = New System.Drawing.Point(402, 85)
        Me.TxtCarregno.MaxLength = 50
        Me.TxtCarregno.Name = "TxtCarregno"
        Me.TxtCarregno.Size = New System.Drawing.Size(456, 20)
        Me.TxtCarregno.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(350, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 331
        Me.Label7.Text = "ทะเบียน"
        '
        'TxtComments
        '
        Me.TxtComments.Location = New System.Drawing.Point(113, 111)
        Me.TxtComments.MaxLength = 255
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(745, 20)
        Me.TxtComments.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(5, 114)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 335
        Me.Label8.Text = "หมายเหตุ"
        '
        'RpJobNo
        '
        Me.RpJobNo.AutoHeight = False
        Me.RpJobNo.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpJobNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RpJobNo.Name = "RpJobNo"
        '
        'RpOpen
        '
        Me.RpOpen.AutoHeight = False
        Me.RpOpen.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpOpen.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RpOpen.Name = "RpOpen"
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
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Item, Me.Refdoc, Me.RefID, Me.Causecode, Me.JobNo, Me.Stcode, Me.Stdes, Me.Stitem, Me.Stcount, Me.Locationmain, Me.Stcut, Me.Layer, Me.Box, Me.Channel, Me.Cuttype, Me.Costtype, Me.SNtype, Me.SN, Me.Quan, Me.Addquan, Me.Cost, Me.Price, Me.Sumcost, Me.Sumprice})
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
        'Item
        '
        Me.Item.Caption = "No."
        Me.Item.FieldName = "Item"
        Me.Item.Name = "Item"
        Me.Item.Width = 35
        '
        'Refdoc
        '
        Me.Refdoc.Caption = "เลขที่ใบเบิก"
        Me.Refdoc.FieldName = "Refdoc"
        Me.Refdoc.Name = "Refdoc"
        Me.Refdoc.OptionsColumn.AllowEdit = False
        Me.Refdoc.OptionsColumn.AllowFocus = False
        Me.Refdoc.Visible = True
        Me.Refdoc.VisibleIndex = 0
        Me.Refdoc.Width = 83
        '
        'RefID
        '
        Me.RefID.Caption = "ลำดับของใบเบิก"
        Me.RefID.FieldName = "RefID"
        Me.RefID.Name = "RefID"
        Me.RefID.Width = 86
        '
        'Causecode
        '
        Me.Causecode.Caption = "รหัสเหตุผล"
        Me.Causecode.ColumnEdit = Me.RpCausecode
        Me.Causecode.FieldName = "Causecode"
        Me.Causecode.Name = "Causecode"
        Me.Causecode.Visible = True
        Me.Causecode.VisibleIndex = 6
        Me.Causecode.Width = 73
        '
        'RpCausecode
        '
        Me.RpCausecode.AutoHeight = False
        Me.RpCausecode.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpCausecode.Items.AddRange(New Object() {"RP = ปรับปรุงเพื่อนำอะไหล่ไปซ่อมตามใบรับงาน", "BS = คืนอะไหล่", "TL = ปรับปรุงกรณีทดลองแล้วของเสีย", "LS = ปรับปรุงกรณีของหาย/ทำลายทิ้ง", "OT = ปรับปรุงอื่นๆ"})
        Me.RpCausecode.Name = "RpCausecode"
        '
        'JobNo
        '
        Me.JobNo.Caption = "เลขที่ใบรับงาน"
        Me.JobNo.FieldName = "JobNo"
        Me.JobNo.Name = "JobNo"
        Me.JobNo.OptionsColumn.AllowEdit = False
        Me.JobNo.OptionsColumn.AllowFocus = False
        Me.JobNo.Width = 87
        '
        'Stcode
        '
        Me.Stcode.Caption = "รหัสสินค้า"
        Me.Stcode.FieldName = "Stcode"
        Me.Stcode.Name = "Stcode"
        Me.Stcode.OptionsColumn.AllowEdit = False
        Me.Stcode.OptionsColumn.AllowFocus = False
        Me.Stcode.Visible = True
        Me.Stcode.VisibleIndex = 1
        Me.Stcode.Width = 74
        '
        'Stdes
        '
        Me.Stdes.Caption = "รายละเอียด"
        Me.Stdes.FieldName = "Stdes"
        Me.Stdes.Name = "Stdes"
        Me.Stdes.OptionsColumn.AllowEdit = False
        Me.Stdes.OptionsColumn.AllowFocus = False
        Me.Stdes.Visible = True
        Me.Stdes.VisibleIndex = 2
        Me.Stdes.Width = 143
        '
        'Stitem
        '
        Me.Stitem.Caption = "รหัสหน่วยนับ"
        Me.Stitem.FieldName = "Stitem"
        Me.Stitem.Name = "Stitem"
        '
        'Stcount
        '
        Me.Stcount.Caption = "หน่วยนับ"
        Me.Stcount.FieldName = "Stcount"
        Me.Stcount.Name = "Stcount"
        Me.Stcount.OptionsColumn.AllowEdit = False
        Me.Stcount.OptionsColumn.AllowFocus = False
        Me.Stcount.Visible = True
        Me.Stcount.VisibleIndex = 5
        Me.Stcount.Width = 70
        '
        'Locationmain
        '
        Me.Locationmain.Caption = "รหัสคลัง"
        Me.Locationmain.FieldName = "Locationmain"
        Me.Locationmain.Name = "Locationmain"
        Me.Locationmain.OptionsColumn.AllowEdit = False
        Me.Locationmain.OptionsColumn.AllowFocus = False
        Me.Locationmain.Visible = True
        Me.Locationmain.VisibleIndex = 3
        Me.Locationmain.Width = 72
        '
        'Stcut
        '
        Me.Stcut.Caption = "อัตราส่วนตัดสต็อก"
        Me.Stcut.FieldName = "Stcut"
        Me.Stcut.Name = "Stcut"
        Me.Stcut.Width = 62
        '
        'Layer
        '
        Me.Layer.Caption = "ชั้นที่เก็บ"
        Me.Layer.FieldName = "Layer"
        Me.Layer.Name = "Layer"
        Me.Layer.OptionsColumn.AllowEdit = False
        Me.Layer.OptionsColumn.AllowFocus = False
        Me.Layer.Width = 52
        '
        'Box
        '
        Me.Box.Caption = "กล่องที่เก็บ"
        Me.Box.FieldName = "Box"
        Me.Box.Name = "Box"
        Me.Box.OptionsColumn.AllowEdit = False
        Me.Box.OptionsColumn.AllowFocus = False
        Me.Box.Width = 59
        '
        'Channel
        '
        Me.Channel.Caption = "ช่องที่เก็บ"
        Me.Channel.FieldName = "Channel"
        Me.Channel.Name = "Channel"
        Me.Channel.OptionsColumn.AllowEdit = False
        Me.Channel.OptionsColumn.AllowFocus = False
        Me.Channel.Width = 72
        '
        'Cuttype
        '
        Me.Cuttype.Caption = "ประเภทการตัดสต็อก"
        Me.Cuttype.FieldName = "Cuttype"
        Me.Cuttype.Name = "Cuttype"
        '
        'Costtype
        '
        Me.Costtype.Caption = "ชนิดต้นทุน"
        Me.Costtype.FieldName = "Costtype"
        Me.Costtype.Name = "Costtype"
        '
        'SNtype
        '
        Me.SNtype.Caption = "สินค้า Series"
        Me.SNtype.FieldName = "SNtype"
        Me.SNtype.Name = "SNtype"
        '
        'SN
        '
        Me.SN.Caption = "S/N"
        Me.SN.FieldName = "SN"
        Me.SN.Name = "SN"
        Me.SN.OptionsColumn.AllowEdit = False
        Me.SN.OptionsColumn.AllowFocus = False
        Me.SN.Visible = True
        Me.SN.VisibleIndex = 4
        Me.SN.Width = 77
        '
        'Quan
        '
        Me.Quan.Caption = "จน.ที่คืน"
        Me.Quan.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.Quan.DisplayFormat.FormatString = "n2"
        Me.Quan.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Quan.FieldName = "Quan"
        Me.Quan.Name = "Quan"
        Me.Quan.Visible = True
        Me.Quan.VisibleIndex = 7
        Me.Quan.Width = 62
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'Addquan
        '
        Me.Addquan.Caption = "จำนวนนำเข้าสต็อก"
        Me.Addquan.FieldName = "Addquan"
        Me.Addquan.Name = "Addquan"
        '
        'Cost
        '
        Me.Cost.Caption = "ราคาทุน/@"
        Me.Cost.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.Cost.DisplayFormat.FormatString = "n2"
        Me.Cost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Cost.FieldName = "Cost"
        Me.Cost.Name = "Cost"
        Me.Cost.Visible = True
        Me.Cost.VisibleIndex = 8
        Me.Cost.Width = 72
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'Price
        '
        Me.Price.Caption = "ราคาขาย/@"
        Me.Price.FieldName = "Price"
        Me.Price.Name = "Price"
        '
        'Sumcost
        '
        Me.Sumcost.Caption = "รวมทุน"
        Me.Sumcost.ColumnEdit = Me.RepositoryItemCalcEdit3
        Me.Sumcost.DisplayFormat.FormatString = "n2"
        Me.Sumcost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Sumcost.FieldName = "Sumcost"
        Me.Sumcost.Name = "Sumcost"
        Me.Sumcost.OptionsColumn.AllowEdit = False
        Me.Sumcost.OptionsColumn.AllowFocus = False
        Me.Sumcost.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Sumcost.Width = 86
        '
        'RepositoryItemCalcEdit3
        '
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        '
        'Sumprice
        '
        Me.Sumprice.Caption = "รวมขาย"
        Me.Sumprice.FieldName = "Sumprice"
        Me.Sumprice.Name = "Sumprice"
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(8, 137)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpJobNo, Me.RpOpen, Me.RpCausecode, Me.RepositoryItemCalcEdit1, Me.RepositoryItemCalcEdit2, Me.RepositoryItemCalcEdit3, Me.RpStcode, Me.RpLocation, Me.RpSN})
        Me.GridControl.Size = New System.Drawing.Size(850, 339)
        Me.GridControl.TabIndex = 14
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView})
        '
        'RpStcode
        '
        Me.RpStcode.AutoHeight = False
        Me.RpStcode.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpStcode.Name = "RpStcode"
        '
        'RpLocation
        '
        Me.RpLocation.AutoHeight = False
        Me.RpLocation.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpLocation.Name = "RpLocation"
        '
        'RpSN
        '
        Me.RpSN.AutoHeight = False
        Me.RpSN.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpSN.Name = "RpSN"
        '
        'TxtTotalcost
        '
        Me.TxtTotalcost.Location = New System.Drawing.Point(703, 485)
        Me.TxtTotalcost.Name = "TxtTotalcost"
        Me.TxtTotalcost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalcost.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalcost.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalcost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalcost.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalcost.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalcost.Properties.Mask.EditMask = "n2"
        Me.TxtTotalcost.Size = New System.Drawing.Size(155, 20)
        Me.TxtTotalcost.TabIndex = 336
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.Location = New System.Drawing.Point(617, 488)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(67, 13)
        Me.Label20.TabIndex = 337
        Me.Label20.Text = "รวมทุนทั้งสิ้น"
        '
        'BtnRemoveitem
        '
        Me.BtnRemoveitem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveitem.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveitem.Location = New System.Drawing.Point(8, 482)
        Me.BtnRemoveitem.Name = "BtnRemoveitem"
        Me.BtnRemoveitem.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveitem.TabIndex = 338
        Me.BtnRemoveitem.TabStop = False
        Me.BtnRemoveitem.Text = "-"
        Me.BtnRemoveitem.UseVisualStyleBackColor = True
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPagePersoncode)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(874, 540)
        Me.TabControl.TabIndex = 362
        Me.TabControl.TabStop = False
        '
        'TabPagePersoncode
        '
        Me.TabPagePersoncode.BackColor = System.Drawing.SystemColors.Control
        Me.TabPagePersoncode.Controls.Add(Me.ComboKeeptype)
        Me.TabPagePersoncode.Controls.Add(Me.Label1)
        Me.TabPagePersoncode.Controls.Add(Me.BtnRemoveitem)
        Me.TabPagePersoncode.Controls.Add(Me.TxtDocno)
        Me.TabPagePersoncode.Controls.Add(Me.TxtTotalcost)
        Me.TabPagePersoncode.Controls.Add(Me.Label2)
        Me.TabPagePersoncode.Controls.Add(Me.Label20)
        Me.TabPagePersoncode.Controls.Add(Me.BtnAutorun)
        Me.TabPagePersoncode.Controls.Add(Me.Label8)
        Me.TabPagePersoncode.Controls.Add(Me.TxtPersonname)
        Me.TabPagePersoncode.Controls.Add(Me.TxtComments)
        Me.TabPagePersoncode.Controls.Add(Me.BtnSeekdoc)
        Me.TabPagePersoncode.Controls.Add(Me.BtnSeekCar)
        Me.TabPagePersoncode.Controls.Add(Me.Label13)
        Me.TabPagePersoncode.Controls.Add(Me.Label6)
        Me.TabPagePersoncode.Controls.Add(Me.Label18)
        Me.TabPagePersoncode.Controls.Add(Me.TxtCarcode)
        Me.TabPagePersoncode.Controls.Add(Me.TxtPersoncode)
        Me.TabPagePersoncode.Controls.Add(Me.TxtCarregno)
        Me.TabPagePersoncode.Controls.Add(Me.BtnSeekPersoncode)
        Me.TabPagePersoncode.Controls.Add(Me.Label7)
        Me.TabPagePersoncode.Controls.Add(Me.GridControl)
        Me.TabPagePersoncode.Controls.Add(Me.Label4)
        Me.TabPagePersoncode.Controls.Add(Me.TxtTimes)
        Me.TabPagePersoncode.Controls.Add(Me.TxtDays)
        Me.TabPagePersoncode.Controls.Add(Me.Label3)
        Me.TabPagePersoncode.ImageIndex = 0
        Me.TabPagePersoncode.Location = New System.Drawing.Point(4, 23)
        Me.TabPagePersoncode.Name = "TabPagePersoncode"
        Me.TabPagePersoncode.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePersoncode.Size = New System.Drawing.Size(866, 513)
        Me.TabPagePersoncode.TabIndex = 0
        Me.TabPagePersoncode.Text = "รายละเอียดใบคืนสินค้า / อะไหล่"
        '
        'ComboKeeptype
        '
        Me.ComboKeeptype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboKeeptype.FormattingEnabled = True
        Me.ComboKeeptype.Items.AddRange(New Object() {"1 = บุคคล", "2 = รถ"})
        Me.ComboKeeptype.Location = New System.Drawing.Point(114, 32)
        Me.ComboKeeptype.Name = "ComboKeeptype"
        Me.ComboKeeptype.Size = New System.Drawing.Size(179, 21)
        Me.ComboKeeptype.TabIndex = 3
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        '
        'Frm_adjust
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_adjust"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกใบคืน สินค้า/อะไหล่"
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpJobNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpCausecode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpStcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalcost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPagePersoncode.ResumeLayout(False)
        Me.TabPagePersoncode.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

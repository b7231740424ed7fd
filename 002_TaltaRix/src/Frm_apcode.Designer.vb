Partial Class Frm_apcode
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_apcode))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TxtApcode = New System.Windows.Forms.TextBox()
        Me.BtnSeek = New System.Windows.Forms.Button()
        Me.LbApcode = New System.Windows.Forms.Label()
        Me.BtnRundoc = New System.Windows.Forms.Button()
        Me.LbApname = New System.Windows.Forms.Label()
        Me.TxtApname = New System.Windows.Forms.TextBox()
        Me.LbApaddr = New System.Windows.Forms.Label()
        Me.TxtApaddr1 = New System.Windows.Forms.TextBox()
        Me.TxtApaddr2 = New System.Windows.Forms.TextBox()
        Me.LbComments = New System.Windows.Forms.Label()
        Me.TxtApcomments = New System.Windows.Forms.TextBox()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Apphonetype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpApphonetype = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.Apphoneno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Apphoneext = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnRemoveItem = New System.Windows.Forms.Button()
        Me.BtnAddItem = New System.Windows.Forms.Button()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabApcode = New System.Windows.Forms.TabPage()
        Me.TxtAptaxid = New System.Windows.Forms.TextBox()
        Me.LbAptaxid = New System.Windows.Forms.Label()
        Me.LbApbranchcode = New System.Windows.Forms.Label()
        Me.TxtApbranchcode = New System.Windows.Forms.TextBox()
        Me.ComboAptype = New System.Windows.Forms.ComboBox()
        Me.LbAptype = New System.Windows.Forms.Label()
        Me.TxtApcreditday = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtApcreditmoney = New DevExpress.XtraEditors.CalcEdit()
        Me.LbApcreditday = New System.Windows.Forms.Label()
        Me.LbApcreditmoney = New System.Windows.Forms.Label()
        Me.BtnClearImg = New System.Windows.Forms.Button()
        Me.BtnOpenFile = New System.Windows.Forms.Button()
        Me.BtnCopy = New System.Windows.Forms.Button()
        Me.ComboAplevel = New System.Windows.Forms.ComboBox()
        Me.LbAplevel = New System.Windows.Forms.Label()
        Me.ComboApsex = New System.Windows.Forms.ComboBox()
        Me.LbApsex = New System.Windows.Forms.Label()
        Me.TxtApbirthday = New System.Windows.Forms.MaskedTextBox()
        Me.LbApbirthday = New System.Windows.Forms.Label()
        Me.TxtApwebsite = New System.Windows.Forms.TextBox()
        Me.TxtApemail = New System.Windows.Forms.TextBox()
        Me.LbApwebsite = New System.Windows.Forms.Label()
        Me.LbApemail = New System.Windows.Forms.Label()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        Me.Picture = New System.Windows.Forms.PictureBox()
        Me.ComboApgroupcode = New System.Windows.Forms.ComboBox()
        Me.LbApgroupcode = New System.Windows.Forms.Label()
        Me.LbApdocaddr = New System.Windows.Forms.Label()
        Me.TxtApdocaddr1 = New System.Windows.Forms.TextBox()
        Me.TxtApdocaddr2 = New System.Windows.Forms.TextBox()
        Me.LbApcallname = New System.Windows.Forms.Label()
        Me.TxtApcallname = New System.Windows.Forms.TextBox()
        Me.TxtAptitle = New System.Windows.Forms.TextBox()
        Me.LbAptitle = New System.Windows.Forms.Label()
        Me.TabApcontact = New System.Windows.Forms.TabPage()
        Me.BtnRemovecontact = New System.Windows.Forms.Button()
        Me.BtnAddcontact = New System.Windows.Forms.Button()
        Me.GridControlContact = New DevExpress.XtraGrid.GridControl()
        Me.GridViewContact = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Apcontacttitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Apcontactname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Apcontactposition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Apcontactbirthday = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpArcontactbirthday = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.Apcontacttel = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Apcontactemail = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.TabArmap = New System.Windows.Forms.TabPage()
        Me.BtnSeekMap = New System.Windows.Forms.Button()
        Me.LbLongitude = New System.Windows.Forms.Label()
        Me.LbLatitude = New System.Windows.Forms.Label()
        Me.TxtLongitude = New System.Windows.Forms.TextBox()
        Me.TxtLatitude = New System.Windows.Forms.TextBox()
        Me.WebBrowser = New System.Windows.Forms.WebBrowser()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.PrintForm = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.ToolStrip.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpApphonetype, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabApcode.SuspendLayout()
        CType(Me.TxtApcreditday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtApcreditmoney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabApcontact.SuspendLayout()
        CType(Me.GridControlContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpArcontactbirthday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabArmap.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(874, 31)
        Me.ToolStrip.TabIndex = 0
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
        Me.ToolStripDel.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripDel.Text = "ลบ (F3)  "
        Me.ToolStripDel.ToolTipText = "ลบข้อมูล"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripClear
        '
        Me.ToolStripClear.Image = CType(resources.GetObject("ToolStripClear.Image"), System.Drawing.Image)
        Me.ToolStripClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)  "
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Image = CType(resources.GetObject("ToolStripPrint.Image"), System.Drawing.Image)
        Me.ToolStripPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Size = New System.Drawing.Size(84, 28)
        Me.ToolStripPrint.Text = "พิมพ์ (F5) "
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripExit.Text = "ออก (F9) "
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'TxtApcode
        '
        Me.TxtApcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtApcode.Location = New System.Drawing.Point(128, 16)
        Me.TxtApcode.MaxLength = 30
        Me.TxtApcode.Name = "TxtApcode"
        Me.TxtApcode.Size = New System.Drawing.Size(150, 20)
        Me.TxtApcode.TabIndex = 0
        '
        'BtnSeek
        '
        Me.BtnSeek.Image = CType(resources.GetObject("BtnSeek.Image"), System.Drawing.Image)
        Me.BtnSeek.Location = New System.Drawing.Point(317, 13)
        Me.BtnSeek.Name = "BtnSeek"
        Me.BtnSeek.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek.TabIndex = 3
        Me.BtnSeek.TabStop = False
        Me.BtnSeek.UseVisualStyleBackColor = True
        '
        'LbApcode
        '
        Me.LbApcode.AutoSize = True
        Me.LbApcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApcode.Location = New System.Drawing.Point(12, 19)
        Me.LbApcode.Name = "LbApcode"
        Me.LbApcode.Size = New System.Drawing.Size(71, 13)
        Me.LbApcode.TabIndex = 69
        Me.LbApcode.Text = "รหัสผู้จำหน่าย"
        '
        'BtnRundoc
        '
        Me.BtnRundoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRundoc.ForeColor = System.Drawing.Color.Blue
        Me.BtnRundoc.Location = New System.Drawing.Point(284, 13)
        Me.BtnRundoc.Name = "BtnRundoc"
        Me.BtnRundoc.Size = New System.Drawing.Size(27, 23)
        Me.BtnRundoc.TabIndex = 2
        Me.BtnRundoc.TabStop = False
        Me.BtnRundoc.Text = "R"
        Me.BtnRundoc.UseVisualStyleBackColor = True
        '
        'LbApname
        '
        Me.LbApname.AutoSize = True
        Me.LbApname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApname.Location = New System.Drawing.Point(281, 45)
        Me.LbApname.Name = "LbApname"
        Me.LbApname.Size = New System.Drawing.Size(20, 13)
        Me.LbApname.TabIndex = 73
        Me.LbApname.Text = "ชื่อ"
        '
        'TxtApname
        '
        Me.TxtApname.Location = New System.Drawing.Point(376, 42)
        Me.TxtApname.MaxLength = 100
        Me.TxtApname.Name = "TxtApname"
        Me.TxtApname.Size = New System.Drawing.Size(254, 20)
        Me.TxtApname.TabIndex = 3
        '
        'LbApaddr
        '
        Me.LbApaddr.AutoSize = True
        Me.LbApaddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApaddr.Location = New System.Drawing.Point(12, 98)
        Me.LbApaddr.Name = "LbApaddr"
        Me.LbApaddr.Size = New System.Drawing.Size(74, 13)
        Me.LbApaddr.TabIndex = 75
        Me.LbApaddr.Text = "ที่อยู่ที่ติดต่อได้"
        '
        'TxtApaddr1
        '
        Me.TxtApaddr1.Location = New System.Drawing.Point(128, 95)
        Me.TxtApaddr1.MaxLength = 100
        Me.TxtApaddr1.Name = "TxtApaddr1"
        Me.TxtApaddr1.Size = New System.Drawing.Size(238, 20)
        Me.TxtApaddr1.TabIndex = 6
        '
        'TxtApaddr2
        '
        Me.TxtApaddr2.Location = New System.Drawing.Point(376, 94)
        Me.TxtApaddr2.MaxLength = 100
        Me.TxtApaddr2.Name = "TxtApaddr2"
        Me.TxtApaddr2.Size = New System.Drawing.Size(254, 20)
        Me.TxtApaddr2.TabIndex = 7
        '
        'LbComments
        '
        Me.LbComments.AutoSize = True
        Me.LbComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbComments.Location = New System.Drawing.Point(373, 253)
        Me.LbComments.Name = "LbComments"
        Me.LbComments.Size = New System.Drawing.Size(52, 13)
        Me.LbComments.TabIndex = 80
        Me.LbComments.Text = "หมายเหตุ"
        '
        'TxtApcomments
        '
        Me.TxtApcomments.Location = New System.Drawing.Point(465, 251)
        Me.TxtApcomments.MaxLength = 100
        Me.TxtApcomments.Name = "TxtApcomments"
        Me.TxtApcomments.Size = New System.Drawing.Size(385, 20)
        Me.TxtApcomments.TabIndex = 19
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(12, 277)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpApphonetype})
        Me.GridControl.Size = New System.Drawing.Size(838, 200)
        Me.GridControl.TabIndex = 20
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
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Apphonetype, Me.Apphoneno, Me.Apphoneext})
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
        'Apphonetype
        '
        Me.Apphonetype.Caption = "ชนิดหมายเลข"
        Me.Apphonetype.ColumnEdit = Me.RpApphonetype
        Me.Apphonetype.FieldName = "Apphonetype"
        Me.Apphonetype.Name = "Apphonetype"
        Me.Apphonetype.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Apphonetype.OptionsFilter.AllowAutoFilter = False
        Me.Apphonetype.OptionsFilter.AllowFilter = False
        Me.Apphonetype.Visible = True
        Me.Apphonetype.VisibleIndex = 0
        Me.Apphonetype.Width = 204
        '
        'RpApphonetype
        '
        Me.RpApphonetype.AutoHeight = False
        Me.RpApphonetype.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpApphonetype.Items.AddRange(New Object() {"1 = มือถือ", "2 = ที่บ้าน", "3 = ที่ทำงาน", "4 = แฟกซ์", "5 = อื่นๆ"})
        Me.RpApphonetype.Name = "RpApphonetype"
        '
        'Apphoneno
        '
        Me.Apphoneno.Caption = "หมายเลขโทรศัพท์"
        Me.Apphoneno.FieldName = "Apphoneno"
        Me.Apphoneno.Name = "Apphoneno"
        Me.Apphoneno.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Apphoneno.OptionsFilter.AllowAutoFilter = False
        Me.Apphoneno.OptionsFilter.AllowFilter = False
        Me.Apphoneno.Visible = True
        Me.Apphoneno.VisibleIndex = 1
        Me.Apphoneno.Width = 397
        '
        'Apphoneext
        '
        Me.Apphoneext.Caption = "เบอร์ต่อ"
        Me.Apphoneext.FieldName = "Apphoneext"
        Me.Apphoneext.Name = "Apphoneext"
        Me.Apphoneext.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Apphoneext.OptionsFilter.AllowAutoFilter = False
        Me.Apphoneext.OptionsFilter.AllowFilter = False
        Me.Apphoneext.Visible = True
        Me.Apphoneext.VisibleIndex = 2
        Me.Apphoneext.Width = 235
        '
        'BtnRemoveItem
        '
        Me.BtnRemoveItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveItem.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveItem.Location = New System.Drawing.Point(42, 483)
        Me.BtnRemoveItem.Name = "BtnRemoveItem"
        Me.BtnRemoveItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveItem.TabIndex = 88
        Me.BtnRemoveItem.TabStop = False
        Me.BtnRemoveItem.Text = "-"
        Me.BtnRemoveItem.UseVisualStyleBackColor = True
        '
        'BtnAddItem
        '
        Me.BtnAddItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddItem.ForeColor = System.Drawing.Color.Blue
        Me.BtnAddItem.Location = New System.Drawing.Point(9, 483)
        Me.BtnAddItem.Name = "BtnAddItem"
        Me.BtnAddItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddItem.TabIndex = 87
        Me.BtnAddItem.TabStop = False
        Me.BtnAddItem.Text = "+"
        Me.BtnAddItem.UseVisualStyleBackColor = True
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabApcode)
        Me.TabControl.Controls.Add(Me.TabApcontact)
        Me.TabControl.Controls.Add(Me.TabArmap)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(874, 540)
        Me.TabControl.TabIndex = 1
        Me.TabControl.TabStop = False
        '
        'TabApcode
        '
        Me.TabApcode.BackColor = System.Drawing.SystemColors.Control
        Me.TabApcode.Controls.Add(Me.TxtAptaxid)
        Me.TabApcode.Controls.Add(Me.LbAptaxid)
        Me.TabApcode.Controls.Add(Me.LbApbranchcode)
        Me.TabApcode.Controls.Add(Me.TxtApbranchcode)
        Me.TabApcode.Controls.Add(Me.ComboAptype)
        Me.TabApcode.Controls.Add(Me.LbAptype)
        Me.TabApcode.Controls.Add(Me.TxtApcreditday)
        Me.TabApcode.Controls.Add(Me.TxtApcreditmoney)
        Me.TabApcode.Controls.Add(Me.LbApcreditday)
        Me.TabApcode.Controls.Add(Me.LbApcreditmoney)
        Me.TabApcode.Controls.Add(Me.BtnClearImg)
        Me.TabApcode.Controls.Add(Me.BtnOpenFile)
        Me.TabApcode.Controls.Add(Me.BtnCopy)
        Me.TabApcode.Controls.Add(Me.ComboAplevel)
        Me.TabApcode.Controls.Add(Me.LbAplevel)
        Me.TabApcode.Controls.Add(Me.ComboApsex)
        Me.TabApcode.Controls.Add(Me.LbApsex)
        Me.TabApcode.Controls.Add(Me.TxtApbirthday)
        Me.TabApcode.Controls.Add(Me.LbApbirthday)
        Me.TabApcode.Controls.Add(Me.TxtApwebsite)
        Me.TabApcode.Controls.Add(Me.TxtApemail)
        Me.TabApcode.Controls.Add(Me.LbApwebsite)
        Me.TabApcode.Controls.Add(Me.LbApemail)
        Me.TabApcode.Controls.Add(Me.BtnRefresh)
        Me.TabApcode.Controls.Add(Me.Picture)
        Me.TabApcode.Controls.Add(Me.ComboApgroupcode)
        Me.TabApcode.Controls.Add(Me.LbApgroupcode)
        Me.TabApcode.Controls.Add(Me.LbApdocaddr)
        Me.TabApcode.Controls.Add(Me.TxtApdocaddr1)
        Me.TabApcode.Controls.Add(Me.TxtApdocaddr2)
        Me.TabApcode.Controls.Add(Me.LbApcallname)
        Me.TabApcode.Controls.Add(Me.TxtApcallname)
        Me.TabApcode.Controls.Add(Me.TxtAptitle)
        Me.TabApcode.Controls.Add(Me.LbAptitle)
        Me.TabApcode.Controls.Add(Me.TxtApcode)
        Me.TabApcode.Controls.Add(Me.BtnRemoveItem)
        Me.TabApcode.Controls.Add(Me.LbApcode)
        Me.TabApcode.Controls.Add(Me.BtnAddItem)
        Me.TabApcode.Controls.Add(Me.BtnSeek)
        Me.TabApcode.Controls.Add(Me.BtnRundoc)
        Me.TabApcode.Controls.Add(Me.LbApname)
        Me.TabApcode.Controls.Add(Me.TxtApname)
        Me.TabApcode.Controls.Add(Me.LbApaddr)
        Me.TabApcode.Controls.Add(Me.GridControl)
        Me.TabApcode.Controls.Add(Me.TxtApaddr1)
        Me.TabApcode.Controls.Add(Me.TxtApcomments)
        Me.TabApcode.Controls.Add(Me.TxtApaddr2)
        Me.TabApcode.Controls.Add(Me.LbComments)
        Me.TabApcode.ImageIndex = 0
        Me.TabApcode.Location = New System.Drawing.Point(4, 23)
        Me.TabApcode.Name = "TabApcode"
        Me.TabApcode.Padding = New System.Windows.Forms.Padding(3)
        Me.TabApcode.Size = New System.Drawing.Size(866, 513)
        Me.TabApcode.TabIndex = 0
        Me.TabApcode.Text = "รายละเอียดผู้จำหน่าย"
        '
        'TxtAptaxid
        '
        Me.TxtAptaxid.Location = New System.Drawing.Point(128, 225)
        Me.TxtAptaxid.MaxLength = 30
        Me.TxtAptaxid.Name = "TxtAptaxid"
        Me.TxtAptaxid.Size = New System.Drawing.Size(150, 20)
        Me.TxtAptaxid.TabIndex = 16
        '
        'LbAptaxid
        '
        Me.LbAptaxid.AutoSize = True
        Me.LbAptaxid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAptaxid.Location = New System.Drawing.Point(12, 228)
        Me.LbAptaxid.Name = "LbAptaxid"
        Me.LbAptaxid.Size = New System.Drawing.Size(111, 13)
        Me.LbAptaxid.TabIndex = 124
        Me.LbAptaxid.Text = "เลขประจำตัวผู้เสียภาษี"
        '
        'LbApbranchcode
        '
        Me.LbApbranchcode.AutoSize = True
        Me.LbApbranchcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApbranchcode.Location = New System.Drawing.Point(373, 227)
        Me.LbApbranchcode.Name = "LbApbranchcode"
        Me.LbApbranchcode.Size = New System.Drawing.Size(29, 13)
        Me.LbApbranchcode.TabIndex = 123
        Me.LbApbranchcode.Text = "สาขา"
        '
        'TxtApbranchcode
        '
        Me.TxtApbranchcode.Location = New System.Drawing.Point(465, 225)
        Me.TxtApbranchcode.MaxLength = 30
        Me.TxtApbranchcode.Name = "TxtApbranchcode"
        Me.TxtApbranchcode.Size = New System.Drawing.Size(321, 20)
        Me.TxtApbranchcode.TabIndex = 17
        '
        'ComboAptype
        '
        Me.ComboAptype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboAptype.FormattingEnabled = True
        Me.ComboAptype.Items.AddRange(New Object() {"1 = บุคคลธรรมดา", "2 = องค์กรเอกชน", "3 = ราชการ", "4 = รัฐวิสาหกิจ", "5 = อื่นๆ"})
        Me.ComboAptype.Location = New System.Drawing.Point(465, 15)
        Me.ComboAptype.Name = "ComboAptype"
        Me.ComboAptype.Size = New System.Drawing.Size(165, 21)
        Me.ComboAptype.TabIndex = 1
        '
        'LbAptype
        '
        Me.LbAptype.AutoSize = True
        Me.LbAptype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAptype.Location = New System.Drawing.Point(377, 19)
        Me.LbAptype.Name = "LbAptype"
        Me.LbAptype.Size = New System.Drawing.Size(44, 13)
        Me.LbAptype.TabIndex = 120
        Me.LbAptype.Text = "ประเภท"
        '
        'TxtApcreditday
        '
        Me.TxtApcreditday.Location = New System.Drawing.Point(465, 200)
        Me.TxtApcreditday.Name = "TxtApcreditday"
        Me.TxtApcreditday.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.TxtApcreditday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtApcreditday.Properties.DisplayFormat.FormatString = "n0"
        Me.TxtApcreditday.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtApcreditday.Properties.EditFormat.FormatString = "n0"
        Me.TxtApcreditday.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtApcreditday.Properties.Mask.EditMask = "n0"
        Me.TxtApcreditday.Size = New System.Drawing.Size(165, 20)
        Me.TxtApcreditday.TabIndex = 15
        '
        'TxtApcreditmoney
        '
        Me.TxtApcreditmoney.Location = New System.Drawing.Point(128, 199)
        Me.TxtApcreditmoney.Name = "TxtApcreditmoney"
        Me.TxtApcreditmoney.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.TxtApcreditmoney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtApcreditmoney.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtApcreditmoney.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtApcreditmoney.Properties.EditFormat.FormatString = "n2"
        Me.TxtApcreditmoney.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtApcreditmoney.Properties.Mask.EditMask = "n2"
        Me.TxtApcreditmoney.Size = New System.Drawing.Size(150, 20)
        Me.TxtApcreditmoney.TabIndex = 14
        '
        'LbApcreditday
        '
        Me.LbApcreditday.AutoSize = True
        Me.LbApcreditday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApcreditday.Location = New System.Drawing.Point(373, 202)
        Me.LbApcreditday.Name = "LbApcreditday"
        Me.LbApcreditday.Size = New System.Drawing.Size(86, 13)
        Me.LbApcreditday.TabIndex = 118
        Me.LbApcreditday.Text = "จำนวนวันเครดิต"
        '
        'LbApcreditmoney
        '
        Me.LbApcreditmoney.AutoSize = True
        Me.LbApcreditmoney.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApcreditmoney.Location = New System.Drawing.Point(12, 202)
        Me.LbApcreditmoney.Name = "LbApcreditmoney"
        Me.LbApcreditmoney.Size = New System.Drawing.Size(68, 13)
        Me.LbApcreditmoney.TabIndex = 117
        Me.LbApcreditmoney.Text = "วงเงินเครดิต"
        '
        'BtnClearImg
        '
        Me.BtnClearImg.Image = CType(resources.GetObject("BtnClearImg.Image"), System.Drawing.Image)
        Me.BtnClearImg.Location = New System.Drawing.Point(825, 223)
        Me.BtnClearImg.Name = "BtnClearImg"
        Me.BtnClearImg.Size = New System.Drawing.Size(27, 23)
        Me.BtnClearImg.TabIndex = 116
        Me.BtnClearImg.TabStop = False
        Me.BtnClearImg.UseVisualStyleBackColor = True
        '
        'BtnOpenFile
        '
        Me.BtnOpenFile.Image = CType(resources.GetObject("BtnOpenFile.Image"), System.Drawing.Image)
        Me.BtnOpenFile.Location = New System.Drawing.Point(792, 223)
        Me.BtnOpenFile.Name = "BtnOpenFile"
        Me.BtnOpenFile.Size = New System.Drawing.Size(27, 23)
        Me.BtnOpenFile.TabIndex = 115
        Me.BtnOpenFile.TabStop = False
        Me.BtnOpenFile.UseVisualStyleBackColor = True
        '
        'BtnCopy
        '
        Me.BtnCopy.Image = CType(resources.GetObject("BtnCopy.Image"), System.Drawing.Image)
        Me.BtnCopy.Location = New System.Drawing.Point(636, 119)
        Me.BtnCopy.Name = "BtnCopy"
        Me.BtnCopy.Size = New System.Drawing.Size(27, 23)
        Me.BtnCopy.TabIndex = 114
        Me.BtnCopy.TabStop = False
        Me.BtnCopy.UseVisualStyleBackColor = True
        '
        'ComboAplevel
        '
        Me.ComboAplevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboAplevel.FormattingEnabled = True
        Me.ComboAplevel.Items.AddRange(New Object() {"A = ดีมาก", "B = ดี", "C = ปานกลาง", "D = พอใช้", "E = แย่", "F = Black list"})
        Me.ComboAplevel.Location = New System.Drawing.Point(128, 250)
        Me.ComboAplevel.Name = "ComboAplevel"
        Me.ComboAplevel.Size = New System.Drawing.Size(150, 21)
        Me.ComboAplevel.TabIndex = 18
        '
        'LbAplevel
        '
        Me.LbAplevel.AutoSize = True
        Me.LbAplevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAplevel.Location = New System.Drawing.Point(12, 253)
        Me.LbAplevel.Name = "LbAplevel"
        Me.LbAplevel.Size = New System.Drawing.Size(77, 13)
        Me.LbAplevel.TabIndex = 112
        Me.LbAplevel.Text = "ระดับผู้จำหน่าย"
        '
        'ComboApsex
        '
        Me.ComboApsex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboApsex.FormattingEnabled = True
        Me.ComboApsex.Items.AddRange(New Object() {"N = ไม่ระบุ", "M = ชาย", "F = หญิง"})
        Me.ComboApsex.Location = New System.Drawing.Point(465, 173)
        Me.ComboApsex.Name = "ComboApsex"
        Me.ComboApsex.Size = New System.Drawing.Size(165, 21)
        Me.ComboApsex.TabIndex = 13
        '
        'LbApsex
        '
        Me.LbApsex.AutoSize = True
        Me.LbApsex.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApsex.Location = New System.Drawing.Point(373, 175)
        Me.LbApsex.Name = "LbApsex"
        Me.LbApsex.Size = New System.Drawing.Size(28, 13)
        Me.LbApsex.TabIndex = 107
        Me.LbApsex.Text = "เพศ"
        '
        'TxtApbirthday
        '
        Me.TxtApbirthday.Location = New System.Drawing.Point(128, 173)
        Me.TxtApbirthday.Mask = "00/00/0000"
        Me.TxtApbirthday.Name = "TxtApbirthday"
        Me.TxtApbirthday.Size = New System.Drawing.Size(150, 20)
        Me.TxtApbirthday.TabIndex = 12
        Me.TxtApbirthday.ValidatingType = GetType(Date)
        '
        'LbApbirthday
        '
        Me.LbApbirthday.AutoSize = True
        Me.LbApbirthday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApbirthday.Location = New System.Drawing.Point(12, 176)
        Me.LbApbirthday.Name = "LbApbirthday"
        Me.LbApbirthday.Size = New System.Drawing.Size(40, 13)
        Me.LbApbirthday.TabIndex = 105
        Me.LbApbirthday.Text = "วันเกิด"
        '
        'TxtApwebsite
        '
        Me.TxtApwebsite.Location = New System.Drawing.Point(465, 147)
        Me.TxtApwebsite.MaxLength = 100
        Me.TxtApwebsite.Name = "TxtApwebsite"
        Me.TxtApwebsite.Size = New System.Drawing.Size(165, 20)
        Me.TxtApwebsite.TabIndex = 11
        '
        'TxtApemail
        '
        Me.TxtApemail.Location = New System.Drawing.Point(128, 147)
        Me.TxtApemail.MaxLength = 100
        Me.TxtApemail.Name = "TxtApemail"
        Me.TxtApemail.Size = New System.Drawing.Size(238, 20)
        Me.TxtApemail.TabIndex = 10
        '
        'LbApwebsite
        '
        Me.LbApwebsite.AutoSize = True
        Me.LbApwebsite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApwebsite.Location = New System.Drawing.Point(373, 149)
        Me.LbApwebsite.Name = "LbApwebsite"
        Me.LbApwebsite.Size = New System.Drawing.Size(48, 13)
        Me.LbApwebsite.TabIndex = 102
        Me.LbApwebsite.Text = "WebSite"
        '
        'LbApemail
        '
        Me.LbApemail.AutoSize = True
        Me.LbApemail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApemail.Location = New System.Drawing.Point(12, 150)
        Me.LbApemail.Name = "LbApemail"
        Me.LbApemail.Size = New System.Drawing.Size(36, 13)
        Me.LbApemail.TabIndex = 101
        Me.LbApemail.Text = "E-Mail"
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Image = CType(resources.GetObject("BtnRefresh.Image"), System.Drawing.Image)
        Me.BtnRefresh.Location = New System.Drawing.Point(636, 66)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(27, 23)
        Me.BtnRefresh.TabIndex = 100
        Me.BtnRefresh.TabStop = False
        Me.BtnRefresh.UseVisualStyleBackColor = True
        '
        'Picture
        '
        Me.Picture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture.Location = New System.Drawing.Point(670, 13)
        Me.Picture.Name = "Picture"
        Me.Picture.Size = New System.Drawing.Size(180, 204)
        Me.Picture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture.TabIndex = 99
        Me.Picture.TabStop = False
        '
        'ComboApgroupcode
        '
        Me.ComboApgroupcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboApgroupcode.FormattingEnabled = True
        Me.ComboApgroupcode.Location = New System.Drawing.Point(376, 67)
        Me.ComboApgroupcode.Name = "ComboApgroupcode"
        Me.ComboApgroupcode.Size = New System.Drawing.Size(254, 21)
        Me.ComboApgroupcode.TabIndex = 5
        '
        'LbApgroupcode
        '
        Me.LbApgroupcode.AutoSize = True
        Me.LbApgroupcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApgroupcode.Location = New System.Drawing.Point(281, 71)
        Me.LbApgroupcode.Name = "LbApgroupcode"
        Me.LbApgroupcode.Size = New System.Drawing.Size(91, 13)
        Me.LbApgroupcode.TabIndex = 97
        Me.LbApgroupcode.Text = "รหัสกลุ่มผู้จำหน่าย"
        '
        'LbApdocaddr
        '
        Me.LbApdocaddr.AutoSize = True
        Me.LbApdocaddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApdocaddr.Location = New System.Drawing.Point(12, 124)
        Me.LbApdocaddr.Name = "LbApdocaddr"
        Me.LbApdocaddr.Size = New System.Drawing.Size(77, 13)
        Me.LbApdocaddr.TabIndex = 95
        Me.LbApdocaddr.Text = "ที่อยู่จัดส่งสินค้า"
        '
        'TxtApdocaddr1
        '
        Me.TxtApdocaddr1.Location = New System.Drawing.Point(128, 121)
        Me.TxtApdocaddr1.MaxLength = 100
        Me.TxtApdocaddr1.Name = "TxtApdocaddr1"
        Me.TxtApdocaddr1.Size = New System.Drawing.Size(238, 20)
        Me.TxtApdocaddr1.TabIndex = 8
        '
        'TxtApdocaddr2
        '
        Me.TxtApdocaddr2.Location = New System.Drawing.Point(376, 121)
        Me.TxtApdocaddr2.MaxLength = 100
        Me.TxtApdocaddr2.Name = "TxtApdocaddr2"
        Me.TxtApdocaddr2.Size = New System.Drawing.Size(254, 20)
        Me.TxtApdocaddr2.TabIndex = 9
        '
        'LbApcallname
        '
        Me.LbApcallname.AutoSize = True
        Me.LbApcallname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApcallname.Location = New System.Drawing.Point(12, 71)
        Me.LbApcallname.Name = "LbApcallname"
        Me.LbApcallname.Size = New System.Drawing.Size(45, 13)
        Me.LbApcallname.TabIndex = 92
        Me.LbApcallname.Text = "ชื่อเรียก"
        '
        'TxtApcallname
        '
        Me.TxtApcallname.Location = New System.Drawing.Point(128, 68)
        Me.TxtApcallname.MaxLength = 100
        Me.TxtApcallname.Name = "TxtApcallname"
        Me.TxtApcallname.Size = New System.Drawing.Size(150, 20)
        Me.TxtApcallname.TabIndex = 4
        '
        'TxtAptitle
        '
        Me.TxtAptitle.Location = New System.Drawing.Point(128, 42)
        Me.TxtAptitle.MaxLength = 30
        Me.TxtAptitle.Name = "TxtAptitle"
        Me.TxtAptitle.Size = New System.Drawing.Size(150, 20)
        Me.TxtAptitle.TabIndex = 2
        '
        'LbAptitle
        '
        Me.LbAptitle.AutoSize = True
        Me.LbAptitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAptitle.Location = New System.Drawing.Point(12, 45)
        Me.LbAptitle.Name = "LbAptitle"
        Me.LbAptitle.Size = New System.Drawing.Size(65, 13)
        Me.LbAptitle.TabIndex = 90
        Me.LbAptitle.Text = "คำนำหน้าชื่อ"
        '
        'TabApcontact
        '
        Me.TabApcontact.BackColor = System.Drawing.SystemColors.Control
        Me.TabApcontact.Controls.Add(Me.BtnRemovecontact)
        Me.TabApcontact.Controls.Add(Me.BtnAddcontact)
        Me.TabApcontact.Controls.Add(Me.GridControlContact)
        Me.TabApcontact.ImageIndex = 1
        Me.TabApcontact.Location = New System.Drawing.Point(4, 23)
        Me.TabApcontact.Name = "TabApcontact"
        Me.TabApcontact.Padding = New System.Windows.Forms.Padding(3)
        Me.TabApcontact.Size = New System.Drawing.Size(866, 513)
        Me.TabApcontact.TabIndex = 1
        Me.TabApcontact.Text = "รายชื่อผู้ติดต่อ"
        '
        'BtnRemovecontact
        '
        Me.BtnRemovecontact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemovecontact.ForeColor = System.Drawing.Color.Red
        Me.BtnRemovecontact.Location = New System.Drawing.Point(42, 483)
        Me.BtnRemovecontact.Name = "BtnRemovecontact"
        Me.BtnRemovecontact.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemovecontact.TabIndex = 90
        Me.BtnRemovecontact.TabStop = False
        Me.BtnRemovecontact.Text = "-"
        Me.BtnRemovecontact.UseVisualStyleBackColor = True
        '
        'BtnAddcontact
        '
        Me.BtnAddcontact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddcontact.ForeColor = System.Drawing.Color.Blue
        Me.BtnAddcontact.Location = New System.Drawing.Point(9, 483)
        Me.BtnAddcontact.Name = "BtnAddcontact"
        Me.BtnAddcontact.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddcontact.TabIndex = 89
        Me.BtnAddcontact.TabStop = False
        Me.BtnAddcontact.Text = "+"
        Me.BtnAddcontact.UseVisualStyleBackColor = True
        '
        'GridControlContact
        '
        Me.GridControlContact.Location = New System.Drawing.Point(12, 6)
        Me.GridControlContact.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlContact.MainView = Me.GridViewContact
        Me.GridControlContact.Name = "GridControlContact"
        Me.GridControlContact.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox2, Me.RpArcontactbirthday})
        Me.GridControlContact.Size = New System.Drawing.Size(838, 471)
        Me.GridControlContact.TabIndex = 19
        Me.GridControlContact.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewContact})
        '
        'GridViewContact
        '
        Me.GridViewContact.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewContact.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewContact.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewContact.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewContact.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewContact.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewContact.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewContact.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewContact.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewContact.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewContact.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewContact.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewContact.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewContact.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewContact.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewContact.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewContact.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewContact.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewContact.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewContact.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewContact.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewContact.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewContact.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewContact.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewContact.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewContact.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewContact.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewContact.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewContact.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewContact.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewContact.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewContact.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewContact.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewContact.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewContact.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewContact.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewContact.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewContact.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewContact.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewContact.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewContact.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewContact.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewContact.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewContact.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewContact.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewContact.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewContact.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewContact.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewContact.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewContact.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewContact.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewContact.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewContact.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewContact.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewContact.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewContact.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewContact.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewContact.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewContact.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewContact.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.Row.Options.UseBackColor = True
        Me.GridViewContact.Appearance.Row.Options.UseForeColor = True
        Me.GridViewContact.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewContact.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewContact.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewContact.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewContact.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewContact.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewContact.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Apcontacttitle, Me.Apcontactname, Me.Apcontactposition, Me.Apcontactbirthday, Me.Apcontacttel, Me.Apcontactemail})
        Me.GridViewContact.GridControl = Me.GridControlContact
        Me.GridViewContact.Name = "GridViewContact"
        Me.GridViewContact.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewContact.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewContact.OptionsCustomization.AllowGroup = False
        Me.GridViewContact.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewContact.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewContact.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewContact.OptionsView.ShowGroupPanel = False
        Me.GridViewContact.OptionsView.ShowIndicator = False
        Me.GridViewContact.PaintStyleName = "Office2003"
        '
        'Apcontacttitle
        '
        Me.Apcontacttitle.Caption = "คำนำหน้าชื่อ"
        Me.Apcontacttitle.FieldName = "Apcontacttitle"
        Me.Apcontacttitle.Name = "Apcontacttitle"
        Me.Apcontacttitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Apcontacttitle.OptionsFilter.AllowAutoFilter = False
        Me.Apcontacttitle.OptionsFilter.AllowFilter = False
        Me.Apcontacttitle.Visible = True
        Me.Apcontacttitle.VisibleIndex = 0
        Me.Apcontacttitle.Width = 77
        '
        'Apcontactname
        '
        Me.Apcontactname.Caption = "ชื่อ"
        Me.Apcontactname.FieldName = "Apcontactname"
        Me.Apcontactname.Name = "Apcontactname"
        Me.Apcontactname.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Apcontactname.OptionsFilter.AllowAutoFilter = False
        Me.Apcontactname.OptionsFilter.AllowFilter = False
        Me.Apcontactname.Visible = True
        Me.Apcontactname.VisibleIndex = 1
        Me.Apcontactname.Width = 204
        '
        'Apcontactposition
        '
        Me.Apcontactposition.Caption = "ตำแหน่ง"
        Me.Apcontactposition.FieldName = "Apcontactposition"
        Me.Apcontactposition.Name = "Apcontactposition"
        Me.Apcontactposition.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Apcontactposition.OptionsFilter.AllowAutoFilter = False
        Me.Apcontactposition.OptionsFilter.AllowFilter = False
        Me.Apcontactposition.Visible = True
        Me.Apcontactposition.VisibleIndex = 2
        Me.Apcontactposition.Width = 152
        '
        'Apcontactbirthday
        '
        Me.Apcontactbirthday.Caption = "วันเกิด"
        Me.Apcontactbirthday.ColumnEdit = Me.RpArcontactbirthday
        Me.Apcontactbirthday.DisplayFormat.FormatString = "d"
        Me.Apcontactbirthday.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Apcontactbirthday.FieldName = "Apcontactbirthday"
        Me.Apcontactbirthday.Name = "Apcontactbirthday"
        Me.Apcontactbirthday.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Apcontactbirthday.OptionsFilter.AllowAutoFilter = False
        Me.Apcontactbirthday.OptionsFilter.AllowFilter = False
        Me.Apcontactbirthday.Visible = True
        Me.Apcontactbirthday.VisibleIndex = 3
        Me.Apcontactbirthday.Width = 121
        '
        'RpArcontactbirthday
        '
        Me.RpArcontactbirthday.AutoHeight = False
        Me.RpArcontactbirthday.DisplayFormat.FormatString = "d"
        Me.RpArcontactbirthday.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.RpArcontactbirthday.EditFormat.FormatString = "d"
        Me.RpArcontactbirthday.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.RpArcontactbirthday.Mask.EditMask = "99/99/9999"
        Me.RpArcontactbirthday.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.RpArcontactbirthday.Name = "RpArcontactbirthday"
        '
        'Apcontacttel
        '
        Me.Apcontacttel.Caption = "โทรศัพท์"
        Me.Apcontacttel.FieldName = "Apcontacttel"
        Me.Apcontacttel.Name = "Apcontacttel"
        Me.Apcontacttel.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Apcontacttel.OptionsFilter.AllowAutoFilter = False
        Me.Apcontacttel.OptionsFilter.AllowFilter = False
        Me.Apcontacttel.Visible = True
        Me.Apcontacttel.VisibleIndex = 4
        Me.Apcontacttel.Width = 135
        '
        'Apcontactemail
        '
        Me.Apcontactemail.Caption = "E-Mail"
        Me.Apcontactemail.FieldName = "Apcontactemail"
        Me.Apcontactemail.Name = "Apcontactemail"
        Me.Apcontactemail.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Apcontactemail.OptionsFilter.AllowAutoFilter = False
        Me.Apcontactemail.OptionsFilter.AllowFilter = False
        Me.Apcontactemail.Visible = True
        Me.Apcontactemail.VisibleIndex = 5
        Me.Apcontactemail.Width = 147
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        '
        'TabArmap
        '
        Me.TabArmap.BackColor = System.Drawing.SystemColors.Control
        Me.TabArmap.Controls.Add(Me.BtnSeekMap)
        Me.TabArmap.Controls.Add(Me.LbLongitude)
        Me.TabArmap.Controls.Add(Me.LbLatitude)
        Me.TabArmap.Controls.Add(Me.TxtLongitude)
        Me.TabArmap.Controls.Add(Me.TxtLatitude)
        Me.TabArmap.Controls.Add(Me.WebBrowser)
        Me.TabArmap.ImageIndex = 2
        Me.TabArmap.Location = New System.Drawing.Point(4, 23)
        Me.TabArmap.Name = "TabArmap"
        Me.TabArmap.Padding = New System.Windows.Forms.Padding(3)
        Me.TabArmap.Size = New System.Drawing.Size(866, 513)
        Me.TabArmap.TabIndex = 2
        Me.TabArmap.Text = "     แผนที่     "
        '
        'BtnSeekMap
        '
        Me.BtnSeekMap.Image = CType(resources.GetObject("BtnSeekMap.Image"), System.Drawing.Image)
        Me.BtnSeekMap.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSeekMap.Location = New System.Drawing.Point(430, 14)
        Me.BtnSeekMap.Name = "BtnSeekMap"
        Me.BtnSeekMap.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekMap.TabIndex = 5
        Me.BtnSeekMap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSeekMap.UseVisualStyleBackColor = True
        '
        'LbLongitude
        '
        Me.LbLongitude.AutoSize = True
        Me.LbLongitude.Location = New System.Drawing.Point(224, 19)
        Me.LbLongitude.Name = "LbLongitude"
        Me.LbLongitude.Size = New System.Drawing.Size(44, 13)
        Me.LbLongitude.TabIndex = 4
        Me.LbLongitude.Text = "ลองติจูด"
        '
        'LbLatitude
        '
        Me.LbLatitude.AutoSize = True
        Me.LbLatitude.Location = New System.Drawing.Point(12, 19)
        Me.LbLatitude.Name = "LbLatitude"
        Me.LbLatitude.Size = New System.Drawing.Size(38, 13)
        Me.LbLatitude.TabIndex = 3
        Me.LbLatitude.Text = "ละติจูด"
        '
        'TxtLongitude
        '
        Me.TxtLongitude.Location = New System.Drawing.Point(288, 16)
        Me.TxtLongitude.MaxLength = 50
        Me.TxtLongitude.Name = "TxtLongitude"
        Me.TxtLongitude.Size = New System.Drawing.Size(118, 20)
        Me.TxtLongitude.TabIndex = 2
        '
        'TxtLatitude
        '
        Me.TxtLatitude.Location = New System.Drawing.Point(76, 16)
        Me.TxtLatitude.MaxLength = 50
        Me.TxtLatitude.Name = "TxtLatitude"
        Me.TxtLatitude.Size = New System.Drawing.Size(118, 20)
        Me.TxtLatitude.TabIndex = 1
        '
        'WebBrowser
        '
        Me.WebBrowser.Location = New System.Drawing.Point(6, 48)
        Me.WebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser.Name = "WebBrowser"
        Me.WebBrowser.Size = New System.Drawing.Size(857, 457)
        Me.WebBrowser.TabIndex = 0
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        Me.ImageList.Images.SetKeyName(1, "user1.png")
        Me.ImageList.Images.SetKeyName(2, "earth_view.png")
        Me.ImageList.Images.SetKeyName(3, "book_green.png")
        '
        'PrintForm
        '
        Me.PrintForm.DocumentName = "document"
        Me.PrintForm.Form = Me
        Me.PrintForm.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm.PrinterSettings = CType(resources.GetObject("PrintForm.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm.PrintFileName = Nothing
        '
        'Frm_apcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_apcode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกรหัสผู้จำหน่าย"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpApphonetype, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabApcode.ResumeLayout(False)
        Me.TabApcode.PerformLayout()
        CType(Me.TxtApcreditday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtApcreditmoney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabApcontact.ResumeLayout(False)
        CType(Me.GridControlContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpArcontactbirthday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabArmap.ResumeLayout(False)
        Me.TabArmap.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

Partial Class Frm_personcode
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_personcode))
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
        Me.BtnRundoc = New System.Windows.Forms.Button()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPagePersoncode = New System.Windows.Forms.TabPage()
        Me.TxtPasswords = New System.Windows.Forms.TextBox()
        Me.LbPasswords = New System.Windows.Forms.Label()
        Me.ComboPrguser = New System.Windows.Forms.ComboBox()
        Me.LbPrguser = New System.Windows.Forms.Label()
        Me.BtnRemoveItem = New System.Windows.Forms.Button()
        Me.BtnAddItem = New System.Windows.Forms.Button()
        Me.LbPersonlawaddr = New System.Windows.Forms.Label()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Personphonetype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpPersonphoneno = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.Personphoneno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Personphoneext = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnCopy = New System.Windows.Forms.Button()
        Me.TxtPersonlawaddr2 = New System.Windows.Forms.TextBox()
        Me.TxtPersonlawaddr1 = New System.Windows.Forms.TextBox()
        Me.BtnRemovePicture = New System.Windows.Forms.Button()
        Me.BtnAddPicture = New System.Windows.Forms.Button()
        Me.BtnSeek = New System.Windows.Forms.Button()
        Me.LbDepart = New System.Windows.Forms.Label()
        Me.TxtDepart = New System.Windows.Forms.TextBox()
        Me.Picture = New System.Windows.Forms.PictureBox()
        Me.TxtPersonmail = New System.Windows.Forms.TextBox()
        Me.LbPersonmail = New System.Windows.Forms.Label()
        Me.TxtPersonaddr2 = New System.Windows.Forms.TextBox()
        Me.TxtPositions = New System.Windows.Forms.TextBox()
        Me.LbPosition = New System.Windows.Forms.Label()
        Me.TxtPersonaddr1 = New System.Windows.Forms.TextBox()
        Me.LbPersonraddr = New System.Windows.Forms.Label()
        Me.TxtPersonnickname = New System.Windows.Forms.TextBox()
        Me.LbPersonnickname = New System.Windows.Forms.Label()
        Me.TxtPersonname = New System.Windows.Forms.TextBox()
        Me.LbPersonname = New System.Windows.Forms.Label()
        Me.LbPersoncode = New System.Windows.Forms.Label()
        Me.LbPersontitle = New System.Windows.Forms.Label()
        Me.TxtPersoncode = New System.Windows.Forms.TextBox()
        Me.TxtPersontitle = New System.Windows.Forms.TextBox()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPagePersoncode.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpPersonphoneno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ToolStrip.TabIndex = 2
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
        'BtnRundoc
        '
        Me.BtnRundoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRundoc.ForeColor = System.Drawing.Color.Blue
        Me.BtnRundoc.Location = New System.Drawing.Point(266, 14)
        Me.BtnRundoc.Name = "BtnRundoc"
        Me.BtnRundoc.Size = New System.Drawing.Size(27, 23)
        Me.BtnRundoc.TabIndex = 280
        Me.BtnRundoc.TabStop = False
        Me.BtnRundoc.Text = "R"
        Me.ToolTip.SetToolTip(Me.BtnRundoc, "Running Doc No.")
        Me.BtnRundoc.UseVisualStyleBackColor = True
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPagePersoncode)
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 34)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(874, 536)
        Me.TabControl.TabIndex = 250
        Me.TabControl.TabStop = False
        '
        'TabPagePersoncode
        '
        Me.TabPagePersoncode.BackColor = System.Drawing.SystemColors.Control
        Me.TabPagePersoncode.Controls.Add(Me.TxtPasswords)
        Me.TabPagePersoncode.Controls.Add(Me.LbPasswords)
        Me.TabPagePersoncode.Controls.Add(Me.ComboPrguser)
        Me.TabPagePersoncode.Controls.Add(Me.LbPrguser)
        Me.TabPagePersoncode.Controls.Add(Me.BtnRemoveItem)
        Me.TabPagePersoncode.Controls.Add(Me.BtnAddItem)
        Me.TabPagePersoncode.Controls.Add(Me.LbPersonlawaddr)
        Me.TabPagePersoncode.Controls.Add(Me.GridControl)
        Me.TabPagePersoncode.Controls.Add(Me.BtnCopy)
        Me.TabPagePersoncode.Controls.Add(Me.TxtPersonlawaddr2)
        Me.TabPagePersoncode.Controls.Add(Me.TxtPersonlawaddr1)
        Me.TabPagePersoncode.Controls.Add(Me.BtnRundoc)
        Me.TabPagePersoncode.Controls.Add(Me.BtnRemovePicture)
        Me.TabPagePersoncode.Controls.Add(Me.BtnAddPicture)
        Me.TabPagePersoncode.Controls.Add(Me.BtnSeek)
        Me.TabPagePersoncode.Controls.Add(Me.LbDepart)
        Me.TabPagePersoncode.Controls.Add(Me.TxtDepart)
        Me.TabPagePersoncode.Controls.Add(Me.Picture)
        Me.TabPagePersoncode.Controls.Add(Me.TxtPersonmail)
        Me.TabPagePersoncode.Controls.Add(Me.LbPersonmail)
        Me.TabPagePersoncode.Controls.Add(Me.TxtPersonaddr2)
        Me.TabPagePersoncode.Controls.Add(Me.TxtPositions)
        Me.TabPagePersoncode.Controls.Add(Me.LbPosition)
        Me.TabPagePersoncode.Controls.Add(Me.TxtPersonaddr1)
        Me.TabPagePersoncode.Controls.Add(Me.LbPersonraddr)
        Me.TabPagePersoncode.Controls.Add(Me.TxtPersonnickname)
        Me.TabPagePersoncode.Controls.Add(Me.LbPersonnickname)
        Me.TabPagePersoncode.Controls.Add(Me.TxtPersonname)
        Me.TabPagePersoncode.Controls.Add(Me.LbPersonname)
        Me.TabPagePersoncode.Controls.Add(Me.LbPersoncode)
        Me.TabPagePersoncode.Controls.Add(Me.LbPersontitle)
        Me.TabPagePersoncode.Controls.Add(Me.TxtPersoncode)
        Me.TabPagePersoncode.Controls.Add(Me.TxtPersontitle)
        Me.TabPagePersoncode.ImageIndex = 0
        Me.TabPagePersoncode.Location = New System.Drawing.Point(4, 23)
        Me.TabPagePersoncode.Name = "TabPagePersoncode"
        Me.TabPagePersoncode.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePersoncode.Size = New System.Drawing.Size(866, 509)
        Me.TabPagePersoncode.TabIndex = 0
        Me.TabPagePersoncode.Text = "รายละเอียดพนักงาน"
        '
        'TxtPasswords
        '
        Me.TxtPasswords.Location = New System.Drawing.Point(358, 172)
        Me.TxtPasswords.MaxLength = 30
        Me.TxtPasswords.Name = "TxtPasswords"
        Me.TxtPasswords.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPasswords.Size = New System.Drawing.Size(276, 20)
        Me.TxtPasswords.TabIndex = 12
        '
        'LbPasswords
        '
        Me.LbPasswords.AutoSize = True
        Me.LbPasswords.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPasswords.Location = New System.Drawing.Point(305, 175)
        Me.LbPasswords.Name = "LbPasswords"
        Me.LbPasswords.Size = New System.Drawing.Size(46, 13)
        Me.LbPasswords.TabIndex = 293
        Me.LbPasswords.Text = "รหัสผ่าน"
        Me.LbPasswords.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboPrguser
        '
        Me.ComboPrguser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPrguser.FormattingEnabled = True
        Me.ComboPrguser.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboPrguser.Location = New System.Drawing.Point(108, 172)
        Me.ComboPrguser.Name = "ComboPrguser"
        Me.ComboPrguser.Size = New System.Drawing.Size(150, 21)
        Me.ComboPrguser.TabIndex = 11
        '
        'LbPrguser
        '
        Me.LbPrguser.AutoSize = True
        Me.LbPrguser.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPrguser.Location = New System.Drawing.Point(12, 175)
        Me.LbPrguser.Name = "LbPrguser"
        Me.LbPrguser.Size = New System.Drawing.Size(57, 13)
        Me.LbPrguser.TabIndex = 292
        Me.LbPrguser.Text = "สิทธิ์ใช้งาน"
        '
        'BtnRemoveItem
        '
        Me.BtnRemoveItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveItem.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveItem.Location = New System.Drawing.Point(48, 479)
        Me.BtnRemoveItem.Name = "BtnRemoveItem"
        Me.BtnRemoveItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveItem.TabIndex = 289
        Me.BtnRemoveItem.TabStop = False
        Me.BtnRemoveItem.Text = "-"
        Me.BtnRemoveItem.UseVisualStyleBackColor = True
        '
        'BtnAddItem
        '
        Me.BtnAddItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddItem.ForeColor = System.Drawing.Color.Blue
        Me.BtnAddItem.Location = New System.Drawing.Point(15, 479)
        Me.BtnAddItem.Name = "BtnAddItem"
        Me.BtnAddItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddItem.TabIndex = 288
        Me.BtnAddItem.TabStop = False
        Me.BtnAddItem.Text = "+"
        Me.BtnAddItem.UseVisualStyleBackColor = True
        '
        'LbPersonlawaddr
        '
        Me.LbPersonlawaddr.AutoSize = True
        Me.LbPersonlawaddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPersonlawaddr.Location = New System.Drawing.Point(12, 123)
        Me.LbPersonlawaddr.Name = "LbPersonlawaddr"
        Me.LbPersonlawaddr.Size = New System.Drawing.Size(66, 13)
        Me.LbPersonlawaddr.TabIndex = 287
        Me.LbPersonlawaddr.Text = "ที่อยู่ตามบัตร"
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(15, 199)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpPersonphoneno})
        Me.GridControl.Size = New System.Drawing.Size(838, 274)
        Me.GridControl.TabIndex = 13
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
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Personphonetype, Me.Personphoneno, Me.Personphoneext})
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
        'Personphonetype
        '
        Me.Personphonetype.Caption = "ชนิดหมายเลข"
        Me.Personphonetype.ColumnEdit = Me.RpPersonphoneno
        Me.Personphonetype.FieldName = "Personphonetype"
        Me.Personphonetype.Name = "Personphonetype"
        Me.Personphonetype.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Personphonetype.OptionsFilter.AllowAutoFilter = False
        Me.Personphonetype.OptionsFilter.AllowFilter = False
        Me.Personphonetype.Visible = True
        Me.Personphonetype.VisibleIndex = 0
        Me.Personphonetype.Width = 204
        '
        'RpPersonphoneno
        '
        Me.RpPersonphoneno.AutoHeight = False
        Me.RpPersonphoneno.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpPersonphoneno.Items.AddRange(New Object() {"1 = มือถือ", "2 = ที่บ้าน", "3 = ที่ทำงาน", "4 = แฟกซ์", "5 = อื่นๆ"})
        Me.RpPersonphoneno.Name = "RpPersonphoneno"
        '
        'Personphoneno
        '
        Me.Personphoneno.Caption = "หมายเลขโทรศัพท์"
        Me.Personphoneno.FieldName = "Personphoneno"
        Me.Personphoneno.Name = "Personphoneno"
        Me.Personphoneno.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Personphoneno.OptionsFilter.AllowAutoFilter = False
        Me.Personphoneno.OptionsFilter.AllowFilter = False
        Me.Personphoneno.Visible = True
        Me.Personphoneno.VisibleIndex = 1
        Me.Personphoneno.Width = 397
        '
        'Personphoneext
        '
        Me.Personphoneext.Caption = "เบอร์ต่อ"
        Me.Personphoneext.FieldName = "Personphoneext"
        Me.Personphoneext.Name = "Personphoneext"
        Me.Personphoneext.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Personphoneext.OptionsFilter.AllowAutoFilter = False
        Me.Personphoneext.OptionsFilter.AllowFilter = False
        Me.Personphoneext.Visible = True
        Me.Personphoneext.VisibleIndex = 2
        Me.Personphoneext.Width = 235
        '
        'BtnCopy
        '
        Me.BtnCopy.Image = CType(resources.GetObject("BtnCopy.Image"), System.Drawing.Image)
        Me.BtnCopy.Location = New System.Drawing.Point(640, 118)
        Me.BtnCopy.Name = "BtnCopy"
        Me.BtnCopy.Size = New System.Drawing.Size(27, 23)
        Me.BtnCopy.TabIndex = 285
        Me.BtnCopy.TabStop = False
        Me.BtnCopy.UseVisualStyleBackColor = True
        '
        'TxtPersonlawaddr2
        '
        Me.TxtPersonlawaddr2.Location = New System.Drawing.Point(358, 120)
        Me.TxtPersonlawaddr2.MaxLength = 100
        Me.TxtPersonlawaddr2.Name = "TxtPersonlawaddr2"
        Me.TxtPersonlawaddr2.Size = New System.Drawing.Size(276, 20)
        Me.TxtPersonlawaddr2.TabIndex = 8
        '
        'TxtPersonlawaddr1
        '
        Me.TxtPersonlawaddr1.Location = New System.Drawing.Point(108, 120)
        Me.TxtPersonlawaddr1.MaxLength = 100
        Me.TxtPersonlawaddr1.Name = "TxtPersonlawaddr1"
        Me.TxtPersonlawaddr1.Size = New System.Drawing.Size(244, 20)
        Me.TxtPersonlawaddr1.TabIndex = 7
        '
        'BtnRemovePicture
        '
        Me.BtnRemovePicture.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemovePicture.ForeColor = System.Drawing.Color.Black
        Me.BtnRemovePicture.Image = CType(resources.GetObject("BtnRemovePicture.Image"), System.Drawing.Image)
        Me.BtnRemovePicture.Location = New System.Drawing.Point(826, 170)
        Me.BtnRemovePicture.Name = "BtnRemovePicture"
        Me.BtnRemovePicture.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemovePicture.TabIndex = 278
        Me.BtnRemovePicture.TabStop = False
        Me.BtnRemovePicture.UseVisualStyleBackColor = True
        '
        'BtnAddPicture
        '
        Me.BtnAddPicture.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddPicture.ForeColor = System.Drawing.Color.Black
        Me.BtnAddPicture.Image = CType(resources.GetObject("BtnAddPicture.Image"), System.Drawing.Image)
        Me.BtnAddPicture.Location = New System.Drawing.Point(793, 170)
        Me.BtnAddPicture.Name = "BtnAddPicture"
        Me.BtnAddPicture.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddPicture.TabIndex = 277
        Me.BtnAddPicture.TabStop = False
        Me.BtnAddPicture.UseVisualStyleBackColor = True
        '
        'BtnSeek
        '
        Me.BtnSeek.Image = CType(resources.GetObject("BtnSeek.Image"), System.Drawing.Image)
        Me.BtnSeek.Location = New System.Drawing.Point(299, 14)
        Me.BtnSeek.Name = "BtnSeek"
        Me.BtnSeek.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek.TabIndex = 273
        Me.BtnSeek.TabStop = False
        Me.BtnSeek.UseVisualStyleBackColor = True
        '
        'LbDepart
        '
        Me.LbDepart.AutoSize = True
        Me.LbDepart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDepart.Location = New System.Drawing.Point(12, 149)
        Me.LbDepart.Name = "LbDepart"
        Me.LbDepart.Size = New System.Drawing.Size(37, 13)
        Me.LbDepart.TabIndex = 272
        Me.LbDepart.Text = "แผนก"
        '
        'TxtDepart
        '
        Me.TxtDepart.Location = New System.Drawing.Point(108, 146)
        Me.TxtDepart.MaxLength = 150
        Me.TxtDepart.Name = "TxtDepart"
        Me.TxtDepart.Size = New System.Drawing.Size(150, 20)
        Me.TxtDepart.TabIndex = 9
        '
        'Picture
        '
        Me.Picture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture.Location = New System.Drawing.Point(673, 6)
        Me.Picture.Name = "Picture"
        Me.Picture.Size = New System.Drawing.Size(180, 161)
        Me.Picture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture.TabIndex = 270
        Me.Picture.TabStop = False
        '
        'TxtPersonmail
        '
        Me.TxtPersonmail.Location = New System.Drawing.Point(358, 68)
        Me.TxtPersonmail.MaxLength = 100
        Me.TxtPersonmail.Name = "TxtPersonmail"
        Me.TxtPersonmail.Size = New System.Drawing.Size(276, 20)
        Me.TxtPersonmail.TabIndex = 4
        '
        'LbPersonmail
        '
        Me.LbPersonmail.AutoSize = True
        Me.LbPersonmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPersonmail.Location = New System.Drawing.Point(306, 71)
        Me.LbPersonmail.Name = "LbPersonmail"
        Me.LbPersonmail.Size = New System.Drawing.Size(36, 13)
        Me.LbPersonmail.TabIndex = 269
        Me.LbPersonmail.Text = "E-Mail"
        '
        'TxtPersonaddr2
        '
        Me.TxtPersonaddr2.Location = New System.Drawing.Point(358, 94)
        Me.TxtPersonaddr2.MaxLength = 100
        Me.TxtPersonaddr2.Name = "TxtPersonaddr2"
        Me.TxtPersonaddr2.Size = New System.Drawing.Size(276, 20)
        Me.TxtPersonaddr2.TabIndex = 6
        '
        'TxtPositions
        '
        Me.TxtPositions.Location = New System.Drawing.Point(358, 146)
        Me.TxtPositions.MaxLength = 150
        Me.TxtPositions.Name = "TxtPositions"
        Me.TxtPositions.Size = New System.Drawing.Size(276, 20)
        Me.TxtPositions.TabIndex = 10
        '
        'LbPosition
        '
        Me.LbPosition.AutoSize = True
        Me.LbPosition.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPosition.Location = New System.Drawing.Point(305, 149)
        Me.LbPosition.Name = "LbPosition"
        Me.LbPosition.Size = New System.Drawing.Size(47, 13)
        Me.LbPosition.TabIndex = 267
        Me.LbPosition.Text = "ตำแหน่ง"
        Me.LbPosition.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtPersonaddr1
        '
        Me.TxtPersonaddr1.Location = New System.Drawing.Point(108, 94)
        Me.TxtPersonaddr1.MaxLength = 100
        Me.TxtPersonaddr1.Name = "TxtPersonaddr1"
        Me.TxtPersonaddr1.Size = New System.Drawing.Size(244, 20)
        Me.TxtPersonaddr1.TabIndex = 5
        '
        'LbPersonraddr
        '
        Me.LbPersonraddr.AutoSize = True
        Me.LbPersonraddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPersonraddr.Location = New System.Drawing.Point(12, 97)
        Me.LbPersonraddr.Name = "LbPersonraddr"
        Me.LbPersonraddr.Size = New System.Drawing.Size(74, 13)
        Me.LbPersonraddr.TabIndex = 266
        Me.LbPersonraddr.Text = "ที่อยู่ที่ติดต่อได้"
        '
        'TxtPersonnickname
        '
        Me.TxtPersonnickname.Location = New System.Drawing.Point(108, 68)
        Me.TxtPersonnickname.MaxLength = 100
        Me.TxtPersonnickname.Name = "TxtPersonnickname"
        Me.TxtPersonnickname.Size = New System.Drawing.Size(150, 20)
        Me.TxtPersonnickname.TabIndex = 3
        '
        'LbPersonnickname
        '
        Me.LbPersonnickname.AutoSize = True
        Me.LbPersonnickname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPersonnickname.Location = New System.Drawing.Point(12, 71)
        Me.LbPersonnickname.Name = "LbPersonnickname"
        Me.LbPersonnickname.Size = New System.Drawing.Size(39, 13)
        Me.LbPersonnickname.TabIndex = 265
        Me.LbPersonnickname.Text = "ชื่อเล่น"
        '
        'TxtPersonname
        '
        Me.TxtPersonname.AcceptsReturn = True
        Me.TxtPersonname.Location = New System.Drawing.Point(358, 42)
        Me.TxtPersonname.MaxLength = 100
        Me.TxtPersonname.Name = "TxtPersonname"
        Me.TxtPersonname.Size = New System.Drawing.Size(276, 20)
        Me.TxtPersonname.TabIndex = 2
        '
        'LbPersonname
        '
        Me.LbPersonname.AutoSize = True
        Me.LbPersonname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPersonname.Location = New System.Drawing.Point(306, 45)
        Me.LbPersonname.Name = "LbPersonname"
        Me.LbPersonname.Size = New System.Drawing.Size(20, 13)
        Me.LbPersonname.TabIndex = 264
        Me.LbPersonname.Text = "ชื่อ"
        Me.LbPersonname.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LbPersoncode
        '
        Me.LbPersoncode.AutoSize = True
        Me.LbPersoncode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPersoncode.Location = New System.Drawing.Point(12, 19)
        Me.LbPersoncode.Name = "LbPersoncode"
        Me.LbPersoncode.Size = New System.Drawing.Size(67, 13)
        Me.LbPersoncode.TabIndex = 262
        Me.LbPersoncode.Text = "รหัสพนักงาน"
        '
        'LbPersontitle
        '
        Me.LbPersontitle.AutoSize = True
        Me.LbPersontitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPersontitle.Location = New System.Drawing.Point(12, 45)
        Me.LbPersontitle.Name = "LbPersontitle"
        Me.LbPersontitle.Size = New System.Drawing.Size(65, 13)
        Me.LbPersontitle.TabIndex = 263
        Me.LbPersontitle.Text = "คำนำหน้าชื่อ"
        '
        'TxtPersoncode
        '
        Me.TxtPersoncode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPersoncode.Location = New System.Drawing.Point(108, 16)
        Me.TxtPersoncode.MaxLength = 30
        Me.TxtPersoncode.Name = "TxtPersoncode"
        Me.TxtPersoncode.Size = New System.Drawing.Size(150, 20)
        Me.TxtPersoncode.TabIndex = 0
        '
        'TxtPersontitle
        '
        Me.TxtPersontitle.Location = New System.Drawing.Point(108, 42)
        Me.TxtPersontitle.MaxLength = 50
        Me.TxtPersontitle.Name = "TxtPersontitle"
        Me.TxtPersontitle.Size = New System.Drawing.Size(150, 20)
        Me.TxtPersontitle.TabIndex = 1
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        '
        'Frm_personcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_personcode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกรหัสพนักงาน"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPagePersoncode.ResumeLayout(False)
        Me.TabPagePersoncode.PerformLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpPersonphoneno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

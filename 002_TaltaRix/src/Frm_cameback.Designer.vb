Partial Class Frm_cameback
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_cameback))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Apphoneext = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpPaytype = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtPersonname = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtTotalcost = New DevExpress.XtraEditors.CalcEdit
        Me.TxtTimes = New System.Windows.Forms.MaskedTextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.TxtPersoncode = New System.Windows.Forms.TextBox
        Me.BtnSeekPerson = New System.Windows.Forms.Button
        Me.GridControl = New DevExpress.XtraGrid.GridControl
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Item = New DevExpress.XtraGrid.Columns.GridColumn
        Me.JobNo = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpJobNo = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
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
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.Costtype = New DevExpress.XtraGrid.Columns.GridColumn
        Me.SNtype = New DevExpress.XtraGrid.Columns.GridColumn
        Me.SN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpSN = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.Quan = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpQuan = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Addquan = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Cost = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpCost = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Sumcost = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpSumcost = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.BtnReduceitem = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RpPrice = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtAptitle = New System.Windows.Forms.TextBox
        Me.TxtDateline = New DevExpress.XtraEditors.DateEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtApfax = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtAptel = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtApcode = New System.Windows.Forms.TextBox
        Me.TxtComments = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtApaddr2 = New System.Windows.Forms.TextBox
        Me.BtnSeekAp = New System.Windows.Forms.Button
        Me.TxtApaddr1 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtApname = New System.Windows.Forms.TextBox
        Me.BtnAutorun = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.BtnSeekcode = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtDocno = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtPersontitle = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtRefdoc = New System.Windows.Forms.TextBox
        Me.BtnSeekRefdoc = New System.Windows.Forms.Button
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPagePersoncode = New System.Windows.Forms.TabPage
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.RpPaytype, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpPaytype.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.TxtTotalcost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpJobNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpStcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpStcount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpLocationmain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpQuan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpSumcost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnReduceitem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDateline.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDateline.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPagePersoncode.SuspendLayout()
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
        'RpPaytype
        '
        Me.RpPaytype.AutoHeight = False
        Me.RpPaytype.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpPaytype.Name = "RpPaytype"
        Me.RpPaytype.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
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
        Me.ToolStripDel.Size = New System.Drawing.Size(71, 28)
        Me.ToolStripDel.Text = "ลบ (F3)"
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
        Me.ToolStripExit.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripExit.Text = "ออก (F9)"
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(362, 193)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 13)
        Me.Label3.TabIndex = 365
        Me.Label3.Text = "ชื่อ"
        '
        'TxtPersonname
        '
        Me.TxtPersonname.Location = New System.Drawing.Point(436, 190)
        Me.TxtPersonname.MaxLength = 100
        Me.TxtPersonname.Name = "TxtPersonname"
        Me.TxtPersonname.Size = New System.Drawing.Size(422, 20)
        Me.TxtPersonname.TabIndex = 14
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(647, 491)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 13)
        Me.Label21.TabIndex = 364
        Me.Label21.Text = "รวมทั้งสิ้น"
        '
        'TxtTotalcost
        '
        Me.TxtTotalcost.Location = New System.Drawing.Point(724, 488)
        Me.TxtTotalcost.Name = "TxtTotalcost"
        Me.TxtTotalcost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalcost.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalcost.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalcost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalcost.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalcost.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalcost.Properties.Mask.EditMask = "n2"
        Me.TxtTotalcost.Size = New System.Drawing.Size(136, 20)
        Me.TxtTotalcost.TabIndex = 17
        '
        'TxtTimes
        '
        Me.TxtTimes.Location = New System.Drawing.Point(619, 9)
        Me.TxtTimes.Mask = "00:00"
        Me.TxtTimes.Name = "TxtTimes"
        Me.TxtTimes.Size = New System.Drawing.Size(40, 20)
        Me.TxtTimes.TabIndex = 2
        Me.TxtTimes.ValidatingType = GetType(Date)
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label25.Location = New System.Drawing.Point(3, 167)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(69, 13)
        Me.Label25.TabIndex = 363
        Me.Label25.Text = "รหัสผู้ส่งเครม"
        '
        'TxtPersoncode
        '
        Me.TxtPersoncode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPersoncode.Location = New System.Drawing.Point(106, 164)
        Me.TxtPersoncode.MaxLength = 30
        Me.TxtPersoncode.Name = "TxtPersoncode"
        Me.TxtPersoncode.Size = New System.Drawing.Size(172, 20)
        Me.TxtPersoncode.TabIndex = 12
        '
        'BtnSeekPerson
        '
        Me.BtnSeekPerson.Image = CType(resources.GetObject("BtnSeekPerson.Image"), System.Drawing.Image)
        Me.BtnSeekPerson.Location = New System.Drawing.Point(284, 162)
        Me.BtnSeekPerson.Name = "BtnSeekPerson"
        Me.BtnSeekPerson.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekPerson.TabIndex = 340
        Me.BtnSeekPerson.TabStop = False
        Me.BtnSeekPerson.UseVisualStyleBackColor = True
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(6, 242)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpStcode, Me.RpQuan, Me.RpCost, Me.RpLocationmain, Me.BtnReduceitem, Me.RpPrice, Me.RpSN, Me.RepositoryItemCalcEdit1, Me.RpJobNo, Me.RpStcount, Me.RepositoryItemComboBox1, Me.RpSumcost})
        Me.GridControl.Size = New System.Drawing.Size(854, 240)
        Me.GridControl.TabIndex = 16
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
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Item, Me.JobNo, Me.Stcode, Me.Stdes, Me.Stitem, Me.Stcount, Me.Locationmain, Me.Stcut, Me.Layer, Me.Box, Me.Channel, Me.Cuttype, Me.Costtype, Me.SNtype, Me.SN, Me.Quan, Me.Addquan, Me.Cost, Me.Sumcost})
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
        Me.Item.Width = 40
        '
        'JobNo
        '
        Me.JobNo.Caption = "เลขที่ใบรับงาน"
        Me.JobNo.ColumnEdit = Me.RpJobNo
        Me.JobNo.FieldName = "JobNo"
        Me.JobNo.Name = "JobNo"
        Me.JobNo.OptionsColumn.AllowEdit = False
        Me.JobNo.OptionsColumn.AllowFocus = False
        Me.JobNo.Visible = True
        Me.JobNo.VisibleIndex = 0
        Me.JobNo.Width = 76
        '
        'RpJobNo
        '
        Me.RpJobNo.AutoHeight = False
        Me.RpJobNo.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpJobNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RpJobNo.Name = "RpJobNo"
        '
        'Stcode
        '
        Me.Stcode.Caption = "รหัสสินค้า"
        Me.Stcode.ColumnEdit = Me.RpStcode
        Me.Stcode.FieldName = "Stcode"
        Me.Stcode.Name = "Stcode"
        Me.Stcode.OptionsColumn.AllowEdit = False
        Me.Stcode.OptionsColumn.AllowFocus = False
        Me.Stcode.OptionsFilter.AllowFilter = False
        Me.Stcode.Visible = True
        Me.Stcode.VisibleIndex = 1
        Me.Stcode.Width = 67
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
        Me.Stdes.OptionsColumn.AllowEdit = False
        Me.Stdes.OptionsColumn.AllowFocus = False
        Me.Stdes.OptionsFilter.AllowFilter = False
        Me.Stdes.Visible = True
        Me.Stdes.VisibleIndex = 2
        Me.Stdes.Width = 180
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
        Me.Stcount.OptionsColumn.AllowEdit = False
        Me.Stcount.OptionsColumn.AllowFocus = False
        Me.Stcount.OptionsFilter.AllowFilter = False
        Me.Stcount.Visible = True
        Me.Stcount.VisibleIndex = 3
        Me.Stcount.Width = 64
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
        Me.Locationmain.OptionsColumn.AllowEdit = False
        Me.Locationmain.OptionsColumn.AllowFocus = False
        Me.Locationmain.OptionsFilter.AllowFilter = False
        Me.Locationmain.Visible = True
        Me.Locationmain.VisibleIndex = 4
        Me.Locationmain.Width = 54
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
        Me.Cuttype.Caption = "ประเภทการตัดสต็อก"
        Me.Cuttype.ColumnEdit = Me.RepositoryItemComboBox1
        Me.Cuttype.FieldName = "Cuttype"
        Me.Cuttype.Name = "Cuttype"
        Me.Cuttype.OptionsFilter.AllowFilter = False
        Me.Cuttype.Width = 110
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"Y", "N"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'Costtype
        '
        Me.Costtype.Caption = "ชนิดต้นทุน"
        Me.Costtype.FieldName = "Costtype"
        Me.Costtype.Name = "Costtype"
        Me.Costtype.OptionsFilter.AllowFilter = False
        '
        'SNtype
        '
        Me.SNtype.Caption = "Series"
        Me.SNtype.FieldName = "SNtype"
        Me.SNtype.Name = "SNtype"
        Me.SNtype.OptionsFilter.AllowFilter = False
        Me.SNtype.Width = 48
        '
        'SN
        '
        Me.SN.Caption = "SN"
        Me.SN.ColumnEdit = Me.RpSN
        Me.SN.FieldName = "SN"
        Me.SN.Name = "SN"
        Me.SN.OptionsColumn.AllowEdit = False
        Me.SN.OptionsColumn.AllowFocus = False
        Me.SN.OptionsFilter.AllowFilter = False
        Me.SN.Visible = True
        Me.SN.VisibleIndex = 5
        Me.SN.Width = 60
        '
        'RpSN
        '
        Me.RpSN.AutoHeight = False
        Me.RpSN.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpSN.Name = "RpSN"
        '
        'Quan
        '
        Me.Quan.Caption = "จำนวน"
        Me.Quan.ColumnEdit = Me.RpQuan
        Me.Quan.DisplayFormat.FormatString = "n2"
        Me.Quan.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Quan.FieldName = "Quan"
        Me.Quan.Name = "Quan"
        Me.Quan.OptionsColumn.AllowEdit = False
        Me.Quan.OptionsColumn.AllowFocus = False
        Me.Quan.OptionsFilter.AllowFilter = False
        Me.Quan.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Quan.Visible = True
        Me.Quan.VisibleIndex = 6
        Me.Quan.Width = 72
        '
        'RpQuan
        '
        Me.RpQuan.AutoHeight = False
        Me.RpQuan.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpQuan.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RpQuan.DisplayFormat.FormatString = "n2"
        Me.RpQuan.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpQuan.EditFormat.FormatString = "n2"
        Me.RpQuan.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpQuan.Name = "RpQuan"
        '
        'Addquan
        '
        Me.Addquan.Caption = "จำนวนตัดสต็อก"
        Me.Addquan.FieldName = "Addquan"
        Me.Addquan.Name = "Addquan"
        Me.Addquan.OptionsFilter.AllowFilter = False
        Me.Addquan.Width = 39
        '
        'Cost
        '
        Me.Cost.Caption = "ราคาทุน/@"
        Me.Cost.ColumnEdit = Me.RpCost
        Me.Cost.DisplayFormat.FormatString = "n2"
        Me.Cost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Cost.FieldName = "Cost"
        Me.Cost.Name = "Cost"
        Me.Cost.OptionsColumn.AllowEdit = False
        Me.Cost.OptionsColumn.AllowFocus = False
        Me.Cost.OptionsFilter.AllowFilter = False
        Me.Cost.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Cost.Visible = True
        Me.Cost.VisibleIndex = 7
        Me.Cost.Width = 64
        '
        'RpCost
        '
        Me.RpCost.AutoHeight = False
        Me.RpCost.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpCost.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RpCost.DisplayFormat.FormatString = "n2"
        Me.RpCost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpCost.EditFormat.FormatString = "n2"
        Me.RpCost.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpCost.Name = "RpCost"
        '
        'Sumcost
        '
        Me.Sumcost.Caption = "รวมทุน"
        Me.Sumcost.ColumnEdit = Me.RpSumcost
        Me.Sumcost.DisplayFormat.FormatString = "n2"
        Me.Sumcost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Sumcost.FieldName = "Sumcost"
        Me.Sumcost.Name = "Sumcost"
        Me.Sumcost.OptionsColumn.AllowEdit = False
        Me.Sumcost.OptionsColumn.AllowFocus = False
        Me.Sumcost.OptionsFilter.AllowFilter = False
        Me.Sumcost.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Sumcost.Visible = True
        Me.Sumcost.VisibleIndex = 8
        Me.Sumcost.Width = 71
        '
        'RpSumcost
        '
        Me.RpSumcost.AutoHeight = False
        Me.RpSumcost.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpSumcost.DisplayFormat.FormatString = "n2"
        Me.RpSumcost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpSumcost.EditFormat.FormatString = "n2"
        Me.RpSumcost.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpSumcost.Name = "RpSumcost"
        '
        'BtnReduceitem
        '
        Me.BtnReduceitem.AutoHeight = False
        Me.BtnReduceitem.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.BtnReduceitem.DisplayFormat.FormatString = "n2"
        Me.BtnReduceitem.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BtnReduceitem.EditFormat.FormatString = "n2"
        Me.BtnReduceitem.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BtnReduceitem.Name = "BtnReduceitem"
        '
        'RpPrice
        '
        Me.RpPrice.AutoHeight = False
        Me.RpPrice.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpPrice.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RpPrice.DisplayFormat.FormatString = "n2"
        Me.RpPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpPrice.EditFormat.FormatString = "n2"
        Me.RpPrice.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpPrice.Name = "RpPrice"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 89)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 13)
        Me.Label17.TabIndex = 358
        Me.Label17.Text = "คำนำหน้าชื่อ"
        '
        'TxtAptitle
        '
        Me.TxtAptitle.Location = New System.Drawing.Point(106, 87)
        Me.TxtAptitle.MaxLength = 30
        Me.TxtAptitle.Name = "TxtAptitle"
        Me.TxtAptitle.Size = New System.Drawing.Size(205, 20)
        Me.TxtAptitle.TabIndex = 6
        '
        'TxtDateline
        '
        Me.TxtDateline.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDateline.Location = New System.Drawing.Point(436, 35)
        Me.TxtDateline.Name = "TxtDateline"
        Me.TxtDateline.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDateline.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDateline.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.TxtDateline.Size = New System.Drawing.Size(130, 20)
        Me.TxtDateline.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(362, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 357
        Me.Label5.Text = "กำหนดรับ"
        '
        'TxtApfax
        '
        Me.TxtApfax.Location = New System.Drawing.Point(436, 138)
        Me.TxtApfax.MaxLength = 100
        Me.TxtApfax.Name = "TxtApfax"
        Me.TxtApfax.Size = New System.Drawing.Size(223, 20)
        Me.TxtApfax.TabIndex = 11
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(362, 141)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 13)
        Me.Label14.TabIndex = 356
        Me.Label14.Text = "แฟกซ์"
        '
        'TxtAptel
        '
        Me.TxtAptel.Location = New System.Drawing.Point(106, 138)
        Me.TxtAptel.MaxLength = 100
        Me.TxtAptel.Name = "TxtAptel"
        Me.TxtAptel.Size = New System.Drawing.Size(205, 20)
        Me.TxtAptel.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 141)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 13)
        Me.Label8.TabIndex = 355
        Me.Label8.Text = "เบอร์โทรศัพท์"
        '
        'TxtDays
        '
        Me.TxtDays.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDays.Location = New System.Drawing.Point(436, 9)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDays.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDays.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.TxtDays.Size = New System.Drawing.Size(130, 20)
        Me.TxtDays.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(362, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(28, 13)
        Me.Label11.TabIndex = 353
        Me.Label11.Text = "วันที่"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(573, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 13)
        Me.Label10.TabIndex = 352
        Me.Label10.Text = "เวลา"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 351
        Me.Label1.Text = "รหัสผู้จำหน่าย"
        '
        'TxtApcode
        '
        Me.TxtApcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtApcode.Location = New System.Drawing.Point(106, 61)
        Me.TxtApcode.MaxLength = 30
        Me.TxtApcode.Name = "TxtApcode"
        Me.TxtApcode.Size = New System.Drawing.Size(172, 20)
        Me.TxtApcode.TabIndex = 5
        '
        'TxtComments
        '
        Me.TxtComments.AcceptsReturn = True
        Me.TxtComments.Location = New System.Drawing.Point(106, 216)
        Me.TxtComments.MaxLength = 255
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(752, 20)
        Me.TxtComments.TabIndex = 15
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(3, 219)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(52, 13)
        Me.Label19.TabIndex = 350
        Me.Label19.Text = "หมายเหตุ"
        '
        'TxtApaddr2
        '
        Me.TxtApaddr2.Location = New System.Drawing.Point(436, 112)
        Me.TxtApaddr2.MaxLength = 100
        Me.TxtApaddr2.Name = "TxtApaddr2"
        Me.TxtApaddr2.Size = New System.Drawing.Size(422, 20)
        Me.TxtApaddr2.TabIndex = 9
        '
        'BtnSeekAp
        '
        Me.BtnSeekAp.Image = CType(resources.GetObject("BtnSeekAp.Image"), System.Drawing.Image)
        Me.BtnSeekAp.Location = New System.Drawing.Point(284, 58)
        Me.BtnSeekAp.Name = "BtnSeekAp"
        Me.BtnSeekAp.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekAp.TabIndex = 329
        Me.BtnSeekAp.TabStop = False
        Me.BtnSeekAp.UseVisualStyleBackColor = True
        '
        'TxtApaddr1
        '
        Me.TxtApaddr1.Location = New System.Drawing.Point(106, 112)
        Me.TxtApaddr1.MaxLength = 100
        Me.TxtApaddr1.Name = "TxtApaddr1"
        Me.TxtApaddr1.Size = New System.Drawing.Size(324, 20)
        Me.TxtApaddr1.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 115)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 13)
        Me.Label6.TabIndex = 349
        Me.Label6.Text = "ที่อยู่"
        '
        'TxtApname
        '
        Me.TxtApname.Location = New System.Drawing.Point(436, 86)
        Me.TxtApname.MaxLength = 100
        Me.TxtApname.Name = "TxtApname"
        Me.TxtApname.Size = New System.Drawing.Size(422, 20)
        Me.TxtApname.TabIndex = 7
        '
        'BtnAutorun
        '
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(284, 6)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 348
        Me.BtnAutorun.TabStop = False
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(362, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 347
        Me.Label2.Text = "ชื่อ"
        '
        'BtnSeekcode
        '
        Me.BtnSeekcode.Image = CType(resources.GetObject("BtnSeekcode.Image"), System.Drawing.Image)
        Me.BtnSeekcode.Location = New System.Drawing.Point(317, 7)
        Me.BtnSeekcode.Name = "BtnSeekcode"
        Me.BtnSeekcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekcode.TabIndex = 345
        Me.BtnSeekcode.TabStop = False
        Me.BtnSeekcode.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 13)
        Me.Label13.TabIndex = 346
        Me.Label13.Text = "เลขที่เอกสาร"
        '
        'TxtDocno
        '
        Me.TxtDocno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDocno.Location = New System.Drawing.Point(106, 9)
        Me.TxtDocno.MaxLength = 30
        Me.TxtDocno.Name = "TxtDocno"
        Me.TxtDocno.Size = New System.Drawing.Size(172, 20)
        Me.TxtDocno.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 193)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 367
        Me.Label4.Text = "คำนำหน้าชื่อ"
        '
        'TxtPersontitle
        '
        Me.TxtPersontitle.Location = New System.Drawing.Point(106, 190)
        Me.TxtPersontitle.MaxLength = 50
        Me.TxtPersontitle.Name = "TxtPersontitle"
        Me.TxtPersontitle.Size = New System.Drawing.Size(205, 20)
        Me.TxtPersontitle.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 369
        Me.Label7.Text = "เลขที่ใบส่งเครม"
        '
        'TxtRefdoc
        '
        Me.TxtRefdoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRefdoc.Location = New System.Drawing.Point(106, 35)
        Me.TxtRefdoc.MaxLength = 30
        Me.TxtRefdoc.Name = "TxtRefdoc"
        Me.TxtRefdoc.Size = New System.Drawing.Size(172, 20)
        Me.TxtRefdoc.TabIndex = 3
        '
        'BtnSeekRefdoc
        '
        Me.BtnSeekRefdoc.Image = CType(resources.GetObject("BtnSeekRefdoc.Image"), System.Drawing.Image)
        Me.BtnSeekRefdoc.Location = New System.Drawing.Point(284, 32)
        Me.BtnSeekRefdoc.Name = "BtnSeekRefdoc"
        Me.BtnSeekRefdoc.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekRefdoc.TabIndex = 370
        Me.BtnSeekRefdoc.TabStop = False
        Me.BtnSeekRefdoc.UseVisualStyleBackColor = True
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
        Me.TabControl.TabIndex = 371
        Me.TabControl.TabStop = False
        '
        'TabPagePersoncode
        '
        Me.TabPagePersoncode.BackColor = System.Drawing.SystemColors.Control
        Me.TabPagePersoncode.Controls.Add(Me.Label13)
        Me.TabPagePersoncode.Controls.Add(Me.BtnSeekRefdoc)
        Me.TabPagePersoncode.Controls.Add(Me.TxtDocno)
        Me.TabPagePersoncode.Controls.Add(Me.Label7)
        Me.TabPagePersoncode.Controls.Add(Me.BtnSeekcode)
        Me.TabPagePersoncode.Controls.Add(Me.TxtRefdoc)
        Me.TabPagePersoncode.Controls.Add(Me.Label2)
        Me.TabPagePersoncode.Controls.Add(Me.Label4)
        Me.TabPagePersoncode.Controls.Add(Me.BtnAutorun)
        Me.TabPagePersoncode.Controls.Add(Me.TxtPersontitle)
        Me.TabPagePersoncode.Controls.Add(Me.TxtApname)
        Me.TabPagePersoncode.Controls.Add(Me.Label3)
        Me.TabPagePersoncode.Controls.Add(Me.Label6)
        Me.TabPagePersoncode.Controls.Add(Me.TxtPersonname)
        Me.TabPagePersoncode.Controls.Add(Me.TxtApaddr1)
        Me.TabPagePersoncode.Controls.Add(Me.Label21)
        Me.TabPagePersoncode.Controls.Add(Me.BtnSeekAp)
        Me.TabPagePersoncode.Controls.Add(Me.TxtTotalcost)
        Me.TabPagePersoncode.Controls.Add(Me.TxtApaddr2)
        Me.TabPagePersoncode.Controls.Add(Me.TxtTimes)
        Me.TabPagePersoncode.Controls.Add(Me.Label19)
        Me.TabPagePersoncode.Controls.Add(Me.Label25)
        Me.TabPagePersoncode.Controls.Add(Me.TxtComments)
        Me.TabPagePersoncode.Controls.Add(Me.TxtPersoncode)
        Me.TabPagePersoncode.Controls.Add(Me.TxtApcode)
        Me.TabPagePersoncode.Controls.Add(Me.BtnSeekPerson)
        Me.TabPagePersoncode.Controls.Add(Me.Label1)
        Me.TabPagePersoncode.Controls.Add(Me.GridControl)
        Me.TabPagePersoncode.Controls.Add(Me.Label10)
        Me.TabPagePersoncode.Controls.Add(Me.Label17)
        Me.TabPagePersoncode.Controls.Add(Me.Label11)
        Me.TabPagePersoncode.Controls.Add(Me.TxtAptitle)
        Me.TabPagePersoncode.Controls.Add(Me.TxtDays)
        Me.TabPagePersoncode.Controls.Add(Me.TxtDateline)
        Me.TabPagePersoncode.Controls.Add(Me.Label8)
        Me.TabPagePersoncode.Controls.Add(Me.Label5)
        Me.TabPagePersoncode.Controls.Add(Me.TxtAptel)
        Me.TabPagePersoncode.Controls.Add(Me.TxtApfax)
        Me.TabPagePersoncode.Controls.Add(Me.Label14)
        Me.TabPagePersoncode.ImageIndex = 0
        Me.TabPagePersoncode.Location = New System.Drawing.Point(4, 23)
        Me.TabPagePersoncode.Name = "TabPagePersoncode"
        Me.TabPagePersoncode.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePersoncode.Size = New System.Drawing.Size(866, 513)
        Me.TabPagePersoncode.TabIndex = 0
        Me.TabPagePersoncode.Text = "รายละเอียดการรับสินค้า / อะไหล่ จากการเคลม"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        '
        'Frm_cameback
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_cameback"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกการรับ สินค้า/อะไหล่ จากการเคลม"
        CType(Me.RpPaytype.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpPaytype, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.TxtTotalcost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpJobNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpStcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpStcount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpLocationmain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpQuan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpSumcost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnReduceitem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDateline.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDateline.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPagePersoncode.ResumeLayout(False)
        Me.TabPagePersoncode.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

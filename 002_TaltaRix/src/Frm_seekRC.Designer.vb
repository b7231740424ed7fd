<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_seekRC
Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_seekRC))
        Me.RadioButton03 = New System.Windows.Forms.RadioButton()
        Me.RadioButton01 = New System.Windows.Forms.RadioButton()
        Me.TxtSeek = New System.Windows.Forms.TextBox()
        Me.LbDes = New System.Windows.Forms.Label()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.RadioButton02 = New System.Windows.Forms.RadioButton()
        Me.BtnSeek = New System.Windows.Forms.Button()
        Me.TxtBeginday = New DevExpress.XtraEditors.DateEdit()
        Me.LabelBegin = New System.Windows.Forms.Label()
        Me.LabelEnd = New System.Windows.Forms.Label()
        Me.TxtEndday = New DevExpress.XtraEditors.DateEdit()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Docno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Days = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Personcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Personname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Times = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.GridControlDetail = New DevExpress.XtraGrid.GridControl()
        Me.GridViewDetail = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Machinelocationcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpMachine = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.JobNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpJobNo = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Arcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Artel = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arfax = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Armobile = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Aremail = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Pdcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Brandcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Pdclass = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Machineno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox.SuspendLayout
        CType(Me.TxtBeginday.Properties.VistaTimeProperties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TxtBeginday.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TxtEndday.Properties.VistaTimeProperties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TxtEndday.Properties,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.GridControl,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.GridView,System.ComponentModel.ISupportInitialize).BeginInit
        Me.ToolStrip.SuspendLayout
        CType(Me.GridControlDetail,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.GridViewDetail,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RpMachine,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RpJobNo,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TabControl.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.SuspendLayout
        '
        'RadioButton03
        '
        Me.RadioButton03.AutoSize = true
        Me.RadioButton03.Location = New System.Drawing.Point(15, 61)
        Me.RadioButton03.Name = "RadioButton03"
        Me.RadioButton03.Size = New System.Drawing.Size(117, 17)
        Me.RadioButton03.TabIndex = 1
        Me.RadioButton03.Text = "ค้นจากเลขที่เอกสาร"
        Me.RadioButton03.UseVisualStyleBackColor = true
        '
        'RadioButton01
        '
        Me.RadioButton01.AutoSize = true
        Me.RadioButton01.Checked = true
        Me.RadioButton01.Location = New System.Drawing.Point(15, 19)
        Me.RadioButton01.Name = "RadioButton01"
        Me.RadioButton01.Size = New System.Drawing.Size(79, 17)
        Me.RadioButton01.TabIndex = 0
        Me.RadioButton01.TabStop = true
        Me.RadioButton01.Text = "ค้นจากวันที่"
        Me.RadioButton01.UseVisualStyleBackColor = true
        '
        'TxtSeek
        '
        Me.TxtSeek.Location = New System.Drawing.Point(198, 75)
        Me.TxtSeek.Name = "TxtSeek"
        Me.TxtSeek.Size = New System.Drawing.Size(579, 20)
        Me.TxtSeek.TabIndex = 16
        '
        'LbDes
        '
        Me.LbDes.AutoSize = true
        Me.LbDes.Location = New System.Drawing.Point(195, 50)
        Me.LbDes.Name = "LbDes"
        Me.LbDes.Size = New System.Drawing.Size(131, 13)
        Me.LbDes.TabIndex = 15
        Me.LbDes.Text = "รายละเอียดที่ต้องการค้นหา"
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.RadioButton02)
        Me.GroupBox.Controls.Add(Me.RadioButton03)
        Me.GroupBox.Controls.Add(Me.RadioButton01)
        Me.GroupBox.Location = New System.Drawing.Point(6, 7)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(185, 89)
        Me.GroupBox.TabIndex = 14
        Me.GroupBox.TabStop = false
        '
        'RadioButton02
        '
        Me.RadioButton02.AutoSize = true
        Me.RadioButton02.Location = New System.Drawing.Point(15, 40)
        Me.RadioButton02.Name = "RadioButton02"
        Me.RadioButton02.Size = New System.Drawing.Size(88, 17)
        Me.RadioButton02.TabIndex = 3
        Me.RadioButton02.Text = "ค้นจากชื่อช่าง"
        Me.RadioButton02.UseVisualStyleBackColor = true
        '
        'BtnSeek
        '
        Me.BtnSeek.Image = CType(resources.GetObject("BtnSeek.Image"),System.Drawing.Image)
        Me.BtnSeek.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSeek.Location = New System.Drawing.Point(783, 61)
        Me.BtnSeek.Name = "BtnSeek"
        Me.BtnSeek.Size = New System.Drawing.Size(75, 35)
        Me.BtnSeek.TabIndex = 17
        Me.BtnSeek.Text = "ค้น (F7)"
        Me.BtnSeek.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSeek.UseVisualStyleBackColor = true
        '
        'TxtBeginday
        '
        Me.TxtBeginday.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtBeginday.Location = New System.Drawing.Point(271, 74)
        Me.TxtBeginday.Name = "TxtBeginday"
        Me.TxtBeginday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBeginday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtBeginday.Size = New System.Drawing.Size(103, 20)
        Me.TxtBeginday.TabIndex = 19
        '
        'LabelBegin
        '
        Me.LabelBegin.AutoSize = true
        Me.LabelBegin.Location = New System.Drawing.Point(195, 78)
        Me.LabelBegin.Name = "LabelBegin"
        Me.LabelBegin.Size = New System.Drawing.Size(55, 13)
        Me.LabelBegin.TabIndex = 20
        Me.LabelBegin.Text = "ตั้งแต่วันที่"
        '
        'LabelEnd
        '
        Me.LabelEnd.AutoSize = true
        Me.LabelEnd.Location = New System.Drawing.Point(391, 77)
        Me.LabelEnd.Name = "LabelEnd"
        Me.LabelEnd.Size = New System.Drawing.Size(40, 13)
        Me.LabelEnd.TabIndex = 21
        Me.LabelEnd.Text = "ถึงวันที่"
        '
        'TxtEndday
        '
        Me.TxtEndday.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtEndday.Location = New System.Drawing.Point(449, 74)
        Me.TxtEndday.Name = "TxtEndday"
        Me.TxtEndday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtEndday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtEndday.Size = New System.Drawing.Size(103, 20)
        Me.TxtEndday.TabIndex = 22
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(6, 102)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.Size = New System.Drawing.Size(852, 295)
        Me.GridControl.TabIndex = 23
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView})
        '
        'GridView
        '
        Me.GridView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221,Byte),Integer), CType(CType(236,Byte),Integer), CType(CType(254,Byte),Integer))
        Me.GridView.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132,Byte),Integer), CType(CType(171,Byte),Integer), CType(CType(228,Byte),Integer))
        Me.GridView.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221,Byte),Integer), CType(CType(236,Byte),Integer), CType(CType(254,Byte),Integer))
        Me.GridView.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.ColumnFilterButton.Options.UseBackColor = true
        Me.GridView.Appearance.ColumnFilterButton.Options.UseBorderColor = true
        Me.GridView.Appearance.ColumnFilterButton.Options.UseForeColor = true
        Me.GridView.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247,Byte),Integer), CType(CType(251,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154,Byte),Integer), CType(CType(190,Byte),Integer), CType(CType(243,Byte),Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247,Byte),Integer), CType(CType(251,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true
        Me.GridView.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridView.Appearance.Empty.Options.UseBackColor = true
        Me.GridView.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(215,Byte),Integer))
        Me.GridView.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.EvenRow.Options.UseBackColor = true
        Me.GridView.Appearance.EvenRow.Options.UseForeColor = true
        Me.GridView.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221,Byte),Integer), CType(CType(236,Byte),Integer), CType(CType(254,Byte),Integer))
        Me.GridView.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132,Byte),Integer), CType(CType(171,Byte),Integer), CType(CType(228,Byte),Integer))
        Me.GridView.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221,Byte),Integer), CType(CType(236,Byte),Integer), CType(CType(254,Byte),Integer))
        Me.GridView.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.FilterCloseButton.Options.UseBackColor = true
        Me.GridView.Appearance.FilterCloseButton.Options.UseBorderColor = true
        Me.GridView.Appearance.FilterCloseButton.Options.UseForeColor = true
        Me.GridView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(185,Byte),Integer))
        Me.GridView.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.FilterPanel.Options.UseBackColor = true
        Me.GridView.Appearance.FilterPanel.Options.UseForeColor = true
        Me.GridView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59,Byte),Integer), CType(CType(97,Byte),Integer), CType(CType(156,Byte),Integer))
        Me.GridView.Appearance.FixedLine.Options.UseBackColor = true
        Me.GridView.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FocusedCell.Options.UseBackColor = true
        Me.GridView.Appearance.FocusedCell.Options.UseForeColor = true
        Me.GridView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49,Byte),Integer), CType(CType(106,Byte),Integer), CType(CType(197,Byte),Integer))
        Me.GridView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.FocusedRow.Options.UseBackColor = true
        Me.GridView.Appearance.FocusedRow.Options.UseForeColor = true
        Me.GridView.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221,Byte),Integer), CType(CType(236,Byte),Integer), CType(CType(254,Byte),Integer))
        Me.GridView.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132,Byte),Integer), CType(CType(171,Byte),Integer), CType(CType(228,Byte),Integer))
        Me.GridView.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221,Byte),Integer), CType(CType(236,Byte),Integer), CType(CType(254,Byte),Integer))
        Me.GridView.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.FooterPanel.Options.UseBackColor = true
        Me.GridView.Appearance.FooterPanel.Options.UseBorderColor = true
        Me.GridView.Appearance.FooterPanel.Options.UseForeColor = true
        Me.GridView.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.GridView.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.GridView.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupButton.Options.UseBackColor = true
        Me.GridView.Appearance.GroupButton.Options.UseBorderColor = true
        Me.GridView.Appearance.GroupButton.Options.UseForeColor = true
        Me.GridView.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.GridView.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.GridView.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupFooter.Options.UseBackColor = true
        Me.GridView.Appearance.GroupFooter.Options.UseBorderColor = true
        Me.GridView.Appearance.GroupFooter.Options.UseForeColor = true
        Me.GridView.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(185,Byte),Integer))
        Me.GridView.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221,Byte),Integer), CType(CType(236,Byte),Integer), CType(CType(254,Byte),Integer))
        Me.GridView.Appearance.GroupPanel.Options.UseBackColor = true
        Me.GridView.Appearance.GroupPanel.Options.UseForeColor = true
        Me.GridView.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.GridView.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.GridView.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8!, System.Drawing.FontStyle.Bold)
        Me.GridView.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupRow.Options.UseBackColor = true
        Me.GridView.Appearance.GroupRow.Options.UseBorderColor = true
        Me.GridView.Appearance.GroupRow.Options.UseFont = true
        Me.GridView.Appearance.GroupRow.Options.UseForeColor = true
        Me.GridView.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221,Byte),Integer), CType(CType(236,Byte),Integer), CType(CType(254,Byte),Integer))
        Me.GridView.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132,Byte),Integer), CType(CType(171,Byte),Integer), CType(CType(228,Byte),Integer))
        Me.GridView.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221,Byte),Integer), CType(CType(236,Byte),Integer), CType(CType(254,Byte),Integer))
        Me.GridView.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.HeaderPanel.Options.UseBackColor = true
        Me.GridView.Appearance.HeaderPanel.Options.UseBorderColor = true
        Me.GridView.Appearance.HeaderPanel.Options.UseForeColor = true
        Me.GridView.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106,Byte),Integer), CType(CType(153,Byte),Integer), CType(CType(228,Byte),Integer))
        Me.GridView.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.HideSelectionRow.Options.UseBackColor = true
        Me.GridView.Appearance.HideSelectionRow.Options.UseForeColor = true
        Me.GridView.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99,Byte),Integer), CType(CType(127,Byte),Integer), CType(CType(196,Byte),Integer))
        Me.GridView.Appearance.HorzLine.Options.UseBackColor = true
        Me.GridView.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.OddRow.Options.UseBackColor = true
        Me.GridView.Appearance.OddRow.Options.UseForeColor = true
        Me.GridView.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249,Byte),Integer), CType(CType(252,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.GridView.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88,Byte),Integer), CType(CType(129,Byte),Integer), CType(CType(185,Byte),Integer))
        Me.GridView.Appearance.Preview.Options.UseBackColor = true
        Me.GridView.Appearance.Preview.Options.UseForeColor = true
        Me.GridView.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.Row.Options.UseBackColor = true
        Me.GridView.Appearance.Row.Options.UseForeColor = true
        Me.GridView.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.RowSeparator.Options.UseBackColor = true
        Me.GridView.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(126,Byte),Integer), CType(CType(217,Byte),Integer))
        Me.GridView.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.SelectedRow.Options.UseBackColor = true
        Me.GridView.Appearance.SelectedRow.Options.UseForeColor = true
        Me.GridView.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99,Byte),Integer), CType(CType(127,Byte),Integer), CType(CType(196,Byte),Integer))
        Me.GridView.Appearance.VertLine.Options.UseBackColor = true
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Docno, Me.Days, Me.Personcode, Me.Personname, Me.Times})
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsBehavior.AutoPopulateColumns = false
        Me.GridView.OptionsCustomization.AllowGroup = false
        Me.GridView.OptionsView.EnableAppearanceEvenRow = true
        Me.GridView.OptionsView.EnableAppearanceOddRow = true
        Me.GridView.OptionsView.ShowGroupPanel = false
        Me.GridView.PaintStyleName = "Office2003"
        '
        'Docno
        '
        Me.Docno.Caption = "เลขที่เอกสาร"
        Me.Docno.FieldName = "Docno"
        Me.Docno.Name = "Docno"
        Me.Docno.OptionsColumn.AllowEdit = false
        Me.Docno.OptionsColumn.AllowFocus = false
        Me.Docno.OptionsColumn.FixedWidth = true
        Me.Docno.Visible = true
        Me.Docno.VisibleIndex = 2
        Me.Docno.Width = 90
        '
        'Days
        '
        Me.Days.Caption = "วันที่"
        Me.Days.FieldName = "Days"
        Me.Days.Name = "Days"
        Me.Days.OptionsColumn.AllowEdit = false
        Me.Days.OptionsColumn.AllowFocus = false
        Me.Days.OptionsColumn.FixedWidth = true
        Me.Days.Visible = true
        Me.Days.VisibleIndex = 0
        Me.Days.Width = 95
        '
        'Personcode
        '
        Me.Personcode.Caption = "รหัสช่าง"
        Me.Personcode.FieldName = "Personcode"
        Me.Personcode.Name = "Personcode"
        Me.Personcode.OptionsColumn.AllowEdit = false
        Me.Personcode.OptionsColumn.AllowFocus = false
        Me.Personcode.OptionsColumn.FixedWidth = true
        Me.Personcode.Visible = true
        Me.Personcode.VisibleIndex = 3
        Me.Personcode.Width = 96
        '
        'Personname
        '
        Me.Personname.Caption = "ชื่อช่าง"
        Me.Personname.FieldName = "Personname"
        Me.Personname.Name = "Personname"
        Me.Personname.OptionsColumn.AllowEdit = false
        Me.Personname.OptionsColumn.AllowFocus = false
        Me.Personname.OptionsColumn.FixedWidth = true
        Me.Personname.Visible = true
        Me.Personname.VisibleIndex = 4
        Me.Personname.Width = 450
        '
        'Times
        '
        Me.Times.Caption = "เวลา"
        Me.Times.FieldName = "Times"
        Me.Times.Name = "Times"
        Me.Times.OptionsColumn.AllowEdit = false
        Me.Times.OptionsColumn.AllowFocus = false
        Me.Times.Visible = true
        Me.Times.VisibleIndex = 1
        Me.Times.Width = 70
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"),System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripClear, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(874, 31)
        Me.ToolStrip.TabIndex = 26
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripClear
        '
        Me.ToolStripClear.Image = CType(resources.GetObject("ToolStripClear.Image"),System.Drawing.Image)
        Me.ToolStripClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Size = New System.Drawing.Size(74, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)"
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"),System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripExit.Text = "ออก (F9)"
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'GridControlDetail
        '
        Me.GridControlDetail.Location = New System.Drawing.Point(6, 403)
        Me.GridControlDetail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlDetail.MainView = Me.GridViewDetail
        Me.GridControlDetail.Name = "GridControlDetail"
        Me.GridControlDetail.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpMachine, Me.RpJobNo})
        Me.GridControlDetail.Size = New System.Drawing.Size(852, 105)
        Me.GridControlDetail.TabIndex = 28
        Me.GridControlDetail.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewDetail})
        '
        'GridViewDetail
        '
        Me.GridViewDetail.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221,Byte),Integer), CType(CType(236,Byte),Integer), CType(CType(254,Byte),Integer))
        Me.GridViewDetail.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132,Byte),Integer), CType(CType(171,Byte),Integer), CType(CType(228,Byte),Integer))
        Me.GridViewDetail.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221,Byte),Integer), CType(CType(236,Byte),Integer), CType(CType(254,Byte),Integer))
        Me.GridViewDetail.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDetail.Appearance.ColumnFilterButton.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.ColumnFilterButton.Options.UseBorderColor = true
        Me.GridViewDetail.Appearance.ColumnFilterButton.Options.UseForeColor = true
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247,Byte),Integer), CType(CType(251,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154,Byte),Integer), CType(CType(190,Byte),Integer), CType(CType(243,Byte),Integer))
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247,Byte),Integer), CType(CType(251,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = true
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.Options.UseForeColor = true
        Me.GridViewDetail.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewDetail.Appearance.Empty.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(215,Byte),Integer))
        Me.GridViewDetail.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.EvenRow.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.EvenRow.Options.UseForeColor = true
        Me.GridViewDetail.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221,Byte),Integer), CType(CType(236,Byte),Integer), CType(CType(254,Byte),Integer))
        Me.GridViewDetail.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132,Byte),Integer), CType(CType(171,Byte),Integer), CType(CType(228,Byte),Integer))
        Me.GridViewDetail.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221,Byte),Integer), CType(CType(236,Byte),Integer), CType(CType(254,Byte),Integer))
        Me.GridViewDetail.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDetail.Appearance.FilterCloseButton.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.FilterCloseButton.Options.UseBorderColor = true
        Me.GridViewDetail.Appearance.FilterCloseButton.Options.UseForeColor = true
        Me.GridViewDetail.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(185,Byte),Integer))
        Me.GridViewDetail.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.FilterPanel.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.FilterPanel.Options.UseForeColor = true
        Me.GridViewDetail.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59,Byte),Integer), CType(CType(97,Byte),Integer), CType(CType(156,Byte),Integer))
        Me.GridViewDetail.Appearance.FixedLine.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.FocusedCell.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.FocusedCell.Options.UseForeColor = true
        Me.GridViewDetail.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49,Byte),Integer), CType(CType(106,Byte),Integer), CType(CType(197,Byte),Integer))
        Me.GridViewDetail.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.FocusedRow.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.FocusedRow.Options.UseForeColor = true
        Me.GridViewDetail.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221,Byte),Integer), CType(CType(236,Byte),Integer), CType(CType(254,Byte),Integer))
        Me.GridViewDetail.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132,Byte),Integer), CType(CType(171,Byte),Integer), CType(CType(228,Byte),Integer))
        Me.GridViewDetail.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221,Byte),Integer), CType(CType(236,Byte),Integer), CType(CType(254,Byte),Integer))
        Me.GridViewDetail.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDetail.Appearance.FooterPanel.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.FooterPanel.Options.UseBorderColor = true
        Me.GridViewDetail.Appearance.FooterPanel.Options.UseForeColor = true
        Me.GridViewDetail.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.GridViewDetail.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.GridViewDetail.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.GroupButton.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.GroupButton.Options.UseBorderColor = true
        Me.GridViewDetail.Appearance.GroupButton.Options.UseForeColor = true
        Me.GridViewDetail.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.GridViewDetail.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.GridViewDetail.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.GroupFooter.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.GroupFooter.Options.UseBorderColor = true
        Me.GridViewDetail.Appearance.GroupFooter.Options.UseForeColor = true
        Me.GridViewDetail.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(109,Byte),Integer), CType(CType(185,Byte),Integer))
        Me.GridViewDetail.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221,Byte),Integer), CType(CType(236,Byte),Integer), CType(CType(254,Byte),Integer))
        Me.GridViewDetail.Appearance.GroupPanel.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.GroupPanel.Options.UseForeColor = true
        Me.GridViewDetail.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.GridViewDetail.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193,Byte),Integer), CType(CType(216,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.GridViewDetail.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8!, System.Drawing.FontStyle.Bold)
        Me.GridViewDetail.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.GroupRow.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.GroupRow.Options.UseBorderColor = true
        Me.GridViewDetail.Appearance.GroupRow.Options.UseFont = true
        Me.GridViewDetail.Appearance.GroupRow.Options.UseForeColor = true
        Me.GridViewDetail.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221,Byte),Integer), CType(CType(236,Byte),Integer), CType(CType(254,Byte),Integer))
        Me.GridViewDetail.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132,Byte),Integer), CType(CType(171,Byte),Integer), CType(CType(228,Byte),Integer))
        Me.GridViewDetail.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221,Byte),Integer), CType(CType(236,Byte),Integer), CType(CType(254,Byte),Integer))
        Me.GridViewDetail.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDetail.Appearance.HeaderPanel.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.HeaderPanel.Options.UseBorderColor = true
        Me.GridViewDetail.Appearance.HeaderPanel.Options.UseForeColor = true
        Me.GridViewDetail.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106,Byte),Integer), CType(CType(153,Byte),Integer), CType(CType(228,Byte),Integer))
        Me.GridViewDetail.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.HideSelectionRow.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.HideSelectionRow.Options.UseForeColor = true
        Me.GridViewDetail.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99,Byte),Integer), CType(CType(127,Byte),Integer), CType(CType(196,Byte),Integer))
        Me.GridViewDetail.Appearance.HorzLine.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.OddRow.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.OddRow.Options.UseForeColor = true
        Me.GridViewDetail.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249,Byte),Integer), CType(CType(252,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.GridViewDetail.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88,Byte),Integer), CType(CType(129,Byte),Integer), CType(CType(185,Byte),Integer))
        Me.GridViewDetail.Appearance.Preview.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.Preview.Options.UseForeColor = true
        Me.GridViewDetail.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.Row.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.Row.Options.UseForeColor = true
        Me.GridViewDetail.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.RowSeparator.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(126,Byte),Integer), CType(CType(217,Byte),Integer))
        Me.GridViewDetail.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.SelectedRow.Options.UseBackColor = true
        Me.GridViewDetail.Appearance.SelectedRow.Options.UseForeColor = true
        Me.GridViewDetail.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99,Byte),Integer), CType(CType(127,Byte),Integer), CType(CType(196,Byte),Integer))
        Me.GridViewDetail.Appearance.VertLine.Options.UseBackColor = true
        Me.GridViewDetail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Machinelocationcode, Me.JobNo, Me.Arcode, Me.Arname, Me.Artel, Me.Arfax, Me.Armobile, Me.Aremail, Me.Pdcode, Me.Brandcode, Me.Pdclass, Me.Machineno})
        Me.GridViewDetail.GridControl = Me.GridControlDetail
        Me.GridViewDetail.Name = "GridViewDetail"
        Me.GridViewDetail.OptionsBehavior.AutoPopulateColumns = false
        Me.GridViewDetail.OptionsCustomization.AllowColumnMoving = false
        Me.GridViewDetail.OptionsCustomization.AllowGroup = false
        Me.GridViewDetail.OptionsNavigation.AutoFocusNewRow = true
        Me.GridViewDetail.OptionsView.EnableAppearanceEvenRow = true
        Me.GridViewDetail.OptionsView.EnableAppearanceOddRow = true
        Me.GridViewDetail.OptionsView.ShowGroupPanel = false
        Me.GridViewDetail.OptionsView.ShowIndicator = false
        Me.GridViewDetail.PaintStyleName = "Office2003"
        '
        'Machinelocationcode
        '
        Me.Machinelocationcode.Caption = "สถานที่เก็บ"
        Me.Machinelocationcode.ColumnEdit = Me.RpMachine
        Me.Machinelocationcode.FieldName = "Machinelocationcode"
        Me.Machinelocationcode.Name = "Machinelocationcode"
        Me.Machinelocationcode.OptionsColumn.AllowEdit = false
        Me.Machinelocationcode.OptionsColumn.AllowFocus = false
        Me.Machinelocationcode.Width = 85
        '
        'RpMachine
        '
        Me.RpMachine.AutoHeight = false
        Me.RpMachine.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpMachine.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RpMachine.Name = "RpMachine"
        '
        'JobNo
        '
        Me.JobNo.Caption = "เลขที่ใบรับงาน"
        Me.JobNo.ColumnEdit = Me.RpJobNo
        Me.JobNo.FieldName = "JobNo"
        Me.JobNo.Name = "JobNo"
        Me.JobNo.OptionsColumn.AllowEdit = false
        Me.JobNo.OptionsColumn.AllowFocus = false
        Me.JobNo.Visible = true
        Me.JobNo.VisibleIndex = 0
        Me.JobNo.Width = 97
        '
        'RpJobNo
        '
        Me.RpJobNo.AutoHeight = false
        Me.RpJobNo.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpJobNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RpJobNo.Name = "RpJobNo"
        '
        'Arcode
        '
        Me.Arcode.Caption = "รหัสลูกค้า"
        Me.Arcode.FieldName = "Arcode"
        Me.Arcode.Name = "Arcode"
        Me.Arcode.OptionsColumn.AllowEdit = false
        Me.Arcode.OptionsColumn.AllowFocus = false
        Me.Arcode.Visible = true
        Me.Arcode.VisibleIndex = 1
        Me.Arcode.Width = 85
        '
        'Arname
        '
        Me.Arname.Caption = "ชื่อ"
        Me.Arname.FieldName = "Arname"
        Me.Arname.Name = "Arname"
        Me.Arname.OptionsColumn.AllowEdit = false
        Me.Arname.OptionsColumn.AllowFocus = false
        Me.Arname.Visible = true
        Me.Arname.VisibleIndex = 2
        Me.Arname.Width = 171
        '
        'Artel
        '
        Me.Artel.Caption = "เบอร์โทร"
        Me.Artel.FieldName = "Artel"
        Me.Artel.Name = "Artel"
        Me.Artel.OptionsColumn.AllowEdit = false
        Me.Artel.OptionsColumn.AllowFocus = false
        Me.Artel.Visible = true
        Me.Artel.VisibleIndex = 3
        Me.Artel.Width = 132
        '
        'Arfax
        '
        Me.Arfax.Caption = "แฟกซ์"
        Me.Arfax.FieldName = "Arfax"
        Me.Arfax.Name = "Arfax"
        '
        'Armobile
        '
        Me.Armobile.Caption = "มือถือ"
        Me.Armobile.FieldName = "Armobile"
        Me.Armobile.Name = "Armobile"
        '
        'Aremail
        '
        Me.Aremail.Caption = "E-mail"
        Me.Aremail.FieldName = "Aremail"
        Me.Aremail.Name = "Aremail"
        '
        'Pdcode
        '
        Me.Pdcode.Caption = "กลุ่มผลิตภัณฑ์"
        Me.Pdcode.FieldName = "Pdcode"
        Me.Pdcode.Name = "Pdcode"
        Me.Pdcode.Width = 96
        '
        'Brandcode
        '
        Me.Brandcode.Caption = "รหัสยี่ห้อ"
        Me.Brandcode.FieldName = "Brandcode"
        Me.Brandcode.Name = "Brandcode"
        Me.Brandcode.OptionsColumn.AllowEdit = false
        Me.Brandcode.OptionsColumn.AllowFocus = false
        Me.Brandcode.Visible = true
        Me.Brandcode.VisibleIndex = 4
        Me.Brandcode.Width = 121
        '
        'Pdclass
        '
        Me.Pdclass.Caption = "รุ่น"
        Me.Pdclass.FieldName = "Pdclass"
        Me.Pdclass.Name = "Pdclass"
        Me.Pdclass.OptionsColumn.AllowEdit = false
        Me.Pdclass.OptionsColumn.AllowFocus = false
        Me.Pdclass.Visible = true
        Me.Pdclass.VisibleIndex = 6
        Me.Pdclass.Width = 105
        '
        'Machineno
        '
        Me.Machineno.Caption = "เลขเครื่อง"
        Me.Machineno.FieldName = "Machineno"
        Me.Machineno.Name = "Machineno"
        Me.Machineno.OptionsColumn.AllowEdit = false
        Me.Machineno.OptionsColumn.AllowFocus = false
        Me.Machineno.Visible = true
        Me.Machineno.VisibleIndex = 5
        Me.Machineno.Width = 105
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
        Me.TabControl.TabIndex = 29
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.LbDes)
        Me.TabPage1.Controls.Add(Me.GridControlDetail)
        Me.TabPage1.Controls.Add(Me.BtnSeek)
        Me.TabPage1.Controls.Add(Me.GroupBox)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Controls.Add(Me.TxtEndday)
        Me.TabPage1.Controls.Add(Me.TxtBeginday)
        Me.TabPage1.Controls.Add(Me.LabelEnd)
        Me.TabPage1.Controls.Add(Me.LabelBegin)
        Me.TabPage1.Controls.Add(Me.TxtSeek)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(866, 513)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "เงื่อนไขการค้นหา"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        '
        'Frm_seekRC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.Location = New System.Drawing.Point(139, 77)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "Frm_seekRC"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ค้นหางานซ่อมเสร็จของช่าง"
        Me.GroupBox.ResumeLayout(false)
        Me.GroupBox.PerformLayout
        CType(Me.TxtBeginday.Properties.VistaTimeProperties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TxtBeginday.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TxtEndday.Properties.VistaTimeProperties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TxtEndday.Properties,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GridControl,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GridView,System.ComponentModel.ISupportInitialize).EndInit
        Me.ToolStrip.ResumeLayout(false)
        Me.ToolStrip.PerformLayout
        CType(Me.GridControlDetail,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GridViewDetail,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RpMachine,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RpJobNo,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabControl.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.TabPage1.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents RadioButton03 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton01 As System.Windows.Forms.RadioButton
    Friend WithEvents TxtSeek As System.Windows.Forms.TextBox
    Friend WithEvents LbDes As System.Windows.Forms.Label
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSeek As System.Windows.Forms.Button
    Friend WithEvents TxtBeginday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelBegin As System.Windows.Forms.Label
    Friend WithEvents LabelEnd As System.Windows.Forms.Label
    Friend WithEvents TxtEndday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents RadioButton02 As System.Windows.Forms.RadioButton
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Docno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Days As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Personcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Personname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Times As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents GridControlDetail As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewDetail As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Machinelocationcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpMachine As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents JobNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpJobNo As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Arcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Artel As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arfax As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Armobile As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Aremail As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Pdcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Brandcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Pdclass As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Machineno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class

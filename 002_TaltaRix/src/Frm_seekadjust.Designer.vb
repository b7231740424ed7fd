<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_seekadjust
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_seekadjust))
        Me.RadioButton03 = New System.Windows.Forms.RadioButton()
        Me.RadioButton01 = New System.Windows.Forms.RadioButton()
        Me.TxtSeek = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.RadioButton05 = New System.Windows.Forms.RadioButton()
        Me.RadioButton04 = New System.Windows.Forms.RadioButton()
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
        Me.Carcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Carregno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Personcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Personname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox.SuspendLayout()
        CType(Me.TxtBeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBeginday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtEndday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtEndday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RadioButton03
        '
        Me.RadioButton03.AutoSize = true
        Me.RadioButton03.Location = New System.Drawing.Point(15, 65)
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
        Me.TxtSeek.Location = New System.Drawing.Point(304, 71)
        Me.TxtSeek.Name = "TxtSeek"
        Me.TxtSeek.Size = New System.Drawing.Size(475, 20)
        Me.TxtSeek.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(301, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "รายละเอียดที่ต้องการค้นหา"
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.RadioButton05)
        Me.GroupBox.Controls.Add(Me.RadioButton04)
        Me.GroupBox.Controls.Add(Me.RadioButton02)
        Me.GroupBox.Controls.Add(Me.RadioButton03)
        Me.GroupBox.Controls.Add(Me.RadioButton01)
        Me.GroupBox.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(289, 89)
        Me.GroupBox.TabIndex = 14
        Me.GroupBox.TabStop = false
        '
        'RadioButton05
        '
        Me.RadioButton05.AutoSize = true
        Me.RadioButton05.Location = New System.Drawing.Point(174, 42)
        Me.RadioButton05.Name = "RadioButton05"
        Me.RadioButton05.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton05.TabIndex = 5
        Me.RadioButton05.Text = "ค้นจากรหัสรถ"
        Me.RadioButton05.UseVisualStyleBackColor = true
        '
        'RadioButton04
        '
        Me.RadioButton04.AutoSize = true
        Me.RadioButton04.Location = New System.Drawing.Point(174, 19)
        Me.RadioButton04.Name = "RadioButton04"
        Me.RadioButton04.Size = New System.Drawing.Size(110, 17)
        Me.RadioButton04.TabIndex = 4
        Me.RadioButton04.Text = "ค้นจากทะเบียนรถ"
        Me.RadioButton04.UseVisualStyleBackColor = true
        '
        'RadioButton02
        '
        Me.RadioButton02.AutoSize = true
        Me.RadioButton02.Location = New System.Drawing.Point(15, 42)
        Me.RadioButton02.Name = "RadioButton02"
        Me.RadioButton02.Size = New System.Drawing.Size(116, 17)
        Me.RadioButton02.TabIndex = 3
        Me.RadioButton02.Text = "ค้นจากชื่อผู้ปรับปรุง"
        Me.RadioButton02.UseVisualStyleBackColor = true
        '
        'BtnSeek
        '
        Me.BtnSeek.Image = CType(resources.GetObject("BtnSeek.Image"),System.Drawing.Image)
        Me.BtnSeek.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSeek.Location = New System.Drawing.Point(785, 60)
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
        Me.TxtBeginday.Location = New System.Drawing.Point(362, 71)
        Me.TxtBeginday.Name = "TxtBeginday"
        Me.TxtBeginday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBeginday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtBeginday.Size = New System.Drawing.Size(103, 20)
        Me.TxtBeginday.TabIndex = 19
        '
        'LabelBegin
        '
        Me.LabelBegin.AutoSize = true
        Me.LabelBegin.Location = New System.Drawing.Point(301, 74)
        Me.LabelBegin.Name = "LabelBegin"
        Me.LabelBegin.Size = New System.Drawing.Size(55, 13)
        Me.LabelBegin.TabIndex = 20
        Me.LabelBegin.Text = "ตั้งแต่วันที่"
        '
        'LabelEnd
        '
        Me.LabelEnd.AutoSize = true
        Me.LabelEnd.Location = New System.Drawing.Point(496, 74)
        Me.LabelEnd.Name = "LabelEnd"
        Me.LabelEnd.Size = New System.Drawing.Size(40, 13)
        Me.LabelEnd.TabIndex = 21
        Me.LabelEnd.Text = "ถึงวันที่"
        '
        'TxtEndday
        '
        Me.TxtEndday.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtEndday.Location = New System.Drawing.Point(542, 71)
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
        Me.GridControl.Size = New System.Drawing.Size(852, 405)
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
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Docno, Me.Days, Me.Carcode, Me.Carregno, Me.Personcode, Me.Personname})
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
        Me.Docno.VisibleIndex = 1
        Me.Docno.Width = 121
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
        'Carcode
        '
        Me.Carcode.Caption = "รหัสรถ"
        Me.Carcode.FieldName = "Carcode"
        Me.Carcode.Name = "Carcode"
        Me.Carcode.OptionsColumn.AllowEdit = false
        Me.Carcode.OptionsColumn.AllowFocus = false
        Me.Carcode.Visible = true
        Me.Carcode.VisibleIndex = 4
        Me.Carcode.Width = 128
        '
        'Carregno
        '
        Me.Carregno.Caption = "ทะเบียน"
        Me.Carregno.FieldName = "Carregno"
        Me.Carregno.Name = "Carregno"
        Me.Carregno.OptionsColumn.AllowEdit = false
        Me.Carregno.OptionsColumn.AllowFocus = false
        Me.Carregno.Visible = true
        Me.Carregno.VisibleIndex = 5
        Me.Carregno.Width = 157
        '
        'Personcode
        '
        Me.Personcode.Caption = "รหัสผู้คืน"
        Me.Personcode.FieldName = "Personcode"
        Me.Personcode.Name = "Personcode"
        Me.Personcode.OptionsColumn.AllowEdit = false
        Me.Personcode.OptionsColumn.AllowFocus = false
        Me.Personcode.OptionsColumn.FixedWidth = true
        Me.Personcode.Visible = true
        Me.Personcode.VisibleIndex = 2
        Me.Personcode.Width = 100
        '
        'Personname
        '
        Me.Personname.Caption = "ชื่อ "
        Me.Personname.FieldName = "Personname"
        Me.Personname.Name = "Personname"
        Me.Personname.OptionsColumn.AllowEdit = false
        Me.Personname.OptionsColumn.AllowFocus = false
        Me.Personname.OptionsColumn.FixedWidth = true
        Me.Personname.Visible = true
        Me.Personname.VisibleIndex = 3
        Me.Personname.Width = 200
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
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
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
        Me.TabControl.TabIndex = 27
        Me.TabControl.TabStop = false
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.GroupBox)
        Me.TabPage1.Controls.Add(Me.BtnSeek)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.TxtEndday)
        Me.TabPage1.Controls.Add(Me.TxtSeek)
        Me.TabPage1.Controls.Add(Me.LabelEnd)
        Me.TabPage1.Controls.Add(Me.TxtBeginday)
        Me.TabPage1.Controls.Add(Me.LabelBegin)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(866, 513)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "เงื่อนไขการค้นหา"
        '
        'Frm_seekadjust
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
        Me.Name = "Frm_seekadjust"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ค้นหาใบคืน สินค้า/อะไหล่"
        Me.GroupBox.ResumeLayout(false)
        Me.GroupBox.PerformLayout
        CType(Me.TxtBeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TxtBeginday.Properties, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TxtEndday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TxtEndday.Properties, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit
        Me.ToolStrip.ResumeLayout(false)
        Me.ToolStrip.PerformLayout
        Me.TabControl.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.TabPage1.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents RadioButton03 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton01 As System.Windows.Forms.RadioButton
    Friend WithEvents TxtSeek As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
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
    Friend WithEvents Carcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Carregno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RadioButton05 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton04 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
End Class

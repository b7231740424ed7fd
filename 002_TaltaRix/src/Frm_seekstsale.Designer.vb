<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_seekstsale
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_seekstsale))
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Stcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Stdes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Stquan = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Stcount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Locationmain = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SNtype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.LbSeek = New System.Windows.Forms.Label()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.TxtSeek = New System.Windows.Forms.TextBox()
        Me.BtnSeek = New System.Windows.Forms.Button()
        Me.LbCond = New System.Windows.Forms.Label()
        Me.ComboCond = New System.Windows.Forms.ComboBox()
        Me.LbStgroupcode = New System.Windows.Forms.Label()
        Me.ComboStgroupcode = New System.Windows.Forms.ComboBox()
        Me.ComboStlocation = New System.Windows.Forms.ComboBox()
        Me.LbStlocation = New System.Windows.Forms.Label()
        Me.GridControlLocation = New DevExpress.XtraGrid.GridControl()
        Me.GridViewLocation = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Stcode1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Locationcode1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Locationdes1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.StLayer1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.StBox1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.StChannel1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Locationquan1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LbLocationgrid = New System.Windows.Forms.Label()
        Me.LbSNgrid = New System.Windows.Forms.Label()
        Me.GridControlSN = New DevExpress.XtraGrid.GridControl()
        Me.GridViewSN = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Stcode2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Locationcode2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SNLayer2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SNBox2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SNChannel2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SN2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox.SuspendLayout()
        CType(Me.GridControlLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Stcode, Me.Stdes, Me.Stquan, Me.Stcount, Me.Locationmain, Me.SNtype})
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsBehavior.AutoPopulateColumns = False
        Me.GridView.OptionsCustomization.AllowColumnMoving = False
        Me.GridView.OptionsCustomization.AllowColumnResizing = False
        Me.GridView.OptionsCustomization.AllowGroup = False
        Me.GridView.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView.OptionsView.EnableAppearanceOddRow = True
        Me.GridView.OptionsView.ShowGroupPanel = False
        Me.GridView.PaintStyleName = "Office2003"
        '
        'Stcode
        '
        Me.Stcode.Caption = "รหัสสินค้า"
        Me.Stcode.FieldName = "Stcode"
        Me.Stcode.Name = "Stcode"
        Me.Stcode.OptionsColumn.AllowEdit = False
        Me.Stcode.OptionsColumn.AllowFocus = False
        Me.Stcode.Visible = True
        Me.Stcode.VisibleIndex = 0
        Me.Stcode.Width = 103
        '
        'Stdes
        '
        Me.Stdes.Caption = "รายละเอียด"
        Me.Stdes.FieldName = "Stdes"
        Me.Stdes.Name = "Stdes"
        Me.Stdes.OptionsColumn.AllowEdit = False
        Me.Stdes.OptionsColumn.AllowFocus = False
        Me.Stdes.Visible = True
        Me.Stdes.VisibleIndex = 1
        Me.Stdes.Width = 202
        '
        'Stquan
        '
        Me.Stquan.Caption = "จน.คงเหลือ"
        Me.Stquan.FieldName = "Stquan"
        Me.Stquan.Name = "Stquan"
        Me.Stquan.OptionsColumn.AllowEdit = False
        Me.Stquan.OptionsColumn.AllowFocus = False
        Me.Stquan.Visible = True
        Me.Stquan.VisibleIndex = 4
        Me.Stquan.Width = 91
        '
        'Stcount
        '
        Me.Stcount.Caption = "หน่วยนับหลัก"
        Me.Stcount.FieldName = "Stcount"
        Me.Stcount.Name = "Stcount"
        Me.Stcount.OptionsColumn.AllowEdit = False
        Me.Stcount.OptionsColumn.AllowFocus = False
        Me.Stcount.Visible = True
        Me.Stcount.VisibleIndex = 2
        Me.Stcount.Width = 91
        '
        'Locationmain
        '
        Me.Locationmain.Caption = "รหัสคลังหลัก"
        Me.Locationmain.FieldName = "Locationmain"
        Me.Locationmain.Name = "Locationmain"
        Me.Locationmain.OptionsColumn.AllowEdit = False
        Me.Locationmain.OptionsColumn.AllowFocus = False
        Me.Locationmain.Visible = True
        Me.Locationmain.VisibleIndex = 3
        Me.Locationmain.Width = 91
        '
        'SNtype
        '
        Me.SNtype.Caption = "S/N"
        Me.SNtype.FieldName = "SNtype"
        Me.SNtype.Name = "SNtype"
        Me.SNtype.OptionsColumn.AllowEdit = False
        Me.SNtype.OptionsColumn.AllowFocus = False
        Me.SNtype.Visible = True
        Me.SNtype.VisibleIndex = 5
        Me.SNtype.Width = 50
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(6, 106)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.Size = New System.Drawing.Size(852, 181)
        Me.GridControl.TabIndex = 3
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView})
        '
        'LbSeek
        '
        Me.LbSeek.AutoSize = True
        Me.LbSeek.Location = New System.Drawing.Point(357, 64)
        Me.LbSeek.Name = "LbSeek"
        Me.LbSeek.Size = New System.Drawing.Size(131, 13)
        Me.LbSeek.TabIndex = 34
        Me.LbSeek.Text = "รายละเอียดที่ต้องการค้นหา"
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.RadioButton4)
        Me.GroupBox.Controls.Add(Me.RadioButton5)
        Me.GroupBox.Controls.Add(Me.RadioButton3)
        Me.GroupBox.Controls.Add(Me.RadioButton2)
        Me.GroupBox.Controls.Add(Me.RadioButton1)
        Me.GroupBox.Location = New System.Drawing.Point(2, 3)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(349, 97)
        Me.GroupBox.TabIndex = 31
        Me.GroupBox.TabStop = False
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(197, 19)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(130, 17)
        Me.RadioButton4.TabIndex = 4
        Me.RadioButton4.Text = "ค้นจาก Series Number"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(197, 42)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(115, 17)
        Me.RadioButton5.TabIndex = 3
        Me.RadioButton5.Text = "ค้นหาจากรหัสสินค้า"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(15, 65)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(129, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "ค้นหาจากรหัสรุ่นสินค้า"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(15, 42)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(135, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "ค้นหาจากรหัสยี่ห้อสินค้า"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(15, 19)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(124, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "ค้นหาจากรายละเอียด"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'TxtSeek
        '
        Me.TxtSeek.Location = New System.Drawing.Point(357, 80)
        Me.TxtSeek.Name = "TxtSeek"
        Me.TxtSeek.Size = New System.Drawing.Size(420, 20)
        Me.TxtSeek.TabIndex = 1
        '
        'BtnSeek
        '
        Me.BtnSeek.Image = CType(resources.GetObject("BtnSeek.Image"), System.Drawing.Image)
        Me.BtnSeek.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSeek.Location = New System.Drawing.Point(783, 65)
        Me.BtnSeek.Name = "BtnSeek"
        Me.BtnSeek.Size = New System.Drawing.Size(75, 35)
        Me.BtnSeek.TabIndex = 2
        Me.BtnSeek.Text = "ค้น (F7)"
        Me.BtnSeek.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSeek.UseVisualStyleBackColor = True
        '
        'LbCond
        '
        Me.LbCond.AutoSize = True
        Me.LbCond.Location = New System.Drawing.Point(357, 18)
        Me.LbCond.Name = "LbCond"
        Me.LbCond.Size = New System.Drawing.Size(53, 13)
        Me.LbCond.TabIndex = 36
        Me.LbCond.Text = "ค้นหาตาม"
        '
        'ComboCond
        '
        Me.ComboCond.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCond.FormattingEnabled = True
        Me.ComboCond.Items.AddRange(New Object() {"ทั้งหมด", "1 = ชื่อสินค้า", "2 = ชื่อเรียก"})
        Me.ComboCond.Location = New System.Drawing.Point(357, 34)
        Me.ComboCond.Name = "ComboCond"
        Me.ComboCond.Size = New System.Drawing.Size(141, 21)
        Me.ComboCond.TabIndex = 4
        '
        'LbStgroupcode
        '
        Me.LbStgroupcode.AutoSize = True
        Me.LbStgroupcode.Location = New System.Drawing.Point(677, 18)
        Me.LbStgroupcode.Name = "LbStgroupcode"
        Me.LbStgroupcode.Size = New System.Drawing.Size(111, 13)
        Me.LbStgroupcode.TabIndex = 38
        Me.LbStgroupcode.Text = "กลุ่มสินค้าที่ต้องการค้น"
        '
        'ComboStgroupcode
        '
        Me.ComboStgroupcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboStgroupcode.FormattingEnabled = True
        Me.ComboStgroupcode.Location = New System.Drawing.Point(680, 34)
        Me.ComboStgroupcode.Name = "ComboStgroupcode"
        Me.ComboStgroupcode.Size = New System.Drawing.Size(178, 21)
        Me.ComboStgroupcode.TabIndex = 5
        '
        'ComboStlocation
        '
        Me.ComboStlocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboStlocation.FormattingEnabled = True
        Me.ComboStlocation.Location = New System.Drawing.Point(504, 34)
        Me.ComboStlocation.Name = "ComboStlocation"
        Me.ComboStlocation.Size = New System.Drawing.Size(170, 21)
        Me.ComboStlocation.TabIndex = 39
        '
        'LbStlocation
        '
        Me.LbStlocation.AutoSize = True
        Me.LbStlocation.Location = New System.Drawing.Point(501, 18)
        Me.LbStlocation.Name = "LbStlocation"
        Me.LbStlocation.Size = New System.Drawing.Size(109, 13)
        Me.LbStlocation.TabIndex = 40
        Me.LbStlocation.Text = "คลังสินค้าที่ต้องการค้น"
        '
        'GridControlLocation
        '
        Me.GridControlLocation.Location = New System.Drawing.Point(6, 306)
        Me.GridControlLocation.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlLocation.MainView = Me.GridViewLocation
        Me.GridControlLocation.Name = "GridControlLocation"
        Me.GridControlLocation.Size = New System.Drawing.Size(852, 93)
        Me.GridControlLocation.TabIndex = 41
        Me.GridControlLocation.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewLocation})
        '
        'GridViewLocation
        '
        Me.GridViewLocation.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLocation.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewLocation.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLocation.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewLocation.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewLocation.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewLocation.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewLocation.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewLocation.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewLocation.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewLocation.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewLocation.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewLocation.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewLocation.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewLocation.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewLocation.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewLocation.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewLocation.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewLocation.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLocation.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewLocation.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLocation.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewLocation.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewLocation.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewLocation.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewLocation.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewLocation.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewLocation.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewLocation.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewLocation.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewLocation.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewLocation.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewLocation.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewLocation.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewLocation.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewLocation.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLocation.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewLocation.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLocation.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewLocation.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewLocation.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewLocation.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewLocation.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewLocation.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewLocation.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewLocation.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewLocation.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewLocation.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewLocation.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewLocation.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewLocation.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewLocation.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewLocation.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewLocation.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLocation.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewLocation.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewLocation.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewLocation.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewLocation.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewLocation.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewLocation.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewLocation.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewLocation.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLocation.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewLocation.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewLocation.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewLocation.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewLocation.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewLocation.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewLocation.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewLocation.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewLocation.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewLocation.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewLocation.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewLocation.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewLocation.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewLocation.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewLocation.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewLocation.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewLocation.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewLocation.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewLocation.Appearance.Row.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.Row.Options.UseForeColor = True
        Me.GridViewLocation.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewLocation.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewLocation.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewLocation.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewLocation.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewLocation.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewLocation.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewLocation.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Stcode1, Me.Locationcode1, Me.Locationdes1, Me.StLayer1, Me.StBox1, Me.StChannel1, Me.Locationquan1})
        Me.GridViewLocation.GridControl = Me.GridControlLocation
        Me.GridViewLocation.Name = "GridViewLocation"
        Me.GridViewLocation.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewLocation.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewLocation.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewLocation.OptionsCustomization.AllowGroup = False
        Me.GridViewLocation.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewLocation.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewLocation.OptionsView.ShowGroupPanel = False
        Me.GridViewLocation.PaintStyleName = "Office2003"
        '
        'Stcode1
        '
        Me.Stcode1.Caption = "รหัสสินค้า"
        Me.Stcode1.FieldName = "Stcode"
        Me.Stcode1.Name = "Stcode1"
        Me.Stcode1.OptionsColumn.AllowEdit = False
        Me.Stcode1.OptionsColumn.AllowFocus = False
        Me.Stcode1.Visible = True
        Me.Stcode1.VisibleIndex = 0
        Me.Stcode1.Width = 146
        '
        'Locationcode1
        '
        Me.Locationcode1.Caption = "รหัสคลังสินค้า"
        Me.Locationcode1.FieldName = "Locationcode"
        Me.Locationcode1.Name = "Locationcode1"
        Me.Locationcode1.OptionsColumn.AllowEdit = False
        Me.Locationcode1.OptionsColumn.AllowFocus = False
        Me.Locationcode1.Visible = True
        Me.Locationcode1.VisibleIndex = 1
        Me.Locationcode1.Width = 150
        '
        'Locationdes1
        '
        Me.Locationdes1.Caption = "รายละเอียดคลังสินค้า"
        Me.Locationdes1.FieldName = "Locationdes"
        Me.Locationdes1.Name = "Locationdes1"
        Me.Locationdes1.OptionsColumn.AllowEdit = False
        Me.Locationdes1.OptionsColumn.AllowFocus = False
        Me.Locationdes1.Visible = True
        Me.Locationdes1.VisibleIndex = 2
        Me.Locationdes1.Width = 150
        '
        'StLayer1
        '
        Me.StLayer1.Caption = "ชั้น"
        Me.StLayer1.FieldName = "StLayer"
        Me.StLayer1.Name = "StLayer1"
        Me.StLayer1.OptionsColumn.AllowEdit = False
        Me.StLayer1.OptionsColumn.AllowFocus = False
        Me.StLayer1.Visible = True
        Me.StLayer1.VisibleIndex = 3
        Me.StLayer1.Width = 100
        '
        'StBox1
        '
        Me.StBox1.Caption = "กล่อง"
        Me.StBox1.FieldName = "StBox"
        Me.StBox1.Name = "StBox1"
        Me.StBox1.OptionsColumn.AllowEdit = False
        Me.StBox1.OptionsColumn.AllowFocus = False
        Me.StBox1.Visible = True
        Me.StBox1.VisibleIndex = 4
        Me.StBox1.Width = 100
        '
        'StChannel1
        '
        Me.StChannel1.Caption = "ช่อง"
        Me.StChannel1.FieldName = "StChannel"
        Me.StChannel1.Name = "StChannel1"
        Me.StChannel1.OptionsColumn.AllowEdit = False
        Me.StChannel1.OptionsColumn.AllowFocus = False
        Me.StChannel1.Visible = True
        Me.StChannel1.VisibleIndex = 5
        Me.StChannel1.Width = 100
        '
        'Locationquan1
        '
        Me.Locationquan1.Caption = "จำนวนคงเหลือ"
        Me.Locationquan1.FieldName = "Locationquan"
        Me.Locationquan1.Name = "Locationquan1"
        Me.Locationquan1.OptionsColumn.AllowEdit = False
        Me.Locationquan1.OptionsColumn.AllowFocus = False
        Me.Locationquan1.Visible = True
        Me.Locationquan1.VisibleIndex = 6
        Me.Locationquan1.Width = 175
        '
        'LbLocationgrid
        '
        Me.LbLocationgrid.AutoSize = True
        Me.LbLocationgrid.Location = New System.Drawing.Point(4, 290)
        Me.LbLocationgrid.Name = "LbLocationgrid"
        Me.LbLocationgrid.Size = New System.Drawing.Size(92, 13)
        Me.LbLocationgrid.TabIndex = 42
        Me.LbLocationgrid.Text = "สินค้าแยกตามคลัง"
        '
        'LbSNgrid
        '
        Me.LbSNgrid.AutoSize = True
        Me.LbSNgrid.Location = New System.Drawing.Point(3, 402)
        Me.LbSNgrid.Name = "LbSNgrid"
        Me.LbSNgrid.Size = New System.Drawing.Size(146, 13)
        Me.LbSNgrid.TabIndex = 44
        Me.LbSNgrid.Text = "สินค้าแยกตาม Series Number"
        '
        'GridControlSN
        '
        Me.GridControlSN.Location = New System.Drawing.Point(6, 418)
        Me.GridControlSN.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlSN.MainView = Me.GridViewSN
        Me.GridControlSN.Name = "GridControlSN"
        Me.GridControlSN.Size = New System.Drawing.Size(852, 88)
        Me.GridControlSN.TabIndex = 43
        Me.GridControlSN.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewSN})
        '
        'GridViewSN
        '
        Me.GridViewSN.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSN.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSN.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSN.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSN.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSN.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewSN.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewSN.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewSN.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSN.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewSN.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSN.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewSN.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSN.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewSN.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewSN.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewSN.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewSN.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewSN.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewSN.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSN.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewSN.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewSN.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSN.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSN.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSN.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSN.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSN.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewSN.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewSN.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewSN.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewSN.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewSN.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewSN.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewSN.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewSN.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewSN.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewSN.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewSN.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewSN.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewSN.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewSN.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewSN.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewSN.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewSN.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSN.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSN.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSN.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewSN.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSN.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewSN.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewSN.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewSN.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSN.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSN.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSN.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewSN.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewSN.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewSN.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSN.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSN.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewSN.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewSN.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewSN.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewSN.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewSN.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSN.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewSN.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewSN.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSN.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSN.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewSN.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSN.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewSN.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewSN.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewSN.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewSN.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSN.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSN.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSN.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewSN.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSN.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewSN.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewSN.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewSN.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSN.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewSN.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewSN.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewSN.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewSN.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewSN.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewSN.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSN.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewSN.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewSN.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSN.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewSN.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewSN.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewSN.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewSN.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewSN.Appearance.Row.Options.UseBackColor = True
        Me.GridViewSN.Appearance.Row.Options.UseForeColor = True
        Me.GridViewSN.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewSN.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewSN.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewSN.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewSN.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewSN.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewSN.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewSN.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewSN.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Stcode2, Me.Locationcode2, Me.SNLayer2, Me.SNBox2, Me.SNChannel2, Me.SN2})
        Me.GridViewSN.GridControl = Me.GridControlSN
        Me.GridViewSN.Name = "GridViewSN"
        Me.GridViewSN.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewSN.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewSN.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewSN.OptionsCustomization.AllowGroup = False
        Me.GridViewSN.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewSN.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewSN.OptionsView.ShowGroupPanel = False
        Me.GridViewSN.PaintStyleName = "Office2003"
        '
        'Stcode2
        '
        Me.Stcode2.Caption = "รหัสสินค้า"
        Me.Stcode2.FieldName = "Stcode"
        Me.Stcode2.Name = "Stcode2"
        Me.Stcode2.OptionsColumn.AllowEdit = False
        Me.Stcode2.OptionsColumn.AllowFocus = False
        Me.Stcode2.Visible = True
        Me.Stcode2.VisibleIndex = 0
        Me.Stcode2.Width = 117
        '
        'Locationcode2
        '
        Me.Locationcode2.Caption = "รหัสคลังสินค้า"
        Me.Locationcode2.FieldName = "Locationcode"
        Me.Locationcode2.Name = "Locationcode2"
        Me.Locationcode2.OptionsColumn.AllowEdit = False
        Me.Locationcode2.OptionsColumn.AllowFocus = False
        Me.Locationcode2.Visible = True
        Me.Locationcode2.VisibleIndex = 1
        Me.Locationcode2.Width = 117
        '
        'SNLayer2
        '
        Me.SNLayer2.Caption = "ชั้น"
        Me.SNLayer2.FieldName = "SNLayer"
        Me.SNLayer2.Name = "SNLayer2"
        Me.SNLayer2.OptionsColumn.AllowEdit = False
        Me.SNLayer2.OptionsColumn.AllowFocus = False
        Me.SNLayer2.Visible = True
        Me.SNLayer2.VisibleIndex = 2
        Me.SNLayer2.Width = 100
        '
        'SNBox2
        '
        Me.SNBox2.Caption = "กล่อง"
        Me.SNBox2.FieldName = "SNBox"
        Me.SNBox2.Name = "SNBox2"
        Me.SNBox2.OptionsColumn.AllowEdit = False
        Me.SNBox2.OptionsColumn.AllowFocus = False
        Me.SNBox2.Visible = True
        Me.SNBox2.VisibleIndex = 3
        Me.SNBox2.Width = 100
        '
        'SNChannel2
        '
        Me.SNChannel2.Caption = "ช่อง"
        Me.SNChannel2.FieldName = "SNChannel"
        Me.SNChannel2.Name = "SNChannel2"
        Me.SNChannel2.OptionsColumn.AllowEdit = False
        Me.SNChannel2.OptionsColumn.AllowFocus = False
        Me.SNChannel2.Visible = True
        Me.SNChannel2.VisibleIndex = 4
        Me.SNChannel2.Width = 100
        '
        'SN2
        '
        Me.SN2.Caption = "หมายเลข Series Number"
        Me.SN2.FieldName = "SN"
        Me.SN2.Name = "SN2"
        Me.SN2.OptionsColumn.AllowEdit = False
        Me.SN2.OptionsColumn.AllowFocus = False
        Me.SN2.Visible = True
        Me.SN2.VisibleIndex = 5
        Me.SN2.Width = 267
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripClear, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(874, 31)
        Me.ToolStrip.TabIndex = 45
        Me.ToolStrip.Text = "เพิ่ม"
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
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(874, 540)
        Me.TabControl.TabIndex = 46
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.LbCond)
        Me.TabPage1.Controls.Add(Me.BtnSeek)
        Me.TabPage1.Controls.Add(Me.LbSNgrid)
        Me.TabPage1.Controls.Add(Me.TxtSeek)
        Me.TabPage1.Controls.Add(Me.GridControlSN)
        Me.TabPage1.Controls.Add(Me.GroupBox)
        Me.TabPage1.Controls.Add(Me.LbLocationgrid)
        Me.TabPage1.Controls.Add(Me.LbSeek)
        Me.TabPage1.Controls.Add(Me.GridControlLocation)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Controls.Add(Me.ComboStlocation)
        Me.TabPage1.Controls.Add(Me.ComboCond)
        Me.TabPage1.Controls.Add(Me.LbStlocation)
        Me.TabPage1.Controls.Add(Me.LbStgroupcode)
        Me.TabPage1.Controls.Add(Me.ComboStgroupcode)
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
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        '
        'Frm_seekstsale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_seekstsale"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ค้นหารหัสสินค้า"
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        CType(Me.GridControlLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewSN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Stcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Stdes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents LbSeek As System.Windows.Forms.Label
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents TxtSeek As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeek As System.Windows.Forms.Button
    Friend WithEvents LbCond As System.Windows.Forms.Label
    Friend WithEvents ComboCond As System.Windows.Forms.ComboBox
    Friend WithEvents Stquan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Stcount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LbStgroupcode As System.Windows.Forms.Label
    Friend WithEvents ComboStgroupcode As System.Windows.Forms.ComboBox
    Friend WithEvents ComboStlocation As System.Windows.Forms.ComboBox
    Friend WithEvents LbStlocation As System.Windows.Forms.Label
    Friend WithEvents GridControlLocation As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewLocation As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Stcode1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Locationcode1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Locationdes1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Locationquan1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LbLocationgrid As System.Windows.Forms.Label
    Friend WithEvents Locationmain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LbSNgrid As System.Windows.Forms.Label
    Friend WithEvents GridControlSN As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewSN As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Stcode2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Locationcode2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SN2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents SNtype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents StLayer1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents StBox1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents StChannel1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SNLayer2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SNBox2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SNChannel2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
End Class

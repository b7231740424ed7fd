<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_personcard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_personcard))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TxtCardno = New System.Windows.Forms.TextBox()
        Me.ComboItem = New System.Windows.Forms.ComboBox()
        Me.ChkType = New System.Windows.Forms.CheckBox()
        Me.BtnRemoveItem = New System.Windows.Forms.Button()
        Me.BtnAddItem = New System.Windows.Forms.Button()
        Me.GridControlPerson = New DevExpress.XtraGrid.GridControl()
        Me.GridViewPerson = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Personcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpPersoncode = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Personname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Labor = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Commition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.LbNo = New System.Windows.Forms.Label()
        Me.LbCondition = New System.Windows.Forms.Label()
        Me.ComboCondition = New System.Windows.Forms.ComboBox()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GridControlPerson, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewPerson, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpPersoncode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnOK
        '
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Image = CType(resources.GetObject("BtnOK.Image"), System.Drawing.Image)
        Me.BtnOK.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnOK.Location = New System.Drawing.Point(8, 325)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(295, 54)
        Me.BtnOK.TabIndex = 279
        Me.BtnOK.Text = "ตกลง"
        Me.BtnOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.ForeColor = System.Drawing.Color.Black
        Me.BtnExit.Image = CType(resources.GetObject("BtnExit.Image"), System.Drawing.Image)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnExit.Location = New System.Drawing.Point(309, 325)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(273, 54)
        Me.BtnExit.TabIndex = 280
        Me.BtnExit.Text = "ยกเลิก"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(599, 413)
        Me.TabControl.TabIndex = 282
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.TxtCardno)
        Me.TabPage1.Controls.Add(Me.ComboItem)
        Me.TabPage1.Controls.Add(Me.ChkType)
        Me.TabPage1.Controls.Add(Me.BtnRemoveItem)
        Me.TabPage1.Controls.Add(Me.BtnAddItem)
        Me.TabPage1.Controls.Add(Me.GridControlPerson)
        Me.TabPage1.Controls.Add(Me.LbNo)
        Me.TabPage1.Controls.Add(Me.LbCondition)
        Me.TabPage1.Controls.Add(Me.ComboCondition)
        Me.TabPage1.Controls.Add(Me.BtnExit)
        Me.TabPage1.Controls.Add(Me.BtnOK)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(591, 386)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ข้อมูลช่าง"
        '
        'TxtCardno
        '
        Me.TxtCardno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCardno.Location = New System.Drawing.Point(445, 296)
        Me.TxtCardno.MaxLength = 30
        Me.TxtCardno.Name = "TxtCardno"
        Me.TxtCardno.Size = New System.Drawing.Size(139, 20)
        Me.TxtCardno.TabIndex = 388
        '
        'ComboItem
        '
        Me.ComboItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboItem.FormattingEnabled = True
        Me.ComboItem.Location = New System.Drawing.Point(321, 12)
        Me.ComboItem.Name = "ComboItem"
        Me.ComboItem.Size = New System.Drawing.Size(87, 21)
        Me.ComboItem.TabIndex = 387
        '
        'ChkType
        '
        Me.ChkType.AutoSize = True
        Me.ChkType.Checked = True
        Me.ChkType.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkType.Location = New System.Drawing.Point(460, 14)
        Me.ChkType.Name = "ChkType"
        Me.ChkType.Size = New System.Drawing.Size(125, 17)
        Me.ChkType.TabIndex = 386
        Me.ChkType.Text = "เฉพาะที่ค้างให้บริการ"
        Me.ChkType.UseVisualStyleBackColor = True
        '
        'BtnRemoveItem
        '
        Me.BtnRemoveItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveItem.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveItem.Location = New System.Drawing.Point(39, 296)
        Me.BtnRemoveItem.Name = "BtnRemoveItem"
        Me.BtnRemoveItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveItem.TabIndex = 385
        Me.BtnRemoveItem.TabStop = False
        Me.BtnRemoveItem.Text = "-"
        Me.BtnRemoveItem.UseVisualStyleBackColor = True
        '
        'BtnAddItem
        '
        Me.BtnAddItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddItem.ForeColor = System.Drawing.Color.Blue
        Me.BtnAddItem.Location = New System.Drawing.Point(6, 296)
        Me.BtnAddItem.Name = "BtnAddItem"
        Me.BtnAddItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddItem.TabIndex = 384
        Me.BtnAddItem.TabStop = False
        Me.BtnAddItem.Text = "+"
        Me.BtnAddItem.UseVisualStyleBackColor = True
        '
        'GridControlPerson
        '
        Me.GridControlPerson.Location = New System.Drawing.Point(6, 42)
        Me.GridControlPerson.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlPerson.MainView = Me.GridViewPerson
        Me.GridControlPerson.Name = "GridControlPerson"
        Me.GridControlPerson.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpPersoncode, Me.RepositoryItemCalcEdit1, Me.RepositoryItemCalcEdit2})
        Me.GridControlPerson.Size = New System.Drawing.Size(578, 248)
        Me.GridControlPerson.TabIndex = 383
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
        Me.GridViewPerson.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Personcode, Me.Personname, Me.Labor, Me.Commition})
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
        'Personcode
        '
        Me.Personcode.Caption = "รหัช่าง"
        Me.Personcode.ColumnEdit = Me.RpPersoncode
        Me.Personcode.FieldName = "Personcode"
        Me.Personcode.Name = "Personcode"
        Me.Personcode.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Personcode.OptionsFilter.AllowAutoFilter = False
        Me.Personcode.OptionsFilter.AllowFilter = False
        Me.Personcode.Visible = True
        Me.Personcode.VisibleIndex = 0
        Me.Personcode.Width = 116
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
        Me.Personname.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Personname.OptionsFilter.AllowAutoFilter = False
        Me.Personname.OptionsFilter.AllowFilter = False
        Me.Personname.Visible = True
        Me.Personname.VisibleIndex = 1
        Me.Personname.Width = 254
        '
        'Labor
        '
        Me.Labor.Caption = "ค่าแรง"
        Me.Labor.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.Labor.DisplayFormat.FormatString = "n2"
        Me.Labor.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Labor.FieldName = "Labor"
        Me.Labor.Name = "Labor"
        Me.Labor.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Labor.OptionsFilter.AllowAutoFilter = False
        Me.Labor.OptionsFilter.AllowFilter = False
        Me.Labor.Visible = True
        Me.Labor.VisibleIndex = 2
        Me.Labor.Width = 102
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
        Me.Commition.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Commition.OptionsFilter.AllowAutoFilter = False
        Me.Commition.OptionsFilter.AllowFilter = False
        Me.Commition.Visible = True
        Me.Commition.VisibleIndex = 3
        Me.Commition.Width = 104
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
        'LbNo
        '
        Me.LbNo.AutoSize = True
        Me.LbNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbNo.Location = New System.Drawing.Point(245, 15)
        Me.LbNo.Name = "LbNo"
        Me.LbNo.Size = New System.Drawing.Size(39, 13)
        Me.LbNo.TabIndex = 380
        Me.LbNo.Text = "ลำดับที่"
        '
        'LbCondition
        '
        Me.LbCondition.AutoSize = True
        Me.LbCondition.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCondition.Location = New System.Drawing.Point(10, 15)
        Me.LbCondition.Name = "LbCondition"
        Me.LbCondition.Size = New System.Drawing.Size(43, 13)
        Me.LbCondition.TabIndex = 371
        Me.LbCondition.Text = "เงื่อนไข"
        '
        'ComboCondition
        '
        Me.ComboCondition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCondition.FormattingEnabled = True
        Me.ComboCondition.Items.AddRange(New Object() {"ALL", "เฉพาะลำดับ"})
        Me.ComboCondition.Location = New System.Drawing.Point(71, 12)
        Me.ComboCondition.Name = "ComboCondition"
        Me.ComboCondition.Size = New System.Drawing.Size(168, 21)
        Me.ComboCondition.TabIndex = 370
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        '
        'Frm_personcard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(599, 413)
        Me.Controls.Add(Me.TabControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_personcard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "กำหนดช่างที่ให้บริการ"
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.GridControlPerson, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewPerson, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpPersoncode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents LbCondition As System.Windows.Forms.Label
    Friend WithEvents ComboCondition As System.Windows.Forms.ComboBox
    Friend WithEvents LbNo As System.Windows.Forms.Label
    Friend WithEvents GridControlPerson As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewPerson As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Personcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpPersoncode As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Personname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents BtnRemoveItem As System.Windows.Forms.Button
    Friend WithEvents BtnAddItem As System.Windows.Forms.Button
    Friend WithEvents ChkType As System.Windows.Forms.CheckBox
    Friend WithEvents Labor As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Commition As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ComboItem As System.Windows.Forms.ComboBox
    Friend WithEvents TxtCardno As System.Windows.Forms.TextBox
End Class

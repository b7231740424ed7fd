Partial Class Frm_job
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_job))
        Me.LbTotalamount.Size = New System.Drawing.Size(44, 13)
        Me.LbTotalamount.TabIndex = 301
        Me.LbTotalamount.Text = "รวมเงิน"
        '
        'BtnRemoveitem
        '
        Me.BtnRemoveitem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveitem.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveitem.Location = New System.Drawing.Point(42, 457)
        Me.BtnRemoveitem.Name = "BtnRemoveitem"
        Me.BtnRemoveitem.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveitem.TabIndex = 292
        Me.BtnRemoveitem.TabStop = False
        Me.BtnRemoveitem.Text = "-"
        Me.BtnRemoveitem.UseVisualStyleBackColor = True
        '
        'BtnAdditem
        '
        Me.BtnAdditem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditem.ForeColor = System.Drawing.Color.Blue
        Me.BtnAdditem.Location = New System.Drawing.Point(8, 457)
        Me.BtnAdditem.Name = "BtnAdditem"
        Me.BtnAdditem.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditem.TabIndex = 291
        Me.BtnAdditem.TabStop = False
        Me.BtnAdditem.Text = "+"
        Me.BtnAdditem.UseVisualStyleBackColor = True
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(8, 242)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox, Me.RpStcode, Me.RpStcount, Me.RpQuan, Me.RepositoryItemCalcEdit5, Me.RepositoryItemCalcEdit6, Me.RepositoryItemDateEdit1, Me.RepositoryItemCalcEdit7, Me.RepositoryItemCalcEdit8, Me.RpAmount, Me.RpLocationmain, Me.RepositoryItemComboBox2, Me.RepositoryItemComboBox3, Me.RpReduceitem, Me.RpJobNo, Me.RePrice, Me.RpStSN})
        Me.GridControl.Size = New System.Drawing.Size(850, 209)
        Me.GridControl.TabIndex = 21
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
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Docno, Me.Item, Me.Stcode, Me.Stdes, Me.Stitem, Me.Stcount, Me.Locationmain, Me.Stcut, Me.Layer, Me.Box, Me.Channel, Me.Cuttype, Me.Costtype, Me.SNtype, Me.SN, Me.Quan, Me.Cutquan, Me.Cost, Me.Price, Me.Sumcost, Me.Sumprice, Me.Reduceitempercent, Me.Reduceitem, Me.Amount, Me.Sttype, Me.Docref, Me.Docrefno, Me.Repairposition})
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
        Me.Docno.FieldName = "Docno"
        Me.Docno.Name = "Docno"
        Me.Docno.Width = 59
        '
        'Item
        '
        Me.Item.Caption = "No."
        Me.Item.FieldName = "Item"
        Me.Item.Name = "Item"
        Me.Item.Width = 40
        '
        'Stcode
        '
        Me.Stcode.Caption = "รหัส"
        Me.Stcode.ColumnEdit = Me.RpStcode
        Me.Stcode.FieldName = "Stcode"
        Me.Stcode.Name = "Stcode"
        Me.Stcode.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Stcode.OptionsFilter.AllowFilter = False
        Me.Stcode.Visible = True
        Me.Stcode.VisibleIndex = 0
        Me.Stcode.Width = 83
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
        Me.Stdes.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Stdes.OptionsFilter.AllowFilter = False
        Me.Stdes.Visible = True
        Me.Stdes.VisibleIndex = 1
        Me.Stdes.Width = 191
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
        Me.Stcount.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Stcount.OptionsFilter.AllowFilter = False
        Me.Stcount.Visible = True
        Me.Stcount.VisibleIndex = 2
        Me.Stcount.Width = 72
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
        Me.Locationmain.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Locationmain.OptionsFilter.AllowFilter = False
        Me.Locationmain.Visible = True
        Me.Locationmain.VisibleIndex = 3
        Me.Locationmain.Width = 62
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
        Me.Cuttype.Caption = "ประเภท"
        Me.Cuttype.FieldName = "Cuttype"
        Me.Cuttype.Name = "Cuttype"
        Me.Cuttype.OptionsColumn.AllowEdit = False
        Me.Cuttype.OptionsColumn.AllowFocus = False
        Me.Cuttype.OptionsFilter.AllowFilter = False
        Me.Cuttype.Width = 39
        '
        'Costtype
        '
        Me.Costtype.Caption = "ชนิดต้นทุน"
        Me.Costtype.FieldName = "Costtype"
        Me.Costtype.Name = "Costtype"
        Me.Costtype.OptionsColumn.AllowEdit = False
        Me.Costtype.OptionsColumn.AllowFocus = False
        Me.Costtype.OptionsFilter.AllowFilter = False
        '
        'SNtype
        '
        Me.SNtype.Caption = "Series"
        Me.SNtype.FieldName = "SNtype"
        Me.SNtype.Name = "SNtype"
        Me.SNtype.OptionsColumn.AllowEdit = False
        Me.SNtype.OptionsColumn.AllowFocus = False
        Me.SNtype.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.SNtype.OptionsFilter.AllowFilter = False
        Me.SNtype.Width = 41
        '
        'SN
        '
        Me.SN.Caption = "SN"
        Me.SN.ColumnEdit = Me.RpStSN
        Me.SN.FieldName = "SN"
        Me.SN.Name = "SN"
        Me.SN.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.SN.OptionsFilter.AllowFilter = False
        Me.SN.Visible = True
        Me.SN.VisibleIndex = 4
        Me.SN.Width = 68
        '
        'RpStSN
        '
        Me.RpStSN.AutoHeight = False
        Me.RpStSN.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpStSN.Name = "RpStSN"
        '
        'Quan
        '
        Me.Quan.Caption = "จำนวน"
        Me.Quan.ColumnEdit = Me.RpQuan
        Me.Quan.DisplayFormat.FormatString = "n2"
        Me.Quan.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Quan.FieldName = "Quan"
        Me.Quan.Name = "Quan"
        Me.Quan.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Quan.OptionsFilter.AllowFilter = False
        Me.Quan.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Quan.Visible = True
        Me.Quan.VisibleIndex = 5
        Me.Quan.Width = 52
        '
        'RpQuan
        '
        Me.RpQuan.AutoHeight = False
        Me.RpQuan.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpQuan.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RpQuan.Name = "RpQuan"
        '
        'Cutquan
        '
        Me.Cutquan.Caption = "จำนวนตัดสต็อก"
        Me.Cutquan.FieldName = "Cutquan"
        Me.Cutquan.Name = "Cutquan"
        Me.Cutquan.OptionsColumn.AllowEdit = False
        Me.Cutquan.OptionsColumn.AllowFocus = False
        Me.Cutquan.OptionsFilter.AllowFilter = False
        Me.Cutquan.Width = 39
        '
        'Cost
        '
        Me.Cost.Caption = "ต้นทุน"
        Me.Cost.ColumnEdit = Me.RepositoryItemCalcEdit5
        Me.Cost.DisplayFormat.FormatString = "n2"
        Me.Cost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Cost.FieldName = "Cost"
        Me.Cost.Name = "Cost"
        Me.Cost.OptionsColumn.AllowEdit = False
        Me.Cost.OptionsColumn.AllowFocus = False
        Me.Cost.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Cost.OptionsFilter.AllowFilter = False
        Me.Cost.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        '
        'RepositoryItemCalcEdit5
        '
        Me.RepositoryItemCalcEdit5.AutoHeight = False
        Me.RepositoryItemCalcEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit5.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit5.Name = "RepositoryItemCalcEdit5"
        '
        'Price
        '
        Me.Price.Caption = "ราคา/@"
        Me.Price.ColumnEdit = Me.RePrice
        Me.Price.DisplayFormat.FormatString = "n2"
        Me.Price.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Price.FieldName = "Price"
        Me.Price.Name = "Price"
        Me.Price.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Price.OptionsFilter.AllowAutoFilter = False
        Me.Price.OptionsFilter.AllowFilter = False
        Me.Price.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Price.Visible = True
        Me.Price.VisibleIndex = 6
        '
        'RePrice
        '
        Me.RePrice.AutoHeight = False
        Me.RePrice.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RePrice.DisplayFormat.FormatString = "n2"
        Me.RePrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RePrice.EditFormat.FormatString = "n2"
        Me.RePrice.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RePrice.Mask.EditMask = "n2"
        Me.RePrice.Name = "RePrice"
        '
        'Sumcost
        '
        Me.Sumcost.Caption = "รวมทุน"
        Me.Sumcost.ColumnEdit = Me.RepositoryItemCalcEdit6
        Me.Sumcost.FieldName = "Sumcost"
        Me.Sumcost.Name = "Sumcost"
        Me.Sumcost.OptionsColumn.AllowEdit = False
        Me.Sumcost.OptionsColumn.AllowFocus = False
        Me.Sumcost.OptionsFilter.AllowFilter = False
        Me.Sumcost.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Sumcost.Width = 39
        '
        'RepositoryItemCalcEdit6
        '
        Me.RepositoryItemCalcEdit6.AutoHeight = False
        Me.RepositoryItemCalcEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit6.Name = "RepositoryItemCalcEdit6"
        '
        'Sumprice
        '
        Me.Sumprice.Caption = "GridColumn1"
        Me.Sumprice.FieldName = "Sumprice"
        Me.Sumprice.Name = "Sumprice"
        Me.Sumprice.OptionsColumn.AllowEdit = False
        Me.Sumprice.OptionsColumn.AllowFocus = False
        '
        'Reduceitempercent
        '
        Me.Reduceitempercent.Caption = "ส่วนลด%"
        Me.Reduceitempercent.ColumnEdit = Me.RepositoryItemCalcEdit7
        Me.Reduceitempercent.DisplayFormat.FormatString = "n2"
        Me.Reduceitempercent.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Reduceitempercent.FieldName = "Reduceitempercent"
        Me.Reduceitempercent.Name = "Reduceitempercent"
        Me.Reduceitempercent.OptionsColumn.AllowEdit = False
        Me.Reduceitempercent.OptionsColumn.AllowFocus = False
        Me.Reduceitempercent.OptionsFilter.AllowFilter = False
        Me.Reduceitempercent.Width = 65
        '
        'RepositoryItemCalcEdit7
        '
        Me.RepositoryItemCalcEdit7.AutoHeight = False
        Me.RepositoryItemCalcEdit7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit7.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit7.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit7.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit7.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit7.Name = "RepositoryItemCalcEdit7"
        '
        'Reduceitem
        '
        Me.Reduceitem.Caption = "ส่วนลดเป็นเงิน"
        Me.Reduceitem.ColumnEdit = Me.RpReduceitem
        Me.Reduceitem.DisplayFormat.FormatString = "n2"
        Me.Reduceitem.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Reduceitem.FieldName = "Reduceitem"
        Me.Reduceitem.Name = "Reduceitem"
        Me.Reduceitem.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Reduceitem.OptionsFilter.AllowFilter = False
        Me.Reduceitem.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Reduceitem.Visible = True
        Me.Reduceitem.VisibleIndex = 7
        '
        'RpReduceitem
        '
        Me.RpReduceitem.AutoHeight = False
        Me.RpReduceitem.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpReduceitem.DisplayFormat.FormatString = "n2"
        Me.RpReduceitem.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpReduceitem.EditFormat.FormatString = "n2"
        Me.RpReduceitem.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpReduceitem.Name = "RpReduceitem"
        '
        'Amount
        '
        Me.Amount.Caption = "รวมเงิน"
        Me.Amount.ColumnEdit = Me.RpAmount
        Me.Amount.DisplayFormat.FormatString = "n2"
        Me.Amount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Amount.FieldName = "Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Amount.OptionsFilter.AllowFilter = False
        Me.Amount.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Amount.Visible = True
        Me.Amount.VisibleIndex = 8
        '
        'RpAmount
        '
        Me.RpAmount.AutoHeight = False
        Me.RpAmount.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpAmount.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RpAmount.DisplayFormat.FormatString = "n2"
        Me.RpAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpAmount.EditFormat.FormatString = "n2"
        Me.RpAmount.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpAmount.Name = "RpAmount"
        '
        'Sttype
        '
        Me.Sttype.Caption = "ชนิดสินค้า"
        Me.Sttype.FieldName = "Sttype"
        Me.Sttype.Name = "Sttype"
        Me.Sttype.OptionsColumn.AllowEdit = False
        Me.Sttype.OptionsColumn.AllowFocus = False
        '
        'Docref
        '
        Me.Docref.Caption = "Transdoc"
        Me.Docref.FieldName = "Docref"
        Me.Docref.Name = "Docref"
        Me.Docref.OptionsColumn.AllowEdit = False
        Me.Docref.OptionsColumn.AllowFocus = False
        '
        'Docrefno
        '
        Me.Docrefno.Caption = "เลขที่อ้างอิง"
        Me.Docrefno.FieldName = "Docrefno"
        Me.Docrefno.Name = "Docrefno"
        Me.Docrefno.OptionsColumn.AllowEdit = False
        Me.Docrefno.OptionsColumn.AllowFocus = False
        '
        'Repairposition
        '
        Me.Repairposition.Caption = "ตำแหน่งที่ซ่อม"
        Me.Repairposition.FieldName = "Repairposition"
        Me.Repairposition.Name = "Repairposition"
        '
        'RepositoryItemComboBox
        '
        Me.RepositoryItemComboBox.AutoHeight = False
        Me.RepositoryItemComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox.Items.AddRange(New Object() {"1 = มือถือ", "2 = ที่บ้าน", "3 = ที่ทำงาน", "4 = แฟกซ์", "5 = อื่นๆ"})
        Me.RepositoryItemComboBox.Name = "RepositoryItemComboBox"
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'RepositoryItemCalcEdit8
        '
        Me.RepositoryItemCalcEdit8.AutoHeight = False
        Me.RepositoryItemCalcEdit8.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit8.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit8.Name = "RepositoryItemCalcEdit8"
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.Items.AddRange(New Object() {"Y = สินค้าเป็นชุด", "N = สินค้าไม่เป็นชุด"})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        '
        'RepositoryItemComboBox3
        '
        Me.RepositoryItemComboBox3.AutoHeight = False
        Me.RepositoryItemComboBox3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox3.Items.AddRange(New Object() {"Y = สินค้าเป็น Sereis", "N = สินค้าไม่เป็น Sereis"})
        Me.RepositoryItemComboBox3.Name = "RepositoryItemComboBox3"
        '
        'RpJobNo
        '
        Me.RpJobNo.AutoHeight = False
        Me.RpJobNo.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpJobNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RpJobNo.Name = "RpJobNo"
        '
        'LbArtitle
        '
        Me.LbArtitle.AutoSize = True
        Me.LbArtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtitle.Location = New System.Drawing.Point(11, 88)
        Me.LbArtitle.Name = "LbArtitle"
        Me.LbArtitle.Size = New System.Drawing.Size(65, 13)
        Me.LbArtitle.TabIndex = 281
        Me.LbArtitle.Text = "คำนำหน้าชื่อ"
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(95, 85)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(212, 20)
        Me.TxtArtitle.TabIndex = 6
        '
        'TxtArfax
        '
        Me.TxtArfax.Location = New System.Drawing.Point(405, 137)
        Me.TxtArfax.MaxLength = 50
        Me.TxtArfax.Name = "TxtArfax"
        Me.TxtArfax.Size = New System.Drawing.Size(179, 20)
        Me.TxtArfax.TabIndex = 11
        '
        'LbArfax
        '
        Me.LbArfax.AutoSize = True
        Me.LbArfax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArfax.Location = New System.Drawing.Point(313, 138)
        Me.LbArfax.Name = "LbArfax"
        Me.LbArfax.Size = New System.Drawing.Size(37, 13)
        Me.LbArfax.TabIndex = 277
        Me.LbArfax.Text = "แฟกซ์"
        '
        'TxtArtel
        '
        Me.TxtArtel.Location = New System.Drawing.Point(95, 137)
        Me.TxtArtel.MaxLength = 50
        Me.TxtArtel.Name = "TxtArtel"
        Me.TxtArtel.Size = New System.Drawing.Size(212, 20)
        Me.TxtArtel.TabIndex = 10
        '
        'LbArtel
        '
        Me.LbArtel.AutoSize = True
        Me.LbArtel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtel.Location = New System.Drawing.Point(11, 140)
        Me.LbArtel.Name = "LbArtel"
        Me.LbArtel.Size = New System.Drawing.Size(48, 13)
        Me.LbArtel.TabIndex = 276
        Me.LbArtel.Text = "โทรศัพท์"
        '
        'TxtTaxrate
        '
        Me.TxtTaxrate.Location = New System.Drawing.Point(666, 190)
        Me.TxtTaxrate.Name = "TxtTaxrate"
        Me.TxtTaxrate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTaxrate.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTaxrate.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.EditFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.Mask.EditMask = "n2"
        Me.TxtTaxrate.Size = New System.Drawing.Size(102, 20)
        Me.TxtTaxrate.TabIndex = 18
        '
        'LbTaxrate
        '
        Me.LbTaxrate.AutoSize = True
        Me.LbTaxrate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxrate.Location = New System.Drawing.Point(592, 191)
        Me.LbTaxrate.Name = "LbTaxrate"
        Me.LbTaxrate.Size = New System.Drawing.Size(68, 13)
        Me.LbTaxrate.TabIndex = 275
        Me.LbTaxrate.Text = "อัตราภาษี (%)"
        '
        'TxtDays
        '
        Me.TxtDays.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDays.Location = New System.Drawing.Point(405, 6)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDays.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDays.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDays.Size = New System.Drawing.Size(112, 20)
        Me.TxtDays.TabIndex = 1
        '
        'LbDays
        '
        Me.LbDays.AutoSize = True
        Me.LbDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDays.Location = New System.Drawing.Point(313, 10)
        Me.LbDays.Name = "LbDays"
        Me.LbDays.Size = New System.Drawing.Size(28, 13)
        Me.LbDays.TabIndex = 273
        Me.LbDays.Text = "วันที่"
        '
        'LbTimes
        '
        Me.LbTimes.AutoSize = True
        Me.LbTimes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTimes.Location = New System.Drawing.Point(523, 10)
        Me.LbTimes.Name = "LbTimes"
        Me.LbTimes.Size = New System.Drawing.Size(29, 13)
        Me.LbTimes.TabIndex = 272
        Me.LbTimes.Text = "เวลา"
        '
        'LbArcode
        '
        Me.LbArcode.AutoSize = True
        Me.LbArcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArcode.Location = New System.Drawing.Point(11, 62)
        Me.LbArcode.Name = "LbArcode"
        Me.LbArcode.Size = New System.Drawing.Size(51, 13)
        Me.LbArcode.TabIndex = 271
        Me.LbArcode.Text = "รหัสลูกค้า"
        '
        'TxtArcode
        '
        Me.TxtArcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArcode.Location = New System.Drawing.Point(95, 59)
        Me.TxtArcode.MaxLength = 30
        Me.TxtArcode.Name = "TxtArcode"
        Me.TxtArcode.Size = New System.Drawing.Size(179, 20)
        Me.TxtArcode.TabIndex = 5
        '
        'TxtComments
        '
        Me.TxtComments.AcceptsReturn = True
        Me.TxtComments.Location = New System.Drawing.Point(405, 216)
        Me.TxtComments.MaxLength = 100
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(365, 20)
        Me.TxtComments.TabIndex = 20
        '
        'LbComments
        '
        Me.LbComments.AutoSize = True
        Me.LbComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbComments.Location = New System.Drawing.Point(313, 219)
        Me.LbComments.Name = "LbComments"
        Me.LbComments.Size = New System.Drawing.Size(52, 13)
        Me.LbComments.TabIndex = 270
        Me.LbComments.Text = "หมายเหตุ"
        '
        'ComboTaxtype
        '
        Me.ComboTaxtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTaxtype.FormattingEnabled = True
        Me.ComboTaxtype.Items.AddRange(New Object() {"1 = สินค้ารวมภาษี", "2 = สินค้าแยกภาษี", "3 = สินค้าไม่คิดภาษี"})
        Me.ComboTaxtype.Location = New System.Drawing.Point(405, 188)
        Me.ComboTaxtype.Name = "ComboTaxtype"
        Me.ComboTaxtype.Size = New System.Drawing.Size(179, 21)
        Me.ComboTaxtype.TabIndex = 17
        '
        'LbTaxtype
        '
        Me.LbTaxtype.AutoSize = True
        Me.LbTaxtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxtype.Location = New System.Drawing.Point(313, 191)
        Me.LbTaxtype.Name = "LbTaxtype"
        Me.LbTaxtype.Size = New System.Drawing.Size(49, 13)
        Me.LbTaxtype.TabIndex = 269
        Me.LbTaxtype.Text = "ชนิดภาษี"
        '
        'TxtAraddr2
        '
        Me.TxtAraddr2.Location = New System.Drawing.Point(405, 111)
        Me.TxtAraddr2.MaxLength = 100
        Me.TxtAraddr2.Name = "TxtAraddr2"
        Me.TxtAraddr2.Size = New System.Drawing.Size(453, 20)
        Me.TxtAraddr2.TabIndex = 9
        '
        'BtnSeekAr
        '
        Me.BtnSeekAr.Image = CType(resources.GetObject("BtnSeekAr.Image"), System.Drawing.Image)
        Me.BtnSeekAr.Location = New System.Drawing.Point(280, 58)
        Me.BtnSeekAr.Name = "BtnSeekAr"
        Me.BtnSeekAr.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekAr.TabIndex = 268
        Me.BtnSeekAr.TabStop = False
        Me.BtnSeekAr.UseVisualStyleBackColor = True
        '
        'TxtAraddr1
        '
        Me.TxtAraddr1.Location = New System.Drawing.Point(95, 111)
        Me.TxtAraddr1.MaxLength = 100
        Me.TxtAraddr1.Name = "TxtAraddr1"
        Me.TxtAraddr1.Size = New System.Drawing.Size(302, 20)
        Me.TxtAraddr1.TabIndex = 8
        '
        'LAraddr1
        '
        Me.LAraddr1.AutoSize = True
        Me.LAraddr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LAraddr1.Location = New System.Drawing.Point(11, 113)
        Me.LAraddr1.Name = "LAraddr1"
        Me.LAraddr1.Size = New System.Drawing.Size(27, 13)
        Me.LAraddr1.TabIndex = 267
        Me.LAraddr1.Text = "ที่อยู่"
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(405, 84)
        Me.TxtArname.MaxLength = 100
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(453, 20)
        Me.TxtArname.TabIndex = 7
        '
        'BtnAutorun
        '
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(251, 5)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 266
        Me.BtnAutorun.TabStop = False
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        '
        'LbArname
        '
        Me.LbArname.AutoSize = True
        Me.LbArname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArname.Location = New System.Drawing.Point(313, 87)
        Me.LbArname.Name = "LbArname"
        Me.LbArname.Size = New System.Drawing.Size(20, 13)
        Me.LbArname.TabIndex = 265
        Me.LbArname.Text = "ชื่อ"
        '
        'BtnSeekcode
        '
        Me.BtnSeekcode.Image = CType(resources.GetObject("BtnSeekcode.Image"), System.Drawing.Image)
        Me.BtnSeekcode.Location = New System.Drawing.Point(280, 5)
        Me.BtnSeekcode.Name = "BtnSeekcode"
        Me.BtnSeekcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekcode.TabIndex = 262
        Me.BtnSeekcode.TabStop = False
        Me.BtnSeekcode.UseVisualStyleBackColor = True
        '
        'LbDocno
        '
        Me.LbDocno.AutoSize = True
        Me.LbDocno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDocno.Location = New System.Drawing.Point(11, 7)
        Me.LbDocno.Name = "LbDocno"
        Me.LbDocno.Size = New System.Drawing.Size(66, 13)
        Me.LbDocno.TabIndex = 263
        Me.LbDocno.Text = "เลขที่เอกสาร"
        '
        'TxtDocno
        '
        Me.TxtDocno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDocno.Location = New System.Drawing.Point(95, 6)
        Me.TxtDocno.MaxLength = 30
        Me.TxtDocno.Name = "TxtDocno"
        Me.TxtDocno.Size = New System.Drawing.Size(152, 20)
        Me.TxtDocno.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.ComboServicevoice)
        Me.TabPage2.Controls.Add(Me.LbServicevoice)
        Me.TabPage2.Controls.Add(Me.ComboPdtype)
        Me.TabPage2.Controls.Add(Me.LbPdtype)
        Me.TabPage2.Controls.Add(Me.LbJobrecvname)
        Me.TabPage2.Controls.Add(Me.TxtJobrecvname)
        Me.TabPage2.Controls.Add(Me.LbJobrecvcode)
        Me.TabPage2.Controls.Add(Me.TxtJobrecvcode)
        Me.TabPage2.Controls.Add(Me.BtnSeekPerson)
        Me.TabPage2.Controls.Add(Me.ComboJoblevel)
        Me.TabPage2.Controls.Add(Me.LbJoblevel)
        Me.TabPage2.Controls.Add(Me.TxtFinalTime)
        Me.TabPage2.Controls.Add(Me.LbFinalTime)
        Me.TabPage2.Controls.Add(Me.TxtFinalday)
        Me.TabPage2.Controls.Add(Me.LbFinalday)
        Me.TabPage2.Controls.Add(Me.TxtMaxmoney)
        Me.TabPage2.Controls.Add(Me.LbMaxmoney)
        Me.TabPage2.Controls.Add(Me.ComboPaytype)
        Me.TabPage2.Controls.Add(Me.LbPaytype)
        Me.TabPage2.Controls.Add(Me.ComboJobtype)
        Me.TabPage2.Controls.Add(Me.LbJobtype)
        Me.TabPage2.Controls.Add(Me.LbTransferjobno)
        Me.TabPage2.Controls.Add(Me.TxtWarrantyexp)
        Me.TabPage2.Controls.Add(Me.LbWarrantyexp)
        Me.TabPage2.Controls.Add(Me.TxtTransferjobno)
        Me.TabPage2.Controls.Add(Me.LbWarrantycardno)
        Me.TabPage2.Controls.Add(Me.TxtWarrantycardno)
        Me.TabPage2.Controls.Add(Me.ComboWarrantytype)
        Me.TabPage2.Controls.Add(Me.LbWarrantytype)
        Me.TabPage2.Controls.Add(Me.TxtMachineENV2)
        Me.TabPage2.Controls.Add(Me.LbMachineENV)
        Me.TabPage2.Controls.Add(Me.TxtMachineENV1)
        Me.TabPage2.Controls.Add(Me.TxtAccessory2)
        Me.TabPage2.Controls.Add(Me.LbAccessory)
        Me.TabPage2.Controls.Add(Me.TxtAccessory1)
        Me.TabPage2.Controls.Add(Me.TxtErrdes4)
        Me.TabPage2.Controls.Add(Me.TxtErrdes3)
        Me.TabPage2.Controls.Add(Me.TxtErrdes2)
        Me.TabPage2.Controls.Add(Me.LbErrdes)
    End Sub
End Class

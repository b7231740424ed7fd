Partial Class Frm_job
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.GridControlSubstatus.Name = "GridControlSubstatus"
        Me.GridControlSubstatus.EmbeddedNavigator.Buttons.CustomButtons.AddRange(New DevExpress.XtraEditors.NavigatorCustomButton() {New DevExpress.XtraEditors.NavigatorCustomButton(-1, 8, True, True, "บันทึก", "savejobsub"), New DevExpress.XtraEditors.NavigatorCustomButton(-1, 7, True, True, "ยกเลิกรายวัน", "deljobsub"), New DevExpress.XtraEditors.NavigatorCustomButton(-1, 9, True, True, "แก้ไข", "editjobsub"), New DevExpress.XtraEditors.NavigatorCustomButton(-1, 1, True, True, "บันทึกการแก้ไข", "accjobsub")})
        Me.GridControlSubstatus.EmbeddedNavigator.Name = ""
        Me.GridControlSubstatus.EmbeddedNavigator.ToolTipIconType = DevExpress.Utils.ToolTipIconType.None
        Me.GridControlSubstatus.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit3, Me.RepositoryItemButtonEdit2, Me.RepositoryItemButtonEdit4, Me.RepositoryItemComboBox1, Me.RepositoryItemDateEdit4, Me.RpSubstatus})
        Me.GridControlSubstatus.Size = New System.Drawing.Size(850, 149)
        Me.GridControlSubstatus.TabIndex = 280
        Me.GridControlSubstatus.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewSubstatus, Me.GridView4})
        '
        'GridViewSubstatus
        '
        Me.GridViewSubstatus.ActiveFilterEnabled = False
        Me.GridViewSubstatus.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubstatus.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSubstatus.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubstatus.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubstatus.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSubstatus.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewSubstatus.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSubstatus.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewSubstatus.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSubstatus.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubstatus.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSubstatus.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewSubstatus.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewSubstatus.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewSubstatus.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubstatus.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubstatus.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSubstatus.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubstatus.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubstatus.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSubstatus.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewSubstatus.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewSubstatus.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewSubstatus.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewSubstatus.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewSubstatus.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubstatus.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewSubstatus.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewSubstatus.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubstatus.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSubstatus.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubstatus.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubstatus.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSubstatus.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewSubstatus.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSubstatus.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSubstatus.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubstatus.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewSubstatus.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSubstatus.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSubstatus.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubstatus.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewSubstatus.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewSubstatus.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubstatus.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSubstatus.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSubstatus.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewSubstatus.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubstatus.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewSubstatus.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewSubstatus.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubstatus.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSubstatus.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubstatus.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubstatus.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSubstatus.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewSubstatus.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSubstatus.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewSubstatus.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewSubstatus.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewSubstatus.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubstatus.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSubstatus.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewSubstatus.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewSubstatus.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubstatus.Appearance.Row.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.Row.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewSubstatus.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewSubstatus.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewSubstatus.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewSubstatus.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewSubstatus.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Substatusday, Me.Substatustime, Me.Substatuscode, Me.Substatusdes})
        Me.GridViewSubstatus.GridControl = Me.GridControlSubstatus
        Me.GridViewSubstatus.Name = "GridViewSubstatus"
        Me.GridViewSubstatus.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewSubstatus.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewSubstatus.OptionsCustomization.AllowGroup = False
        Me.GridViewSubstatus.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewSubstatus.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewSubstatus.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewSubstatus.OptionsView.ShowGroupPanel = False
        Me.GridViewSubstatus.OptionsView.ShowIndicator = False
        Me.GridViewSubstatus.PaintStyleName = "Office2003"
        '
        'Substatusday
        '
        Me.Substatusday.Caption = "วันที่"
        Me.Substatusday.ColumnEdit = Me.RepositoryItemDateEdit4
        Me.Substatusday.FieldName = "Substatusday"
        Me.Substatusday.Name = "Substatusday"
        Me.Substatusday.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.Substatusday.OptionsFilter.AllowAutoFilter = False
        Me.Substatusday.OptionsFilter.AllowFilter = False
        Me.Substatusday.Visible = True
        Me.Substatusday.VisibleIndex = 0
        Me.Substatusday.Width = 89
        '
        'RepositoryItemDateEdit4
        '
        Me.RepositoryItemDateEdit4.AutoHeight = False
        Me.RepositoryItemDateEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit4.Name = "RepositoryItemDateEdit4"
        Me.RepositoryItemDateEdit4.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        '
        'Substatustime
        '
        Me.Substatustime.Caption = "เวลา"
        Me.Substatustime.FieldName = "Substatustime"
        Me.Substatustime.Name = "Substatustime"
        Me.Substatustime.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.Substatustime.OptionsFilter.AllowAutoFilter = False
        Me.Substatustime.OptionsFilter.AllowFilter = False
        Me.Substatustime.Visible = True
        Me.Substatustime.VisibleIndex = 1
        Me.Substatustime.Width = 70
        '
        'Substatuscode
        '
        Me.Substatuscode.Caption = "รหัสสถานะงานย่อย"
        Me.Substatuscode.ColumnEdit = Me.RpSubstatus
        Me.Substatuscode.FieldName = "Substatuscode"
        Me.Substatuscode.Name = "Substatuscode"
        Me.Substatuscode.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.Substatuscode.OptionsFilter.AllowAutoFilter = False
        Me.Substatuscode.OptionsFilter.AllowFilter = False
        Me.Substatuscode.Visible = True
        Me.Substatuscode.VisibleIndex = 2
        Me.Substatuscode.Width = 120
        '
        'RpSubstatus
        '
        Me.RpSubstatus.AutoHeight = False
        Me.RpSubstatus.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.RpSubstatus.Name = "RpSubstatus"
        '
        'Substatusdes
        '
        Me.Substatusdes.Caption = "รายละเอียด"
        Me.Substatusdes.FieldName = "Substatusdes"
        Me.Substatusdes.Name = "Substatusdes"
        Me.Substatusdes.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.Substatusdes.OptionsFilter.AllowAutoFilter = False
        Me.Substatusdes.OptionsFilter.AllowFilter = False
        Me.Substatusdes.Visible = True
        Me.Substatusdes.VisibleIndex = 3
        Me.Substatusdes.Width = 538
        '
        'RepositoryItemDateEdit3
        '
        Me.RepositoryItemDateEdit3.AutoHeight = False
        Me.RepositoryItemDateEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit3.Name = "RepositoryItemDateEdit3"
        Me.RepositoryItemDateEdit3.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        '
        'RepositoryItemButtonEdit2
        '
        Me.RepositoryItemButtonEdit2.AutoHeight = False
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.RepositoryItemButtonEdit2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        '
        'RepositoryItemButtonEdit4
        '
        Me.RepositoryItemButtonEdit4.AutoHeight = False
        Me.RepositoryItemButtonEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.RepositoryItemButtonEdit4.Name = "RepositoryItemButtonEdit4"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"BJ", "EA", "QT", "PD", "PR", "WT", "RC", "WC", "DC", "C1", "C2", "HG", "HB", "CL"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'GridView4
        '
        Me.GridView4.GridControl = Me.GridControlSubstatus
        Me.GridView4.Name = "GridView4"
        '
        'BtnRemoveitemStatus
        '
        Me.BtnRemoveitemStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveitemStatus.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveitemStatus.Location = New System.Drawing.Point(41, 298)
        Me.BtnRemoveitemStatus.Name = "BtnRemoveitemStatus"
        Me.BtnRemoveitemStatus.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveitemStatus.TabIndex = 279
        Me.BtnRemoveitemStatus.TabStop = False
        Me.BtnRemoveitemStatus.Text = "-"
        Me.BtnRemoveitemStatus.UseVisualStyleBackColor = True
        '
        'BtnAdditemStatus
        '
        Me.BtnAdditemStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditemStatus.ForeColor = System.Drawing.Color.Blue
        Me.BtnAdditemStatus.Location = New System.Drawing.Point(8, 298)
        Me.BtnAdditemStatus.Name = "BtnAdditemStatus"
        Me.BtnAdditemStatus.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditemStatus.TabIndex = 278
        Me.BtnAdditemStatus.TabStop = False
        Me.BtnAdditemStatus.Text = "+"
        Me.BtnAdditemStatus.UseVisualStyleBackColor = True
        '
        'GridControlStatus
        '
        Me.GridControlStatus.Location = New System.Drawing.Point(8, 9)
        Me.GridControlStatus.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlStatus.MainView = Me.GridViewStatus
        Me.GridControlStatus.Name = "GridControlStatus"
        Me.GridControlStatus.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit2, Me.RpJobpersoncode, Me.RpMachinelocationcode, Me.RpJobstatus})
        Me.GridControlStatus.Size = New System.Drawing.Size(850, 283)
        Me.GridControlStatus.TabIndex = 277
        Me.GridControlStatus.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewStatus, Me.GridView1})
        '
        'GridViewStatus
        '
        Me.GridViewStatus.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewStatus.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewStatus.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewStatus.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewStatus.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewStatus.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewStatus.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewStatus.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewStatus.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewStatus.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewStatus.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewStatus.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewStatus.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewStatus.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewStatus.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewStatus.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewStatus.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewStatus.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewStatus.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewStatus.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewStatus.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewStatus.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewStatus.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewStatus.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewStatus.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewStatus.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewStatus.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewStatus.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewStatus.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewStatus.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewStatus.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewStatus.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewStatus.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewStatus.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewStatus.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewStatus.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewStatus.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewStatus.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewStatus.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewStatus.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewStatus.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewStatus.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewStatus.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewStatus.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewStatus.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewStatus.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewStatus.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewStatus.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewStatus.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewStatus.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewStatus.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewStatus.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewStatus.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewStatus.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewStatus.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewStatus.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewStatus.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewStatus.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewStatus.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewStatus.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewStatus.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewStatus.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewStatus.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewStatus.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewStatus.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewStatus.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewStatus.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewStatus.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewStatus.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewStatus.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewStatus.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewStatus.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewStatus.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewStatus.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewStatus.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewStatus.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewStatus.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewStatus.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewStatus.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewStatus.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewStatus.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewStatus.Appearance.Row.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.Row.Options.UseForeColor = True
        Me.GridViewStatus.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewStatus.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewStatus.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewStatus.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewStatus.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewStatus.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewStatus.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewStatus.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Jobday, Me.Jobtime, Me.Jobstatus, Me.Jobdescript, Me.Refdoc, Me.Jobpersoncode, Me.Jobpersonname, Me.Machinelocationcode, Me.Machinelocationdes, Me.Reftype})
        Me.GridViewStatus.GridControl = Me.GridControlStatus
        Me.GridViewStatus.Name = "GridViewStatus"
        Me.GridViewStatus.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewStatus.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewStatus.OptionsCustomization.AllowGroup = False
        Me.GridViewStatus.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewStatus.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewStatus.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewStatus.OptionsView.ShowGroupPanel = False
        Me.GridViewStatus.OptionsView.ShowIndicator = False
        Me.GridViewStatus.PaintStyleName = "Office2003"
        '
        'Jobday
        '
        Me.Jobday.Caption = "วันที่"
        Me.Jobday.ColumnEdit = Me.RepositoryItemDateEdit2
        Me.Jobday.FieldName = "Jobday"
        Me.Jobday.Name = "Jobday"
        Me.Jobday.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.Jobday.OptionsFilter.AllowFilter = False
        Me.Jobday.Visible = True
        Me.Jobday.VisibleIndex = 0
        Me.Jobday.Width = 89
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        Me.RepositoryItemDateEdit2.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        '
        'Jobtime
        '
        Me.Jobtime.Caption = "เวลา"
        Me.Jobtime.FieldName = "Jobtime"
        Me.Jobtime.Name = "Jobtime"
        Me.Jobtime.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.Jobtime.OptionsFilter.AllowFilter = False
        Me.Jobtime.Visible = True
        Me.Jobtime.VisibleIndex = 1
        Me.Jobtime.Width = 70
        '
        'Jobstatus
        '
        Me.Jobstatus.Caption = "รหัสงาน"
        Me.Jobstatus.ColumnEdit = Me.RpJobstatus
        Me.Jobstatus.FieldName = "Jobstatus"
        Me.Jobstatus.Name = "Jobstatus"
        Me.Jobstatus.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.Jobstatus.OptionsFilter.AllowFilter = False
        Me.Jobstatus.Visible = True
        Me.Jobstatus.VisibleIndex = 2
        Me.Jobstatus.Width = 71
        '
        'RpJobstatus
        '
        Me.RpJobstatus.AutoHeight = False
        Me.RpJobstatus.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpJobstatus.Items.AddRange(New Object() {"BJ", "EA", "QT", "PD", "PR", "WT", "RC", "WC", "DC", "C1", "C2", "HG", "HB", "CL"})
        Me.RpJobstatus.Name = "RpJobstatus"
        '
        'Jobdescript
        '
        Me.Jobdescript.Caption = "รายละเอียด"
        Me.Jobdescript.FieldName = "Jobdescript"
        Me.Jobdescript.Name = "Jobdescript"
        Me.Jobdescript.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.Jobdescript.OptionsFilter.AllowFilter = False
        Me.Jobdescript.Visible = True
        Me.Jobdescript.VisibleIndex = 3
        Me.Jobdescript.Width = 146
        '
        'Refdoc
        '
        Me.Refdoc.Caption = "เลขที่อ้างอิง"
        Me.Refdoc.FieldName = "Refdoc"
        Me.Refdoc.Name = "Refdoc"
        Me.Refdoc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.Refdoc.OptionsFilter.AllowFilter = False
        Me.Refdoc.Visible = True
        Me.Refdoc.VisibleIndex = 4
        Me.Refdoc.Width = 102
        '
        'Jobpersoncode
        '
        Me.Jobpersoncode.Caption = "รหัสผู้บันทึก"
        Me.Jobpersoncode.ColumnEdit = Me.RpJobpersoncode
        Me.Jobpersoncode.FieldName = "Jobpersoncode"
        Me.Jobpersoncode.Name = "Jobpersoncode"
        Me.Jobpersoncode.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.Jobpersoncode.OptionsFilter.AllowFilter = False
        Me.Jobpersoncode.Visible = True
        Me.Jobpersoncode.VisibleIndex = 5
        Me.Jobpersoncode.Width = 81
        '
        'RpJobpersoncode
        '
        Me.RpJobpersoncode.AutoHeight = False
        Me.RpJobpersoncode.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.RpJobpersoncode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RpJobpersoncode.Name = "RpJobpersoncode"
        '
        'Jobpersonname
        '
        Me.Jobpersonname.Caption = "ชื่อ"
        Me.Jobpersonname.FieldName = "Jobpersonname"
        Me.Jobpersonname.Name = "Jobpersonname"
        Me.Jobpersonname.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.Jobpersonname.OptionsFilter.AllowFilter = False
        Me.Jobpersonname.Visible = True
        Me.Jobpersonname.VisibleIndex = 6
        Me.Jobpersonname.Width = 134
        '
        'Machinelocationcode
        '
        Me.Machinelocationcode.Caption = "รหัสสถานที่เก็บเครื่อง"
        Me.Machinelocationcode.ColumnEdit = Me.RpMachinelocationcode
        Me.Machinelocationcode.FieldName = "Machinelocationcode"
        Me.Machinelocationcode.Name = "Machinelocationcode"
        Me.Machinelocationcode.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.Machinelocationcode.OptionsFilter.AllowFilter = False
        Me.Machinelocationcode.Visible = True
        Me.Machinelocationcode.VisibleIndex = 7
        Me.Machinelocationcode.Width = 124
        '
        'RpMachinelocationcode
        '
        Me.RpMachinelocationcode.AutoHeight = False
        Me.RpMachinelocationcode.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.RpMachinelocationcode.Name = "RpMachinelocationcode"
        '
        'Machinelocationdes
        '
        Me.Machinelocationdes.Caption = "รายละเอียด"
        Me.Machinelocationdes.FieldName = "Machinelocationdes"
        Me.Machinelocationdes.Name = "Machinelocationdes"
        Me.Machinelocationdes.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.Machinelocationdes.OptionsFilter.AllowFilter = False
        Me.Machinelocationdes.Width = 88
        '
        'Reftype
        '
        Me.Reftype.Caption = "ประเภทการอ้างถึง"
        Me.Reftype.FieldName = "Reftype"
        Me.Reftype.Name = "Reftype"
        Me.Reftype.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.Reftype.OptionsFilter.AllowFilter = False
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControlStatus
        Me.GridView1.Name = "GridView1"
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.BtnSortItem)
        Me.TabPage5.Controls.Add(Me.BtnRemoveitemDoclink)
        Me.TabPage5.Controls.Add(Me.BtnAdditemDoclink)
        Me.TabPage5.Controls.Add(Me.GridControlDoclink)
        Me.TabPage5.ImageIndex = 4
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(866, 510)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "  เอกสารที่เกี่ยวข้อง  "
        '
        'BtnSortItem
        '
        Me.BtnSortItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnSortItem.ForeColor = System.Drawing.Color.Green
        Me.BtnSortItem.Location = New System.Drawing.Point(73, 479)
        Me.BtnSortItem.Name = "BtnSortItem"
        Me.BtnSortItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnSortItem.TabIndex = 283
        Me.BtnSortItem.TabStop = False
        Me.BtnSortItem.Text = "i"
        Me.BtnSortItem.UseVisualStyleBackColor = True
        '
        'BtnRemoveitemDoclink
        '
        Me.BtnRemoveitemDoclink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveitemDoclink.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveitemDoclink.Location = New System.Drawing.Point(40, 479)
        Me.BtnRemoveitemDoclink.Name = "BtnRemoveitemDoclink"
        Me.BtnRemoveitemDoclink.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveitemDoclink.TabIndex = 282
        Me.BtnRemoveitemDoclink.TabStop = False
        Me.BtnRemoveitemDoclink.Text = "-"
        Me.BtnRemoveitemDoclink.UseVisualStyleBackColor = True
        '
        'BtnAdditemDoclink
        '
        Me.BtnAdditemDoclink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditemDoclink.ForeColor = System.Drawing.Color.Blue
        Me.BtnAdditemDoclink.Location = New System.Drawing.Point(7, 479)
        Me.BtnAdditemDoclink.Name = "BtnAdditemDoclink"
        Me.BtnAdditemDoclink.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditemDoclink.TabIndex = 281
        Me.BtnAdditemDoclink.TabStop = False
        Me.BtnAdditemDoclink.Text = "+"
        Me.BtnAdditemDoclink.UseVisualStyleBackColor = True
        '
        'GridControlDoclink
        '
        Me.GridControlDoclink.Location = New System.Drawing.Point(8, 9)
        Me.GridControlDoclink.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlDoclink.MainView = Me.GridViewDoclink
        Me.GridControlDoclink.Name = "GridControlDoclink"
        Me.GridControlDoclink.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpJoblinkdes, Me.RpJoblinkfilepath})
        Me.GridControlDoclink.Size = New System.Drawing.Size(850, 464)
        Me.GridControlDoclink.TabIndex = 280
        Me.GridControlDoclink.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewDoclink, Me.GridView3})
        '
        'GridViewDoclink
        '
        Me.GridViewDoclink.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDoclink.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDoclink.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDoclink.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDoclink.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewDoclink.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewDoclink.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewDoclink.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewDoclink.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDoclink.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewDoclink.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewDoclink.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewDoclink.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDoclink.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDoclink.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDoclink.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDoclink.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewDoclink.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewDoclink.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewDoclink.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewDoclink.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewDoclink.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewDoclink.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewDoclink.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDoclink.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDoclink.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDoclink.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDoclink.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewDoclink.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDoclink.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDoclink.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewDoclink.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDoclink.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDoclink.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewDoclink.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewDoclink.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDoclink.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDoclink.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDoclink.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewDoclink.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewDoclink.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewDoclink.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDoclink.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDoclink.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDoclink.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDoclink.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewDoclink.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDoclink.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewDoclink.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewDoclink.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewDoclink.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewDoclink.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewDoclink.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewDoclink.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewDoclink.Appearance.Row.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.Row.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewDoclink.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewDoclink.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewDoclink.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewDoclink.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewDoclink.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewDoclink.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewDoclink.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Joblinkitem, Me.Joblinkdes, Me.Joblinkfilepath})
        Me.GridViewDoclink.GridControl = Me.GridControlDoclink
        Me.GridViewDoclink.Name = "GridViewDoclink"
        Me.GridViewDoclink.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewDoclink.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewDoclink.OptionsCustomization.AllowGroup = False
        Me.GridViewDoclink.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewDoclink.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewDoclink.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewDoclink.OptionsView.ShowGroupPanel = False
        Me.GridViewDoclink.OptionsView.ShowIndicator = False
        Me.GridViewDoclink.PaintStyleName = "Office2003"
    End Sub
End Class

Partial Public Class Frm_toolcode
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_toolcode))
        Me.RpToolcut = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RpCost = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RpLocationquan = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RpLocationcodeSN = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RpSNStatus = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit12 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit14 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit18 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit19 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit21 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit22 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit23 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit24 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemCalcEdit25 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit26 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.TxtToolcomments = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.TxtToolsize = New System.Windows.Forms.TextBox
        Me.TxtToolmodel = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TxtToolclass = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TxtToolcolor = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtToolcount = New System.Windows.Forms.TextBox
        Me.ToolPicture = New System.Windows.Forms.PictureBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtToolquan = New DevExpress.XtraEditors.CalcEdit
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtToolname = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtTooldes = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnAutorun = New System.Windows.Forms.Button
        Me.BtnSeekcode = New System.Windows.Forms.Button
        Me.TxtToolcode = New System.Windows.Forms.TextBox
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.BtnSortItem = New System.Windows.Forms.Button
        Me.BtnRemoveItem = New System.Windows.Forms.Button
        Me.BtnAddItem = New System.Windows.Forms.Button
        Me.GridControl = New DevExpress.XtraGrid.GridControl
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Toolitem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Usecount = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Toolcut = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Cost = New DevExpress.XtraGrid.Columns.GridColumn
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GridControlLocation = New DevExpress.XtraGrid.GridControl
        Me.GridViewLocation = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Locationcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpLocationcode = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.Locationquan = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BtnRemoveToolcodelocation = New System.Windows.Forms.Button
        Me.BtnAddItemToolcodelocation = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.BtnRemoveItemSN = New System.Windows.Forms.Button
        Me.BtnAdditemSN = New System.Windows.Forms.Button
        Me.GridControlSN = New DevExpress.XtraGrid.GridControl
        Me.GridViewSN = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LocationcodeSN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpSNLocation = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.SN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.SNStatus = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.Label33 = New System.Windows.Forms.Label
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.ComboBrandcode = New System.Windows.Forms.ComboBox
        Me.BtnRefreshBrand = New System.Windows.Forms.Button
        Me.ComboLocationmain = New System.Windows.Forms.ComboBox
        Me.BtnRefreshLocation = New System.Windows.Forms.Button
        Me.ComboToolsntype = New System.Windows.Forms.ComboBox
        Me.ComboCuttype = New System.Windows.Forms.ComboBox
        Me.BtnClearImg = New System.Windows.Forms.Button
        Me.BtnAddImg = New System.Windows.Forms.Button
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.RpToolcut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpLocationquan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpLocationcodeSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpSNStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtToolquan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.GridControlLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpLocationcode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.GridControlSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpSNLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'RpToolcut
        '
        Me.RpToolcut.AutoHeight = False
        Me.RpToolcut.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpToolcut.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RpToolcut.DisplayFormat.FormatString = "n2"
        Me.RpToolcut.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpToolcut.EditFormat.FormatString = "n2"
        Me.RpToolcut.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpToolcut.LookAndFeel.UseWindowsXPTheme = True
        Me.RpToolcut.Name = "RpToolcut"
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
        Me.RpCost.Mask.EditMask = "n2"
        Me.RpCost.Name = "RpCost"
        '
        'RpLocationquan
        '
        Me.RpLocationquan.AutoHeight = False
        Me.RpLocationquan.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpLocationquan.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RpLocationquan.DisplayFormat.FormatString = "n2"
        Me.RpLocationquan.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpLocationquan.EditFormat.FormatString = "n2"
        Me.RpLocationquan.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpLocationquan.Name = "RpLocationquan"
        '
        'RpLocationcodeSN
        '
        Me.RpLocationcodeSN.AutoHeight = False
        Me.RpLocationcodeSN.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.RpLocationcodeSN.Name = "RpLocationcodeSN"
        '
        'RpSNStatus
        '
        Me.RpSNStatus.AutoHeight = False
        Me.RpSNStatus.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpSNStatus.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RpSNStatus.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RpSNStatus.Items.AddRange(New Object() {"Y", "N"})
        Me.RpSNStatus.Name = "RpSNStatus"
        '
        'GridView2
        '
        Me.GridView2.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView2.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView2.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView2.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView2.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridView2.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridView2.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridView2.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView2.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridView2.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView2.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView2.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridView2.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridView2.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridView2.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridView2.Appearance.Empty.Options.UseBackColor = True
        Me.GridView2.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridView2.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridView2.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridView2.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView2.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView2.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView2.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView2.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridView2.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridView2.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridView2.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridView2.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridView2.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridView2.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridView2.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridView2.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView2.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridView2.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridView2.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridView2.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridView2.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridView2.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView2.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridView2.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView2.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView2.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView2.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView2.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridView2.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridView2.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridView2.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView2.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView2.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridView2.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridView2.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridView2.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView2.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView2.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridView2.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridView2.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridView2.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridView2.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView2.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView2.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridView2.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView2.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView2.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridView2.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridView2.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridView2.Appearance.GroupRow.Options.UseFont = True
        Me.GridView2.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridView2.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView2.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView2.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView2.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView2.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView2.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridView2.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridView2.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView2.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridView2.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridView2.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridView2.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridView2.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridView2.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridView2.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.OddRow.Options.UseBackColor = True
        Me.GridView2.Appearance.OddRow.Options.UseForeColor = True
        Me.GridView2.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView2.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridView2.Appearance.Preview.Options.UseBackColor = True
        Me.GridView2.Appearance.Preview.Options.UseForeColor = True
        Me.GridView2.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridView2.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridView2.Appearance.Row.Options.UseBackColor = True
        Me.GridView2.Appearance.Row.Options.UseForeColor = True
        Me.GridView2.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridView2.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridView2.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridView2.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridView2.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView2.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridView2.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridView2.Appearance.VertLine.Options.UseBackColor = True
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8})
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.AutoPopulateColumns = False
        Me.GridView2.OptionsCustomization.AllowColumnMoving = False
        Me.GridView2.OptionsCustomization.AllowGroup = False
        Me.GridView2.OptionsNavigation.AutoFocusNewRow = True
        Me.GridView2.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView2.OptionsView.EnableAppearanceOddRow = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        Me.GridView2.OptionsView.ShowIndicator = False
        Me.GridView2.PaintStyleName = "Office2003"
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "No."
        Me.GridColumn1.FieldName = "Stitem"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowFocus = False
        Me.GridColumn1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridColumn1.OptionsColumn.FixedWidth = True
        Me.GridColumn1.OptionsColumn.ShowInCustomizationForm = False
        Me.GridColumn1.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn1.OptionsFilter.AllowFilter = False
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 30
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "หน่วยนับเรียกใช้"
        Me.GridColumn2.FieldName = "Usecount"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.FixedWidth = True
        Me.GridColumn2.OptionsColumn.ShowInCustomizationForm = False
        Me.GridColumn2.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn2.OptionsFilter.AllowFilter = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 90
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "อัตราส่วนตัดสต็อก"
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.GridColumn3.FieldName = "Stcut"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.FixedWidth = True
        Me.GridColumn3.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn3.OptionsFilter.AllowFilter = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 70
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "ราคา A"
        Me.GridColumn4.ColumnEdit = Me.RepositoryItemCalcEdit12
        Me.GridColumn4.FieldName = "PriceA"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.FixedWidth = True
        Me.GridColumn4.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn4.OptionsFilter.AllowFilter = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        Me.GridColumn4.Width = 65
        '
        'RepositoryItemCalcEdit12
        '
        Me.RepositoryItemCalcEdit12.AutoHeight = False
        Me.RepositoryItemCalcEdit12.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit12.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit12.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit12.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit12.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit12.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit12.Name = "RepositoryItemCalcEdit12"
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "ราคา B"
        Me.GridColumn5.ColumnEdit = Me.RepositoryItemCalcEdit14
        Me.GridColumn5.FieldName = "PriceB"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.FixedWidth = True
        Me.GridColumn5.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn5.OptionsFilter.AllowFilter = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 4
        Me.GridColumn5.Width = 63
        '
        'RepositoryItemCalcEdit14
        '
        Me.RepositoryItemCalcEdit14.AutoHeight = False
        Me.RepositoryItemCalcEdit14.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit14.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit14.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit14.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit14.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit14.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit14.Name = "RepositoryItemCalcEdit14"
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "ราคา C"
        Me.GridColumn6.ColumnEdit = Me.RepositoryItemCalcEdit18
        Me.GridColumn6.FieldName = "PriceC"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.FixedWidth = True
        Me.GridColumn6.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn6.OptionsFilter.AllowFilter = False
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 5
        Me.GridColumn6.Width = 65
        '
        'RepositoryItemCalcEdit18
        '
        Me.RepositoryItemCalcEdit18.AutoHeight = False
        Me.RepositoryItemCalcEdit18.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit18.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit18.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit18.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit18.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit18.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit18.Name = "RepositoryItemCalcEdit18"
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "ราคา D"
        Me.GridColumn7.ColumnEdit = Me.RepositoryItemCalcEdit19
        Me.GridColumn7.FieldName = "PriceD"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.FixedWidth = True
        Me.GridColumn7.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn7.OptionsFilter.AllowFilter = False
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 6
        Me.GridColumn7.Width = 65
        '
        'RepositoryItemCalcEdit19
        '
        Me.RepositoryItemCalcEdit19.AutoHeight = False
        Me.RepositoryItemCalcEdit19.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit19.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit19.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit19.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit19.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit19.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit19.Name = "RepositoryItemCalcEdit19"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "ราคา E"
        Me.GridColumn8.ColumnEdit = Me.RepositoryItemCalcEdit21
        Me.GridColumn8.FieldName = "PriceE"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.FixedWidth = True
        Me.GridColumn8.OptionsFilter.AllowAutoFilter = False
        Me.GridColumn8.OptionsFilter.AllowFilter = False
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 7
        Me.GridColumn8.Width = 65
        '
        'RepositoryItemCalcEdit21
        '
        Me.RepositoryItemCalcEdit21.AutoHeight = False
        Me.RepositoryItemCalcEdit21.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit21.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit21.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit21.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit21.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit21.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit21.Name = "RepositoryItemCalcEdit21"
        '
        'RepositoryItemCalcEdit22
        '
        Me.RepositoryItemCalcEdit22.AutoHeight = False
        Me.RepositoryItemCalcEdit22.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit22.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit22.Name = "RepositoryItemCalcEdit22"
        '
        'RepositoryItemCalcEdit23
        '
        Me.RepositoryItemCalcEdit23.AutoHeight = False
        Me.RepositoryItemCalcEdit23.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit23.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit23.Name = "RepositoryItemCalcEdit23"
        '
        'RepositoryItemCalcEdit24
        '
        Me.RepositoryItemCalcEdit24.AutoHeight = False
        Me.RepositoryItemCalcEdit24.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit24.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit24.Name = "RepositoryItemCalcEdit24"
        '
        'RepositoryItemButtonEdit2
        '
        Me.RepositoryItemButtonEdit2.AutoHeight = False
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.Items.AddRange(New Object() {"1 = มือถือ", "2 = ที่บ้าน", "3 = ที่ทำงาน", "4 = แฟกซ์", "5 = อื่นๆ"})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        '
        'RepositoryItemCalcEdit25
        '
        Me.RepositoryItemCalcEdit25.AutoHeight = False
        Me.RepositoryItemCalcEdit25.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit25.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit25.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit25.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit25.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit25.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit25.Name = "RepositoryItemCalcEdit25"
        '
        'RepositoryItemCalcEdit26
        '
        Me.RepositoryItemCalcEdit26.AutoHeight = False
        Me.RepositoryItemCalcEdit26.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit26.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit26.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit26.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit26.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit26.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit26.Name = "RepositoryItemCalcEdit26"
        '
        'RepositoryItemComboBox3
        '
        Me.RepositoryItemComboBox3.AutoHeight = False
        Me.RepositoryItemComboBox3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemComboBox3.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemComboBox3.Items.AddRange(New Object() {"Y", "N"})
        Me.RepositoryItemComboBox3.Name = "RepositoryItemComboBox3"
        '
        'TxtToolcomments
        '
        Me.TxtToolcomments.Location = New System.Drawing.Point(103, 216)
        Me.TxtToolcomments.MaxLength = 255
        Me.TxtToolcomments.Name = "TxtToolcomments"
        Me.TxtToolcomments.Size = New System.Drawing.Size(485, 20)
        Me.TxtToolcomments.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 219)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 13)
        Me.Label12.TabIndex = 289
        Me.Label12.Text = "หมายเหตุ"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(7, 138)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(66, 13)
        Me.Label26.TabIndex = 288
        Me.Label26.Text = "มี Series No."
        '
        'TxtToolsize
        '
        Me.TxtToolsize.Location = New System.Drawing.Point(404, 188)
        Me.TxtToolsize.MaxLength = 80
        Me.TxtToolsize.Name = "TxtToolsize"
        Me.TxtToolsize.Size = New System.Drawing.Size(184, 20)
        Me.TxtToolsize.TabIndex = 12
        '
        'TxtToolmodel
        '
        Me.TxtToolmodel.Location = New System.Drawing.Point(103, 162)
        Me.TxtToolmodel.MaxLength = 80
        Me.TxtToolmodel.Name = "TxtToolmodel"
        Me.TxtToolmodel.Size = New System.Drawing.Size(174, 20)
        Me.TxtToolmodel.TabIndex = 9
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(7, 164)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(29, 13)
        Me.Label24.TabIndex = 286
        Me.Label24.Text = "แบบ"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(7, 191)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(21, 13)
        Me.Label23.TabIndex = 285
        Me.Label23.Text = "รุ่น"
        '
        'TxtToolclass
        '
        Me.TxtToolclass.Location = New System.Drawing.Point(103, 188)
        Me.TxtToolclass.MaxLength = 80
        Me.TxtToolclass.Name = "TxtToolclass"
        Me.TxtToolclass.Size = New System.Drawing.Size(174, 20)
        Me.TxtToolclass.TabIndex = 11
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(328, 165)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(13, 13)
        Me.Label22.TabIndex = 283
        Me.Label22.Text = "สี"
        '
        'TxtToolcolor
        '
        Me.TxtToolcolor.Location = New System.Drawing.Point(404, 161)
        Me.TxtToolcolor.MaxLength = 80
        Me.TxtToolcolor.Name = "TxtToolcolor"
        Me.TxtToolcolor.Size = New System.Drawing.Size(184, 20)
        Me.TxtToolcolor.TabIndex = 10
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(328, 137)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(46, 13)
        Me.Label21.TabIndex = 281
        Me.Label21.Text = "รหัสยี่ห้อ"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 112)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 13)
        Me.Label14.TabIndex = 275
        Me.Label14.Text = "รหัสคลังหลัก"
        '
        'TxtToolcount
        '
        Me.TxtToolcount.Location = New System.Drawing.Point(404, 83)
        Me.TxtToolcount.MaxLength = 80
        Me.TxtToolcount.Name = "TxtToolcount"
        Me.TxtToolcount.Size = New System.Drawing.Size(184, 20)
        Me.TxtToolcount.TabIndex = 4
        '
        'ToolPicture
        '
        Me.ToolPicture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolPicture.Location = New System.Drawing.Point(594, 8)
        Me.ToolPicture.Name = "ToolPicture"
        Me.ToolPicture.Size = New System.Drawing.Size(264, 200)
        Me.ToolPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ToolPicture.TabIndex = 272
        Me.ToolPicture.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(328, 86)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 13)
        Me.Label11.TabIndex = 269
        Me.Label11.Text = "หน่วยนับหลัก"
        '
        'TxtToolquan
        '
        Me.TxtToolquan.Enabled = False
        Me.TxtToolquan.Location = New System.Drawing.Point(404, 109)
        Me.TxtToolquan.Name = "TxtToolquan"
        Me.TxtToolquan.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.TxtToolquan.Properties.Appearance.Options.UseForeColor = True
        Me.TxtToolquan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtToolquan.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtToolquan.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtToolquan.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtToolquan.Properties.EditFormat.FormatString = "n2"
        Me.TxtToolquan.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtToolquan.Size = New System.Drawing.Size(184, 20)
        Me.TxtToolquan.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(328, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 13)
        Me.Label10.TabIndex = 268
        Me.Label10.Text = "จ.น.คงเหลือ"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 86)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 265
        Me.Label7.Text = "ตัดสต็อก"
        '
        'TxtToolname
        '
        Me.TxtToolname.Location = New System.Drawing.Point(103, 58)
        Me.TxtToolname.MaxLength = 80
        Me.TxtToolname.Name = "TxtToolname"
        Me.TxtToolname.Size = New System.Drawing.Size(485, 20)
        Me.TxtToolname.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 261
        Me.Label3.Text = "ชื่อเรียก"
        '
        'TxtTooldes
        '
        Me.TxtTooldes.Location = New System.Drawing.Point(103, 33)
        Me.TxtTooldes.MaxLength = 100
        Me.TxtTooldes.Name = "TxtTooldes"
        Me.TxtTooldes.Size = New System.Drawing.Size(485, 20)
        Me.TxtTooldes.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 260
        Me.Label2.Text = "รายละเอียด"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 259
        Me.Label1.Text = "รหัสเครื่องมือ"
        '
        'BtnAutorun
        '
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(250, 5)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 258
        Me.BtnAutorun.TabStop = False
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        '
        'BtnSeekcode
        '
        Me.BtnSeekcode.Image = CType(resources.GetObject("BtnSeekcode.Image"), System.Drawing.Image)
        Me.BtnSeekcode.Location = New System.Drawing.Point(279, 5)
        Me.BtnSeekcode.Name = "BtnSeekcode"
        Me.BtnSeekcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekcode.TabIndex = 257
        Me.BtnSeekcode.TabStop = False
        Me.BtnSeekcode.UseVisualStyleBackColor = True
        '
        'TxtToolcode
        '
        Me.TxtToolcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtToolcode.Location = New System.Drawing.Point(103, 8)
        Me.TxtToolcode.MaxLength = 30
        Me.TxtToolcode.Name = "TxtToolcode"
        Me.TxtToolcode.Size = New System.Drawing.Size(142, 20)
        Me.TxtToolcode.TabIndex = 0
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Location = New System.Drawing.Point(10, 243)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(848, 265)
        Me.TabControl2.TabIndex = 25
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.BtnSortItem)
        Me.TabPage1.Controls.Add(Me.BtnRemoveItem)
        Me.TabPage1.Controls.Add(Me.BtnAddItem)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(840, 239)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "    หน่วยนับ    "
        '
        'BtnSortItem
        '
        Me.BtnSortItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnSortItem.ForeColor = System.Drawing.Color.Green
        Me.BtnSortItem.Location = New System.Drawing.Point(72, 210)
        Me.BtnSortItem.Name = "BtnSortItem"
        Me.BtnSortItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnSortItem.TabIndex = 195
        Me.BtnSortItem.TabStop = False
        Me.BtnSortItem.Text = "i"
        Me.BtnSortItem.UseVisualStyleBackColor = True
        '
        'BtnRemoveItem
        '
        Me.BtnRemoveItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveItem.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveItem.Location = New System.Drawing.Point(39, 210)
        Me.BtnRemoveItem.Name = "BtnRemoveItem"
        Me.BtnRemoveItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveItem.TabIndex = 194
        Me.BtnRemoveItem.TabStop = False
        Me.BtnRemoveItem.Text = "-"
        Me.BtnRemoveItem.UseVisualStyleBackColor = True
        '
        'BtnAddItem
        '
        Me.BtnAddItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddItem.ForeColor = System.Drawing.Color.Blue
        Me.BtnAddItem.Location = New System.Drawing.Point(6, 210)
        Me.BtnAddItem.Name = "BtnAddItem"
        Me.BtnAddItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddItem.TabIndex = 193
        Me.BtnAddItem.TabStop = False
        Me.BtnAddItem.Text = "+"
        Me.BtnAddItem.UseVisualStyleBackColor = True
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(6, 6)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.Size = New System.Drawing.Size(828, 198)
        Me.GridControl.TabIndex = 0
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
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Toolitem, Me.Usecount, Me.Toolcut, Me.Cost})
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsBehavior.AutoPopulateColumns = False
        Me.GridView.OptionsCustomization.AllowColumnMoving = False
        Me.GridView.OptionsCustomization.AllowFilter = False
        Me.GridView.OptionsCustomization.AllowGroup = False
        Me.GridView.OptionsCustomization.AllowSort = False
        Me.GridView.OptionsNavigation.AutoFocusNewRow = True
        Me.GridView.OptionsView.ColumnAutoWidth = False
        Me.GridView.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView.OptionsView.EnableAppearanceOddRow = True
        Me.GridView.OptionsView.ShowGroupPanel = False
        Me.GridView.OptionsView.ShowIndicator = False
        Me.GridView.PaintStyleName = "Office2003"
        '
        'Toolitem
        '
        Me.Toolitem.Caption = "No."
        Me.Toolitem.FieldName = "Toolitem"
        Me.Toolitem.Name = "Toolitem"
        Me.Toolitem.OptionsColumn.AllowEdit = False
        Me.Toolitem.OptionsColumn.AllowFocus = False
        Me.Toolitem.Visible = True
        Me.Toolitem.VisibleIndex = 0
        Me.Toolitem.Width = 117
        '
        'Usecount
        '
        Me.Usecount.Caption = "หน่วยนับเรียกใช้"
        Me.Usecount.FieldName = "Usecount"
        Me.Usecount.Name = "Usecount"
        Me.Usecount.OptionsColumn.FixedWidth = True
        Me.Usecount.OptionsColumn.ShowInCustomizationForm = False
        Me.Usecount.OptionsFilter.AllowAutoFilter = False
        Me.Usecount.OptionsFilter.AllowFilter = False
        Me.Usecount.Visible = True
        Me.Usecount.VisibleIndex = 1
        Me.Usecount.Width = 243
        '
        'Toolcut
        '
        Me.Toolcut.Caption = "อัตราส่วนตัดสต็อก"
        Me.Toolcut.ColumnEdit = Me.RpToolcut
        Me.Toolcut.FieldName = "Toolcut"
        Me.Toolcut.Name = "Toolcut"
        Me.Toolcut.OptionsColumn.FixedWidth = True
        Me.Toolcut.OptionsFilter.AllowAutoFilter = False
        Me.Toolcut.OptionsFilter.AllowFilter = False
        Me.Toolcut.Visible = True
        Me.Toolcut.VisibleIndex = 2
        Me.Toolcut.Width = 249
        '
        'Cost
        '
        Me.Cost.Caption = "ราคา/@"
        Me.Cost.ColumnEdit = Me.RpCost
        Me.Cost.DisplayFormat.FormatString = "n2"
        Me.Cost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Cost.FieldName = "Cost"
        Me.Cost.Name = "Cost"
        Me.Cost.OptionsColumn.FixedWidth = True
        Me.Cost.OptionsFilter.AllowAutoFilter = False
        Me.Cost.OptionsFilter.AllowFilter = False
        Me.Cost.Visible = True
        Me.Cost.VisibleIndex = 3
        Me.Cost.Width = 217
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.GridControlLocation)
        Me.TabPage2.Controls.Add(Me.BtnRemoveToolcodelocation)
        Me.TabPage2.Controls.Add(Me.BtnAddItemToolcodelocation)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(840, 239)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "   คลังที่เก็บ    "
        '
        'GridControlLocation
        '
        Me.GridControlLocation.Location = New System.Drawing.Point(6, 6)
        Me.GridControlLocation.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlLocation.MainView = Me.GridViewLocation
        Me.GridControlLocation.Name = "GridControlLocation"
        Me.GridControlLocation.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpLocationcode})
        Me.GridControlLocation.Size = New System.Drawing.Size(828, 198)
        Me.GridControlLocation.TabIndex = 29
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
        Me.GridViewLocation.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Locationcode, Me.Locationquan})
        Me.GridViewLocation.GridControl = Me.GridControlLocation
        Me.GridViewLocation.Name = "GridViewLocation"
        Me.GridViewLocation.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewLocation.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewLocation.OptionsCustomization.AllowGroup = False
        Me.GridViewLocation.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewLocation.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewLocation.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewLocation.OptionsView.ShowGroupPanel = False
        Me.GridViewLocation.OptionsView.ShowIndicator = False
        Me.GridViewLocation.PaintStyleName = "Office2003"
        '
        'Locationcode
        '
        Me.Locationcode.Caption = "รหัสคลัง"
        Me.Locationcode.ColumnEdit = Me.RpLocationcode
        Me.Locationcode.FieldName = "Locationcode"
        Me.Locationcode.Name = "Locationcode"
        Me.Locationcode.OptionsColumn.FixedWidth = True
        Me.Locationcode.OptionsColumn.ShowInCustomizationForm = False
        Me.Locationcode.OptionsFilter.AllowAutoFilter = False
        Me.Locationcode.OptionsFilter.AllowFilter = False
        Me.Locationcode.Visible = True
        Me.Locationcode.VisibleIndex = 0
        Me.Locationcode.Width = 250
        '
        'RpLocationcode
        '
        Me.RpLocationcode.AutoHeight = False
        Me.RpLocationcode.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.RpLocationcode.Name = "RpLocationcode"
        '
        'Locationquan
        '
        Me.Locationquan.Caption = "จำนวนคงเหลือ"
        Me.Locationquan.ColumnEdit = Me.RpLocationquan
        Me.Locationquan.DisplayFormat.FormatString = "n2"
        Me.Locationquan.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Locationquan.FieldName = "Locationquan"
        Me.Locationquan.Name = "Locationquan"
        Me.Locationquan.OptionsColumn.FixedWidth = True
        Me.Locationquan.OptionsFilter.AllowAutoFilter = False
        Me.Locationquan.OptionsFilter.AllowFilter = False
        Me.Locationquan.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Locationquan.Visible = True
        Me.Locationquan.VisibleIndex = 1
        Me.Locationquan.Width = 250
        '
        'BtnRemoveToolcodelocation
        '
        Me.BtnRemoveToolcodelocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveToolcodelocation.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveToolcodelocation.Location = New System.Drawing.Point(39, 210)
        Me.BtnRemoveToolcodelocation.Name = "BtnRemoveToolcodelocation"
        Me.BtnRemoveToolcodelocation.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveToolcodelocation.TabIndex = 198
        Me.BtnRemoveToolcodelocation.TabStop = False
        Me.BtnRemoveToolcodelocation.Text = "-"
        Me.BtnRemoveToolcodelocation.UseVisualStyleBackColor = True
        '
        'BtnAddItemToolcodelocation
        '
        Me.BtnAddItemToolcodelocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddItemToolcodelocation.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAddItemToolcodelocation.Location = New System.Drawing.Point(6, 210)
        Me.BtnAddItemToolcodelocation.Name = "BtnAddItemToolcodelocation"
        Me.BtnAddItemToolcodelocation.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddItemToolcodelocation.TabIndex = 197
        Me.BtnAddItemToolcodelocation.TabStop = False
        Me.BtnAddItemToolcodelocation.Text = "+"
        Me.BtnAddItemToolcodelocation.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Red
        Me.Button1.Location = New System.Drawing.Point(41, 480)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(27, 23)
        Me.Button1.TabIndex = 150
        Me.Button1.TabStop = False
        Me.Button1.Text = "-"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button2.Location = New System.Drawing.Point(8, 480)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(27, 23)
        Me.Button2.TabIndex = 149
        Me.Button2.TabStop = False
        Me.Button2.Text = "+"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.BtnRemoveItemSN)
        Me.TabPage3.Controls.Add(Me.BtnAdditemSN)
        Me.TabPage3.Controls.Add(Me.GridControlSN)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(840, 239)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "    Series Number    "
        '
        'BtnRemoveItemSN
        '
        Me.BtnRemoveItemSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveItemSN.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveItemSN.Location = New System.Drawing.Point(39, 210)
        Me.BtnRemoveItemSN.Name = "BtnRemoveItemSN"
        Me.BtnRemoveItemSN.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveItemSN.TabIndex = 200
        Me.BtnRemoveItemSN.TabStop = False
        Me.BtnRemoveItemSN.Text = "-"
        Me.BtnRemoveItemSN.UseVisualStyleBackColor = True
        '
        'BtnAdditemSN
        '
        Me.BtnAdditemSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditemSN.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAdditemSN.Location = New System.Drawing.Point(6, 210)
        Me.BtnAdditemSN.Name = "BtnAdditemSN"
        Me.BtnAdditemSN.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditemSN.TabIndex = 199
        Me.BtnAdditemSN.TabStop = False
        Me.BtnAdditemSN.Text = "+"
        Me.BtnAdditemSN.UseVisualStyleBackColor = True
        '
        'GridControlSN
        '
        Me.GridControlSN.Location = New System.Drawing.Point(6, 6)
        Me.GridControlSN.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlSN.MainView = Me.GridViewSN
        Me.GridControlSN.Name = "GridControlSN"
        Me.GridControlSN.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpSNLocation})
        Me.GridControlSN.Size = New System.Drawing.Size(828, 198)
        Me.GridControlSN.TabIndex = 30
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
        Me.GridViewSN.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.LocationcodeSN, Me.SN, Me.SNStatus})
        Me.GridViewSN.GridControl = Me.GridControlSN
        Me.GridViewSN.Name = "GridViewSN"
        Me.GridViewSN.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewSN.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewSN.OptionsCustomization.AllowGroup = False
        Me.GridViewSN.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewSN.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewSN.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewSN.OptionsView.ShowGroupPanel = False
        Me.GridViewSN.OptionsView.ShowIndicator = False
        Me.GridViewSN.PaintStyleName = "Office2003"
        '
        'LocationcodeSN
        '
        Me.LocationcodeSN.Caption = "รหัสคลัง"
        Me.LocationcodeSN.ColumnEdit = Me.RpSNLocation
        Me.LocationcodeSN.FieldName = "Locationcode"
        Me.LocationcodeSN.Name = "LocationcodeSN"
        Me.LocationcodeSN.Visible = True
        Me.LocationcodeSN.VisibleIndex = 0
        Me.LocationcodeSN.Width = 169
        '
        'RpSNLocation
        '
        Me.RpSNLocation.AutoHeight = False
        Me.RpSNLocation.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.RpSNLocation.Name = "RpSNLocation"
        '
        'SN
        '
        Me.SN.Caption = "Series Number"
        Me.SN.FieldName = "SN"
        Me.SN.Name = "SN"
        Me.SN.OptionsFilter.AllowAutoFilter = False
        Me.SN.OptionsFilter.AllowFilter = False
        Me.SN.Visible = True
        Me.SN.VisibleIndex = 1
        Me.SN.Width = 342
        '
        'SNStatus
        '
        Me.SNStatus.Caption = "สถานะ"
        Me.SNStatus.ColumnEdit = Me.RpSNStatus
        Me.SNStatus.FieldName = "SNstatus"
        Me.SNStatus.Name = "SNStatus"
        Me.SNStatus.OptionsFilter.AllowAutoFilter = False
        Me.SNStatus.OptionsFilter.AllowFilter = False
        Me.SNStatus.Tag = ""
        Me.SNStatus.Visible = True
        Me.SNStatus.VisibleIndex = 2
        Me.SNStatus.Width = 313
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(874, 31)
        Me.ToolStrip.TabIndex = 294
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
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(328, 191)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(33, 13)
        Me.Label33.TabIndex = 287
        Me.Label33.Text = "ขนาด"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(874, 540)
        Me.TabControl.TabIndex = 296
        Me.TabControl.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.ComboBrandcode)
        Me.TabPage4.Controls.Add(Me.BtnRefreshBrand)
        Me.TabPage4.Controls.Add(Me.ComboLocationmain)
        Me.TabPage4.Controls.Add(Me.BtnRefreshLocation)
        Me.TabPage4.Controls.Add(Me.ComboToolsntype)
        Me.TabPage4.Controls.Add(Me.ComboCuttype)
        Me.TabPage4.Controls.Add(Me.BtnClearImg)
        Me.TabPage4.Controls.Add(Me.BtnAddImg)
        Me.TabPage4.Controls.Add(Me.Label1)
        Me.TabPage4.Controls.Add(Me.TabControl2)
        Me.TabPage4.Controls.Add(Me.TxtToolcode)
        Me.TabPage4.Controls.Add(Me.BtnSeekcode)
        Me.TabPage4.Controls.Add(Me.TxtToolcomments)
        Me.TabPage4.Controls.Add(Me.BtnAutorun)
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Controls.Add(Me.Label2)
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Controls.Add(Me.TxtTooldes)
        Me.TabPage4.Controls.Add(Me.TxtToolsize)
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.Label33)
        Me.TabPage4.Controls.Add(Me.TxtToolname)
        Me.TabPage4.Controls.Add(Me.TxtToolmodel)
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.Label23)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.TxtToolclass)
        Me.TabPage4.Controls.Add(Me.TxtToolquan)
        Me.TabPage4.Controls.Add(Me.Label22)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.TxtToolcolor)
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.ToolPicture)
        Me.TabPage4.Controls.Add(Me.TxtToolcount)
        Me.TabPage4.ImageIndex = 0
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(866, 513)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "ข้อมูลรหัสเครื่องมือ"
        '
        'ComboBrandcode
        '
        Me.ComboBrandcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBrandcode.FormattingEnabled = True
        Me.ComboBrandcode.Location = New System.Drawing.Point(404, 134)
        Me.ComboBrandcode.Name = "ComboBrandcode"
        Me.ComboBrandcode.Size = New System.Drawing.Size(151, 21)
        Me.ComboBrandcode.TabIndex = 550
        '
        'BtnRefreshBrand
        '
        Me.BtnRefreshBrand.Image = CType(resources.GetObject("BtnRefreshBrand.Image"), System.Drawing.Image)
        Me.BtnRefreshBrand.Location = New System.Drawing.Point(561, 133)
        Me.BtnRefreshBrand.Name = "BtnRefreshBrand"
        Me.BtnRefreshBrand.Size = New System.Drawing.Size(27, 23)
        Me.BtnRefreshBrand.TabIndex = 551
        Me.BtnRefreshBrand.TabStop = False
        Me.BtnRefreshBrand.UseVisualStyleBackColor = True
        '
        'ComboLocationmain
        '
        Me.ComboLocationmain.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboLocationmain.FormattingEnabled = True
        Me.ComboLocationmain.Location = New System.Drawing.Point(103, 109)
        Me.ComboLocationmain.Name = "ComboLocationmain"
        Me.ComboLocationmain.Size = New System.Drawing.Size(141, 21)
        Me.ComboLocationmain.TabIndex = 548
        '
        'BtnRefreshLocation
        '
        Me.BtnRefreshLocation.Image = CType(resources.GetObject("BtnRefreshLocation.Image"), System.Drawing.Image)
        Me.BtnRefreshLocation.Location = New System.Drawing.Point(250, 107)
        Me.BtnRefreshLocation.Name = "BtnRefreshLocation"
        Me.BtnRefreshLocation.Size = New System.Drawing.Size(27, 23)
        Me.BtnRefreshLocation.TabIndex = 549
        Me.BtnRefreshLocation.TabStop = False
        Me.BtnRefreshLocation.UseVisualStyleBackColor = True
        '
        'ComboToolsntype
        '
        Me.ComboToolsntype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboToolsntype.FormattingEnabled = True
        Me.ComboToolsntype.Items.AddRange(New Object() {"N", "Y"})
        Me.ComboToolsntype.Location = New System.Drawing.Point(103, 135)
        Me.ComboToolsntype.Name = "ComboToolsntype"
        Me.ComboToolsntype.Size = New System.Drawing.Size(142, 21)
        Me.ComboToolsntype.TabIndex = 7
        '
        'ComboCuttype
        '
        Me.ComboCuttype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCuttype.FormattingEnabled = True
        Me.ComboCuttype.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboCuttype.Location = New System.Drawing.Point(103, 83)
        Me.ComboCuttype.Name = "ComboCuttype"
        Me.ComboCuttype.Size = New System.Drawing.Size(142, 21)
        Me.ComboCuttype.TabIndex = 3
        '
        'BtnClearImg
        '
        Me.BtnClearImg.Image = CType(resources.GetObject("BtnClearImg.Image"), System.Drawing.Image)
        Me.BtnClearImg.Location = New System.Drawing.Point(831, 214)
        Me.BtnClearImg.Name = "BtnClearImg"
        Me.BtnClearImg.Size = New System.Drawing.Size(27, 23)
        Me.BtnClearImg.TabIndex = 547
        Me.BtnClearImg.TabStop = False
        Me.BtnClearImg.UseVisualStyleBackColor = True
        '
        'BtnAddImg
        '
        Me.BtnAddImg.Image = CType(resources.GetObject("BtnAddImg.Image"), System.Drawing.Image)
        Me.BtnAddImg.Location = New System.Drawing.Point(798, 214)
        Me.BtnAddImg.Name = "BtnAddImg"
        Me.BtnAddImg.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddImg.TabIndex = 546
        Me.BtnAddImg.TabStop = False
        Me.BtnAddImg.UseVisualStyleBackColor = True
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
        'Frm_toolcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_toolcode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกรหัสเครื่องมือ"
        CType(Me.RpToolcut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpLocationquan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpLocationcodeSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpSNStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtToolquan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.GridControlLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpLocationcode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.GridControlSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpSNLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

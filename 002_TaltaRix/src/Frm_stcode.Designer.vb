Partial Class Frm_stcode
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_stcode))
        Me.RepositoryItemCalcEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit10 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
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
        Me.TxtStcomments = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.TxtStsize = New System.Windows.Forms.TextBox
        Me.TxtStmodel = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TxtStclass = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TxtStcolor = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtStreduce = New DevExpress.XtraEditors.CalcEdit
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtStbarcode = New System.Windows.Forms.TextBox
        Me.TxtStcount = New System.Windows.Forms.TextBox
        Me.Stpicture = New System.Windows.Forms.PictureBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtStquan = New DevExpress.XtraEditors.CalcEdit
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtStdcost = New DevExpress.XtraEditors.CalcEdit
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtMaxquan = New DevExpress.XtraEditors.CalcEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtMinquan = New DevExpress.XtraEditors.CalcEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtStname = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtStdes = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnAutorun = New System.Windows.Forms.Button
        Me.BtnSeekcode = New System.Windows.Forms.Button
        Me.TxtStcode = New System.Windows.Forms.TextBox
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GridControl = New DevExpress.XtraGrid.GridControl
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Stitem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Usecount = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Stcut = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.PriceA = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PriceB = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.PriceC = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit13 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.PriceD = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit15 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.PriceE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit9 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemCalcEdit11 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit16 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit17 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit20 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit27 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemComboBox6 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemCalcEdit38 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemButtonEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemButtonEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemButtonEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.BtnSortItem = New System.Windows.Forms.Button
        Me.BtnRemoveItem = New System.Windows.Forms.Button
        Me.BtnAddItem = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GridControlLocation = New DevExpress.XtraGrid.GridControl
        Me.GridViewLocation = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Locationcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpLocationcode = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.StLayer = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BtnLayer = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.StBox = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BtnBox = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.StChannel = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BtnChannel = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.Locationquan = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpLocationquan = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit33 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit34 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit35 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemComboBox4 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemCalcEdit36 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit37 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit28 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit29 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit30 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit31 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit32 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemComboBox5 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.BtnRemoveStcodelocation = New System.Windows.Forms.Button
        Me.BtnAddItemStcodelocation = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.BtnRemoveItemSN = New System.Windows.Forms.Button
        Me.BtnAdditemSN = New System.Windows.Forms.Button
        Me.GridControlSN = New DevExpress.XtraGrid.GridControl
        Me.GridViewSN = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.SNLocationcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpSNLocation = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.SNLayer = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BtnSNLayer = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.SNBox = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BtnSNBox = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.SNChannel = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BtnSNChannel = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.SN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.SNStatus = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpSNStatus = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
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
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.BtnRefreshstgroup = New System.Windows.Forms.Button
        Me.ComboBrandcode = New System.Windows.Forms.ComboBox
        Me.ComboLocationmain = New System.Windows.Forms.ComboBox
        Me.ComboPdcode = New System.Windows.Forms.ComboBox
        Me.ComboSttype = New System.Windows.Forms.ComboBox
        Me.ComboSNtype = New System.Windows.Forms.ComboBox
        Me.BtnClearImg = New System.Windows.Forms.Button
        Me.BtnOpenFile = New System.Windows.Forms.Button
        Me.ComboStreducetype = New System.Windows.Forms.ComboBox
        Me.ComboCosttype = New System.Windows.Forms.ComboBox
        Me.ComboCuttype = New System.Windows.Forms.ComboBox
        Me.ComboStgroupcode = New System.Windows.Forms.ComboBox
        Me.BtnRefreshPdcode = New System.Windows.Forms.Button
        Me.BtnRefreshBrand = New System.Windows.Forms.Button
        Me.BtnRefreshLocation = New System.Windows.Forms.Button
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.TxtStreduce.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Stpicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtStquan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtStdcost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMaxquan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMinquan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.GridControlLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpLocationcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnLayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnChannel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpLocationquan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.GridControlSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpSNLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnSNLayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnSNBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnSNChannel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpSNStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'RepositoryItemCalcEdit5
        '
        Me.RepositoryItemCalcEdit5.AutoHeight = False
        Me.RepositoryItemCalcEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit5.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit5.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit5.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit5.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit5.LookAndFeel.UseWindowsXPTheme = True
        Me.RepositoryItemCalcEdit5.Name = "RepositoryItemCalcEdit5"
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
        'RepositoryItemCalcEdit8
        '
        Me.RepositoryItemCalcEdit8.AutoHeight = False
        Me.RepositoryItemCalcEdit8.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit8.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit8.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit8.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit8.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit8.Name = "RepositoryItemCalcEdit8"
        '
        'RepositoryItemCalcEdit10
        '
        Me.RepositoryItemCalcEdit10.AutoHeight = False
        Me.RepositoryItemCalcEdit10.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit10.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit10.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit10.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit10.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit10.Name = "RepositoryItemCalcEdit10"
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
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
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
        'TxtStcomments
        '
        Me.TxtStcomments.Location = New System.Drawing.Point(124, 282)
        Me.TxtStcomments.MaxLength = 255
        Me.TxtStcomments.Name = "TxtStcomments"
        Me.TxtStcomments.Size = New System.Drawing.Size(468, 20)
        Me.TxtStcomments.TabIndex = 22
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 285)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 13)
        Me.Label12.TabIndex = 289
        Me.Label12.Text = "หมายเหตุ"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(11, 235)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 13)
        Me.Label26.TabIndex = 288
        Me.Label26.Text = "สินค้ามี Series"
        '
        'TxtStsize
        '
        Me.TxtStsize.Location = New System.Drawing.Point(669, 256)
        Me.TxtStsize.MaxLength = 80
        Me.TxtStsize.Name = "TxtStsize"
        Me.TxtStsize.Size = New System.Drawing.Size(183, 20)
        Me.TxtStsize.TabIndex = 21
        '
        'TxtStmodel
        '
        Me.TxtStmodel.Location = New System.Drawing.Point(124, 256)
        Me.TxtStmodel.MaxLength = 80
        Me.TxtStmodel.Name = "TxtStmodel"
        Me.TxtStmodel.Size = New System.Drawing.Size(174, 20)
        Me.TxtStmodel.TabIndex = 19
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(11, 261)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(29, 13)
        Me.Label24.TabIndex = 286
        Me.Label24.Text = "แบบ"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(595, 235)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(21, 13)
        Me.Label23.TabIndex = 285
        Me.Label23.Text = "รุ่น"
        '
        'TxtStclass
        '
        Me.TxtStclass.Location = New System.Drawing.Point(669, 232)
        Me.TxtStclass.MaxLength = 80
        Me.TxtStclass.Name = "TxtStclass"
        Me.TxtStclass.Size = New System.Drawing.Size(183, 20)
        Me.TxtStclass.TabIndex = 18
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(334, 259)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(13, 13)
        Me.Label22.TabIndex = 283
        Me.Label22.Text = "สี"
        '
        'TxtStcolor
        '
        Me.TxtStcolor.Location = New System.Drawing.Point(427, 256)
        Me.TxtStcolor.MaxLength = 80
        Me.TxtStcolor.Name = "TxtStcolor"
        Me.TxtStcolor.Size = New System.Drawing.Size(165, 20)
        Me.TxtStcolor.TabIndex = 20
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(334, 235)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(46, 13)
        Me.Label21.TabIndex = 281
        Me.Label21.Text = "รหัสยี่ห้อ"
        '
        'TxtStreduce
        '
        Me.TxtStreduce.Location = New System.Drawing.Point(427, 207)
        Me.TxtStreduce.Name = "TxtStreduce"
        Me.TxtStreduce.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtStreduce.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtStreduce.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtStreduce.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStreduce.Properties.EditFormat.FormatString = "n2"
        Me.TxtStreduce.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStreduce.Size = New System.Drawing.Size(165, 20)
        Me.TxtStreduce.TabIndex = 15
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(334, 211)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 13)
        Me.Label19.TabIndex = 278
        Me.Label19.Text = "ส่วนลด"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(11, 209)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(62, 13)
        Me.Label18.TabIndex = 277
        Me.Label18.Text = "ชนิดส่วนลด"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(334, 186)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 13)
        Me.Label14.TabIndex = 275
        Me.Label14.Text = "รหัสคลังหลัก"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(334, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 13)
        Me.Label15.TabIndex = 273
        Me.Label15.Text = "Barcode"
        '
        'TxtStbarcode
        '
        Me.TxtStbarcode.Location = New System.Drawing.Point(427, 12)
        Me.TxtStbarcode.MaxLength = 30
        Me.TxtStbarcode.Name = "TxtStbarcode"
        Me.TxtStbarcode.Size = New System.Drawing.Size(165, 20)
        Me.TxtStbarcode.TabIndex = 1
        '
        'TxtStcount
        '
        Me.TxtStcount.Location = New System.Drawing.Point(124, 182)
        Me.TxtStcount.MaxLength = 80
        Me.TxtStcount.Name = "TxtStcount"
        Me.TxtStcount.Size = New System.Drawing.Size(174, 20)
        Me.TxtStcount.TabIndex = 12
        '
        'Stpicture
        '
        Me.Stpicture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Stpicture.Location = New System.Drawing.Point(598, 8)
        Me.Stpicture.Name = "Stpicture"
        Me.Stpicture.Size = New System.Drawing.Size(254, 196)
        Me.Stpicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Stpicture.TabIndex = 272
        Me.Stpicture.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(11, 185)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 13)
        Me.Label11.TabIndex = 269
        Me.Label11.Text = "หน่วยนับหลัก"
        '
        'TxtStquan
        '
        Me.TxtStquan.Enabled = False
        Me.TxtStquan.Location = New System.Drawing.Point(427, 158)
        Me.TxtStquan.Name = "TxtStquan"
        Me.TxtStquan.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.TxtStquan.Properties.Appearance.Options.UseForeColor = True
        Me.TxtStquan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtStquan.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtStquan.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtStquan.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStquan.Properties.EditFormat.FormatString = "n2"
        Me.TxtStquan.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStquan.Size = New System.Drawing.Size(165, 20)
        Me.TxtStquan.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(334, 161)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 13)
        Me.Label10.TabIndex = 268
        Me.Label10.Text = "จ.น.คงเหลือ"
        '
        'TxtStdcost
        '
        Me.TxtStdcost.Location = New System.Drawing.Point(124, 158)
        Me.TxtStdcost.Name = "TxtStdcost"
        Me.TxtStdcost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtStdcost.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtStdcost.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtStdcost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStdcost.Properties.EditFormat.FormatString = "n2"
        Me.TxtStdcost.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStdcost.Size = New System.Drawing.Size(174, 20)
        Me.TxtStdcost.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 161)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 13)
        Me.Label9.TabIndex = 267
        Me.Label9.Text = "ราคาทุนมาตราฐาน"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(334, 137)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 266
        Me.Label8.Text = "ชนิดต้นทุน"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 135)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 265
        Me.Label7.Text = "ตัดสต็อก"
        '
        'TxtMaxquan
        '
        Me.TxtMaxquan.Location = New System.Drawing.Point(427, 109)
        Me.TxtMaxquan.Name = "TxtMaxquan"
        Me.TxtMaxquan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtMaxquan.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtMaxquan.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtMaxquan.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtMaxquan.Properties.EditFormat.FormatString = "n2"
        Me.TxtMaxquan.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtMaxquan.Size = New System.Drawing.Size(165, 20)
        Me.TxtMaxquan.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(334, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 264
        Me.Label6.Text = "จำนวนสูงสุด"
        '
        'TxtMinquan
        '
        Me.TxtMinquan.Location = New System.Drawing.Point(124, 108)
        Me.TxtMinquan.Name = "TxtMinquan"
        Me.TxtMinquan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtMinquan.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtMinquan.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtMinquan.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtMinquan.Properties.EditFormat.FormatString = "n2"
        Me.TxtMinquan.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtMinquan.Size = New System.Drawing.Size(174, 20)
        Me.TxtMinquan.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 111)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 263
        Me.Label5.Text = "จำนวนต่ำสุด"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 262
        Me.Label4.Text = "กลุ่มอะไหล่"
        '
        'TxtStname
        '
        Me.TxtStname.Location = New System.Drawing.Point(124, 58)
        Me.TxtStname.MaxLength = 100
        Me.TxtStname.Name = "TxtStname"
        Me.TxtStname.Size = New System.Drawing.Size(468, 20)
        Me.TxtStname.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 261
        Me.Label3.Text = "ชื่อเรียก"
        '
        'TxtStdes
        '
        Me.TxtStdes.Location = New System.Drawing.Point(124, 34)
        Me.TxtStdes.MaxLength = 100
        Me.TxtStdes.Name = "TxtStdes"
        Me.TxtStdes.Size = New System.Drawing.Size(468, 20)
        Me.TxtStdes.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 260
        Me.Label2.Text = "รายละเอียด"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 259
        Me.Label1.Text = "รหัสสินค้า/อะไหล่"
        '
        'BtnAutorun
        '
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(272, 7)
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
        Me.BtnSeekcode.Location = New System.Drawing.Point(301, 7)
        Me.BtnSeekcode.Name = "BtnSeekcode"
        Me.BtnSeekcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekcode.TabIndex = 257
        Me.BtnSeekcode.TabStop = False
        Me.BtnSeekcode.UseVisualStyleBackColor = True
        '
        'TxtStcode
        '
        Me.TxtStcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtStcode.Location = New System.Drawing.Point(124, 9)
        Me.TxtStcode.MaxLength = 30
        Me.TxtStcode.Name = "TxtStcode"
        Me.TxtStcode.Size = New System.Drawing.Size(142, 20)
        Me.TxtStcode.TabIndex = 0
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Location = New System.Drawing.Point(14, 312)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(838, 199)
        Me.TabControl2.TabIndex = 25
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Controls.Add(Me.BtnSortItem)
        Me.TabPage1.Controls.Add(Me.BtnRemoveItem)
        Me.TabPage1.Controls.Add(Me.BtnAddItem)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(830, 173)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "    หน่วยนับ    "
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(3, 5)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit4, Me.RepositoryItemCalcEdit6, Me.RepositoryItemCalcEdit9, Me.RepositoryItemButtonEdit1, Me.RepositoryItemComboBox1, Me.RepositoryItemCalcEdit11, Me.RepositoryItemCalcEdit3, Me.RepositoryItemCalcEdit13, Me.RepositoryItemCalcEdit15, Me.RepositoryItemCalcEdit16, Me.RepositoryItemCalcEdit17, Me.RepositoryItemCalcEdit20, Me.RepositoryItemCalcEdit27, Me.RepositoryItemComboBox6, Me.RepositoryItemCalcEdit38, Me.RepositoryItemButtonEdit3, Me.RepositoryItemButtonEdit4, Me.RepositoryItemButtonEdit5})
        Me.GridControl.Size = New System.Drawing.Size(824, 133)
        Me.GridControl.TabIndex = 196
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
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Stitem, Me.Usecount, Me.Stcut, Me.PriceA, Me.PriceB, Me.PriceC, Me.PriceD, Me.PriceE})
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
        'Stitem
        '
        Me.Stitem.Caption = "No."
        Me.Stitem.FieldName = "Stitem"
        Me.Stitem.Name = "Stitem"
        Me.Stitem.OptionsColumn.AllowEdit = False
        Me.Stitem.OptionsColumn.AllowFocus = False
        Me.Stitem.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[True]
        Me.Stitem.OptionsFilter.AllowFilter = False
        Me.Stitem.Visible = True
        Me.Stitem.VisibleIndex = 0
        Me.Stitem.Width = 59
        '
        'Usecount
        '
        Me.Usecount.Caption = "หน่วยนับเรียกใช้"
        Me.Usecount.FieldName = "Usecount"
        Me.Usecount.Name = "Usecount"
        Me.Usecount.Visible = True
        Me.Usecount.VisibleIndex = 1
        Me.Usecount.Width = 178
        '
        'Stcut
        '
        Me.Stcut.Caption = "อัตราส่วนสต็อก"
        Me.Stcut.ColumnEdit = Me.RepositoryItemCalcEdit4
        Me.Stcut.DisplayFormat.FormatString = "n2"
        Me.Stcut.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Stcut.FieldName = "Stcut"
        Me.Stcut.Name = "Stcut"
        Me.Stcut.Visible = True
        Me.Stcut.VisibleIndex = 2
        Me.Stcut.Width = 136
        '
        'RepositoryItemCalcEdit4
        '
        Me.RepositoryItemCalcEdit4.AutoHeight = False
        Me.RepositoryItemCalcEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit4.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit4.Name = "RepositoryItemCalcEdit4"
        '
        'PriceA
        '
        Me.PriceA.Caption = "Price A"
        Me.PriceA.ColumnEdit = Me.RepositoryItemCalcEdit4
        Me.PriceA.DisplayFormat.FormatString = "n2"
        Me.PriceA.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PriceA.FieldName = "PriceA"
        Me.PriceA.Name = "PriceA"
        Me.PriceA.OptionsColumn.FixedWidth = True
        Me.PriceA.OptionsColumn.ShowInCustomizationForm = False
        Me.PriceA.OptionsFilter.AllowAutoFilter = False
        Me.PriceA.OptionsFilter.AllowFilter = False
        Me.PriceA.Visible = True
        Me.PriceA.VisibleIndex = 3
        Me.PriceA.Width = 90
        '
        'PriceB
        '
        Me.PriceB.Caption = "Price B"
        Me.PriceB.ColumnEdit = Me.RepositoryItemCalcEdit3
        Me.PriceB.DisplayFormat.FormatString = "n2"
        Me.PriceB.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PriceB.FieldName = "PriceB"
        Me.PriceB.Name = "PriceB"
        Me.PriceB.OptionsFilter.AllowAutoFilter = False
        Me.PriceB.OptionsFilter.AllowFilter = False
        Me.PriceB.Visible = True
        Me.PriceB.VisibleIndex = 4
        Me.PriceB.Width = 90
        '
        'RepositoryItemCalcEdit3
        '
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        '
        'PriceC
        '
        Me.PriceC.Caption = "Price C"
        Me.PriceC.ColumnEdit = Me.RepositoryItemCalcEdit13
        Me.PriceC.DisplayFormat.FormatString = "n2"
        Me.PriceC.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PriceC.FieldName = "PriceC"
        Me.PriceC.Name = "PriceC"
        Me.PriceC.OptionsFilter.AllowAutoFilter = False
        Me.PriceC.OptionsFilter.AllowFilter = False
        Me.PriceC.Visible = True
        Me.PriceC.VisibleIndex = 5
        Me.PriceC.Width = 89
        '
        'RepositoryItemCalcEdit13
        '
        Me.RepositoryItemCalcEdit13.AutoHeight = False
        Me.RepositoryItemCalcEdit13.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit13.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit13.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit13.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit13.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit13.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit13.Name = "RepositoryItemCalcEdit13"
        '
        'PriceD
        '
        Me.PriceD.Caption = "Price D"
        Me.PriceD.ColumnEdit = Me.RepositoryItemCalcEdit15
        Me.PriceD.DisplayFormat.FormatString = "n2"
        Me.PriceD.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PriceD.FieldName = "PriceD"
        Me.PriceD.Name = "PriceD"
        Me.PriceD.OptionsFilter.AllowAutoFilter = False
        Me.PriceD.OptionsFilter.AllowFilter = False
        Me.PriceD.Visible = True
        Me.PriceD.VisibleIndex = 6
        Me.PriceD.Width = 90
        '
        'RepositoryItemCalcEdit15
        '
        Me.RepositoryItemCalcEdit15.AutoHeight = False
        Me.RepositoryItemCalcEdit15.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit15.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit15.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit15.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit15.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit15.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit15.Name = "RepositoryItemCalcEdit15"
        '
        'PriceE
        '
        Me.PriceE.Caption = "Price E"
        Me.PriceE.ColumnEdit = Me.RepositoryItemCalcEdit3
        Me.PriceE.DisplayFormat.FormatString = "n2"
        Me.PriceE.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PriceE.FieldName = "PriceE"
        Me.PriceE.Name = "PriceE"
        Me.PriceE.OptionsColumn.FixedWidth = True
        Me.PriceE.OptionsFilter.AllowAutoFilter = False
        Me.PriceE.OptionsFilter.AllowFilter = False
        Me.PriceE.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.PriceE.Visible = True
        Me.PriceE.VisibleIndex = 7
        Me.PriceE.Width = 90
        '
        'RepositoryItemCalcEdit6
        '
        Me.RepositoryItemCalcEdit6.AutoHeight = False
        Me.RepositoryItemCalcEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit6.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit6.Name = "RepositoryItemCalcEdit6"
        '
        'RepositoryItemCalcEdit9
        '
        Me.RepositoryItemCalcEdit9.AutoHeight = False
        Me.RepositoryItemCalcEdit9.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit9.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit9.Name = "RepositoryItemCalcEdit9"
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"1 = มือถือ", "2 = ที่บ้าน", "3 = ที่ทำงาน", "4 = แฟกซ์", "5 = อื่นๆ"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'RepositoryItemCalcEdit11
        '
        Me.RepositoryItemCalcEdit11.AutoHeight = False
        Me.RepositoryItemCalcEdit11.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit11.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit11.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit11.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit11.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit11.Name = "RepositoryItemCalcEdit11"
        '
        'RepositoryItemCalcEdit16
        '
        Me.RepositoryItemCalcEdit16.AutoHeight = False
        Me.RepositoryItemCalcEdit16.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit16.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit16.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit16.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit16.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit16.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit16.Name = "RepositoryItemCalcEdit16"
        '
        'RepositoryItemCalcEdit17
        '
        Me.RepositoryItemCalcEdit17.AutoHeight = False
        Me.RepositoryItemCalcEdit17.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit17.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit17.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit17.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit17.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit17.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit17.Name = "RepositoryItemCalcEdit17"
        '
        'RepositoryItemCalcEdit20
        '
        Me.RepositoryItemCalcEdit20.AutoHeight = False
        Me.RepositoryItemCalcEdit20.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit20.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit20.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit20.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit20.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit20.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit20.Name = "RepositoryItemCalcEdit20"
        '
        'RepositoryItemCalcEdit27
        '
        Me.RepositoryItemCalcEdit27.AutoHeight = False
        Me.RepositoryItemCalcEdit27.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit27.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit27.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit27.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit27.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit27.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit27.Name = "RepositoryItemCalcEdit27"
        '
        'RepositoryItemComboBox6
        '
        Me.RepositoryItemComboBox6.AutoHeight = False
        Me.RepositoryItemComboBox6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemComboBox6.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemComboBox6.Items.AddRange(New Object() {"Y", "N"})
        Me.RepositoryItemComboBox6.Name = "RepositoryItemComboBox6"
        '
        'RepositoryItemCalcEdit38
        '
        Me.RepositoryItemCalcEdit38.AutoHeight = False
        Me.RepositoryItemCalcEdit38.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit38.Name = "RepositoryItemCalcEdit38"
        '
        'RepositoryItemButtonEdit3
        '
        Me.RepositoryItemButtonEdit3.AutoHeight = False
        Me.RepositoryItemButtonEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemButtonEdit3.Name = "RepositoryItemButtonEdit3"
        '
        'RepositoryItemButtonEdit4
        '
        Me.RepositoryItemButtonEdit4.AutoHeight = False
        Me.RepositoryItemButtonEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemButtonEdit4.Name = "RepositoryItemButtonEdit4"
        '
        'RepositoryItemButtonEdit5
        '
        Me.RepositoryItemButtonEdit5.AutoHeight = False
        Me.RepositoryItemButtonEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemButtonEdit5.Name = "RepositoryItemButtonEdit5"
        '
        'BtnSortItem
        '
        Me.BtnSortItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnSortItem.ForeColor = System.Drawing.Color.Green
        Me.BtnSortItem.Location = New System.Drawing.Point(69, 144)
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
        Me.BtnRemoveItem.Location = New System.Drawing.Point(36, 144)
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
        Me.BtnAddItem.Location = New System.Drawing.Point(3, 144)
        Me.BtnAddItem.Name = "BtnAddItem"
        Me.BtnAddItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddItem.TabIndex = 193
        Me.BtnAddItem.TabStop = False
        Me.BtnAddItem.Text = "+"
        Me.BtnAddItem.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.GridControlLocation)
        Me.TabPage2.Controls.Add(Me.BtnRemoveStcodelocation)
        Me.TabPage2.Controls.Add(Me.BtnAddItemStcodelocation)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(830, 173)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "   คลังสินค้า/อะไหล่    "
        '
        'GridControlLocation
        '
        Me.GridControlLocation.Location = New System.Drawing.Point(3, 5)
        Me.GridControlLocation.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlLocation.MainView = Me.GridViewLocation
        Me.GridControlLocation.Name = "GridControlLocation"
        Me.GridControlLocation.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit33, Me.RepositoryItemCalcEdit34, Me.RepositoryItemCalcEdit35, Me.RpLocationcode, Me.RepositoryItemComboBox4, Me.RepositoryItemCalcEdit36, Me.RpLocationquan, Me.RepositoryItemCalcEdit37, Me.RepositoryItemCalcEdit28, Me.RepositoryItemCalcEdit29, Me.RepositoryItemCalcEdit30, Me.RepositoryItemCalcEdit31, Me.RepositoryItemCalcEdit32, Me.RepositoryItemComboBox5, Me.RepositoryItemCalcEdit1, Me.BtnLayer, Me.BtnBox, Me.BtnChannel})
        Me.GridControlLocation.Size = New System.Drawing.Size(824, 133)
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
        Me.GridViewLocation.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Locationcode, Me.StLayer, Me.StBox, Me.StChannel, Me.Locationquan})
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
        Me.Locationcode.Width = 150
        '
        'RpLocationcode
        '
        Me.RpLocationcode.AutoHeight = False
        Me.RpLocationcode.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpLocationcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RpLocationcode.Name = "RpLocationcode"
        '
        'StLayer
        '
        Me.StLayer.Caption = "ชั้นที่เก็บ"
        Me.StLayer.ColumnEdit = Me.BtnLayer
        Me.StLayer.FieldName = "StLayer"
        Me.StLayer.Name = "StLayer"
        Me.StLayer.OptionsFilter.AllowAutoFilter = False
        Me.StLayer.OptionsFilter.AllowFilter = False
        Me.StLayer.Visible = True
        Me.StLayer.VisibleIndex = 1
        Me.StLayer.Width = 182
        '
        'BtnLayer
        '
        Me.BtnLayer.AutoHeight = False
        Me.BtnLayer.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.BtnLayer.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BtnLayer.Name = "BtnLayer"
        '
        'StBox
        '
        Me.StBox.Caption = "กล่องที่เก็บ"
        Me.StBox.ColumnEdit = Me.BtnBox
        Me.StBox.FieldName = "StBox"
        Me.StBox.Name = "StBox"
        Me.StBox.OptionsFilter.AllowAutoFilter = False
        Me.StBox.OptionsFilter.AllowFilter = False
        Me.StBox.Visible = True
        Me.StBox.VisibleIndex = 2
        Me.StBox.Width = 182
        '
        'BtnBox
        '
        Me.BtnBox.AutoHeight = False
        Me.BtnBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.BtnBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BtnBox.Name = "BtnBox"
        '
        'StChannel
        '
        Me.StChannel.Caption = "ช่องที่เก็บ"
        Me.StChannel.ColumnEdit = Me.BtnChannel
        Me.StChannel.FieldName = "StChannel"
        Me.StChannel.Name = "StChannel"
        Me.StChannel.OptionsFilter.AllowAutoFilter = False
        Me.StChannel.OptionsFilter.AllowFilter = False
        Me.StChannel.Visible = True
        Me.StChannel.VisibleIndex = 3
        Me.StChannel.Width = 186
        '
        'BtnChannel
        '
        Me.BtnChannel.AutoHeight = False
        Me.BtnChannel.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.BtnChannel.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BtnChannel.Name = "BtnChannel"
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
        Me.Locationquan.VisibleIndex = 4
        Me.Locationquan.Width = 150
        '
        'RpLocationquan
        '
        Me.RpLocationquan.AutoHeight = False
        Me.RpLocationquan.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpLocationquan.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RpLocationquan.Name = "RpLocationquan"
        '
        'RepositoryItemCalcEdit33
        '
        Me.RepositoryItemCalcEdit33.AutoHeight = False
        Me.RepositoryItemCalcEdit33.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit33.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit33.Name = "RepositoryItemCalcEdit33"
        '
        'RepositoryItemCalcEdit34
        '
        Me.RepositoryItemCalcEdit34.AutoHeight = False
        Me.RepositoryItemCalcEdit34.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit34.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit34.Name = "RepositoryItemCalcEdit34"
        '
        'RepositoryItemCalcEdit35
        '
        Me.RepositoryItemCalcEdit35.AutoHeight = False
        Me.RepositoryItemCalcEdit35.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit35.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit35.Name = "RepositoryItemCalcEdit35"
        '
        'RepositoryItemComboBox4
        '
        Me.RepositoryItemComboBox4.AutoHeight = False
        Me.RepositoryItemComboBox4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox4.Items.AddRange(New Object() {"1 = มือถือ", "2 = ที่บ้าน", "3 = ที่ทำงาน", "4 = แฟกซ์", "5 = อื่นๆ"})
        Me.RepositoryItemComboBox4.Name = "RepositoryItemComboBox4"
        '
        'RepositoryItemCalcEdit36
        '
        Me.RepositoryItemCalcEdit36.AutoHeight = False
        Me.RepositoryItemCalcEdit36.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit36.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit36.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit36.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit36.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit36.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit36.Name = "RepositoryItemCalcEdit36"
        '
        'RepositoryItemCalcEdit37
        '
        Me.RepositoryItemCalcEdit37.AutoHeight = False
        Me.RepositoryItemCalcEdit37.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit37.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit37.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit37.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit37.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit37.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit37.Name = "RepositoryItemCalcEdit37"
        '
        'RepositoryItemCalcEdit28
        '
        Me.RepositoryItemCalcEdit28.AutoHeight = False
        Me.RepositoryItemCalcEdit28.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit28.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit28.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit28.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit28.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit28.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit28.Name = "RepositoryItemCalcEdit28"
        '
        'RepositoryItemCalcEdit29
        '
        Me.RepositoryItemCalcEdit29.AutoHeight = False
        Me.RepositoryItemCalcEdit29.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit29.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit29.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit29.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit29.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit29.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit29.Name = "RepositoryItemCalcEdit29"
        '
        'RepositoryItemCalcEdit30
        '
        Me.RepositoryItemCalcEdit30.AutoHeight = False
        Me.RepositoryItemCalcEdit30.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit30.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit30.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit30.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit30.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit30.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit30.Name = "RepositoryItemCalcEdit30"
        '
        'RepositoryItemCalcEdit31
        '
        Me.RepositoryItemCalcEdit31.AutoHeight = False
        Me.RepositoryItemCalcEdit31.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit31.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit31.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit31.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit31.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit31.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit31.Name = "RepositoryItemCalcEdit31"
        '
        'RepositoryItemCalcEdit32
        '
        Me.RepositoryItemCalcEdit32.AutoHeight = False
        Me.RepositoryItemCalcEdit32.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit32.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit32.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit32.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit32.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit32.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit32.Name = "RepositoryItemCalcEdit32"
        '
        'RepositoryItemComboBox5
        '
        Me.RepositoryItemComboBox5.AutoHeight = False
        Me.RepositoryItemComboBox5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemComboBox5.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemComboBox5.Items.AddRange(New Object() {"Y", "N"})
        Me.RepositoryItemComboBox5.Name = "RepositoryItemComboBox5"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'BtnRemoveStcodelocation
        '
        Me.BtnRemoveStcodelocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveStcodelocation.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveStcodelocation.Location = New System.Drawing.Point(36, 144)
        Me.BtnRemoveStcodelocation.Name = "BtnRemoveStcodelocation"
        Me.BtnRemoveStcodelocation.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveStcodelocation.TabIndex = 198
        Me.BtnRemoveStcodelocation.TabStop = False
        Me.BtnRemoveStcodelocation.Text = "-"
        Me.BtnRemoveStcodelocation.UseVisualStyleBackColor = True
        '
        'BtnAddItemStcodelocation
        '
        Me.BtnAddItemStcodelocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddItemStcodelocation.ForeColor = System.Drawing.Color.Blue
        Me.BtnAddItemStcodelocation.Location = New System.Drawing.Point(3, 144)
        Me.BtnAddItemStcodelocation.Name = "BtnAddItemStcodelocation"
        Me.BtnAddItemStcodelocation.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddItemStcodelocation.TabIndex = 197
        Me.BtnAddItemStcodelocation.TabStop = False
        Me.BtnAddItemStcodelocation.Text = "+"
        Me.BtnAddItemStcodelocation.UseVisualStyleBackColor = True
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
        Me.TabPage3.Size = New System.Drawing.Size(830, 173)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "    Series Number    "
        '
        'BtnRemoveItemSN
        '
        Me.BtnRemoveItemSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveItemSN.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveItemSN.Location = New System.Drawing.Point(36, 144)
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
        Me.BtnAdditemSN.ForeColor = System.Drawing.Color.Blue
        Me.BtnAdditemSN.Location = New System.Drawing.Point(3, 144)
        Me.BtnAdditemSN.Name = "BtnAdditemSN"
        Me.BtnAdditemSN.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditemSN.TabIndex = 199
        Me.BtnAdditemSN.TabStop = False
        Me.BtnAdditemSN.Text = "+"
        Me.BtnAdditemSN.UseVisualStyleBackColor = True
        '
        'GridControlSN
        '
        Me.GridControlSN.Location = New System.Drawing.Point(3, 5)
        Me.GridControlSN.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlSN.MainView = Me.GridViewSN
        Me.GridControlSN.Name = "GridControlSN"
        Me.GridControlSN.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpSNStatus, Me.RpSNLocation, Me.BtnSNLayer, Me.BtnSNBox, Me.BtnSNChannel})
        Me.GridControlSN.Size = New System.Drawing.Size(824, 133)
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
        Me.GridViewSN.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.SNLocationcode, Me.SNLayer, Me.SNBox, Me.SNChannel, Me.SN, Me.SNStatus})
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
        'SNLocationcode
        '
        Me.SNLocationcode.Caption = "รหัสคลัง"
        Me.SNLocationcode.ColumnEdit = Me.RpSNLocation
        Me.SNLocationcode.FieldName = "Locationcode"
        Me.SNLocationcode.Name = "SNLocationcode"
        Me.SNLocationcode.OptionsColumn.FixedWidth = True
        Me.SNLocationcode.OptionsColumn.ShowInCustomizationForm = False
        Me.SNLocationcode.OptionsFilter.AllowAutoFilter = False
        Me.SNLocationcode.OptionsFilter.AllowFilter = False
        Me.SNLocationcode.Visible = True
        Me.SNLocationcode.VisibleIndex = 0
        Me.SNLocationcode.Width = 150
        '
        'RpSNLocation
        '
        Me.RpSNLocation.AutoHeight = False
        Me.RpSNLocation.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpSNLocation.Name = "RpSNLocation"
        '
        'SNLayer
        '
        Me.SNLayer.Caption = "ชั้นที่เก็บ"
        Me.SNLayer.ColumnEdit = Me.BtnSNLayer
        Me.SNLayer.FieldName = "SNLayer"
        Me.SNLayer.Name = "SNLayer"
        Me.SNLayer.OptionsFilter.AllowAutoFilter = False
        Me.SNLayer.OptionsFilter.AllowFilter = False
        Me.SNLayer.Visible = True
        Me.SNLayer.VisibleIndex = 1
        Me.SNLayer.Width = 120
        '
        'BtnSNLayer
        '
        Me.BtnSNLayer.AutoHeight = False
        Me.BtnSNLayer.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.BtnSNLayer.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BtnSNLayer.Name = "BtnSNLayer"
        '
        'SNBox
        '
        Me.SNBox.Caption = "กล่องที่เก็บ"
        Me.SNBox.ColumnEdit = Me.BtnSNBox
        Me.SNBox.FieldName = "SNBox"
        Me.SNBox.Name = "SNBox"
        Me.SNBox.OptionsFilter.AllowAutoFilter = False
        Me.SNBox.OptionsFilter.AllowFilter = False
        Me.SNBox.Visible = True
        Me.SNBox.VisibleIndex = 2
        Me.SNBox.Width = 120
        '
        'BtnSNBox
        '
        Me.BtnSNBox.AutoHeight = False
        Me.BtnSNBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.BtnSNBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BtnSNBox.Name = "BtnSNBox"
        '
        'SNChannel
        '
        Me.SNChannel.Caption = "ช่องที่เก็บ"
        Me.SNChannel.ColumnEdit = Me.BtnSNChannel
        Me.SNChannel.FieldName = "SNChannel"
        Me.SNChannel.Name = "SNChannel"
        Me.SNChannel.OptionsFilter.AllowAutoFilter = False
        Me.SNChannel.OptionsFilter.AllowFilter = False
        Me.SNChannel.Visible = True
        Me.SNChannel.VisibleIndex = 3
        Me.SNChannel.Width = 120
        '
        'BtnSNChannel
        '
        Me.BtnSNChannel.AutoHeight = False
        Me.BtnSNChannel.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.BtnSNChannel.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BtnSNChannel.Name = "BtnSNChannel"
        '
        'SN
        '
        Me.SN.Caption = "Series Number"
        Me.SN.FieldName = "SN"
        Me.SN.Name = "SN"
        Me.SN.OptionsFilter.AllowAutoFilter = False
        Me.SN.OptionsFilter.AllowFilter = False
        Me.SN.Visible = True
        Me.SN.VisibleIndex = 4
        Me.SN.Width = 150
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
        Me.SNStatus.VisibleIndex = 5
        Me.SNStatus.Width = 140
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
        Me.Label33.Location = New System.Drawing.Point(595, 259)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(33, 13)
        Me.Label33.TabIndex = 287
        Me.Label33.Text = "ขนาด"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(334, 86)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 13)
        Me.Label16.TabIndex = 297
        Me.Label16.Text = "ใช้กับผลิตภัณฑ์"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(595, 285)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(55, 13)
        Me.Label17.TabIndex = 299
        Me.Label17.Text = "ชนิดสินค้า"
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
        Me.TabControl.TabIndex = 300
        Me.TabControl.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.BtnRefreshstgroup)
        Me.TabPage4.Controls.Add(Me.ComboBrandcode)
        Me.TabPage4.Controls.Add(Me.ComboLocationmain)
        Me.TabPage4.Controls.Add(Me.ComboPdcode)
        Me.TabPage4.Controls.Add(Me.ComboSttype)
        Me.TabPage4.Controls.Add(Me.ComboSNtype)
        Me.TabPage4.Controls.Add(Me.BtnClearImg)
        Me.TabPage4.Controls.Add(Me.BtnOpenFile)
        Me.TabPage4.Controls.Add(Me.ComboStreducetype)
        Me.TabPage4.Controls.Add(Me.ComboCosttype)
        Me.TabPage4.Controls.Add(Me.ComboCuttype)
        Me.TabPage4.Controls.Add(Me.ComboStgroupcode)
        Me.TabPage4.Controls.Add(Me.Label1)
        Me.TabPage4.Controls.Add(Me.TabControl2)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.TxtStsize)
        Me.TabPage4.Controls.Add(Me.TxtStclass)
        Me.TabPage4.Controls.Add(Me.TxtStcode)
        Me.TabPage4.Controls.Add(Me.BtnRefreshPdcode)
        Me.TabPage4.Controls.Add(Me.BtnSeekcode)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.BtnAutorun)
        Me.TabPage4.Controls.Add(Me.Label2)
        Me.TabPage4.Controls.Add(Me.BtnRefreshBrand)
        Me.TabPage4.Controls.Add(Me.TxtStdes)
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.TxtStname)
        Me.TabPage4.Controls.Add(Me.TxtStcomments)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Controls.Add(Me.TxtMinquan)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.Label33)
        Me.TabPage4.Controls.Add(Me.TxtMaxquan)
        Me.TabPage4.Controls.Add(Me.TxtStmodel)
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.Label23)
        Me.TabPage4.Controls.Add(Me.Label8)
        Me.TabPage4.Controls.Add(Me.Label22)
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.TxtStcolor)
        Me.TabPage4.Controls.Add(Me.TxtStdcost)
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.TxtStquan)
        Me.TabPage4.Controls.Add(Me.TxtStreduce)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.Stpicture)
        Me.TabPage4.Controls.Add(Me.TxtStcount)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.TxtStbarcode)
        Me.TabPage4.Controls.Add(Me.BtnRefreshLocation)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.ImageIndex = 0
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(866, 513)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "ข้อมูลรหัสสินค้า/อะไหล่"
        '
        'BtnRefreshstgroup
        '
        Me.BtnRefreshstgroup.Image = CType(resources.GetObject("BtnRefreshstgroup.Image"), System.Drawing.Image)
        Me.BtnRefreshstgroup.Location = New System.Drawing.Point(301, 81)
        Me.BtnRefreshstgroup.Name = "BtnRefreshstgroup"
        Me.BtnRefreshstgroup.Size = New System.Drawing.Size(27, 23)
        Me.BtnRefreshstgroup.TabIndex = 562
        Me.BtnRefreshstgroup.TabStop = False
        Me.BtnRefreshstgroup.UseVisualStyleBackColor = True
        '
        'ComboBrandcode
        '
        Me.ComboBrandcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBrandcode.FormattingEnabled = True
        Me.ComboBrandcode.Location = New System.Drawing.Point(427, 232)
        Me.ComboBrandcode.Name = "ComboBrandcode"
        Me.ComboBrandcode.Size = New System.Drawing.Size(132, 21)
        Me.ComboBrandcode.TabIndex = 17
        '
        'ComboLocationmain
        '
        Me.ComboLocationmain.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboLocationmain.FormattingEnabled = True
        Me.ComboLocationmain.Location = New System.Drawing.Point(427, 183)
        Me.ComboLocationmain.Name = "ComboLocationmain"
        Me.ComboLocationmain.Size = New System.Drawing.Size(132, 21)
        Me.ComboLocationmain.TabIndex = 13
        '
        'ComboPdcode
        '
        Me.ComboPdcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPdcode.FormattingEnabled = True
        Me.ComboPdcode.Location = New System.Drawing.Point(427, 83)
        Me.ComboPdcode.Name = "ComboPdcode"
        Me.ComboPdcode.Size = New System.Drawing.Size(132, 21)
        Me.ComboPdcode.TabIndex = 5
        '
        'ComboSttype
        '
        Me.ComboSttype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSttype.FormattingEnabled = True
        Me.ComboSttype.Items.AddRange(New Object() {"1 = สินค้า/อะไหล่", "2 = บริการ"})
        Me.ComboSttype.Location = New System.Drawing.Point(668, 282)
        Me.ComboSttype.Name = "ComboSttype"
        Me.ComboSttype.Size = New System.Drawing.Size(184, 21)
        Me.ComboSttype.TabIndex = 23
        '
        'ComboSNtype
        '
        Me.ComboSNtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSNtype.FormattingEnabled = True
        Me.ComboSNtype.Items.AddRange(New Object() {"N", "Y"})
        Me.ComboSNtype.Location = New System.Drawing.Point(124, 232)
        Me.ComboSNtype.Name = "ComboSNtype"
        Me.ComboSNtype.Size = New System.Drawing.Size(174, 21)
        Me.ComboSNtype.TabIndex = 16
        '
        'BtnClearImg
        '
        Me.BtnClearImg.Image = CType(resources.GetObject("BtnClearImg.Image"), System.Drawing.Image)
        Me.BtnClearImg.Location = New System.Drawing.Point(825, 206)
        Me.BtnClearImg.Name = "BtnClearImg"
        Me.BtnClearImg.Size = New System.Drawing.Size(27, 23)
        Me.BtnClearImg.TabIndex = 558
        Me.BtnClearImg.TabStop = False
        Me.BtnClearImg.UseVisualStyleBackColor = True
        '
        'BtnOpenFile
        '
        Me.BtnOpenFile.Image = CType(resources.GetObject("BtnOpenFile.Image"), System.Drawing.Image)
        Me.BtnOpenFile.Location = New System.Drawing.Point(792, 206)
        Me.BtnOpenFile.Name = "BtnOpenFile"
        Me.BtnOpenFile.Size = New System.Drawing.Size(27, 23)
        Me.BtnOpenFile.TabIndex = 557
        Me.BtnOpenFile.TabStop = False
        Me.BtnOpenFile.UseVisualStyleBackColor = True
        '
        'ComboStreducetype
        '
        Me.ComboStreducetype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboStreducetype.FormattingEnabled = True
        Me.ComboStreducetype.Items.AddRange(New Object() {"0 = ไม่มีส่วนลด", "1 = ลดเป็น %", "2 = ลดเป็นจำนวนเงิน"})
        Me.ComboStreducetype.Location = New System.Drawing.Point(124, 206)
        Me.ComboStreducetype.Name = "ComboStreducetype"
        Me.ComboStreducetype.Size = New System.Drawing.Size(174, 21)
        Me.ComboStreducetype.TabIndex = 14
        '
        'ComboCosttype
        '
        Me.ComboCosttype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCosttype.FormattingEnabled = True
        Me.ComboCosttype.Items.AddRange(New Object() {"1 = ต้นทุนมาตราฐาน", "2 = ต้นทุนเฉลี่ย", "3 = ไม่คิดต้นทุน"})
        Me.ComboCosttype.Location = New System.Drawing.Point(427, 132)
        Me.ComboCosttype.Name = "ComboCosttype"
        Me.ComboCosttype.Size = New System.Drawing.Size(165, 21)
        Me.ComboCosttype.TabIndex = 9
        '
        'ComboCuttype
        '
        Me.ComboCuttype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCuttype.FormattingEnabled = True
        Me.ComboCuttype.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboCuttype.Location = New System.Drawing.Point(124, 134)
        Me.ComboCuttype.Name = "ComboCuttype"
        Me.ComboCuttype.Size = New System.Drawing.Size(174, 21)
        Me.ComboCuttype.TabIndex = 8
        '
        'ComboStgroupcode
        '
        Me.ComboStgroupcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboStgroupcode.FormattingEnabled = True
        Me.ComboStgroupcode.Items.AddRange(New Object() {"asddas"})
        Me.ComboStgroupcode.Location = New System.Drawing.Point(124, 83)
        Me.ComboStgroupcode.Name = "ComboStgroupcode"
        Me.ComboStgroupcode.Size = New System.Drawing.Size(174, 21)
        Me.ComboStgroupcode.TabIndex = 4
        '
        'BtnRefreshPdcode
        '
        Me.BtnRefreshPdcode.Image = CType(resources.GetObject("BtnRefreshPdcode.Image"), System.Drawing.Image)
        Me.BtnRefreshPdcode.Location = New System.Drawing.Point(565, 81)
        Me.BtnRefreshPdcode.Name = "BtnRefreshPdcode"
        Me.BtnRefreshPdcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnRefreshPdcode.TabIndex = 298
        Me.BtnRefreshPdcode.TabStop = False
        Me.BtnRefreshPdcode.UseVisualStyleBackColor = True
        '
        'BtnRefreshBrand
        '
        Me.BtnRefreshBrand.Image = CType(resources.GetObject("BtnRefreshBrand.Image"), System.Drawing.Image)
        Me.BtnRefreshBrand.Location = New System.Drawing.Point(565, 230)
        Me.BtnRefreshBrand.Name = "BtnRefreshBrand"
        Me.BtnRefreshBrand.Size = New System.Drawing.Size(27, 23)
        Me.BtnRefreshBrand.TabIndex = 295
        Me.BtnRefreshBrand.TabStop = False
        Me.BtnRefreshBrand.UseVisualStyleBackColor = True
        '
        'BtnRefreshLocation
        '
        Me.BtnRefreshLocation.Image = CType(resources.GetObject("BtnRefreshLocation.Image"), System.Drawing.Image)
        Me.BtnRefreshLocation.Location = New System.Drawing.Point(565, 181)
        Me.BtnRefreshLocation.Name = "BtnRefreshLocation"
        Me.BtnRefreshLocation.Size = New System.Drawing.Size(27, 23)
        Me.BtnRefreshLocation.TabIndex = 274
        Me.BtnRefreshLocation.TabStop = False
        Me.BtnRefreshLocation.UseVisualStyleBackColor = True
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        '
        'Frm_stcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_stcode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกรหัสสินค้า/อะไหล่"
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.TxtStreduce.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Stpicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtStquan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtStdcost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMaxquan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMinquan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.GridControlLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpLocationcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnLayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnChannel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpLocationquan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.GridControlSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpSNLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnSNLayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnSNBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnSNChannel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpSNStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

Partial Class Frm_showanalysis
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim CustomAxisLabel1 As DevExpress.XtraCharts.CustomAxisLabel = New DevExpress.XtraCharts.CustomAxisLabel()
        Dim CustomAxisLabel2 As DevExpress.XtraCharts.CustomAxisLabel = New DevExpress.XtraCharts.CustomAxisLabel()
        Dim CustomAxisLabel3 As DevExpress.XtraCharts.CustomAxisLabel = New DevExpress.XtraCharts.CustomAxisLabel()
        Dim CustomAxisLabel4 As DevExpress.XtraCharts.CustomAxisLabel = New DevExpress.XtraCharts.CustomAxisLabel()
        Dim CustomAxisLabel5 As DevExpress.XtraCharts.CustomAxisLabel = New DevExpress.XtraCharts.CustomAxisLabel()
        Dim CustomAxisLabel6 As DevExpress.XtraCharts.CustomAxisLabel = New DevExpress.XtraCharts.CustomAxisLabel()
        Dim CustomAxisLabel7 As DevExpress.XtraCharts.CustomAxisLabel = New DevExpress.XtraCharts.CustomAxisLabel()
        Dim CustomAxisLabel8 As DevExpress.XtraCharts.CustomAxisLabel = New DevExpress.XtraCharts.CustomAxisLabel()
        Dim CustomAxisLabel9 As DevExpress.XtraCharts.CustomAxisLabel = New DevExpress.XtraCharts.CustomAxisLabel()
        Dim CustomAxisLabel10 As DevExpress.XtraCharts.CustomAxisLabel = New DevExpress.XtraCharts.CustomAxisLabel()
        Dim CustomAxisLabel11 As DevExpress.XtraCharts.CustomAxisLabel = New DevExpress.XtraCharts.CustomAxisLabel()
        Dim CustomAxisLabel12 As DevExpress.XtraCharts.CustomAxisLabel = New DevExpress.XtraCharts.CustomAxisLabel()
        Dim CustomAxisLabel13 As DevExpress.XtraCharts.CustomAxisLabel = New DevExpress.XtraCharts.CustomAxisLabel()
        Dim CustomAxisLabel14 As DevExpress.XtraCharts.CustomAxisLabel = New DevExpress.XtraCharts.CustomAxisLabel()
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel1 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim PointOptions5 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim SideBySideBarSeriesLabel2 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim PointOptions6 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim XyDiagram2 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim PointSeriesLabel2 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel()
        Dim PointOptions1 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim LineSeriesView1 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim SideBySideBarSeriesLabel4 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim PointOptions2 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim XyDiagram3 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SideBySideBarSeriesLabel3 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim PointOptions3 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim SideBySideBarSeriesLabel5 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim PointOptions4 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_showanalysis))
        Me.RpOutstock = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RpOutcost = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RpOutsumcost = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.BtnPrintjob = New System.Windows.Forms.Button()
        Me.GridControlJob = New DevExpress.XtraGrid.GridControl()
        Me.GridViewJob = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Currstatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Amount2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BtnGenjob = New System.Windows.Forms.Button()
        Me.TxtYearjob = New System.Windows.Forms.TextBox()
        Me.LbYearjob = New System.Windows.Forms.Label()
        Me.LbProfit = New System.Windows.Forms.Label()
        Me.ChartJob = New DevExpress.XtraCharts.ChartControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GridControlIncome = New DevExpress.XtraGrid.GridControl()
        Me.GridViewIncome = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Months = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Income = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BtnPrintIncomeyear = New System.Windows.Forms.Button()
        Me.BtnGenIncomeyear = New System.Windows.Forms.Button()
        Me.TxtIncomeyear = New System.Windows.Forms.TextBox()
        Me.LbIncomeyear = New System.Windows.Forms.Label()
        Me.LbTotalSaleyear = New System.Windows.Forms.Label()
        Me.ChartIncomeYear = New DevExpress.XtraCharts.ChartControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ComboBeginstatus = New System.Windows.Forms.ComboBox()
        Me.ComboWarrantytype = New System.Windows.Forms.ComboBox()
        Me.TxtDayend = New DevExpress.XtraEditors.DateEdit()
        Me.LbDayend = New System.Windows.Forms.Label()
        Me.GridControlFinalday = New DevExpress.XtraGrid.GridControl()
        Me.GridViewFinalday = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Docno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Artel = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Warrantytype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Currstatus2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BtnPrintFinalday = New System.Windows.Forms.Button()
        Me.TxtDaybegin = New DevExpress.XtraEditors.DateEdit()
        Me.LbDaybegin = New System.Windows.Forms.Label()
        Me.BtnGenFinalday = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TxtYearservice = New System.Windows.Forms.TextBox()
        Me.GridControlService = New DevExpress.XtraGrid.GridControl()
        Me.GridViewService = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Months2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Amount3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChartService = New DevExpress.XtraCharts.ChartControl()
        Me.BtnPrintService = New System.Windows.Forms.Button()
        Me.BtnGenService = New System.Windows.Forms.Button()
        Me.LbYearservice = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintForm = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        CType(Me.RpOutstock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpOutcost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpOutsumcost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GridControlJob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewJob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartJob, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.GridControlIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartIncomeYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.TxtDayend.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDayend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlFinalday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewFinalday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDaybegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDaybegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.GridControlService, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewService, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartService, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RpOutstock
        '
        Me.RpOutstock.AutoHeight = False
        Me.RpOutstock.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpOutstock.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1)
        Me.RpOutstock.DisplayFormat.FormatString = "n2"
        Me.RpOutstock.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpOutstock.EditFormat.FormatString = "n2"
        Me.RpOutstock.Mask.EditMask = "n2"
        Me.RpOutstock.Name = "RpOutstock"
        '
        'RpOutcost
        '
        Me.RpOutcost.AutoHeight = False
        Me.RpOutcost.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpOutcost.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1)
        Me.RpOutcost.DisplayFormat.FormatString = "n2"
        Me.RpOutcost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpOutcost.EditFormat.FormatString = "n2"
        Me.RpOutcost.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpOutcost.Mask.EditMask = "n2"
        Me.RpOutcost.Name = "RpOutcost"
        '
        'RpOutsumcost
        '
        Me.RpOutsumcost.AutoHeight = False
        Me.RpOutsumcost.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpOutsumcost.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1)
        Me.RpOutsumcost.DisplayFormat.FormatString = "n2"
        Me.RpOutsumcost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpOutsumcost.EditFormat.FormatString = "n2"
        Me.RpOutsumcost.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpOutsumcost.Mask.EditMask = "n2"
        Me.RpOutsumcost.Name = "RpOutsumcost"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(874, 571)
        Me.TabControl.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.BtnPrintjob)
        Me.TabPage1.Controls.Add(Me.GridControlJob)
        Me.TabPage1.Controls.Add(Me.BtnGenjob)
        Me.TabPage1.Controls.Add(Me.TxtYearjob)
        Me.TabPage1.Controls.Add(Me.LbYearjob)
        Me.TabPage1.Controls.Add(Me.LbProfit)
        Me.TabPage1.Controls.Add(Me.ChartJob)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(866, 545)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "สรุปจำนวนใบรับงานประจำปี"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'BtnPrintjob
        '
        Me.BtnPrintjob.Image = CType(resources.GetObject("BtnPrintjob.Image"), System.Drawing.Image)
        Me.BtnPrintjob.Location = New System.Drawing.Point(309, 13)
        Me.BtnPrintjob.Name = "BtnPrintjob"
        Me.BtnPrintjob.Size = New System.Drawing.Size(38, 28)
        Me.BtnPrintjob.TabIndex = 2
        Me.BtnPrintjob.Tag = ""
        Me.BtnPrintjob.UseVisualStyleBackColor = True
        '
        'GridControlJob
        '
        Me.GridControlJob.Location = New System.Drawing.Point(698, 47)
        Me.GridControlJob.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlJob.MainView = Me.GridViewJob
        Me.GridControlJob.Name = "GridControlJob"
        Me.GridControlJob.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit3})
        Me.GridControlJob.Size = New System.Drawing.Size(162, 458)
        Me.GridControlJob.TabIndex = 4
        Me.GridControlJob.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewJob, Me.GridView1})
        '
        'GridViewJob
        '
        Me.GridViewJob.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewJob.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewJob.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewJob.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewJob.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewJob.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewJob.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewJob.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewJob.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewJob.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewJob.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewJob.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewJob.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewJob.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewJob.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewJob.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewJob.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewJob.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewJob.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewJob.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewJob.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewJob.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewJob.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewJob.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewJob.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewJob.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewJob.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewJob.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewJob.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewJob.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewJob.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewJob.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewJob.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewJob.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewJob.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewJob.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewJob.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewJob.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewJob.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewJob.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewJob.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewJob.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewJob.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewJob.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewJob.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewJob.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewJob.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewJob.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewJob.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewJob.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewJob.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewJob.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewJob.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewJob.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewJob.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewJob.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewJob.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewJob.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewJob.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewJob.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewJob.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewJob.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewJob.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewJob.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewJob.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewJob.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewJob.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewJob.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewJob.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewJob.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewJob.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewJob.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewJob.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewJob.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewJob.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewJob.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewJob.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewJob.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewJob.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewJob.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewJob.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewJob.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewJob.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewJob.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewJob.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewJob.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewJob.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewJob.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewJob.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewJob.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewJob.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewJob.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewJob.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewJob.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewJob.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewJob.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewJob.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewJob.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewJob.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewJob.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewJob.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewJob.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewJob.Appearance.Row.Options.UseBackColor = True
        Me.GridViewJob.Appearance.Row.Options.UseForeColor = True
        Me.GridViewJob.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewJob.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewJob.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewJob.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewJob.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewJob.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewJob.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewJob.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewJob.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Currstatus, Me.Amount2})
        Me.GridViewJob.GridControl = Me.GridControlJob
        Me.GridViewJob.Name = "GridViewJob"
        Me.GridViewJob.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewJob.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewJob.OptionsCustomization.AllowFilter = False
        Me.GridViewJob.OptionsCustomization.AllowGroup = False
        Me.GridViewJob.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewJob.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewJob.OptionsView.ShowDetailButtons = False
        Me.GridViewJob.OptionsView.ShowGroupPanel = False
        Me.GridViewJob.OptionsView.ShowIndicator = False
        Me.GridViewJob.PaintStyleName = "Office2003"
        '
        'Currstatus
        '
        Me.Currstatus.Caption = "สถานะงาน"
        Me.Currstatus.FieldName = "Currstatus"
        Me.Currstatus.Name = "Currstatus"
        Me.Currstatus.OptionsColumn.AllowEdit = False
        Me.Currstatus.OptionsColumn.AllowFocus = False
        Me.Currstatus.Visible = True
        Me.Currstatus.VisibleIndex = 0
        '
        'Amount2
        '
        Me.Amount2.Caption = "จำนวน"
        Me.Amount2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Amount2.FieldName = "Amount"
        Me.Amount2.Name = "Amount2"
        Me.Amount2.OptionsColumn.AllowEdit = False
        Me.Amount2.OptionsColumn.AllowFocus = False
        Me.Amount2.Visible = True
        Me.Amount2.VisibleIndex = 1
        Me.Amount2.Width = 85
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.DisplayFormat.FormatString = "N2"
        Me.RepositoryItemTextEdit3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControlJob
        Me.GridView1.Name = "GridView1"
        '
        'BtnGenjob
        '
        Me.BtnGenjob.Image = CType(resources.GetObject("BtnGenjob.Image"), System.Drawing.Image)
        Me.BtnGenjob.Location = New System.Drawing.Point(265, 13)
        Me.BtnGenjob.Name = "BtnGenjob"
        Me.BtnGenjob.Size = New System.Drawing.Size(38, 28)
        Me.BtnGenjob.TabIndex = 1
        Me.BtnGenjob.Tag = ""
        Me.BtnGenjob.UseVisualStyleBackColor = True
        '
        'TxtYearjob
        '
        Me.TxtYearjob.Location = New System.Drawing.Point(92, 18)
        Me.TxtYearjob.Name = "TxtYearjob"
        Me.TxtYearjob.Size = New System.Drawing.Size(167, 20)
        Me.TxtYearjob.TabIndex = 0
        '
        'LbYearjob
        '
        Me.LbYearjob.AutoSize = True
        Me.LbYearjob.Location = New System.Drawing.Point(8, 21)
        Me.LbYearjob.Name = "LbYearjob"
        Me.LbYearjob.Size = New System.Drawing.Size(68, 13)
        Me.LbYearjob.TabIndex = 295
        Me.LbYearjob.Text = "ข้อมูลประจำปี"
        '
        'LbProfit
        '
        Me.LbProfit.AutoSize = True
        Me.LbProfit.Location = New System.Drawing.Point(294, 518)
        Me.LbProfit.Name = "LbProfit"
        Me.LbProfit.Size = New System.Drawing.Size(136, 13)
        Me.LbProfit.TabIndex = 294
        Me.LbProfit.Text = "กราฟแสดงจำนวนใบรับงาน"
        '
        'ChartJob
        '
        Me.ChartJob.CrosshairOptions.ArgumentLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartJob.CrosshairOptions.ValueLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        CustomAxisLabel1.AxisValueSerializable = "0"
        CustomAxisLabel1.Name = "BJ"
        CustomAxisLabel2.AxisValueSerializable = "1"
        CustomAxisLabel2.Name = "EA"
        CustomAxisLabel3.AxisValueSerializable = "2"
        CustomAxisLabel3.Name = "QT"
        CustomAxisLabel4.AxisValueSerializable = "3"
        CustomAxisLabel4.Name = "PD"
        CustomAxisLabel5.AxisValueSerializable = "4"
        CustomAxisLabel5.Name = "PR"
        CustomAxisLabel6.AxisValueSerializable = "5"
        CustomAxisLabel6.Name = "WT"
        CustomAxisLabel7.AxisValueSerializable = "6"
        CustomAxisLabel7.Name = "RC"
        CustomAxisLabel8.AxisValueSerializable = "7"
        CustomAxisLabel8.Name = "WC"
        CustomAxisLabel9.AxisValueSerializable = "8"
        CustomAxisLabel9.Name = "DC"
        CustomAxisLabel10.AxisValueSerializable = "9"
        CustomAxisLabel10.Name = "C1"
        CustomAxisLabel11.AxisValueSerializable = "10"
        CustomAxisLabel11.Name = "C2"
        CustomAxisLabel12.AxisValueSerializable = "11"
        CustomAxisLabel12.Name = "HG"
        CustomAxisLabel13.AxisValueSerializable = "12"
        CustomAxisLabel13.Name = "HB"
        CustomAxisLabel14.AxisValueSerializable = "13"
        CustomAxisLabel14.Name = "CL"
        XyDiagram1.AxisX.CustomLabels.AddRange(New DevExpress.XtraCharts.CustomAxisLabel() {CustomAxisLabel1, CustomAxisLabel2, CustomAxisLabel3, CustomAxisLabel4, CustomAxisLabel5, CustomAxisLabel6, CustomAxisLabel7, CustomAxisLabel8, CustomAxisLabel9, CustomAxisLabel10, CustomAxisLabel11, CustomAxisLabel12, CustomAxisLabel13, CustomAxisLabel14})
        XyDiagram1.AxisX.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram1.AxisX.Range.Auto = False
        XyDiagram1.AxisX.Range.MaxValueSerializable = "4.5"
        XyDiagram1.AxisX.Range.MinValueSerializable = "-0.5"
        XyDiagram1.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisX.Range.SideMarginsEnabled = True
        XyDiagram1.AxisX.ScaleBreakOptions.SizeInPixels = 1
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram1.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisY.Range.SideMarginsEnabled = True
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartJob.Diagram = XyDiagram1
        Me.ChartJob.Location = New System.Drawing.Point(8, 47)
        Me.ChartJob.Name = "ChartJob"
        Me.ChartJob.PaletteName = "Metro"
        SideBySideBarSeriesLabel1.LineVisible = True
        PointOptions5.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions5.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        SideBySideBarSeriesLabel1.PointOptions = PointOptions5
        Series1.Label = SideBySideBarSeriesLabel1
        Series1.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[False]
        Series1.Name = "Series 1"
        Series1.ShowInLegend = False
        Me.ChartJob.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        SideBySideBarSeriesLabel2.LineVisible = True
        PointOptions6.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions6.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        SideBySideBarSeriesLabel2.PointOptions = PointOptions6
        Me.ChartJob.SeriesTemplate.Label = SideBySideBarSeriesLabel2
        Me.ChartJob.Size = New System.Drawing.Size(684, 458)
        Me.ChartJob.TabIndex = 3
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GridControlIncome)
        Me.TabPage2.Controls.Add(Me.BtnPrintIncomeyear)
        Me.TabPage2.Controls.Add(Me.BtnGenIncomeyear)
        Me.TabPage2.Controls.Add(Me.TxtIncomeyear)
        Me.TabPage2.Controls.Add(Me.LbIncomeyear)
        Me.TabPage2.Controls.Add(Me.LbTotalSaleyear)
        Me.TabPage2.Controls.Add(Me.ChartIncomeYear)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(866, 545)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "ยอดรายรับประจำปี"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GridControlIncome
        '
        Me.GridControlIncome.Location = New System.Drawing.Point(654, 47)
        Me.GridControlIncome.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlIncome.MainView = Me.GridViewIncome
        Me.GridControlIncome.Name = "GridControlIncome"
        Me.GridControlIncome.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit5})
        Me.GridControlIncome.Size = New System.Drawing.Size(204, 458)
        Me.GridControlIncome.TabIndex = 293
        Me.GridControlIncome.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewIncome, Me.GridView3})
        '
        'GridViewIncome
        '
        Me.GridViewIncome.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewIncome.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewIncome.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewIncome.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewIncome.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewIncome.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewIncome.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewIncome.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewIncome.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewIncome.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewIncome.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewIncome.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewIncome.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewIncome.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewIncome.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewIncome.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewIncome.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewIncome.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewIncome.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewIncome.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewIncome.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewIncome.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewIncome.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewIncome.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewIncome.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewIncome.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewIncome.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewIncome.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewIncome.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewIncome.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewIncome.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewIncome.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewIncome.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewIncome.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewIncome.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewIncome.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewIncome.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewIncome.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewIncome.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewIncome.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewIncome.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewIncome.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewIncome.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewIncome.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewIncome.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewIncome.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewIncome.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewIncome.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewIncome.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewIncome.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewIncome.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewIncome.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewIncome.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewIncome.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewIncome.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewIncome.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewIncome.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewIncome.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewIncome.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewIncome.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewIncome.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewIncome.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewIncome.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewIncome.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewIncome.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewIncome.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewIncome.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewIncome.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewIncome.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewIncome.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewIncome.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewIncome.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewIncome.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewIncome.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewIncome.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewIncome.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewIncome.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewIncome.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewIncome.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewIncome.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewIncome.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewIncome.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewIncome.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewIncome.Appearance.Row.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.Row.Options.UseForeColor = True
        Me.GridViewIncome.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewIncome.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewIncome.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewIncome.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewIncome.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewIncome.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewIncome.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewIncome.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Months, Me.Income})
        Me.GridViewIncome.GridControl = Me.GridControlIncome
        Me.GridViewIncome.Name = "GridViewIncome"
        Me.GridViewIncome.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewIncome.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewIncome.OptionsCustomization.AllowFilter = False
        Me.GridViewIncome.OptionsCustomization.AllowGroup = False
        Me.GridViewIncome.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewIncome.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewIncome.OptionsView.ShowDetailButtons = False
        Me.GridViewIncome.OptionsView.ShowGroupPanel = False
        Me.GridViewIncome.OptionsView.ShowIndicator = False
        Me.GridViewIncome.PaintStyleName = "Office2003"
        '
        'Months
        '
        Me.Months.Caption = "เดือน"
        Me.Months.FieldName = "Months"
        Me.Months.Name = "Months"
        Me.Months.OptionsColumn.AllowEdit = False
        Me.Months.OptionsColumn.AllowFocus = False
        Me.Months.Visible = True
        Me.Months.VisibleIndex = 0
        '
        'Income
        '
        Me.Income.Caption = "ยอดรายรับ"
        Me.Income.DisplayFormat.FormatString = "n2"
        Me.Income.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Income.FieldName = "Income"
        Me.Income.Name = "Income"
        Me.Income.OptionsColumn.AllowEdit = False
        Me.Income.OptionsColumn.AllowFocus = False
        Me.Income.Visible = True
        Me.Income.VisibleIndex = 1
        Me.Income.Width = 85
        '
        'RepositoryItemTextEdit5
        '
        Me.RepositoryItemTextEdit5.AutoHeight = False
        Me.RepositoryItemTextEdit5.DisplayFormat.FormatString = "N2"
        Me.RepositoryItemTextEdit5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit5.Name = "RepositoryItemTextEdit5"
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.GridControlIncome
        Me.GridView3.Name = "GridView3"
        '
        'BtnPrintIncomeyear
        '
        Me.BtnPrintIncomeyear.Image = CType(resources.GetObject("BtnPrintIncomeyear.Image"), System.Drawing.Image)
        Me.BtnPrintIncomeyear.Location = New System.Drawing.Point(309, 13)
        Me.BtnPrintIncomeyear.Name = "BtnPrintIncomeyear"
        Me.BtnPrintIncomeyear.Size = New System.Drawing.Size(38, 28)
        Me.BtnPrintIncomeyear.TabIndex = 2
        Me.BtnPrintIncomeyear.Tag = ""
        Me.BtnPrintIncomeyear.UseVisualStyleBackColor = True
        '
        'BtnGenIncomeyear
        '
        Me.BtnGenIncomeyear.Image = CType(resources.GetObject("BtnGenIncomeyear.Image"), System.Drawing.Image)
        Me.BtnGenIncomeyear.Location = New System.Drawing.Point(265, 13)
        Me.BtnGenIncomeyear.Name = "BtnGenIncomeyear"
        Me.BtnGenIncomeyear.Size = New System.Drawing.Size(38, 28)
        Me.BtnGenIncomeyear.TabIndex = 1
        Me.BtnGenIncomeyear.Tag = ""
        Me.BtnGenIncomeyear.UseVisualStyleBackColor = True
        '
        'TxtIncomeyear
        '
        Me.TxtIncomeyear.Location = New System.Drawing.Point(92, 18)
        Me.TxtIncomeyear.Name = "TxtIncomeyear"
        Me.TxtIncomeyear.Size = New System.Drawing.Size(167, 20)
        Me.TxtIncomeyear.TabIndex = 0
        '
        'LbIncomeyear
        '
        Me.LbIncomeyear.AutoSize = True
        Me.LbIncomeyear.Location = New System.Drawing.Point(15, 21)
        Me.LbIncomeyear.Name = "LbIncomeyear"
        Me.LbIncomeyear.Size = New System.Drawing.Size(68, 13)
        Me.LbIncomeyear.TabIndex = 292
        Me.LbIncomeyear.Text = "ข้อมูลประจำปี"
        '
        'LbTotalSaleyear
        '
        Me.LbTotalSaleyear.AutoSize = True
        Me.LbTotalSaleyear.ForeColor = System.Drawing.Color.Blue
        Me.LbTotalSaleyear.Location = New System.Drawing.Point(15, 517)
        Me.LbTotalSaleyear.Name = "LbTotalSaleyear"
        Me.LbTotalSaleyear.Size = New System.Drawing.Size(92, 13)
        Me.LbTotalSaleyear.TabIndex = 291
        Me.LbTotalSaleyear.Text = "รวมรายรับทั้งสิ้น : "
        '
        'ChartIncomeYear
        '
        Me.ChartIncomeYear.CrosshairOptions.ArgumentLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartIncomeYear.CrosshairOptions.ValueLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        XyDiagram2.AxisX.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram2.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram2.AxisX.Range.SideMarginsEnabled = True
        XyDiagram2.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram2.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram2.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram2.AxisY.Range.SideMarginsEnabled = True
        XyDiagram2.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartIncomeYear.Diagram = XyDiagram2
        Me.ChartIncomeYear.Location = New System.Drawing.Point(17, 47)
        Me.ChartIncomeYear.Name = "ChartIncomeYear"
        Me.ChartIncomeYear.PaletteName = "Equity"
        PointSeriesLabel2.LineVisible = True
        PointOptions1.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions1.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointSeriesLabel2.PointOptions = PointOptions1
        Series3.Label = PointSeriesLabel2
        Series3.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[False]
        Series3.Name = "Income"
        LineSeriesView1.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        LineSeriesView1.LineMarkerOptions.Size = 5
        LineSeriesView1.LineMarkerOptions.Visible = False
        LineSeriesView1.MarkerVisibility = DevExpress.Utils.DefaultBoolean.[False]
        Series3.View = LineSeriesView1
        Me.ChartIncomeYear.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series3}
        SideBySideBarSeriesLabel4.LineVisible = True
        PointOptions2.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions2.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        SideBySideBarSeriesLabel4.PointOptions = PointOptions2
        Me.ChartIncomeYear.SeriesTemplate.Label = SideBySideBarSeriesLabel4
        Me.ChartIncomeYear.Size = New System.Drawing.Size(631, 458)
        Me.ChartIncomeYear.TabIndex = 3
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ComboBeginstatus)
        Me.TabPage3.Controls.Add(Me.ComboWarrantytype)
        Me.TabPage3.Controls.Add(Me.TxtDayend)
        Me.TabPage3.Controls.Add(Me.LbDayend)
        Me.TabPage3.Controls.Add(Me.GridControlFinalday)
        Me.TabPage3.Controls.Add(Me.BtnPrintFinalday)
        Me.TabPage3.Controls.Add(Me.TxtDaybegin)
        Me.TabPage3.Controls.Add(Me.LbDaybegin)
        Me.TabPage3.Controls.Add(Me.BtnGenFinalday)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(866, 545)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "ใบรับงานครบกำหนดเสร็จ"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ComboBeginstatus
        '
        Me.ComboBeginstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBeginstatus.FormattingEnabled = True
        Me.ComboBeginstatus.Items.AddRange(New Object() {"BJ = ออกใบรับงาน", "EA = กำหนดช่างผู้รับผิดชอบ", "QT = เสนอราคาให้ลูกค้า", "PD = งานอยู่ในระหว่างซ่อม", "PR = รอช่างเปลี่ยนอะไหล่", "WT = รออะไหล่", "RC = งานซ่อมเสร็จ", "WC = รอลูกค้ามารับ", "DC = ปิดงาน", "C1 = แจ้งลูกค้าให้ทราบว่างานเสร็จแล้ว", "C2 = แจ้งลูกค้าให้ทราบให้มารับเครื่อง", "HG = ยึดเครื่องในสภาพที่ดี", "HB = ยึดเครื่องในสภาพที่เสีย", "CL = ยกเลิกงาน"})
        Me.ComboBeginstatus.Location = New System.Drawing.Point(570, 17)
        Me.ComboBeginstatus.Name = "ComboBeginstatus"
        Me.ComboBeginstatus.Size = New System.Drawing.Size(179, 21)
        Me.ComboBeginstatus.TabIndex = 452
        Me.ComboBeginstatus.Visible = False
        '
        'ComboWarrantytype
        '
        Me.ComboWarrantytype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboWarrantytype.FormattingEnabled = True
        Me.ComboWarrantytype.Items.AddRange(New Object() {"1 = ในประกัน", "2 = นอกประกัน", "3 = โอนมาจากใบรับงาน"})
        Me.ComboWarrantytype.Location = New System.Drawing.Point(427, 18)
        Me.ComboWarrantytype.Name = "ComboWarrantytype"
        Me.ComboWarrantytype.Size = New System.Drawing.Size(137, 21)
        Me.ComboWarrantytype.TabIndex = 309
        Me.ComboWarrantytype.Visible = False
        '
        'TxtDayend
        '
        Me.TxtDayend.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDayend.Location = New System.Drawing.Point(276, 18)
        Me.TxtDayend.Name = "TxtDayend"
        Me.TxtDayend.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDayend.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDayend.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDayend.Size = New System.Drawing.Size(128, 20)
        Me.TxtDayend.TabIndex = 308
        '
        'LbDayend
        '
        Me.LbDayend.AutoSize = True
        Me.LbDayend.Location = New System.Drawing.Point(229, 21)
        Me.LbDayend.Name = "LbDayend"
        Me.LbDayend.Size = New System.Drawing.Size(19, 13)
        Me.LbDayend.TabIndex = 307
        Me.LbDayend.Text = "ถึง"
        '
        'GridControlFinalday
        '
        Me.GridControlFinalday.Location = New System.Drawing.Point(16, 47)
        Me.GridControlFinalday.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlFinalday.MainView = Me.GridViewFinalday
        Me.GridControlFinalday.Name = "GridControlFinalday"
        Me.GridControlFinalday.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.RepositoryItemTextEdit2})
        Me.GridControlFinalday.Size = New System.Drawing.Size(832, 478)
        Me.GridControlFinalday.TabIndex = 7
        Me.GridControlFinalday.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewFinalday})
        '
        'GridViewFinalday
        '
        Me.GridViewFinalday.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewFinalday.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewFinalday.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewFinalday.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewFinalday.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewFinalday.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewFinalday.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewFinalday.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewFinalday.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewFinalday.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewFinalday.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewFinalday.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewFinalday.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewFinalday.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewFinalday.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewFinalday.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewFinalday.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewFinalday.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewFinalday.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewFinalday.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewFinalday.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewFinalday.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewFinalday.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewFinalday.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewFinalday.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewFinalday.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewFinalday.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewFinalday.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewFinalday.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewFinalday.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewFinalday.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewFinalday.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewFinalday.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewFinalday.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewFinalday.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewFinalday.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewFinalday.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewFinalday.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewFinalday.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewFinalday.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewFinalday.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewFinalday.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewFinalday.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewFinalday.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewFinalday.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewFinalday.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewFinalday.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewFinalday.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewFinalday.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewFinalday.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewFinalday.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewFinalday.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewFinalday.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewFinalday.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewFinalday.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewFinalday.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewFinalday.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewFinalday.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewFinalday.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewFinalday.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewFinalday.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewFinalday.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewFinalday.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewFinalday.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewFinalday.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewFinalday.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewFinalday.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewFinalday.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewFinalday.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewFinalday.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewFinalday.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewFinalday.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewFinalday.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewFinalday.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewFinalday.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewFinalday.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewFinalday.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewFinalday.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewFinalday.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewFinalday.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewFinalday.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewFinalday.Appearance.Row.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.Row.Options.UseForeColor = True
        Me.GridViewFinalday.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewFinalday.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewFinalday.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewFinalday.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewFinalday.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewFinalday.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewFinalday.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewFinalday.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Docno, Me.Arname, Me.Artel, Me.Warrantytype, Me.Currstatus2})
        Me.GridViewFinalday.GridControl = Me.GridControlFinalday
        Me.GridViewFinalday.Name = "GridViewFinalday"
        Me.GridViewFinalday.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewFinalday.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewFinalday.OptionsCustomization.AllowGroup = False
        Me.GridViewFinalday.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewFinalday.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewFinalday.OptionsView.ShowGroupPanel = False
        Me.GridViewFinalday.PaintStyleName = "Office2003"
        '
        'Docno
        '
        Me.Docno.Caption = "เลขที่ใบรับงาน"
        Me.Docno.FieldName = "Docno"
        Me.Docno.Name = "Docno"
        Me.Docno.OptionsColumn.AllowEdit = False
        Me.Docno.OptionsColumn.AllowFocus = False
        Me.Docno.Visible = True
        Me.Docno.VisibleIndex = 0
        Me.Docno.Width = 98
        '
        'Arname
        '
        Me.Arname.Caption = "ชื่อลูกค้า"
        Me.Arname.FieldName = "Arname"
        Me.Arname.Name = "Arname"
        Me.Arname.OptionsColumn.AllowEdit = False
        Me.Arname.OptionsColumn.AllowFocus = False
        Me.Arname.Visible = True
        Me.Arname.VisibleIndex = 1
        Me.Arname.Width = 318
        '
        'Artel
        '
        Me.Artel.Caption = "โทรศัพท์"
        Me.Artel.FieldName = "Artel"
        Me.Artel.Name = "Artel"
        Me.Artel.OptionsColumn.AllowEdit = False
        Me.Artel.OptionsColumn.AllowFocus = False
        Me.Artel.Visible = True
        Me.Artel.VisibleIndex = 2
        Me.Artel.Width = 148
        '
        'Warrantytype
        '
        Me.Warrantytype.Caption = "ชนิดการรับประกัน"
        Me.Warrantytype.FieldName = "Warrantytype"
        Me.Warrantytype.Name = "Warrantytype"
        Me.Warrantytype.OptionsColumn.AllowEdit = False
        Me.Warrantytype.OptionsColumn.AllowFocus = False
        Me.Warrantytype.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Warrantytype.OptionsFilter.AllowAutoFilter = False
        Me.Warrantytype.OptionsFilter.AllowFilter = False
        Me.Warrantytype.Visible = True
        Me.Warrantytype.VisibleIndex = 3
        Me.Warrantytype.Width = 141
        '
        'Currstatus2
        '
        Me.Currstatus2.Caption = "สถานะงาน"
        Me.Currstatus2.FieldName = "Currstatus"
        Me.Currstatus2.Name = "Currstatus2"
        Me.Currstatus2.Visible = True
        Me.Currstatus2.VisibleIndex = 4
        Me.Currstatus2.Width = 110
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemTextEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemTextEdit2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'BtnPrintFinalday
        '
        Me.BtnPrintFinalday.Image = CType(resources.GetObject("BtnPrintFinalday.Image"), System.Drawing.Image)
        Me.BtnPrintFinalday.Location = New System.Drawing.Point(810, 13)
        Me.BtnPrintFinalday.Name = "BtnPrintFinalday"
        Me.BtnPrintFinalday.Size = New System.Drawing.Size(38, 28)
        Me.BtnPrintFinalday.TabIndex = 6
        Me.BtnPrintFinalday.Tag = ""
        Me.BtnPrintFinalday.UseVisualStyleBackColor = True
        '
        'TxtDaybegin
        '
        Me.TxtDaybegin.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDaybegin.Location = New System.Drawing.Point(65, 18)
        Me.TxtDaybegin.Name = "TxtDaybegin"
        Me.TxtDaybegin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDaybegin.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDaybegin.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDaybegin.Size = New System.Drawing.Size(128, 20)
        Me.TxtDaybegin.TabIndex = 0
        '
        'LbDaybegin
        '
        Me.LbDaybegin.AutoSize = True
        Me.LbDaybegin.Location = New System.Drawing.Point(15, 21)
        Me.LbDaybegin.Name = "LbDaybegin"
        Me.LbDaybegin.Size = New System.Drawing.Size(28, 13)
        Me.LbDaybegin.TabIndex = 306
        Me.LbDaybegin.Text = "วันที่"
        '
        'BtnGenFinalday
        '
        Me.BtnGenFinalday.Image = CType(resources.GetObject("BtnGenFinalday.Image"), System.Drawing.Image)
        Me.BtnGenFinalday.Location = New System.Drawing.Point(766, 13)
        Me.BtnGenFinalday.Name = "BtnGenFinalday"
        Me.BtnGenFinalday.Size = New System.Drawing.Size(38, 28)
        Me.BtnGenFinalday.TabIndex = 5
        Me.BtnGenFinalday.Tag = ""
        Me.BtnGenFinalday.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TxtYearservice)
        Me.TabPage4.Controls.Add(Me.GridControlService)
        Me.TabPage4.Controls.Add(Me.Label1)
        Me.TabPage4.Controls.Add(Me.ChartService)
        Me.TabPage4.Controls.Add(Me.BtnPrintService)
        Me.TabPage4.Controls.Add(Me.BtnGenService)
        Me.TabPage4.Controls.Add(Me.LbYearservice)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(866, 545)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "สถานะการ์ดบริการ"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TxtYearservice
        '
        Me.TxtYearservice.Location = New System.Drawing.Point(90, 17)
        Me.TxtYearservice.Name = "TxtYearservice"
        Me.TxtYearservice.Size = New System.Drawing.Size(167, 20)
        Me.TxtYearservice.TabIndex = 325
        '
        'GridControlService
        '
        Me.GridControlService.Location = New System.Drawing.Point(696, 54)
        Me.GridControlService.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlService.MainView = Me.GridViewService
        Me.GridControlService.Name = "GridControlService"
        Me.GridControlService.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit4})
        Me.GridControlService.Size = New System.Drawing.Size(162, 458)
        Me.GridControlService.TabIndex = 324
        Me.GridControlService.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewService, Me.GridView4})
        '
        'GridViewService
        '
        Me.GridViewService.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewService.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewService.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewService.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewService.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewService.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewService.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewService.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewService.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewService.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewService.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewService.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewService.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewService.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewService.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewService.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewService.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewService.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewService.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewService.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewService.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewService.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewService.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewService.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewService.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewService.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewService.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewService.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewService.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewService.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewService.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewService.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewService.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewService.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewService.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewService.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewService.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewService.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewService.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewService.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewService.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewService.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewService.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewService.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewService.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewService.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewService.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewService.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewService.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewService.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewService.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewService.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewService.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewService.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewService.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewService.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewService.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewService.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewService.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewService.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewService.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewService.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewService.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewService.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewService.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewService.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewService.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewService.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewService.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewService.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewService.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewService.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewService.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewService.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewService.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewService.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewService.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewService.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewService.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewService.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewService.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewService.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewService.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewService.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewService.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewService.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewService.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewService.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewService.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewService.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewService.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewService.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewService.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewService.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewService.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewService.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewService.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewService.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewService.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewService.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewService.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewService.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewService.Appearance.Row.Options.UseBackColor = True
        Me.GridViewService.Appearance.Row.Options.UseForeColor = True
        Me.GridViewService.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewService.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewService.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewService.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewService.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewService.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewService.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewService.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewService.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Months2, Me.Amount3})
        Me.GridViewService.GridControl = Me.GridControlService
        Me.GridViewService.Name = "GridViewService"
        Me.GridViewService.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewService.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewService.OptionsCustomization.AllowFilter = False
        Me.GridViewService.OptionsCustomization.AllowGroup = False
        Me.GridViewService.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewService.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewService.OptionsView.ShowDetailButtons = False
        Me.GridViewService.OptionsView.ShowGroupPanel = False
        Me.GridViewService.OptionsView.ShowIndicator = False
        Me.GridViewService.PaintStyleName = "Office2003"
        '
        'Months2
        '
        Me.Months2.Caption = "เดือน"
        Me.Months2.FieldName = "Months"
        Me.Months2.Name = "Months2"
        Me.Months2.OptionsColumn.AllowEdit = False
        Me.Months2.OptionsColumn.AllowFocus = False
        Me.Months2.Visible = True
        Me.Months2.VisibleIndex = 0
        '
        'Amount3
        '
        Me.Amount3.Caption = "จำนวน"
        Me.Amount3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Amount3.FieldName = "Amount"
        Me.Amount3.Name = "Amount3"
        Me.Amount3.OptionsColumn.AllowEdit = False
        Me.Amount3.OptionsColumn.AllowFocus = False
        Me.Amount3.Visible = True
        Me.Amount3.VisibleIndex = 1
        Me.Amount3.Width = 85
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.DisplayFormat.FormatString = "N2"
        Me.RepositoryItemTextEdit4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'GridView4
        '
        Me.GridView4.GridControl = Me.GridControlService
        Me.GridView4.Name = "GridView4"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(284, 521)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 13)
        Me.Label1.TabIndex = 323
        Me.Label1.Text = "กราฟแสดงจำนวนการ์ดบริการ"
        '
        'ChartService
        '
        Me.ChartService.CrosshairOptions.ArgumentLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.ChartService.CrosshairOptions.ValueLineColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(205, Byte), Integer))
        XyDiagram3.AxisX.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram3.AxisX.Range.Auto = False
        XyDiagram3.AxisX.Range.MaxValueSerializable = "4.5"
        XyDiagram3.AxisX.Range.MinValueSerializable = "-0.5"
        XyDiagram3.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram3.AxisX.Range.SideMarginsEnabled = True
        XyDiagram3.AxisX.ScaleBreakOptions.SizeInPixels = 1
        XyDiagram3.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram3.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        XyDiagram3.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram3.AxisY.Range.SideMarginsEnabled = True
        XyDiagram3.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartService.Diagram = XyDiagram3
        Me.ChartService.Location = New System.Drawing.Point(8, 54)
        Me.ChartService.Name = "ChartService"
        Me.ChartService.PaletteName = "Metro"
        SideBySideBarSeriesLabel3.LineVisible = True
        PointOptions3.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions3.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        SideBySideBarSeriesLabel3.PointOptions = PointOptions3
        Series2.Label = SideBySideBarSeriesLabel3
        Series2.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[False]
        Series2.Name = "Series 1"
        Series2.ShowInLegend = False
        Me.ChartService.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series2}
        SideBySideBarSeriesLabel5.LineVisible = True
        PointOptions4.ArgumentNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        PointOptions4.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.General
        SideBySideBarSeriesLabel5.PointOptions = PointOptions4
        Me.ChartService.SeriesTemplate.Label = SideBySideBarSeriesLabel5
        Me.ChartService.Size = New System.Drawing.Size(682, 458)
        Me.ChartService.TabIndex = 322
        '
        'BtnPrintService
        '
        Me.BtnPrintService.Image = CType(resources.GetObject("BtnPrintService.Image"), System.Drawing.Image)
        Me.BtnPrintService.Location = New System.Drawing.Point(307, 12)
        Me.BtnPrintService.Name = "BtnPrintService"
        Me.BtnPrintService.Size = New System.Drawing.Size(38, 28)
        Me.BtnPrintService.TabIndex = 5
        Me.BtnPrintService.Tag = ""
        Me.BtnPrintService.UseVisualStyleBackColor = True
        '
        'BtnGenService
        '
        Me.BtnGenService.Image = CType(resources.GetObject("BtnGenService.Image"), System.Drawing.Image)
        Me.BtnGenService.Location = New System.Drawing.Point(263, 12)
        Me.BtnGenService.Name = "BtnGenService"
        Me.BtnGenService.Size = New System.Drawing.Size(38, 28)
        Me.BtnGenService.TabIndex = 4
        Me.BtnGenService.Tag = ""
        Me.BtnGenService.UseVisualStyleBackColor = True
        '
        'LbYearservice
        '
        Me.LbYearservice.AutoSize = True
        Me.LbYearservice.Location = New System.Drawing.Point(8, 20)
        Me.LbYearservice.Name = "LbYearservice"
        Me.LbYearservice.Size = New System.Drawing.Size(68, 13)
        Me.LbYearservice.TabIndex = 315
        Me.LbYearservice.Text = "ข้อมูลประจำปี"
        '
        'PrintForm
        '
        Me.PrintForm.DocumentName = "document"
        Me.PrintForm.Form = Me
        Me.PrintForm.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm.PrinterSettings = CType(resources.GetObject("PrintForm.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm.PrintFileName = Nothing
        '
        'Frm_showanalysis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_showanalysis"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Prisarix Service.NET 3.0 Dash board"
        CType(Me.RpOutstock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpOutcost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpOutsumcost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.GridControlJob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewJob, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartJob, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.GridControlIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartIncomeYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.TxtDayend.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDayend.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlFinalday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewFinalday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDaybegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDaybegin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.GridControlService, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewService, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XyDiagram3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartService, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

Partial Class Frm_job
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_job))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Apphoneext = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LbArtaxid = New System.Windows.Forms.Label()
        Me.TxtArtaxid = New System.Windows.Forms.TextBox()
        Me.LbArbranchcode = New System.Windows.Forms.Label()
        Me.TxtArbranchcode = New System.Windows.Forms.TextBox()
        Me.ComboPrinttype = New System.Windows.Forms.ComboBox()
        Me.LbPrinttype = New System.Windows.Forms.Label()
        Me.BtnBarcode = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtCurrstatus = New System.Windows.Forms.TextBox()
        Me.BtnCalc = New System.Windows.Forms.Button()
        Me.TxtArmobile = New System.Windows.Forms.TextBox()
        Me.LbArmobile = New System.Windows.Forms.Label()
        Me.ComboArpricetype = New System.Windows.Forms.ComboBox()
        Me.LbArpricetype = New System.Windows.Forms.Label()
        Me.LbArwebsite = New System.Windows.Forms.Label()
        Me.TxtArwebsite = New System.Windows.Forms.TextBox()
        Me.TxtAremail = New System.Windows.Forms.TextBox()
        Me.LbAremail = New System.Windows.Forms.Label()
        Me.TxtTimes = New System.Windows.Forms.MaskedTextBox()
        Me.ComboServicetype = New System.Windows.Forms.ComboBox()
        Me.LbServicetype = New System.Windows.Forms.Label()
        Me.TxtTotaltax = New DevExpress.XtraEditors.CalcEdit()
        Me.LbTotaltax = New System.Windows.Forms.Label()
        Me.TxtTotaltrade = New DevExpress.XtraEditors.CalcEdit()
        Me.LbTotalreduce = New System.Windows.Forms.Label()
        Me.TxtTotalall = New DevExpress.XtraEditors.CalcEdit()
        Me.LbTotalall = New System.Windows.Forms.Label()
        Me.TxtTotalreduce = New DevExpress.XtraEditors.CalcEdit()
        Me.LbTotaltrade = New System.Windows.Forms.Label()
        Me.TxtReducepercent = New DevExpress.XtraEditors.CalcEdit()
        Me.LbReducepercent = New System.Windows.Forms.Label()
        Me.TxtTotalamount = New DevExpress.XtraEditors.CalcEdit()
        Me.LbTotalamount = New System.Windows.Forms.Label()
        Me.BtnRemoveitem = New System.Windows.Forms.Button()
        Me.BtnAdditem = New System.Windows.Forms.Button()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Docno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Item = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Stcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpStcode = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Stdes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Stitem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Stcount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpStcount = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Locationmain = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpLocationmain = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Stcut = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Layer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Box = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Channel = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Cuttype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Costtype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SNtype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpStSN = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Quan = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpQuan = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Cutquan = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Cost = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Price = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RePrice = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Sumcost = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Sumprice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Reduceitempercent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Reduceitem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpReduceitem = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Amount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpAmount = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Sttype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Docref = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Docrefno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Repairposition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemCalcEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RpJobNo = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.LbArtitle = New System.Windows.Forms.Label()
        Me.TxtArtitle = New System.Windows.Forms.TextBox()
        Me.TxtArfax = New System.Windows.Forms.TextBox()
        Me.LbArfax = New System.Windows.Forms.Label()
        Me.TxtArtel = New System.Windows.Forms.TextBox()
        Me.LbArtel = New System.Windows.Forms.Label()
        Me.TxtTaxrate = New DevExpress.XtraEditors.CalcEdit()
        Me.LbTaxrate = New System.Windows.Forms.Label()
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit()
        Me.LbDays = New System.Windows.Forms.Label()
        Me.LbTimes = New System.Windows.Forms.Label()
        Me.LbArcode = New System.Windows.Forms.Label()
        Me.TxtArcode = New System.Windows.Forms.TextBox()
        Me.TxtComments = New System.Windows.Forms.TextBox()
        Me.LbComments = New System.Windows.Forms.Label()
        Me.ComboTaxtype = New System.Windows.Forms.ComboBox()
        Me.LbTaxtype = New System.Windows.Forms.Label()
        Me.TxtAraddr2 = New System.Windows.Forms.TextBox()
        Me.BtnSeekAr = New System.Windows.Forms.Button()
        Me.TxtAraddr1 = New System.Windows.Forms.TextBox()
        Me.LAraddr1 = New System.Windows.Forms.Label()
        Me.TxtArname = New System.Windows.Forms.TextBox()
        Me.BtnAutorun = New System.Windows.Forms.Button()
        Me.LbArname = New System.Windows.Forms.Label()
        Me.BtnSeekcode = New System.Windows.Forms.Button()
        Me.LbDocno = New System.Windows.Forms.Label()
        Me.TxtDocno = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ComboServicevoice = New System.Windows.Forms.ComboBox()
        Me.LbServicevoice = New System.Windows.Forms.Label()
        Me.ComboPdtype = New System.Windows.Forms.ComboBox()
        Me.LbPdtype = New System.Windows.Forms.Label()
        Me.LbJobrecvname = New System.Windows.Forms.Label()
        Me.TxtJobrecvname = New System.Windows.Forms.TextBox()
        Me.LbJobrecvcode = New System.Windows.Forms.Label()
        Me.TxtJobrecvcode = New System.Windows.Forms.TextBox()
        Me.BtnSeekPerson = New System.Windows.Forms.Button()
        Me.ComboJoblevel = New System.Windows.Forms.ComboBox()
        Me.LbJoblevel = New System.Windows.Forms.Label()
        Me.TxtFinalTime = New System.Windows.Forms.MaskedTextBox()
        Me.LbFinalTime = New System.Windows.Forms.Label()
        Me.TxtFinalday = New DevExpress.XtraEditors.DateEdit()
        Me.LbFinalday = New System.Windows.Forms.Label()
        Me.TxtMaxmoney = New DevExpress.XtraEditors.CalcEdit()
        Me.LbMaxmoney = New System.Windows.Forms.Label()
        Me.ComboPaytype = New System.Windows.Forms.ComboBox()
        Me.LbPaytype = New System.Windows.Forms.Label()
        Me.ComboJobtype = New System.Windows.Forms.ComboBox()
        Me.LbJobtype = New System.Windows.Forms.Label()
        Me.LbTransferjobno = New System.Windows.Forms.Label()
        Me.TxtWarrantyexp = New System.Windows.Forms.MaskedTextBox()
        Me.LbWarrantyexp = New System.Windows.Forms.Label()
        Me.TxtTransferjobno = New System.Windows.Forms.TextBox()
        Me.LbWarrantycardno = New System.Windows.Forms.Label()
        Me.TxtWarrantycardno = New System.Windows.Forms.TextBox()
        Me.ComboWarrantytype = New System.Windows.Forms.ComboBox()
        Me.LbWarrantytype = New System.Windows.Forms.Label()
        Me.TxtMachineENV2 = New System.Windows.Forms.TextBox()
        Me.LbMachineENV = New System.Windows.Forms.Label()
        Me.TxtMachineENV1 = New System.Windows.Forms.TextBox()
        Me.TxtAccessory2 = New System.Windows.Forms.TextBox()
        Me.LbAccessory = New System.Windows.Forms.Label()
        Me.TxtAccessory1 = New System.Windows.Forms.TextBox()
        Me.TxtErrdes4 = New System.Windows.Forms.TextBox()
        Me.TxtErrdes3 = New System.Windows.Forms.TextBox()
        Me.TxtErrdes2 = New System.Windows.Forms.TextBox()
        Me.LbErrdes = New System.Windows.Forms.Label()
        Me.TxtErrdes1 = New System.Windows.Forms.TextBox()
        Me.LbErrorcode = New System.Windows.Forms.Label()
        Me.TxtErrorcode = New System.Windows.Forms.TextBox()
        Me.BtnSeekError = New System.Windows.Forms.Button()
        Me.LbMachineno = New System.Windows.Forms.Label()
        Me.TxtMachineno = New System.Windows.Forms.TextBox()
        Me.LbBrandcode = New System.Windows.Forms.Label()
        Me.TxtBrandcode = New System.Windows.Forms.TextBox()
        Me.BtnSeekBrand = New System.Windows.Forms.Button()
        Me.LbPdclass = New System.Windows.Forms.Label()
        Me.TxtPdclass = New System.Windows.Forms.TextBox()
        Me.LbPdcode = New System.Windows.Forms.Label()
        Me.TxtPdcode = New System.Windows.Forms.TextBox()
        Me.BtnSeekStgroup = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.LbJobmemo = New System.Windows.Forms.Label()
        Me.TxtJobmemo5 = New System.Windows.Forms.TextBox()
        Me.TxtJobmemo4 = New System.Windows.Forms.TextBox()
        Me.TxtJobmemo3 = New System.Windows.Forms.TextBox()
        Me.TxtJobmemo2 = New System.Windows.Forms.TextBox()
        Me.TxtJobmemo1 = New System.Windows.Forms.TextBox()
        Me.BtnRemoveitemPerson = New System.Windows.Forms.Button()
        Me.BtnAdditemPerson = New System.Windows.Forms.Button()
        Me.GridControlPerson = New DevExpress.XtraGrid.GridControl()
        Me.GridViewPerson = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Personcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpPersoncode = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Personname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Labor = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Commition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit9 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.BtnRemovesubstatus = New System.Windows.Forms.Button()
        Me.BtnAddsubstatus = New System.Windows.Forms.Button()
        Me.GridControlSubstatus = New DevExpress.XtraGrid.GridControl()
        Me.GridViewSubstatus = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Substatusday = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.Substatustime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Substatuscode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpSubstatus = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Substatusdes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemButtonEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BtnRemoveitemStatus = New System.Windows.Forms.Button()
        Me.BtnAdditemStatus = New System.Windows.Forms.Button()
        Me.GridControlStatus = New DevExpress.XtraGrid.GridControl()
        Me.GridViewStatus = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Jobday = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.Jobtime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Jobstatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpJobstatus = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.Jobdescript = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Refdoc = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Jobpersoncode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpJobpersoncode = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Jobpersonname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Machinelocationcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpMachinelocationcode = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Machinelocationdes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Reftype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.BtnSortItem = New System.Windows.Forms.Button()
        Me.BtnRemoveitemDoclink = New System.Windows.Forms.Button()
        Me.BtnAdditemDoclink = New System.Windows.Forms.Button()
        Me.GridControlDoclink = New DevExpress.XtraGrid.GridControl()
        Me.GridViewDoclink = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Joblinkitem = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Joblinkdes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpJoblinkdes = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Joblinkfilepath = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpJoblinkfilepath = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.RepositoryItemButtonEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TxtTotaltax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaltrade.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalreduce.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtReducepercent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalamount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpStcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpStcount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpLocationmain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpStSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpQuan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RePrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpReduceitem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpJobNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.TxtFinalday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtFinalday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMaxmoney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.GridControlPerson, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewPerson, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpPersoncode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.GridControlSubstatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSubstatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit4.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpSubstatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit3.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpJobstatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpJobpersoncode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpMachinelocationcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.GridControlDoclink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDoclink, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpJoblinkdes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpJoblinkfilepath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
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
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'RepositoryItemCalcEdit3
        '
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Controls.Add(Me.TabPage5)
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 34)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(874, 537)
        Me.TabControl.TabIndex = 0
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.LbArtaxid)
        Me.TabPage1.Controls.Add(Me.TxtArtaxid)
        Me.TabPage1.Controls.Add(Me.LbArbranchcode)
        Me.TabPage1.Controls.Add(Me.TxtArbranchcode)
        Me.TabPage1.Controls.Add(Me.ComboPrinttype)
        Me.TabPage1.Controls.Add(Me.LbPrinttype)
        Me.TabPage1.Controls.Add(Me.BtnBarcode)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.BtnCalc)
        Me.TabPage1.Controls.Add(Me.TxtArmobile)
        Me.TabPage1.Controls.Add(Me.LbArmobile)
        Me.TabPage1.Controls.Add(Me.ComboArpricetype)
        Me.TabPage1.Controls.Add(Me.LbArpricetype)
        Me.TabPage1.Controls.Add(Me.LbArwebsite)
        Me.TabPage1.Controls.Add(Me.TxtArwebsite)
        Me.TabPage1.Controls.Add(Me.TxtAremail)
        Me.TabPage1.Controls.Add(Me.LbAremail)
        Me.TabPage1.Controls.Add(Me.TxtTimes)
        Me.TabPage1.Controls.Add(Me.ComboServicetype)
        Me.TabPage1.Controls.Add(Me.LbServicetype)
        Me.TabPage1.Controls.Add(Me.TxtTotaltax)
        Me.TabPage1.Controls.Add(Me.LbTotaltax)
        Me.TabPage1.Controls.Add(Me.TxtTotaltrade)
        Me.TabPage1.Controls.Add(Me.LbTotalreduce)
        Me.TabPage1.Controls.Add(Me.TxtTotalall)
        Me.TabPage1.Controls.Add(Me.LbTotalall)
        Me.TabPage1.Controls.Add(Me.TxtTotalreduce)
        Me.TabPage1.Controls.Add(Me.LbTotaltrade)
        Me.TabPage1.Controls.Add(Me.TxtReducepercent)
        Me.TabPage1.Controls.Add(Me.LbReducepercent)
        Me.TabPage1.Controls.Add(Me.TxtTotalamount)
        Me.TabPage1.Controls.Add(Me.LbTotalamount)
        Me.TabPage1.Controls.Add(Me.BtnRemoveitem)
        Me.TabPage1.Controls.Add(Me.BtnAdditem)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Controls.Add(Me.LbArtitle)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.TxtArfax)
        Me.TabPage1.Controls.Add(Me.LbArfax)
        Me.TabPage1.Controls.Add(Me.TxtArtel)
        Me.TabPage1.Controls.Add(Me.LbArtel)
        Me.TabPage1.Controls.Add(Me.TxtTaxrate)
        Me.TabPage1.Controls.Add(Me.LbTaxrate)
        Me.TabPage1.Controls.Add(Me.TxtDays)
        Me.TabPage1.Controls.Add(Me.LbDays)
        Me.TabPage1.Controls.Add(Me.LbTimes)
        Me.TabPage1.Controls.Add(Me.LbArcode)
        Me.TabPage1.Controls.Add(Me.TxtArcode)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Controls.Add(Me.LbComments)
        Me.TabPage1.Controls.Add(Me.ComboTaxtype)
        Me.TabPage1.Controls.Add(Me.LbTaxtype)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2)
        Me.TabPage1.Controls.Add(Me.BtnSeekAr)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1)
        Me.TabPage1.Controls.Add(Me.LAraddr1)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.BtnAutorun)
        Me.TabPage1.Controls.Add(Me.LbArname)
        Me.TabPage1.Controls.Add(Me.BtnSeekcode)
        Me.TabPage1.Controls.Add(Me.LbDocno)
        Me.TabPage1.Controls.Add(Me.TxtDocno)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(866, 510)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "  รายละเอียดใบรับงานซ่อม"
        '
        'LbArtaxid
        '
        Me.LbArtaxid.AutoSize = True
        Me.LbArtaxid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtaxid.Location = New System.Drawing.Point(590, 166)
        Me.LbArtaxid.Name = "LbArtaxid"
        Me.LbArtaxid.Size = New System.Drawing.Size(66, 13)
        Me.LbArtaxid.TabIndex = 333
        Me.LbArtaxid.Text = "เลขประจำตัว"
        '
        'TxtArtaxid
        '
        Me.TxtArtaxid.Location = New System.Drawing.Point(666, 163)
        Me.TxtArtaxid.MaxLength = 30
        Me.TxtArtaxid.Name = "TxtArtaxid"
        Me.TxtArtaxid.Size = New System.Drawing.Size(192, 20)
        Me.TxtArtaxid.TabIndex = 15
        '
        'LbArbranchcode
        '
        Me.LbArbranchcode.AutoSize = True
        Me.LbArbranchcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArbranchcode.Location = New System.Drawing.Point(11, 191)
        Me.LbArbranchcode.Name = "LbArbranchcode"
        Me.LbArbranchcode.Size = New System.Drawing.Size(29, 13)
        Me.LbArbranchcode.TabIndex = 331
        Me.LbArbranchcode.Text = "สาขา"
        '
        'TxtArbranchcode
        '
        Me.TxtArbranchcode.Location = New System.Drawing.Point(95, 188)
        Me.TxtArbranchcode.MaxLength = 30
        Me.TxtArbranchcode.Name = "TxtArbranchcode"
        Me.TxtArbranchcode.Size = New System.Drawing.Size(212, 20)
        Me.TxtArbranchcode.TabIndex = 16
        '
        'ComboPrinttype
        '
        Me.ComboPrinttype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPrinttype.FormattingEnabled = True
        Me.ComboPrinttype.Items.AddRange(New Object() {"ALL", "1 = พิมพ์เอกสารการรับซ่อม", "2 = พิมพ์เอกสารการรับซ่อมสำหรับลูกค้า", "3 = พิมพ์เอกสารการรับซ่อมติดที่ครื่อง"})
        Me.ComboPrinttype.Location = New System.Drawing.Point(405, 32)
        Me.ComboPrinttype.Name = "ComboPrinttype"
        Me.ComboPrinttype.Size = New System.Drawing.Size(212, 21)
        Me.ComboPrinttype.TabIndex = 4
        '
        'LbPrinttype
        '
        Me.LbPrinttype.AutoSize = True
        Me.LbPrinttype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPrinttype.Location = New System.Drawing.Point(313, 35)
        Me.LbPrinttype.Name = "LbPrinttype"
        Me.LbPrinttype.Size = New System.Drawing.Size(70, 13)
        Me.LbPrinttype.TabIndex = 329
        Me.LbPrinttype.Text = "ชนิดการพิมพ์"
        '
        'BtnBarcode
        '
        Me.BtnBarcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnBarcode.Image = CType(resources.GetObject("BtnBarcode.Image"), System.Drawing.Image)
        Me.BtnBarcode.Location = New System.Drawing.Point(659, 6)
        Me.BtnBarcode.Name = "BtnBarcode"
        Me.BtnBarcode.Size = New System.Drawing.Size(84, 75)
        Me.BtnBarcode.TabIndex = 327
        Me.BtnBarcode.TabStop = False
        Me.BtnBarcode.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtCurrstatus)
        Me.GroupBox1.Location = New System.Drawing.Point(749, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(109, 78)
        Me.GroupBox1.TabIndex = 326
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "สถานะล่าสุด"
        '
        'TxtCurrstatus
        '
        Me.TxtCurrstatus.BackColor = System.Drawing.SystemColors.Control
        Me.TxtCurrstatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtCurrstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TxtCurrstatus.ForeColor = System.Drawing.Color.Blue
        Me.TxtCurrstatus.Location = New System.Drawing.Point(6, 29)
        Me.TxtCurrstatus.MaxLength = 15
        Me.TxtCurrstatus.Name = "TxtCurrstatus"
        Me.TxtCurrstatus.ReadOnly = True
        Me.TxtCurrstatus.Size = New System.Drawing.Size(97, 33)
        Me.TxtCurrstatus.TabIndex = 4
        Me.TxtCurrstatus.TabStop = False
        Me.TxtCurrstatus.Text = "BJ"
        Me.TxtCurrstatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnCalc
        '
        Me.BtnCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnCalc.Image = CType(resources.GetObject("BtnCalc.Image"), System.Drawing.Image)
        Me.BtnCalc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCalc.Location = New System.Drawing.Point(774, 189)
        Me.BtnCalc.Name = "BtnCalc"
        Me.BtnCalc.Size = New System.Drawing.Size(84, 47)
        Me.BtnCalc.TabIndex = 19
        Me.BtnCalc.TabStop = False
        Me.BtnCalc.Text = "คำนวณ"
        Me.BtnCalc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCalc.UseVisualStyleBackColor = True
        '
        'TxtArmobile
        '
        Me.TxtArmobile.Location = New System.Drawing.Point(666, 137)
        Me.TxtArmobile.MaxLength = 50
        Me.TxtArmobile.Name = "TxtArmobile"
        Me.TxtArmobile.Size = New System.Drawing.Size(192, 20)
        Me.TxtArmobile.TabIndex = 12
        '
        'LbArmobile
        '
        Me.LbArmobile.AutoSize = True
        Me.LbArmobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArmobile.Location = New System.Drawing.Point(590, 140)
        Me.LbArmobile.Name = "LbArmobile"
        Me.LbArmobile.Size = New System.Drawing.Size(33, 13)
        Me.LbArmobile.TabIndex = 325
        Me.LbArmobile.Text = "มือถือ"
        '
        'ComboArpricetype
        '
        Me.ComboArpricetype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArpricetype.FormattingEnabled = True
        Me.ComboArpricetype.Items.AddRange(New Object() {"A", "B", "C", "D", "E"})
        Me.ComboArpricetype.Location = New System.Drawing.Point(95, 216)
        Me.ComboArpricetype.Name = "ComboArpricetype"
        Me.ComboArpricetype.Size = New System.Drawing.Size(152, 21)
        Me.ComboArpricetype.TabIndex = 19
        '
        'LbArpricetype
        '
        Me.LbArpricetype.AutoSize = True
        Me.LbArpricetype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArpricetype.Location = New System.Drawing.Point(11, 219)
        Me.LbArpricetype.Name = "LbArpricetype"
        Me.LbArpricetype.Size = New System.Drawing.Size(50, 13)
        Me.LbArpricetype.TabIndex = 323
        Me.LbArpricetype.Text = "ราคาที่ใช้"
        '
        'LbArwebsite
        '
        Me.LbArwebsite.AutoSize = True
        Me.LbArwebsite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArwebsite.Location = New System.Drawing.Point(313, 166)
        Me.LbArwebsite.Name = "LbArwebsite"
        Me.LbArwebsite.Size = New System.Drawing.Size(46, 13)
        Me.LbArwebsite.TabIndex = 321
        Me.LbArwebsite.Text = "Website"
        '
        'TxtArwebsite
        '
        Me.TxtArwebsite.Location = New System.Drawing.Point(405, 163)
        Me.TxtArwebsite.MaxLength = 100
        Me.TxtArwebsite.Name = "TxtArwebsite"
        Me.TxtArwebsite.Size = New System.Drawing.Size(179, 20)
        Me.TxtArwebsite.TabIndex = 14
        '
        'TxtAremail
        '
        Me.TxtAremail.Location = New System.Drawing.Point(95, 163)
        Me.TxtAremail.MaxLength = 100
        Me.TxtAremail.Name = "TxtAremail"
        Me.TxtAremail.Size = New System.Drawing.Size(212, 20)
        Me.TxtAremail.TabIndex = 13
        '
        'LbAremail
        '
        Me.LbAremail.AutoSize = True
        Me.LbAremail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAremail.Location = New System.Drawing.Point(11, 165)
        Me.LbAremail.Name = "LbAremail"
        Me.LbAremail.Size = New System.Drawing.Size(35, 13)
        Me.LbAremail.TabIndex = 320
        Me.LbAremail.Text = "E-mail"
        '
        'TxtTimes
        '
        Me.TxtTimes.Location = New System.Drawing.Point(558, 6)
        Me.TxtTimes.Mask = "00:00"
        Me.TxtTimes.Name = "TxtTimes"
        Me.TxtTimes.Size = New System.Drawing.Size(59, 20)
        Me.TxtTimes.TabIndex = 2
        Me.TxtTimes.ValidatingType = GetType(Date)
        '
        'ComboServicetype
        '
        Me.ComboServicetype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboServicetype.FormattingEnabled = True
        Me.ComboServicetype.Items.AddRange(New Object() {"1 = บริการภายใน", "2 = บริการตามบ้าน", "3 = รับจากร้านค้า "})
        Me.ComboServicetype.Location = New System.Drawing.Point(95, 32)
        Me.ComboServicetype.Name = "ComboServicetype"
        Me.ComboServicetype.Size = New System.Drawing.Size(212, 21)
        Me.ComboServicetype.TabIndex = 3
        '
        'LbServicetype
        '
        Me.LbServicetype.AutoSize = True
        Me.LbServicetype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbServicetype.Location = New System.Drawing.Point(11, 35)
        Me.LbServicetype.Name = "LbServicetype"
        Me.LbServicetype.Size = New System.Drawing.Size(78, 13)
        Me.LbServicetype.TabIndex = 316
        Me.LbServicetype.Text = "ชนิดการบริการ"
        '
        'TxtTotaltax
        '
        Me.TxtTotaltax.Location = New System.Drawing.Point(182, 480)
        Me.TxtTotaltax.Name = "TxtTotaltax"
        Me.TxtTotaltax.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaltax.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaltax.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaltax.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltax.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaltax.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltax.Properties.Mask.EditMask = "n2"
        Me.TxtTotaltax.Size = New System.Drawing.Size(129, 20)
        Me.TxtTotaltax.TabIndex = 24
        '
        'LbTotaltax
        '
        Me.LbTotaltax.AutoSize = True
        Me.LbTotaltax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotaltax.Location = New System.Drawing.Point(92, 483)
        Me.LbTotaltax.Name = "LbTotaltax"
        Me.LbTotaltax.Size = New System.Drawing.Size(46, 13)
        Me.LbTotaltax.TabIndex = 306
        Me.LbTotaltax.Text = "รวมภาษี"
        '
        'TxtTotaltrade
        '
        Me.TxtTotaltrade.Location = New System.Drawing.Point(465, 481)
        Me.TxtTotaltrade.Name = "TxtTotaltrade"
        Me.TxtTotaltrade.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaltrade.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaltrade.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaltrade.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltrade.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaltrade.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltrade.Properties.Mask.EditMask = "n2"
        Me.TxtTotaltrade.Size = New System.Drawing.Size(129, 20)
        Me.TxtTotaltrade.TabIndex = 25
        '
        'LbTotalreduce
        '
        Me.LbTotalreduce.AutoSize = True
        Me.LbTotalreduce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalreduce.Location = New System.Drawing.Point(635, 461)
        Me.LbTotalreduce.Name = "LbTotalreduce"
        Me.LbTotalreduce.Size = New System.Drawing.Size(59, 13)
        Me.LbTotalreduce.TabIndex = 305
        Me.LbTotalreduce.Text = "รวมส่วนลด"
        '
        'TxtTotalall
        '
        Me.TxtTotalall.Location = New System.Drawing.Point(729, 481)
        Me.TxtTotalall.Name = "TxtTotalall"
        Me.TxtTotalall.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalall.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalall.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.Mask.EditMask = "n2"
        Me.TxtTotalall.Size = New System.Drawing.Size(129, 20)
        Me.TxtTotalall.TabIndex = 26
        '
        'LbTotalall
        '
        Me.LbTotalall.AutoSize = True
        Me.LbTotalall.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalall.Location = New System.Drawing.Point(635, 484)
        Me.LbTotalall.Name = "LbTotalall"
        Me.LbTotalall.Size = New System.Drawing.Size(52, 13)
        Me.LbTotalall.TabIndex = 304
        Me.LbTotalall.Text = "รวมทั้งสิ้น"
        '
        'TxtTotalreduce
        '
        Me.TxtTotalreduce.Location = New System.Drawing.Point(729, 457)
        Me.TxtTotalreduce.Name = "TxtTotalreduce"
        Me.TxtTotalreduce.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalreduce.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalreduce.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalreduce.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduce.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalreduce.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduce.Properties.Mask.EditMask = "n2"
        Me.TxtTotalreduce.Size = New System.Drawing.Size(129, 20)
        Me.TxtTotalreduce.TabIndex = 23
        '
        'LbTotaltrade
        '
        Me.LbTotaltrade.AutoSize = True
        Me.LbTotaltrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotaltrade.Location = New System.Drawing.Point(338, 483)
        Me.LbTotaltrade.Name = "LbTotaltrade"
        Me.LbTotaltrade.Size = New System.Drawing.Size(58, 13)
        Me.LbTotaltrade.TabIndex = 303
        Me.LbTotaltrade.Text = "มูลค่าสินค้า"
        '
        'TxtReducepercent
        '
        Me.TxtReducepercent.Location = New System.Drawing.Point(465, 457)
        Me.TxtReducepercent.Name = "TxtReducepercent"
        Me.TxtReducepercent.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtReducepercent.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtReducepercent.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtReducepercent.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReducepercent.Properties.EditFormat.FormatString = "n2"
        Me.TxtReducepercent.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReducepercent.Properties.Mask.EditMask = "n2"
        Me.TxtReducepercent.Size = New System.Drawing.Size(129, 20)
        Me.TxtReducepercent.TabIndex = 22
        '
        'LbReducepercent
        '
        Me.LbReducepercent.AutoSize = True
        Me.LbReducepercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbReducepercent.Location = New System.Drawing.Point(338, 461)
        Me.LbReducepercent.Name = "LbReducepercent"
        Me.LbReducepercent.Size = New System.Drawing.Size(89, 13)
        Me.LbReducepercent.TabIndex = 302
        Me.LbReducepercent.Text = "ส่วนลดท้ายบิล (%)"
        '
        'TxtTotalamount
        '
        Me.TxtTotalamount.Location = New System.Drawing.Point(182, 456)
        Me.TxtTotalamount.Name = "TxtTotalamount"
        Me.TxtTotalamount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalamount.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalamount.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalamount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalamount.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalamount.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalamount.Properties.Mask.EditMask = "n2"
        Me.TxtTotalamount.Size = New System.Drawing.Size(129, 20)
        Me.TxtTotalamount.TabIndex = 21
        '
        'LbTotalamount
        '
        Me.LbTotalamount.AutoSize = True
        Me.LbTotalamount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalamount.Location = New System.Drawing.Point(92, 458)
        Me.LbTotalamount.Name = "LbTotalamount"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class

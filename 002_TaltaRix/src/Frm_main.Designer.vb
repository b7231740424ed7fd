Partial Class Frm_main
    Inherits System.Windows.Forms.Form

    Friend WithEvents MainRibbonControl As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents RibbonPanel1 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonPanel5 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents ToolsBtnProgramlog As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnDocno As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnCompany As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnPermit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnBackup As DevComponents.DotNetBar.ButtonX
    Friend WithEvents RibbonTabItem1 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents RibbonTabItem7 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents StartButton As DevComponents.DotNetBar.Office2007StartButton
    Friend WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer2 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer3 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ButtonItemConn As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemLogin As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemCal As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemHelp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemAbout As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemColor As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemWeb As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemExit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ControlBtnAbout As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ControlBtnHelp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ControlBtnCal As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ControlBtnExit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents MainStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents LangStatus As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents DataStatus As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents UserStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ExplorerBar As DevComponents.DotNetBar.ExplorerBar
    Friend WithEvents MainGroup As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents BtnQ1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQ2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQ3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQ4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQ5 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents UtilityGroup As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents BtnQConnect As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQLogin As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQWeb As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TimerLogin As System.Windows.Forms.Timer
    Friend WithEvents TimerClose As System.Windows.Forms.Timer
    Friend WithEvents TimerShowLang As System.Windows.Forms.Timer
    Friend WithEvents ControlBtnHide As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Public WithEvents WebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents StyleManager As DevComponents.DotNetBar.StyleManager
    Friend WithEvents ButtonItemUnregis As DevComponents.DotNetBar.ButtonItem

    'The layout of the main window: the ribbon (start menu, tabs, their buttons and menus, the control
    'buttons), the quick bar at the left, the status bar, the timers, the tray icon and the browser.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MainRibbonControl = New DevComponents.DotNetBar.RibbonControl()
        Me.RibbonPanel1 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonPanel5 = New DevComponents.DotNetBar.RibbonPanel()
        Me.ToolsBtnProgramlog = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnDocno = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnCompany = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnPermit = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnBackup = New DevComponents.DotNetBar.ButtonX()
        Me.RibbonTabItem1 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItem7 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.StartButton = New DevComponents.DotNetBar.Office2007StartButton()
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer2 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer3 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItemConn = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemLogin = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemCal = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemHelp = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemAbout = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemColor = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemWeb = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemExit = New DevComponents.DotNetBar.ButtonItem()
        Me.ControlBtnAbout = New DevComponents.DotNetBar.ButtonItem()
        Me.ControlBtnHelp = New DevComponents.DotNetBar.ButtonItem()
        Me.ControlBtnCal = New DevComponents.DotNetBar.ButtonItem()
        Me.ControlBtnExit = New DevComponents.DotNetBar.ButtonItem()
        Me.MainStatus = New System.Windows.Forms.StatusStrip()
        Me.LangStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DataStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.UserStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ExplorerBar = New DevComponents.DotNetBar.ExplorerBar()
        Me.MainGroup = New DevComponents.DotNetBar.ExplorerBarGroupItem()
        Me.BtnQ1 = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnQ2 = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnQ3 = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnQ4 = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnQ5 = New DevComponents.DotNetBar.ButtonItem()
        Me.UtilityGroup = New DevComponents.DotNetBar.ExplorerBarGroupItem()
        Me.BtnQConnect = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnQLogin = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnQWeb = New DevComponents.DotNetBar.ButtonItem()
        Me.TimerLogin = New System.Windows.Forms.Timer(Me.components)
        Me.TimerClose = New System.Windows.Forms.Timer(Me.components)
        Me.TimerShowLang = New System.Windows.Forms.Timer(Me.components)
        Me.ControlBtnHide = New DevComponents.DotNetBar.ButtonItem()
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.WebBrowser = New System.Windows.Forms.WebBrowser()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager()
        Me.ButtonItemUnregis = New DevComponents.DotNetBar.ButtonItem()
        Me.ControlBtnLang = New DevComponents.DotNetBar.ButtonItem()
        Me.DefaultLookAndFeel = New DevExpress.LookAndFeel.DefaultLookAndFeel()
        Me.ToolsBtnArcode = New DevComponents.DotNetBar.ButtonX()
        Me.mnuArgroupcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuArcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepArcode = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnApcode = New DevComponents.DotNetBar.ButtonX()
        Me.mnuApgroupcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuApcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepApcode = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnStcode = New DevComponents.DotNetBar.ButtonX()
        Me.mnuPdcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuMachinelocationcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuLayer = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuBox = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuChannel = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuBrandcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuStgroupcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuLocationcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuStcode = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnJobcode = New DevComponents.DotNetBar.ButtonX()
        Me.mnuCarcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuErrorcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepairposition = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuSubstatuscode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuCancelcode = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnPersoncode = New DevComponents.DotNetBar.ButtonX()
        Me.RibbonPanel2 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonTabItem2 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.ToolsBtnJob = New DevComponents.DotNetBar.ButtonX()
        Me.RibbonPanel3 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonTabItem4 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.ToolsBtnRepanalysis = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnRepSale = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnSale = New DevComponents.DotNetBar.ButtonX()
        Me.RibbonPanel4 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonTabItem5 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.ToolsBtnOpen = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnRecv = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnPo = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnWork = New DevComponents.DotNetBar.ButtonX()
        Me.mnuEA = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuPD = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRC = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuCalling = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnCanceljob = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnJobbill = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnPresale = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnAdjust = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnRepstock = New DevComponents.DotNetBar.ButtonX()
        Me.mnuRepstock = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuReppo = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuReprecv = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepopen = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepadjust = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonPanel6 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonTabItem6 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.ToolsBtnReptoolstock = New DevComponents.DotNetBar.ButtonX()
        Me.mnuRepopentool = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuReprecvtool = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepreturntool = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuReptool = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnStocktool = New DevComponents.DotNetBar.ButtonX()
        Me.mnuToolcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRecvtool = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuOpentool = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuReturntool = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnRepjob = New DevComponents.DotNetBar.ButtonX()
        Me.mnuRepjobtotal = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepjob = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepjobbill = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepcanceljob = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuReppresale = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnRepcame = New DevComponents.DotNetBar.ButtonX()
        Me.mnuRepcame = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepcameback = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnCameback = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnCame = New DevComponents.DotNetBar.ButtonX()
        Me.RibbonPanel7 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonTabItem3 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.ToolsBtnServicecard = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnRepServicecard = New DevComponents.DotNetBar.ButtonX()
        Me.MainRibbonControl.SuspendLayout()
        Me.RibbonPanel1.SuspendLayout()
        Me.RibbonPanel2.SuspendLayout()
        Me.RibbonPanel7.SuspendLayout()
        Me.RibbonPanel3.SuspendLayout()
        Me.RibbonPanel4.SuspendLayout()
        Me.RibbonPanel6.SuspendLayout()
        Me.RibbonPanel5.SuspendLayout()
        Me.MainStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainRibbonControl
        '
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel1)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel2)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel7)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel3)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel4)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel6)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel5)
        Me.MainRibbonControl.Items.AddRange(New System.ComponentModel.Component() {Me.StartButton, Me.RibbonTabItem1, Me.RibbonTabItem2, Me.RibbonTabItem3, Me.RibbonTabItem4, Me.RibbonTabItem5, Me.RibbonTabItem6, Me.RibbonTabItem7, Me.ControlBtnLang, Me.ControlBtnHide, Me.ControlBtnCal, Me.ControlBtnHelp, Me.ControlBtnAbout, Me.ControlBtnExit})
        Me.MainRibbonControl.Name = "MainRibbonControl"
        Me.MainRibbonControl.TabIndex = 0
        '
        'StartButton
        '
        Me.StartButton.SubItems.AddRange(New System.ComponentModel.Component() {Me.ItemContainer1})
        Me.StartButton.Name = "StartButton"
        Me.StartButton.Text = "เมนู"
        '
        'ItemContainer1
        '
        Me.ItemContainer1.SubItems.AddRange(New System.ComponentModel.Component() {Me.ItemContainer2, Me.ItemContainer3})
        Me.ItemContainer1.Name = "ItemContainer1"
        '
        'ItemContainer2
        '
        Me.ItemContainer2.SubItems.AddRange(New System.ComponentModel.Component() {Me.ButtonItemConn, Me.ButtonItemLogin, Me.ButtonItemCal, Me.ButtonItemHelp, Me.ButtonItemAbout, Me.ButtonItemColor, Me.ButtonItemWeb, Me.ButtonItemUnregis})
        Me.ItemContainer2.Name = "ItemContainer2"
        '
        'ButtonItemConn
        '
        Me.ButtonItemConn.Name = "ButtonItemConn"
        Me.ButtonItemConn.Text = "เชื่อมต่อฐานข้อมูล"
        '
        'ButtonItemLogin
        '
        Me.ButtonItemLogin.Name = "ButtonItemLogin"
        Me.ButtonItemLogin.Text = "เข้าสู่ระบบ"
        '
        'ButtonItemCal
        '
        Me.ButtonItemCal.Name = "ButtonItemCal"
        Me.ButtonItemCal.Text = "เครื่องคิดเลข"
        '
        'ButtonItemHelp
        '
        Me.ButtonItemHelp.Name = "ButtonItemHelp"
        Me.ButtonItemHelp.Text = "คู่มือการใช้งาน"
        '
        'ButtonItemAbout
        '
        Me.ButtonItemAbout.Name = "ButtonItemAbout"
        Me.ButtonItemAbout.Text = "เกี่ยวกับโปรแกรม"
        '
        'ButtonItemColor
        '
        Me.ButtonItemColor.Name = "ButtonItemColor"
        Me.ButtonItemColor.Text = "เปลี่ยนสีหน้าจอ"
        '
        'ButtonItemWeb
        '
        Me.ButtonItemWeb.Name = "ButtonItemWeb"
        Me.ButtonItemWeb.Text = "เว็บไซต์"
        '
        'ButtonItemUnregis
        '
        Me.ButtonItemUnregis.Name = "ButtonItemUnregis"
        Me.ButtonItemUnregis.Text = "ยกเลิกการใช้งานโปรแกรม"
        '
        'ItemContainer3
        '
        Me.ItemContainer3.SubItems.AddRange(New System.ComponentModel.Component() {Me.ButtonItemExit})
        Me.ItemContainer3.Name = "ItemContainer3"
        '
        'ButtonItemExit
        '
        Me.ButtonItemExit.Name = "ButtonItemExit"
        Me.ButtonItemExit.Text = "ออกจากโปรแกรม"
        '
        'RibbonTabItem1
        '
        Me.RibbonTabItem1.Name = "RibbonTabItem1"
        Me.RibbonTabItem1.Panel = Me.RibbonPanel1
        Me.RibbonTabItem1.Text = "ข้อมูลหลัก"
        '
        'RibbonTabItem2
        '
        Me.RibbonTabItem2.Name = "RibbonTabItem2"
        Me.RibbonTabItem2.Panel = Me.RibbonPanel2
        Me.RibbonTabItem2.Text = "งานซ่อม"
        '
        'RibbonTabItem3
        '
        Me.RibbonTabItem3.Name = "RibbonTabItem3"
        Me.RibbonTabItem3.Panel = Me.RibbonPanel7
        Me.RibbonTabItem3.Text = "การ์ดบริการ"
        '
        'RibbonTabItem4
        '
        Me.RibbonTabItem4.Name = "RibbonTabItem4"
        Me.RibbonTabItem4.Panel = Me.RibbonPanel3
        Me.RibbonTabItem4.Text = "ขายสินค้า"
        '
        'RibbonTabItem5
        '
        Me.RibbonTabItem5.Name = "RibbonTabItem5"
        Me.RibbonTabItem5.Panel = Me.RibbonPanel4
        Me.RibbonTabItem5.Text = "สินค้าคงคลัง"
        '
        'RibbonTabItem6
        '
        Me.RibbonTabItem6.Name = "RibbonTabItem6"
        Me.RibbonTabItem6.Panel = Me.RibbonPanel6
        Me.RibbonTabItem6.Text = "เครื่องมือ"
        '
        'RibbonTabItem7
        '
        Me.RibbonTabItem7.Name = "RibbonTabItem7"
        Me.RibbonTabItem7.Panel = Me.RibbonPanel5
        Me.RibbonTabItem7.Text = "ตั้งค่าระบบ"
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnArcode)
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnApcode)
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnStcode)
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnJobcode)
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnPersoncode)
        Me.RibbonPanel1.Name = "RibbonPanel1"
        Me.RibbonPanel1.TabIndex = 1
        '
        'ToolsBtnArcode
        '
        Me.ToolsBtnArcode.SubItems.AddRange(New System.ComponentModel.Component() {Me.mnuArgroupcode, Me.mnuArcode, Me.mnuRepArcode})
        Me.ToolsBtnArcode.Name = "ToolsBtnArcode"
        Me.ToolsBtnArcode.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnArcode.TabIndex = 0
        Me.ToolsBtnArcode.Text = "ลูกค้า"
        '
        'mnuArgroupcode
        '
        Me.mnuArgroupcode.Name = "mnuArgroupcode"
        Me.mnuArgroupcode.Text = "กลุ่มลูกค้า"
        '
        'mnuArcode
        '
        Me.mnuArcode.Name = "mnuArcode"
        Me.mnuArcode.Text = "รหัสลูกค้า"
        '
        'mnuRepArcode
        '
        Me.mnuRepArcode.Name = "mnuRepArcode"
        Me.mnuRepArcode.Text = "รายงานข้อมูลลูกค้า"
        '
        'ToolsBtnApcode
        '
        Me.ToolsBtnApcode.SubItems.AddRange(New System.ComponentModel.Component() {Me.mnuApgroupcode, Me.mnuApcode, Me.mnuRepApcode})
        Me.ToolsBtnApcode.Name = "ToolsBtnApcode"
        Me.ToolsBtnApcode.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnApcode.TabIndex = 1
        Me.ToolsBtnApcode.Text = "ผู้จำหน่าย"
        '
        'mnuApgroupcode
        '
        Me.mnuApgroupcode.Name = "mnuApgroupcode"
        Me.mnuApgroupcode.Text = "กลุ่มผู้จำหน่าย"
        '
        'mnuApcode
        '
        Me.mnuApcode.Name = "mnuApcode"
        Me.mnuApcode.Text = "รหัสผู้จำหน่าย"
        '
        'mnuRepApcode
        '
        Me.mnuRepApcode.Name = "mnuRepApcode"
        Me.mnuRepApcode.Text = "รายงานข้อมูลผู้จำหน่าย"
        '
        'ToolsBtnStcode
        '
        Me.ToolsBtnStcode.SubItems.AddRange(New System.ComponentModel.Component() {Me.mnuPdcode, Me.mnuMachinelocationcode, Me.mnuLayer, Me.mnuBox, Me.mnuChannel, Me.mnuBrandcode, Me.mnuStgroupcode, Me.mnuLocationcode, Me.mnuStcode})
        Me.ToolsBtnStcode.Name = "ToolsBtnStcode"
        Me.ToolsBtnStcode.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnStcode.TabIndex = 2
        Me.ToolsBtnStcode.Text = "สินค้า/อะไหล่"
        '
        'mnuPdcode
        '
        Me.mnuPdcode.Name = "mnuPdcode"
        Me.mnuPdcode.Text = "กลุ่มผลิตภัณฑ์"
        '
        'mnuMachinelocationcode
        '
        Me.mnuMachinelocationcode.Name = "mnuMachinelocationcode"
        Me.mnuMachinelocationcode.Text = "สถานที่เก็บเครื่อง"
        '
        'mnuLayer
        '
        Me.mnuLayer.Name = "mnuLayer"
        Me.mnuLayer.Text = "ชั้นที่เก็บสินค้า/อะไหล่"
        '
        'mnuBox
        '
        Me.mnuBox.Name = "mnuBox"
        Me.mnuBox.Text = "กล่องที่เก็บสินค้า/อะไหล่"
        '
        'mnuChannel
        '
        Me.mnuChannel.Name = "mnuChannel"
        Me.mnuChannel.Text = "ช่องที่เก็บสินค้า/อะไหล่"
        '
        'mnuBrandcode
        '
        Me.mnuBrandcode.Name = "mnuBrandcode"
        Me.mnuBrandcode.Text = "ยี่ห้อสินค้า/อะไหล่"
        '
        'mnuStgroupcode
        '
        Me.mnuStgroupcode.Name = "mnuStgroupcode"
        Me.mnuStgroupcode.Text = "กลุ่มสินค้า/อะไหล่"
        '
        'mnuLocationcode
        '
        Me.mnuLocationcode.Name = "mnuLocationcode"
        Me.mnuLocationcode.Text = "คลังสินค้า/อะไหล่"
        '
        'mnuStcode
        '
        Me.mnuStcode.Name = "mnuStcode"
        Me.mnuStcode.Text = "รหัสสินค้า/อะไหล่"
        '
        'ToolsBtnJobcode
        '
        Me.ToolsBtnJobcode.SubItems.AddRange(New System.ComponentModel.Component() {Me.mnuCarcode, Me.mnuErrorcode, Me.mnuRepairposition, Me.mnuSubstatuscode, Me.mnuCancelcode})
        Me.ToolsBtnJobcode.Name = "ToolsBtnJobcode"
        Me.ToolsBtnJobcode.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnJobcode.TabIndex = 3
        Me.ToolsBtnJobcode.Text = "ข้อมูลงานซ่อม"
        '
        'mnuCarcode
        '
        Me.mnuCarcode.Name = "mnuCarcode"
        Me.mnuCarcode.Text = "รถบริการ"
        '
        'mnuErrorcode
        '
        Me.mnuErrorcode.Name = "mnuErrorcode"
        Me.mnuErrorcode.Text = "อาการเสีย"
        '
        'mnuRepairposition
        '
        Me.mnuRepairposition.Name = "mnuRepairposition"
        Me.mnuRepairposition.Text = "ตำแหน่งที่ซ่อม"
        '
        'mnuSubstatuscode
        '
        Me.mnuSubstatuscode.Name = "mnuSubstatuscode"
        Me.mnuSubstatuscode.Text = "สถานะงานย่อย"
        '
        'mnuCancelcode
        '
        Me.mnuCancelcode.Name = "mnuCancelcode"
        Me.mnuCancelcode.Text = "เหตุผลการยกเลิกใบรับงาน"
        '
        'ToolsBtnPersoncode
        '
        Me.ToolsBtnPersoncode.Name = "ToolsBtnPersoncode"
        Me.ToolsBtnPersoncode.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnPersoncode.TabIndex = 4
        Me.ToolsBtnPersoncode.Text = "พนักงาน"
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnJob)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnWork)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnPresale)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnJobbill)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnCanceljob)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnRepjob)
        Me.RibbonPanel2.Name = "RibbonPanel2"
        Me.RibbonPanel2.TabIndex = 2
        '
        'ToolsBtnJob
        '
        Me.ToolsBtnJob.Name = "ToolsBtnJob"
        Me.ToolsBtnJob.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnJob.TabIndex = 0
        Me.ToolsBtnJob.Text = "ใบรับงานซ่อม"
        '
        'ToolsBtnWork
        '
        Me.ToolsBtnWork.SubItems.AddRange(New System.ComponentModel.Component() {Me.mnuEA, Me.mnuPD, Me.mnuRC, Me.mnuCalling})
        Me.ToolsBtnWork.Name = "ToolsBtnWork"
        Me.ToolsBtnWork.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnWork.TabIndex = 1
        Me.ToolsBtnWork.Text = "งานช่าง"
        '
        'mnuEA
        '
        Me.mnuEA.Name = "mnuEA"
        Me.mnuEA.Text = "กำหนดช่างทำงาน"
        '
        'mnuPD
        '
        Me.mnuPD.Name = "mnuPD"
        Me.mnuPD.Text = "เริ่มงานของช่าง"
        '
        'mnuRC
        '
        Me.mnuRC.Name = "mnuRC"
        Me.mnuRC.Text = "งานซ่อมเสร็จของช่าง"
        '
        'mnuCalling
        '
        Me.mnuCalling.Name = "mnuCalling"
        Me.mnuCalling.Text = "แจ้งลูกค้า"
        '
        'ToolsBtnPresale
        '
        Me.ToolsBtnPresale.Name = "ToolsBtnPresale"
        Me.ToolsBtnPresale.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnPresale.TabIndex = 2
        Me.ToolsBtnPresale.Text = "ใบเสนอราคาการซ่อม"
        '
        'ToolsBtnJobbill
        '
        Me.ToolsBtnJobbill.Name = "ToolsBtnJobbill"
        Me.ToolsBtnJobbill.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnJobbill.TabIndex = 3
        Me.ToolsBtnJobbill.Text = "ใบเสร็จรับเงินค่าซ่อม"
        '
        'ToolsBtnCanceljob
        '
        Me.ToolsBtnCanceljob.Name = "ToolsBtnCanceljob"
        Me.ToolsBtnCanceljob.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnCanceljob.TabIndex = 4
        Me.ToolsBtnCanceljob.Text = "ยกเลิกใบรับงานซ่อม"
        '
        'ToolsBtnRepjob
        '
        Me.ToolsBtnRepjob.SubItems.AddRange(New System.ComponentModel.Component() {Me.mnuRepjobtotal, Me.mnuRepjob, Me.mnuRepjobbill, Me.mnuRepcanceljob, Me.mnuReppresale})
        Me.ToolsBtnRepjob.Name = "ToolsBtnRepjob"
        Me.ToolsBtnRepjob.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnRepjob.TabIndex = 5
        Me.ToolsBtnRepjob.Text = "รายงานงานซ่อม"
        '
        'mnuRepjobtotal
        '
        Me.mnuRepjobtotal.Name = "mnuRepjobtotal"
        Me.mnuRepjobtotal.Text = "รายงานสรุปข้อมูลใบรับงาน"
        '
        'mnuRepjob
        '
        Me.mnuRepjob.Name = "mnuRepjob"
        Me.mnuRepjob.Text = "รายงานรายละเอียดข้อมูลใบรับงาน"
        '
        'mnuRepjobbill
        '
        Me.mnuRepjobbill.Name = "mnuRepjobbill"
        Me.mnuRepjobbill.Text = "รายงานข้อมูลใบเสร็จรับเงินค่าซ่อม"
        '
        'mnuRepcanceljob
        '
        Me.mnuRepcanceljob.Name = "mnuRepcanceljob"
        Me.mnuRepcanceljob.Text = "รายงานข้อมูลการยกเลิกใบรับงาน"
        '
        'mnuReppresale
        '
        Me.mnuReppresale.Name = "mnuReppresale"
        Me.mnuReppresale.Text = "รายงานสรุปข้อมูลใบเสนอราคา"
        '
        'RibbonPanel7
        '
        Me.RibbonPanel7.Controls.Add(Me.ToolsBtnServicecard)
        Me.RibbonPanel7.Controls.Add(Me.ToolsBtnRepServicecard)
        Me.RibbonPanel7.Name = "RibbonPanel7"
        Me.RibbonPanel7.TabIndex = 3
        '
        'ToolsBtnServicecard
        '
        Me.ToolsBtnServicecard.Name = "ToolsBtnServicecard"
        Me.ToolsBtnServicecard.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnServicecard.TabIndex = 0
        Me.ToolsBtnServicecard.Text = "การ์ดบริการ"
        '
        'ToolsBtnRepServicecard
        '
        Me.ToolsBtnRepServicecard.Name = "ToolsBtnRepServicecard"
        Me.ToolsBtnRepServicecard.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnRepServicecard.TabIndex = 1
        Me.ToolsBtnRepServicecard.Text = "รายงานการ์ดบริการ"
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnSale)
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnRepSale)
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnRepanalysis)
        Me.RibbonPanel3.Name = "RibbonPanel3"
        Me.RibbonPanel3.TabIndex = 4
        '
        'ToolsBtnSale
        '
        Me.ToolsBtnSale.Name = "ToolsBtnSale"
        Me.ToolsBtnSale.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnSale.TabIndex = 0
        Me.ToolsBtnSale.Text = "ขายสินค้า"
        '
        'ToolsBtnRepSale
        '
        Me.ToolsBtnRepSale.Name = "ToolsBtnRepSale"
        Me.ToolsBtnRepSale.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnRepSale.TabIndex = 1
        Me.ToolsBtnRepSale.Text = "รายงานการขาย"
        '
        'ToolsBtnRepanalysis
        '
        Me.ToolsBtnRepanalysis.Name = "ToolsBtnRepanalysis"
        Me.ToolsBtnRepanalysis.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnRepanalysis.TabIndex = 2
        Me.ToolsBtnRepanalysis.Text = "รายงานเชิงวิเคราะห์"
        '
        'RibbonPanel4
        '
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnPo)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnRecv)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnOpen)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnAdjust)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnCame)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnCameback)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnRepstock)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnRepcame)
        Me.RibbonPanel4.Name = "RibbonPanel4"
        Me.RibbonPanel4.TabIndex = 5
        '
        'ToolsBtnPo
        '
        Me.ToolsBtnPo.Name = "ToolsBtnPo"
        Me.ToolsBtnPo.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnPo.TabIndex = 0
        Me.ToolsBtnPo.Text = "สั่งซื้อสินค้า/อะไหล่"
        '
        'ToolsBtnRecv
        '
        Me.ToolsBtnRecv.Name = "ToolsBtnRecv"
        Me.ToolsBtnRecv.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnRecv.TabIndex = 1
        Me.ToolsBtnRecv.Text = "รับสินค้า/อะไหล่"
        '
        'ToolsBtnOpen
        '
        Me.ToolsBtnOpen.Name = "ToolsBtnOpen"
        Me.ToolsBtnOpen.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnOpen.TabIndex = 2
        Me.ToolsBtnOpen.Text = "เบิกสินค้า/อะไหล่"
        '
        'ToolsBtnAdjust
        '
        Me.ToolsBtnAdjust.Name = "ToolsBtnAdjust"
        Me.ToolsBtnAdjust.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnAdjust.TabIndex = 3
        Me.ToolsBtnAdjust.Text = "คืนสินค้า/อะไหล่"
        '
        'ToolsBtnCame
        '
        Me.ToolsBtnCame.Name = "ToolsBtnCame"
        Me.ToolsBtnCame.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnCame.TabIndex = 4
        Me.ToolsBtnCame.Text = "ส่งเคลมสินค้า/อะไหล่"
        '
        'ToolsBtnCameback
        '
        Me.ToolsBtnCameback.Name = "ToolsBtnCameback"
        Me.ToolsBtnCameback.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnCameback.TabIndex = 5
        Me.ToolsBtnCameback.Text = "รับสินค้า/อะไหล่จากการเคลม"
        '
        'ToolsBtnRepstock
        '
        Me.ToolsBtnRepstock.SubItems.AddRange(New System.ComponentModel.Component() {Me.mnuRepstock, Me.mnuReppo, Me.mnuReprecv, Me.mnuRepopen, Me.mnuRepadjust})
        Me.ToolsBtnRepstock.Name = "ToolsBtnRepstock"
        Me.ToolsBtnRepstock.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnRepstock.TabIndex = 6
        Me.ToolsBtnRepstock.Text = "รายงานสินค้า/อะไหล่"
        '
        'mnuRepstock
        '
        Me.mnuRepstock.Name = "mnuRepstock"
        Me.mnuRepstock.Text = "รายงานสินค้า/อะไหล่คงเหลือ"
        '
        'mnuReppo
        '
        Me.mnuReppo.Name = "mnuReppo"
        Me.mnuReppo.Text = "รายงานการสั่งซื้อ"
        '
        'mnuReprecv
        '
        Me.mnuReprecv.Name = "mnuReprecv"
        Me.mnuReprecv.Text = "รายงานการรับสินค้า/อะไหล่"
        '
        'mnuRepopen
        '
        Me.mnuRepopen.Name = "mnuRepopen"
        Me.mnuRepopen.Text = "รายงานการเบิกสินค้า/อะไหล่"
        '
        'mnuRepadjust
        '
        Me.mnuRepadjust.Name = "mnuRepadjust"
        Me.mnuRepadjust.Text = "รายงานการคืนสินค้า/อะไหล่"
        '
        'ToolsBtnRepcame
        '
        Me.ToolsBtnRepcame.SubItems.AddRange(New System.ComponentModel.Component() {Me.mnuRepcame, Me.mnuRepcameback})
        Me.ToolsBtnRepcame.Name = "ToolsBtnRepcame"
        Me.ToolsBtnRepcame.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnRepcame.TabIndex = 7
        Me.ToolsBtnRepcame.Text = "รายงานการเคลม"
        '
        'mnuRepcame
        '
        Me.mnuRepcame.Name = "mnuRepcame"
        Me.mnuRepcame.Text = "รายงานการส่งเคลมสินค้า/อะไหล่"
        '
        'mnuRepcameback
        '
        Me.mnuRepcameback.Name = "mnuRepcameback"
        Me.mnuRepcameback.Text = "รายงานการรับสินค้า/อะไหล่จากการเคลม"
        '
        'RibbonPanel6
        '
        Me.RibbonPanel6.Controls.Add(Me.ToolsBtnStocktool)
        Me.RibbonPanel6.Controls.Add(Me.ToolsBtnReptoolstock)
        Me.RibbonPanel6.Name = "RibbonPanel6"
        Me.RibbonPanel6.TabIndex = 6
        '
        'ToolsBtnStocktool
        '
        Me.ToolsBtnStocktool.SubItems.AddRange(New System.ComponentModel.Component() {Me.mnuToolcode, Me.mnuRecvtool, Me.mnuOpentool, Me.mnuReturntool})
        Me.ToolsBtnStocktool.Name = "ToolsBtnStocktool"
        Me.ToolsBtnStocktool.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnStocktool.TabIndex = 0
        Me.ToolsBtnStocktool.Text = "เครื่องมือ"
        '
        'mnuToolcode
        '
        Me.mnuToolcode.Name = "mnuToolcode"
        Me.mnuToolcode.Text = "รหัสเครื่องมือ"
        '
        'mnuRecvtool
        '
        Me.mnuRecvtool.Name = "mnuRecvtool"
        Me.mnuRecvtool.Text = "รับเครื่องมือ"
        '
        'mnuOpentool
        '
        Me.mnuOpentool.Name = "mnuOpentool"
        Me.mnuOpentool.Text = "เบิกเครื่องมือ"
        '
        'mnuReturntool
        '
        Me.mnuReturntool.Name = "mnuReturntool"
        Me.mnuReturntool.Text = "คืนเครื่องมือ"
        '
        'ToolsBtnReptoolstock
        '
        Me.ToolsBtnReptoolstock.SubItems.AddRange(New System.ComponentModel.Component() {Me.mnuRepopentool, Me.mnuReprecvtool, Me.mnuRepreturntool, Me.mnuReptool})
        Me.ToolsBtnReptoolstock.Name = "ToolsBtnReptoolstock"
        Me.ToolsBtnReptoolstock.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnReptoolstock.TabIndex = 1
        Me.ToolsBtnReptoolstock.Text = "รายงานเครื่องมือ"
        '
        'mnuRepopentool
        '
        Me.mnuRepopentool.Name = "mnuRepopentool"
        Me.mnuRepopentool.Text = "รายงานการเบิกเครื่องมือ"
        '
        'mnuReprecvtool
        '
        Me.mnuReprecvtool.Name = "mnuReprecvtool"
        Me.mnuReprecvtool.Text = "รายงานการรับเครื่องมือ"
        '
        'mnuRepreturntool
        '
        Me.mnuRepreturntool.Name = "mnuRepreturntool"
        Me.mnuRepreturntool.Text = "รายงานการคืนเครื่องมือ"
        '
        'mnuReptool
        '
        Me.mnuReptool.Name = "mnuReptool"
        Me.mnuReptool.Text = "รายงานสต็อกเครื่องมือคงเหลือ"
        '
        'RibbonPanel5
        '
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnCompany)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnDocno)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnPermit)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnProgramlog)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnBackup)
        Me.RibbonPanel5.Name = "RibbonPanel5"
        Me.RibbonPanel5.TabIndex = 7
        '
        'ToolsBtnCompany
        '
        Me.ToolsBtnCompany.Name = "ToolsBtnCompany"
        Me.ToolsBtnCompany.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnCompany.TabIndex = 0
        Me.ToolsBtnCompany.Text = "ข้อมูลบริษัท"
        '
        'ToolsBtnDocno
        '
        Me.ToolsBtnDocno.Name = "ToolsBtnDocno"
        Me.ToolsBtnDocno.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnDocno.TabIndex = 1
        Me.ToolsBtnDocno.Text = "เลขที่เอกสาร"
        '
        'ToolsBtnPermit
        '
        Me.ToolsBtnPermit.Name = "ToolsBtnPermit"
        Me.ToolsBtnPermit.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnPermit.TabIndex = 2
        Me.ToolsBtnPermit.Text = "สิทธิ์การใช้งาน"
        '
        'ToolsBtnProgramlog
        '
        Me.ToolsBtnProgramlog.Name = "ToolsBtnProgramlog"
        Me.ToolsBtnProgramlog.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnProgramlog.TabIndex = 3
        Me.ToolsBtnProgramlog.Text = "ประวัติการใช้งาน"
        '
        'ToolsBtnBackup
        '
        Me.ToolsBtnBackup.Name = "ToolsBtnBackup"
        Me.ToolsBtnBackup.Size = New System.Drawing.Size(100, 70)
        Me.ToolsBtnBackup.TabIndex = 4
        Me.ToolsBtnBackup.Text = "สำรองข้อมูล"
        '
        'ControlBtnLang
        '
        Me.ControlBtnLang.Name = "ControlBtnLang"
        Me.ControlBtnLang.Text = "ภาษา"
        '
        'ControlBtnHide
        '
        Me.ControlBtnHide.Name = "ControlBtnHide"
        Me.ControlBtnHide.Text = "ซ่อน"
        '
        'ControlBtnCal
        '
        Me.ControlBtnCal.Name = "ControlBtnCal"
        Me.ControlBtnCal.Text = "เครื่องคิดเลข"
        '
        'ControlBtnHelp
        '
        Me.ControlBtnHelp.Name = "ControlBtnHelp"
        Me.ControlBtnHelp.Text = "ช่วยเหลือ"
        '
        'ControlBtnAbout
        '
        Me.ControlBtnAbout.Name = "ControlBtnAbout"
        Me.ControlBtnAbout.Text = "เกี่ยวกับ"
        '
        'ControlBtnExit
        '
        Me.ControlBtnExit.Name = "ControlBtnExit"
        Me.ControlBtnExit.Text = "ออก"
        '
        'ExplorerBar
        '
        Me.ExplorerBar.Groups.AddRange(New System.ComponentModel.Component() {Me.MainGroup, Me.UtilityGroup})
        Me.ExplorerBar.Name = "ExplorerBar"
        Me.ExplorerBar.Size = New System.Drawing.Size(170, 560)
        Me.ExplorerBar.TabIndex = 1
        '
        'MainGroup
        '
        Me.MainGroup.SubItems.AddRange(New System.ComponentModel.Component() {Me.BtnQ1, Me.BtnQ2, Me.BtnQ3, Me.BtnQ4, Me.BtnQ5})
        Me.MainGroup.Name = "MainGroup"
        Me.MainGroup.Text = "เมนูลัด"
        '
        'BtnQ1
        '
        Me.BtnQ1.Name = "BtnQ1"
        Me.BtnQ1.Text = "สินค้า/อะไหล่"
        '
        'BtnQ2
        '
        Me.BtnQ2.Name = "BtnQ2"
        Me.BtnQ2.Text = "ลูกค้า"
        '
        'BtnQ3
        '
        Me.BtnQ3.Name = "BtnQ3"
        Me.BtnQ3.Text = "ใบรับงานซ่อม"
        '
        'BtnQ4
        '
        Me.BtnQ4.Name = "BtnQ4"
        Me.BtnQ4.Text = "ขายสินค้า"
        '
        'BtnQ5
        '
        Me.BtnQ5.Name = "BtnQ5"
        Me.BtnQ5.Text = "ภาพรวมธุรกิจ"
        '
        'UtilityGroup
        '
        Me.UtilityGroup.SubItems.AddRange(New System.ComponentModel.Component() {Me.BtnQConnect, Me.BtnQLogin, Me.BtnQWeb})
        Me.UtilityGroup.Name = "UtilityGroup"
        Me.UtilityGroup.Text = "อื่นๆ"
        '
        'BtnQConnect
        '
        Me.BtnQConnect.Name = "BtnQConnect"
        Me.BtnQConnect.Text = "เชื่อมต่อฐานข้อมูล"
        '
        'BtnQLogin
        '
        Me.BtnQLogin.Name = "BtnQLogin"
        Me.BtnQLogin.Text = "เข้าสู่ระบบ"
        '
        'BtnQWeb
        '
        Me.BtnQWeb.Name = "BtnQWeb"
        Me.BtnQWeb.Text = "เว็บไซต์"
        '
        'MainStatus
        '
        Me.MainStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LangStatus, Me.DataStatus, Me.UserStatus})
        Me.MainStatus.Name = "MainStatus"
        Me.MainStatus.TabIndex = 2
        '
        'LangStatus
        '
        Me.LangStatus.Name = "LangStatus"
        Me.LangStatus.Text = "TH"
        '
        'DataStatus
        '
        'The first character is the connection flag the menu handlers read: "N" until a connection is made.
        Me.DataStatus.ForeColor = System.Drawing.Color.Red
        Me.DataStatus.Name = "DataStatus"
        Me.DataStatus.Text = "N-Database Status : No Connection"
        '
        'UserStatus
        '
        Me.UserStatus.Name = "UserStatus"
        Me.UserStatus.Text = ""
        '
        'TimerLogin
        '
        Me.TimerLogin.Interval = 2000
        '
        'TimerClose
        '
        Me.TimerClose.Interval = 2000
        '
        'TimerShowLang
        '
        Me.TimerShowLang.Enabled = True
        Me.TimerShowLang.Interval = 1000
        '
        'NotifyIcon
        '
        Me.NotifyIcon.Text = "TaltaRix"
        '
        'WebBrowser
        '
        'Hidden until the status bar is clicked (MainStatus_Click), so it does not cover the MDI windows.
        Me.WebBrowser.Name = "WebBrowser"
        Me.WebBrowser.TabIndex = 3
        Me.WebBrowser.Visible = False
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        '
        'Frm_main
        '
        Me.IsMdiContainer = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 706)
        Me.Controls.Add(Me.WebBrowser)
        Me.Controls.Add(Me.ExplorerBar)
        Me.Controls.Add(Me.MainStatus)
        Me.Controls.Add(Me.MainRibbonControl)
        Me.KeyPreview = True
        Me.Name = "Frm_main"
        Me.Text = "TaltaRix"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainRibbonControl.ResumeLayout(False)
        Me.RibbonPanel1.ResumeLayout(False)
        Me.RibbonPanel2.ResumeLayout(False)
        Me.RibbonPanel7.ResumeLayout(False)
        Me.RibbonPanel3.ResumeLayout(False)
        Me.RibbonPanel4.ResumeLayout(False)
        Me.RibbonPanel6.ResumeLayout(False)
        Me.RibbonPanel5.ResumeLayout(False)
        Me.MainStatus.ResumeLayout(False)
        Me.MainStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

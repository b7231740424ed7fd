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

End Class

' Declares the main window's ribbon buttons and menu items as event-bound fields and holds two
' Thai message prefixes for data and database-connection errors. The constructor builds the
' controls through InitializeComponent, and Dispose releases the designer's component container
' before the base form frees its own resources.
Imports DevComponents.DotNetBar
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every button and menu item is Friend WithEvents, so a Handles clause naming one attaches
    ''' when the field is assigned; renaming a field here silently detaches such handlers.
    ''' </summary>
    Friend WithEvents ToolsBtnCanceljob As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnJobbill As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnPresale As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnAdjust As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnRepstock As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuRepstock As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuReppo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuReprecv As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepopen As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepadjust As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonPanel6 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonTabItem6 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents ToolsBtnReptoolstock As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuRepopentool As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuReprecvtool As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepreturntool As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuReptool As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnStocktool As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuToolcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRecvtool As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuOpentool As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuReturntool As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepjob As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuRepjobtotal As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepjob As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepjobbill As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepcanceljob As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuReppresale As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepcame As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuRepcame As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepcameback As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnCameback As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnCame As DevComponents.DotNetBar.ButtonX
    Friend WithEvents RibbonPanel7 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonTabItem3 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents ToolsBtnServicecard As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnRepServicecard As DevComponents.DotNetBar.ButtonX

    ''' <summary>
    ''' mErrorMsg reads "cannot manage data because " and ends in a space so that a cause can be
    ''' appended directly; mConnectMsg reads "cannot contact the database, please check! ".
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mConnectMsg As String = "ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! "

    ''' <summary>
    ''' InitializeComponent must run first, since until then every WithEvents field above is Nothing
    ''' and touching one would throw.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the container throws, so
        ' the form's window handle is still released.
        Try
            ' When called from the finalizer, disposing is False and the container is skipped,
            ' because its managed objects may already be finalized.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

' Declares the controls and form-level state of a Windows Forms dialog made of buttons, combo
' boxes, tabs, a tool strip and a DevExpress grid with in-place cell editors. The constructor
' builds the controls, and Dispose releases the component container before the base form. The
' class also keeps Y/N access flags, a few image-related fields and a set of Thai message texts.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports System.Data.OleDb
Imports System.Drawing.Image
Imports System.Drawing.Imaging

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_toolcode
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only when disposing is True, so the finalizer path skips it,
        ' and a Nothing container is tolerated.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, after the container has been released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach through Handles clauses, and assigning a new control to one
    ''' of these fields moves those handlers to it.
    ''' </summary>
    Friend WithEvents BtnRemoveToolcodelocation As System.Windows.Forms.Button
    Friend WithEvents BtnAddItemToolcodelocation As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GridControlSN As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewSN As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SNStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnRemoveItemSN As System.Windows.Forms.Button
    Friend WithEvents BtnAdditemSN As System.Windows.Forms.Button
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents LocationcodeSN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Toolitem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents BtnClearImg As System.Windows.Forms.Button
    Friend WithEvents BtnAddImg As System.Windows.Forms.Button
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents ComboToolsntype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboCuttype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboLocationmain As System.Windows.Forms.ComboBox
    Friend WithEvents BtnRefreshLocation As System.Windows.Forms.Button
    Friend WithEvents ComboBrandcode As System.Windows.Forms.ComboBox
    Friend WithEvents BtnRefreshBrand As System.Windows.Forms.Button
    ''' <summary>
    ''' These repository items are DevExpress in-place editors: button edits, numeric calc edits and
    ''' a drop-down combo, used by whichever grid columns are assigned to them.
    ''' </summary>
    Friend WithEvents RpLocationcode As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RpToolcut As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RpCost As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RpLocationquan As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RpLocationcodeSN As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RpSNStatus As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RpSNLocation As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit

    ''' <summary>
    ''' Access flags are the strings "Y" and "N" rather than Booleans, so checks must compare text
    ''' exactly. Every flag here starts as "Y" except mChkrundoc, which starts as "N".
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"

    ''' <summary>
    ''' mImmages and mBitConvert start as Nothing, so code that reads them must handle that case.
    ''' </summary>
    Dim mImmages As Object

    Dim mBitConvert() As Byte
    Dim mChkLoop As Boolean = False
    Dim mPathfile As String = ""

    ''' <summary>
    ''' mErrorMsg ends with a space, which keeps any text appended after it separated.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนรหัส โปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"

    ''' <summary>
    ''' These messages cover duplicate data, picture removal, the one-unit limit for serialized
    ''' items, missing count units or main location, and duplicate stock or serial number entries.
    ''' </summary>
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Dim mDeletePicture As String = "ต้องการลบรูปภาพนี้หรือไม่ !"
    Dim mCheckQuan As String = "สินค้ามี Series ไม่สามารถมีมากกว่าหนึ่งหน่วยได้ โปรดตรวจสอบ !"
    Dim mCheckCountMain As String = "ไม่มีการป้อนหน่วยนับหลักโปรดตรวจสอบ ! "
    Dim mCheckLocation As String = "ไม่มีการป้อนรหัสคลังหลักโปรดตรวจสอบ ! "
    Dim mCheckCount As String = "ไม่มีการป้อนหน่วยนับ โปรดตรวจสอบ ! "
    Dim mCheckStock As String = "ข้อมูลคลังซ้ำ โปรดตรวจสอบ ! "
    Dim mCheckSN As String = "หมายเลข S/N ซ้ำ โปรดตรวจสอบ ! "

    ''' <summary>
    ''' InitializeComponent must run first, because until it does every WithEvents control field is
    ''' Nothing and no Handles-bound event is connected.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class

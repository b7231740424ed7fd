' Declares the designer half of a Windows Forms window for recording returned tools: a toolbar, a
' DevExpress grid whose columns hold tool codes, locations, serial numbers, quantities and costs,
' plus header text boxes for document, person and reference details. The constructor builds these
' controls, and Dispose releases the designer's component container before the base form. Private
' fields hold permission flags, working values and Thai-language message texts, all with starting
' values set at construction. Option Strict Off permits implicit narrowing conversions and late
' binding throughout the class.
Option Strict Off
Imports System.Data.Common
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_returntool
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field below stays
    ''' Nothing until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container can be Nothing when the designer created no components needing disposal,
        ' and it is only disposed on an explicit Dispose call, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case so the form's window handle and child controls are
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls, and assigning a new instance to a
    ''' field moves those handlers onto it.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Apphoneext As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' RpPaytype is a date editor repository item.
    ''' </summary>
    Friend WithEvents RpPaytype As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' TxtTotalcost is a calculator editor, so it edits a numeric value rather than free text.
    ''' </summary>
    Friend WithEvents TxtTotalcost As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtTimes As System.Windows.Forms.MaskedTextBox
    Friend WithEvents BtnRemoveitem As System.Windows.Forms.Button
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Item As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Toolcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Tooldes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Toolitem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Toolcount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Locationmain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Toolcut As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Cuttype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Toolsntype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Quan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Cost As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Sumcost As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtPersontitle As System.Windows.Forms.TextBox
    Friend WithEvents TxtPersoncode As System.Windows.Forms.TextBox
    Friend WithEvents TxtComments As System.Windows.Forms.TextBox
    Friend WithEvents TxtPersonname As System.Windows.Forms.TextBox
    Friend WithEvents TxtDocno As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' TxtDays is a DevExpress date editor, not a numeric field.
    ''' </summary>
    Friend WithEvents TxtDays As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekPr As System.Windows.Forms.Button
    Friend WithEvents BtnAutorun As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekcode As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtRefdoc As System.Windows.Forms.TextBox
    Friend WithEvents Addquan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnSeekopen As System.Windows.Forms.Button
    Friend WithEvents RpToolcode As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RpToolcount As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RpLocationmain As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RpSN As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemCalcEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPagePersoncode As System.Windows.Forms.TabPage
    Friend WithEvents ImageList As System.Windows.Forms.ImageList

#Region "Members"
    ''' <summary>
    ''' Permissions are stored as "Y"/"N" strings rather than Booleans, and all six start as "Y".
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    ''' <summary>
    ''' Unlike the permission flags, this flag starts as "N".
    ''' </summary>
    Private mChkrundoc As String = "N"
    Private mChkLoop As Boolean = False
    Private mFormtext As String = ""

    ''' <summary>
    ''' Stays Nothing until code assigns a byte array.
    ''' </summary>
    Dim mBitConvert As Byte()
    Dim mPathfile As String = ""
    ''' <summary>
    ''' Both Double values start at zero.
    ''' </summary>
    Dim mArCreditday As Double = 0
    Dim mArCreditmoney As Double = 0

#Region "textbox"
    ''' <summary>
    ''' mErrorMsg ends with a trailing space after a Thai phrase meaning "unable to manage data
    ''' because", so text appended to it stays separated.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' The add, edit and delete prompts are Thai yes/no questions asking whether to save, edit or
    ''' delete this data.
    ''' </summary>
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    ''' <summary>
    ''' Thai for "no document number was entered, please check".
    ''' </summary>
    Dim mWarningMsg As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    ''' <summary>
    ''' Thai for "returned items exceed the quantity withdrawn, please check".
    ''' </summary>
    Dim mChkReturn As String = "สินค้าที่คืนมากกว่าจำนวนที่เบิก โปรดตรวจสอบ ! "
    ''' <summary>
    ''' Thai for "this item code has series numbers, so a quantity cannot be entered".
    ''' </summary>
    Dim mChkSNCount As String = "รหัสสินค้านี้เป็นสินค้าที่มี Series ไม่สามารถป้อนจำนวนได้ โปรดตรวจสอบ ! "
    Dim mChkDes As String = "ไม่มีการป้อนรายละเอียด โปรดตรวจสอบ ! "
    Dim mChkStock As String = "ไม่มีการป้อนคลังสินค้า โปรดตรวจสอบ ! "
    Dim mChkSN As String = "ไม่มีการป้อน Series Number โปรดตรวจสอบ ! "
    ''' <summary>
    ''' Thai for "duplicate S/N number, please check".
    ''' </summary>
    Dim mSNDup As String = "หมายเลข S/N ซ้ำ โปรดตรวจสอบ ! "
#End Region
#End Region
End Class

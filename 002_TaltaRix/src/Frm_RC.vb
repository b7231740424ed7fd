' Declares the designer half of the Frm_RC window, which is built with MySQL, OleDb, DevExpress
' grid, DotNetBar, Stimulsoft report and PowerPacks libraries. The WithEvents fields hold the grid
' columns, their repository editors, two buttons, a tab control and an image list. The constructor
' must call InitializeComponent before any of these fields is read. Plain Dim fields keep
' permission flags and Thai message text that the rest of the class can share.
Imports MySql.Data.MySqlClient   'ADD MySql.data.2.0.Dll  >> .net
Imports DevComponents.DotNetBar  '//ADD DevComponents.DotNetBar2.DLL  >> .net 
Imports DevExpress.XtraEditors  '//ADD XtraEditors DevExpress.XtraGrid.v12.2.UI 電線ใน design
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports Stimulsoft.Report.Units
Imports Stimulsoft.Report
Imports DevExpress.XtraGrid.Columns
Imports Microsoft.VisualBasic.PowerPacks 'line
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_RC
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if releasing the component
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose call, not during finalization.
            ' The null check covers a form that never put anything into the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call closes the window handle and child controls, so it runs last in either
            ' path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being WithEvents, each field can be wired to handlers with Handles clauses. Assigning a new
    ''' object to a field moves those handlers onto the new object.
    ''' </summary>
    Friend WithEvents Layer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Box As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Channel As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Cuttype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Costtype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SNtype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SN As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Repository items are shared editor templates. A grid column shows one of them only when its
    ''' ColumnEdit points to it, so one item can serve several columns.
    ''' </summary>
    Friend WithEvents RpStSN As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Quan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpQuan As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Cutquan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Cost As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Price As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RePrice As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Sumcost As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Sumprice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Reduceitempercent As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit7 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Reduceitem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpReduceitem As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Amount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpAmount As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Sttype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Docref As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Docrefno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Repairposition As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemComboBox As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemCalcEdit8 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemComboBox2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox3 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    ''' <summary>
    ''' Plain WinForms buttons placed beside the DevExpress grid.
    ''' </summary>
    Friend WithEvents BtnUpdateJob As System.Windows.Forms.Button
    Friend WithEvents BtnBarcode As System.Windows.Forms.Button
    Friend WithEvents RpRepairposition As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemButtonEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ImageList As System.Windows.Forms.ImageList

    ''' <summary>
    ''' All six permission flags start as "Y" and mFormtext starts empty. They keep those values
    ''' unless other code in the class changes them.
    ''' </summary>
    Dim mCanopen As String = "Y", mCanadd As String = "Y", mCanedit As String = "Y", mCandelete As String = "Y", mCanprint As String = "Y", mCandesign As String = "Y", mFormtext As String = ""
#Region "WARNING MSG"
    ''' <summary>
    ''' mChkrundoc starts as "N", mChkLoop starts False and both credit values start at zero.
    ''' mErrorMsg ends with a space so a reason can be appended to it.
    ''' </summary>
    Dim mChkrundoc As String = "N", mChkLoop As Boolean = False, mArCreditday As Double = 0, mArCreditmoney As Double = 0, mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' Add, edit and delete confirmation prompts plus the warning for a missing code, kept as
    ''' fields so every dialog in the class uses the same wording.
    ''' </summary>
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? ", mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? ", mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? ", mWarningMsg As String = "ไม่มีการป้อนรหัส โปรดตรวจสอบ !"
    Dim mDeletePicture As String = "ต้องการลบรูปภาพนี้หรือไม่ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
#End Region

    ''' <summary>
    ''' Builds the designer controls. No other setup happens here, so loading data is left to later
    ''' events.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class

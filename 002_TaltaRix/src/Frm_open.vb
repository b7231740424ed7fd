' Declares the shared state of a Windows form built from standard WinForms controls and DevExpress
' grid and editor controls, and imports the MySQL client for data access. The constructor runs
' InitializeComponent once per instance, and Dispose releases the designer's component container
' before handing off to the base Form. Alongside the WithEvents control fields, the class holds
' string-valued permission flags, a byte buffer, a file path and a set of fixed user-facing
' message texts. Every one of these fields is private, so only members of this partial class can
' read them.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent is called first, so the setup it performs is finished before the
    ''' constructor returns and before any caller uses the form.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the component container throws,
        ' so the base Form is always released.
        Try
            ' When disposing is False the call comes from finalization and managed objects must
            ' not be touched. components can be Nothing if nothing was added to the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events with Handles clauses. The names
    ''' Sumcost to Addquan are grid columns, and the Repository items are in-grid editors.
    ''' </summary>
    Friend WithEvents Sumcost As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Sumprice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Openstatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Recvstatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Returnquan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Addquan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TxtTimes As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtDays As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents RepositoryItemButtonEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents TxtTotalcost As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtArtel As System.Windows.Forms.TextBox
    Friend WithEvents TxtPersonname As System.Windows.Forms.TextBox
    Friend WithEvents Stockstatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemButtonEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents BtnSeekjob As System.Windows.Forms.Button
    Friend WithEvents BtnSeekcar As System.Windows.Forms.Button
    Friend WithEvents Sttype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnAdjust As System.Windows.Forms.Button
    Friend WithEvents BtnBarcode As System.Windows.Forms.Button
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPagePersoncode As System.Windows.Forms.TabPage
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents ComboOpentype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboKeeptype As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Permissions are stored as "Y"/"N" strings, not Booleans, so checks must compare against that
    ''' exact text. All of them default to "Y" except mChkrundoc, which starts at "N".
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mChkrundoc As String = "N"
    ''' <summary>
    ''' mChkLoop starts as False.
    ''' </summary>
    Private mChkLoop As Boolean = False
    Private mFormtext As String = ""
    ''' <summary>
    ''' mBitConvert has no initializer, so it is Nothing until it is assigned. Reads before then
    ''' must allow for that.
    ''' </summary>
    Private mBitConvert As Byte()
    Private mPathfile As String = ""
    ''' <summary>
    ''' These are fixed confirmation and error texts. mErrorMsg ends in a space, so any text
    ''' appended to it stays separated.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mAdjustMsg As String = "ต้องการปรับปรุงสถานะของข้อมูลนี้หรือไม่ ?"

    ''' <summary>
    ''' The warning texts are numbered with a gap: there is no mWarningMsg4. References must match
    ''' these exact names.
    ''' </summary>
    Private mWarningMsg As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Private mWarningMsg2 As String = "ไม่มีการป้อนรหัสผู้เบิก โปรดตรวจสอบ ! "
    Private mWarningMsg3 As String = "ไม่มีการป้อนเลขที่ใบรับงาน โปรดตรวจสอบ ! "
    Private mWarningMsg5 As String = "ไม่มีการป้อนรหัสรถ โปรดตรวจสอบ ! "
    Private mWarningMsg6 As String = "ไม่สามารถแก้ไขข้อมูลเนื่องจากมีการปรับปรุงข้อมูลนี้ไปแล้ว โปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"

    Private mChkDes As String = "ไม่มีการป้อนรายละเอียด โปรดตรวจสอบ ! "
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Private mChkSNQuan As String = "ไม่สามารถป้อนจำนวนสินค้าที่มี Series ได้โปรดตรวจสอบ !"
    Private mChkStock As String = "ไม่มีการป้อนคลังสินค้า โปรดตรวจสอบ ! "
    Private mChkSNnumber As String = "สินค้ามี Series ไม่มีการป้อน Series Number โปรดตรวจสอบ ! "


    ''' <summary>
    ''' The two status texts are stored as fields, so the same exact wording is shown wherever they
    ''' are used. The name mWatingMsg is spelled as it stands.
    ''' </summary>
    Private mPendingMsg As String = "รอช่างเปลี่ยนอะไหล่"
    Private mWatingMsg As String = "รออะไหล่"
End Class

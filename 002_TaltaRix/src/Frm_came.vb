' Declares the designer-side half of a Windows Forms form with WinForms controls and DevExpress
' grid editors as event-bound fields. It also holds per-form string flags, numeric defaults and
' Thai message texts. The constructor calls InitializeComponent, so control fields are set only
' after that call returns. Dispose releases the component container before the base form.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_came
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is freed only on an explicit Dispose (disposing True) and only when it was
        ' created; on the finalizer path, managed objects are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form is released even when components is
        ' Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtApname As System.Windows.Forms.TextBox
    Friend WithEvents BtnAutorun As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekcode As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtDocno As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtPersontitle As System.Windows.Forms.TextBox
    Friend WithEvents JobNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpJobNo As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RpStcount As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RpSumcost As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RpCamestatus As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPagePersoncode As System.Windows.Forms.TabPage
    Friend WithEvents ImageList As System.Windows.Forms.ImageList

    ''' <summary>
    ''' Flags are "Y"/"N" strings rather than Booleans; the first six start at "Y", and any
    ''' comparison must use these exact uppercase letters.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Unlike the flags above, this one starts at "N".
    ''' </summary>
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Starts as Nothing until an array is assigned, so check it before reading its length.
    ''' </summary>
    Dim mBitConvert() As Byte
    Dim mPathfile As String = ""
    ''' <summary>
    ''' Both credit values start at zero as Double.
    ''' </summary>
    Dim mArCreditday As Double = 0
    Dim mArCreditmoney As Double = 0
    ''' <summary>
    ''' The message ends in a space, so text appended to it reads on directly.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่สามารถแก้ไขข้อมูลเนื่องจากมีการรับเครมแล้ว โปรดตรวจสอบ ! "
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mChkDes As String = "ไม่มีการป้อนรายละเอียด โปรดตรวจสอบ ! "
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    ''' <summary>
    ''' Some Thai messages embed English terms such as Series and S/N.
    ''' </summary>
    Dim mChkSNQuan As String = "ไม่สามารถป้อนจำนวนสินค้าที่มี Series ได้โปรดตรวจสอบ !"
    Dim mChkStock As String = "ไม่มีการป้อนคลังสินค้า โปรดตรวจสอบ ! "
    Dim mChkSNnumber As String = "สินค้ามี Series ไม่มีการป้อน Series Number โปรดตรวจสอบ ! "
    Dim mChkSNDup As String = "หมายเลข S/N ซ้ำ โปรดตรวจสอบ ! "

    Public Sub New()
        InitializeComponent()
    End Sub
End Class

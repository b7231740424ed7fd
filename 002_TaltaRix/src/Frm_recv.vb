' Declares the designer-side part of a Windows Forms window that mixes standard WinForms controls
' with DevExpress grid columns and editors. It also holds form-level state: Y/N permission and run
' flags, a data set, and Thai-language message texts. The constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the partial class attach handlers to these
    ''' controls once InitializeComponent assigns them.
    ''' </summary>
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Layer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Box As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Channel As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpJobNo As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents BtnLinkopen As System.Windows.Forms.Button
    Friend WithEvents ComboBuytype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboTaxtype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBuystatus As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtApbranchcode As System.Windows.Forms.TextBox
    Friend WithEvents TxtAptaxid As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtTimes As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ImageList As System.Windows.Forms.ImageList

    ''' <summary>
    ''' Permission flags are "Y"/"N" strings rather than Booleans and all default to "Y"; nothing
    ''' here changes them.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"

    Dim mFormtext As String = ""

    ''' <summary>
    ''' Run flags default to "N", the opposite default from the permission flags above.
    ''' </summary>
    Dim mChkrundoc As String = "N"

    Dim mImmages As Object
    Dim mBitConvert As Byte()

    Dim mChkLoop As Boolean = False

    Dim mPathfile As String = ""

    Dim mChkruntax As String = "N"

    Dim mBuystatus As String

    Dim dsRecvrefer As System.Data.DataSet

    ''' <summary>
    ''' mErrorMsg ends in a space so a reason can be appended. The rest are confirmation prompts for
    ''' save, edit and delete, and warnings for a missing document number, not found, duplicates and
    ''' serial-number checks.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนเลขที่เอกสาร โปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Dim mChkSNQuan As String = "จำนวนสินค้าที่เป็น Series Number เกินกว่า 1 โปรดตรวจสอบ ! "
    Dim mChkDes As String = "ไม่มีการป้อนรายละเอียด โปรดตรวจสอบ ! "
    Dim mChkStock As String = "ไม่มีการป้อนคลังสินค้า โปรดตรวจสอบ ! "
    Dim mChkSN As String = "สินค้ามี Series ไม่มีการป้อน Series Number โปรดตรวจสอบ ! "
    Dim mChkSNCount As String = "รหัสสินค้านี้เป็นสินค้าที่มี Series ไม่สามารถป้อนจำนวนได้ โปรดตรวจสอบ ! "
    Dim mSNDup As String = "หมายเลข S/N ซ้ำ โปรดตรวจสอบ ! "
    Dim mSNSDup As String = "Series สินค้าในรหัสคลังนี้ซ้ำ โปรดตรวจสอบ ! "

    ''' <summary>
    ''' InitializeComponent must run first so every control field is assigned before anything
    ''' touches it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Component disposal runs only on an explicit Dispose call and only when the designer
        ' created a container; the finalizer path skips it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case so the form releases its handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class

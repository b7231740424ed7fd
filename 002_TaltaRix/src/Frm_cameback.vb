' Declares a Windows Forms window for the designer. Its constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' form cleans up. The fields hold the text boxes, buttons, labels, tab page, image list and
' several DevExpress grid column and editor items. They also hold Y/N permission flags, a Boolean
' loop guard, credit values and fixed Thai message texts.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_cameback
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent is the only construction step, so all control setup happens inside that
    ''' call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed children are released only when disposing is True. The Nothing check covers a
        ' form whose container was never created, and the base Dispose runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtRefdoc As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekRefdoc As System.Windows.Forms.Button
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPagePersoncode As System.Windows.Forms.TabPage
    Friend WithEvents ImageList As System.Windows.Forms.ImageList

#Region "ประกาศตัวแปร"
    ''' <summary>
    ''' These permission flags are the strings Y and N, not Booleans. All six start at Y, so each
    ''' action is allowed unless something later sets a flag otherwise.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Unlike the permission flags, this one starts at N.
    ''' </summary>
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    Dim mFormtext As String = ""

    ''' <summary>
    ''' The array is declared without a size, so it stays Nothing until an array is assigned to it.
    ''' </summary>
    Dim mBitConvert() As Byte

    Dim mPathfile As String = ""

    Dim mArCreditday As Double = 0
    Dim mArCreditmoney As Double = 0
    ''' <summary>
    ''' These are user-facing Thai texts for the confirmation and validation dialogs, set when the
    ''' form instance is created.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "มีการบันทึกเลขที่ใบส่งเคลมนี้แล้ว โปรดตรวจสอบ ! "
    Dim mWarningMsg3 As String = "ไม่มีการป้อนเลขที่ใบส่งเคลม โปรดตรวจสอบ ! "
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Dim mChkDes As String = "ไม่มีการป้อนรายละเอียด โปรดตรวจสอบ ! "
    Dim mChkSNQuan As String = "ไม่สามารถป้อนจำนวนสินค้าที่มี Series ได้โปรดตรวจสอบ !"
    Dim mChkStock As String = "ไม่มีการป้อนคลังสินค้า โปรดตรวจสอบ ! "
    Dim mChkSNnumber As String = "ไม่มีการป้อน Series Number โปรดตรวจสอบ ! "
    Dim mChkSNDup As String = "หมายเลข S/N ซ้ำ โปรดตรวจสอบ ! "
#End Region
End Class

' Designer-style partial form class that declares a tab control with one tab page, an image list,
' a combo box and a DevExpress calc-edit repository item. It also holds flag strings and Thai
' message texts as private fields. The constructor runs InitializeComponent after these field
' initializers, and Dispose releases the component container.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_opentool
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from finalization, so the container is left
        ' alone; components can also be Nothing if nothing was added to it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the form's own resources are released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RepositoryItemCalcEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPagePersoncode As System.Windows.Forms.TabPage
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents ComboOpentype As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' The flags are kept as "Y"/"N" strings, not Booleans. Each defaults to "Y" except mChkrundoc,
    ''' which defaults to "N".
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mChkrundoc As String = "N"
    Private mChkLoop As Boolean = False
    Private mFormtext As String = ""
    ''' <summary>
    ''' A class-level Dim is Private, so these message fields have the same access as the flags
    ''' above.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mWarningMsg As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mChkDes As String = "ไม่มีการป้อนรายละเอียด โปรดตรวจสอบ ! "
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Dim mChkSNQuan As String = "รหัสสินค้านี้เป็นสินค้าที่มี Series ไม่สามารถป้อนจำนวนได้ โปรดตรวจสอบ ! "
    Dim mChkStock As String = "ไม่มีการป้อนคลังสินค้า โปรดตรวจสอบ ! "
    Dim mChkSNnumber As String = "สินค้ามี Series ไม่มีการป้อน Series Number โปรดตรวจสอบ ! "
    Dim mChkSNDup As String = "หมายเลข S/N ซ้ำ โปรดตรวจสอบ ! "

End Class

' A designer-generated partial Windows Forms class that declares this form's controls, its
' permission and state fields, and Thai-language message texts. The constructor builds the
' controls through InitializeComponent, and Dispose releases the component container before
' handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_recvtool
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses, and Friend
    ''' makes them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents BtnAutorun As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekcode As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPagePersoncode As System.Windows.Forms.TabPage
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents TxtTimes As System.Windows.Forms.MaskedTextBox

    ''' <summary>
    ''' Each permission flag starts as the string "Y"; nothing in this class changes them.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"

    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    Dim mFormtext As String = ""

    ''' <summary>
    ''' mBitConvert stays Nothing until some code assigns an array.
    ''' </summary>
    Dim mBitConvert() As Byte
    Dim mPathfile As String = ""

    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Dim mWarningMsg As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"

    ''' <summary>
    ''' These are the serial-number validation texts, kept beside the general messages above.
    ''' </summary>
    Dim mChkSNquan As String = "รหัสสินค้านี้เป็นสินค้าที่มี Series ไม่สามารถป้อนจำนวนได้ โปรดตรวจสอบ ! "
    Dim mChkSN As String = "หมายเลข S/N ซ้ำ โปรดตรวจสอบ ! "
    Dim mChkSNStock As String = "Series สินค้าในรหัสคลังนี้ซ้ำ โปรดตรวจสอบ ! "
    Dim mChkDes As String = "ไม่มีการป้อนรายละเอียด โปรดตรวจสอบ ! "
    Dim mChkStock As String = "ไม่มีการป้อนคลังสินค้า โปรดตรวจสอบ ! "
    Dim mChkPutSN As String = "ไม่มีการป้อน Series Number สินค้า โปรดตรวจสอบ ! "
    Dim mChkSNCount As String = "จำนวนสินค้าที่เป็น Series Number เกินกว่า 1 โปรดตรวจสอบ ! "

    ''' <summary>
    ''' VB runs field initializers after the base constructor call, so every flag and message above
    ''' is set before InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from finalization, so managed components are left
        ' alone; components stays Nothing if nothing was added to it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own cleanup is never skipped.
        MyBase.Dispose(disposing)
    End Sub

End Class

' Holds the shared state of this form as private fields: action permission flags kept as "Y"/"N"
' strings, numbering switches, customer credit values, Thai prompt and warning texts, and Thai
' captions for bill types. The constructor builds the designer controls, and Dispose frees the
' designer's component container before the base form cleanup.
Imports MySql.Data.MySqlClient
Imports DevComponents.DotNetBar
Imports DevExpress.XtraEditors

Partial Public Class Frm_jobbill
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private mCanopen As String = "Y"
    ''' <summary>
    ''' Every permission flag starts at "Y", so each action starts out allowed.
    ''' </summary>
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"

    Private mFormtext As String = "" 'ชื่อฟอร์ม  
    ''' <summary>
    ''' Both numbering switches start at "N" and the loop flag starts False.
    ''' </summary>
    Private mChkrundoc As String = "N"
    Private mChkruntax As String = "N"
    Private mChkLoop As Boolean = False

    ''' <summary>
    ''' Credit days and credit amount start at zero.
    ''' </summary>
    Private mArCreditday As Double = 0
    Private mArCreditmoney As Double = 0

    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mDeletePicture As String = "ต้องการลบรูปภาพนี้หรือไม่ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mWarningMsg As String = "ไม่มีการป้อนรหัส โปรดตรวจสอบ !"
    Private mWarningMsg1 As String = "ไม่มีการป้อนเลขที่ใบรับงาน โปรดตรวจสอบ ! "
    Private mWarningMsg2 As String = "ไม่มีการป้อนเลขที่ใบเสร็จโปรดตรวจสอบ ! "
    Private mWarningMsg3 As String = "ไม่มีการป้อนรหัสลูกค้าโปรดตรวจสอบ ! "
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' Caption texts, one for each bill document kind.
    ''' </summary>
    Private mDesbill1 As String = "ใบเสร็จรับเงิน/ใบกำกับภาษี"
    Private mDesbill2 As String = "ใบเสร็จรับเงิน"
    Private mDesbill3 As String = "ใบกำกับภาษี"
    Private mDesbill4 As String = "ใบส่งของ/ใบกำกับภาษี"
    Private mDesbill5 As String = "ใบส่งของ"
    Private mDesbill6 As String = "ใบรับงานสำหรับส่งให้ผู้ผลิต"
    Private mDesbill7 As String = "ใบเสร็จรับเงินชั่วคราว"
    Private mDesbill8 As String = "ใบส่งของชั่วคราว"
    Private mDesbill9 As String = "ใบรับงานสำหรับส่งให้ผู้ผลิต"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose, not during finalization, and only
        ' when the container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether disposing is True or False.
        MyBase.Dispose(disposing)
    End Sub

End Class

' Holds the Frm_job form's shared state and its construction and disposal. The fields are string
' flags, Thai-language message texts, fourteen Thai description texts and one Boolean, all set
' when declared. The constructor only builds the designer controls. Dispose releases the
' designer's component container before handing off to the base form.
Imports System.Data.SqlClient
Imports System.Math
Imports System.ServiceProcess

Imports MySql.Data
Imports MySql.Data.Types
Imports MySql.Data.MySqlClient
Imports System.IO.Ports
Imports Stimulsoft
Imports Stimulsoft.Base
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Export

Partial Public Class Frm_job
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim mPathfile As String = ""

#Region "Message Data"
    ''' <summary>
    ''' Each of these six flags is a "Y"/"N" string rather than a Boolean, and each starts as "Y".
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    ''' <summary>
    ''' This flag starts as "N", the opposite default to the six flags above.
    ''' </summary>
    Dim mChkrundoc As String = "N"

#End Region

#Region "Message Process"



    ''' <summary>
    ''' These are fixed texts stored as instance fields, so every form instance holds its own copy.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนรหัส โปรดตรวจสอบ !"
    Dim mDeletePicture As String = "ต้องการลบรูปภาพนี้หรือไม่ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Dim mWarningMsg1 As String = "รหัสสินค้านี้เป็นสินค้าที่มี Series ไม่สามารถป้อนจำนวนได้ โปรดตรวจสอบ ! "
    Dim mWarningMsg2 As String = "หมายเลข S/N ซ้ำ โปรดตรวจสอบ ! "
    Dim mWarningMsg3 As String = "ไม่มีการป้อนคลังสินค้า โปรดตรวจสอบ ! "
    Dim mWarningMsg4 As String = "ไม่มีการป้อน Series Number สินค้า โปรดตรวจสอบ ! "
    Dim mWarningMsg5 As String = "ไม่สามารถเปิดเอกสารนี้ได้ เนื่องจาก"
    Dim mChkLoop As Boolean = False

#End Region
#Region "Detail"
    ''' <summary>
    ''' The fourteen description texts are numbered 01 to 14 only by their names.
    ''' </summary>
    Dim mDes01 As String = "ออกใบรับงาน"
    Dim mDes02 As String = "กำหนดช่างผู้รับผิดชอบงาน"
    Dim mDes03 As String = "เสนอราคาให้ลูกค้า"
    Dim mDes04 As String = "งานอยู่ในระหว่างซ่อม"
    Dim mDes05 As String = "รอช่างเปลี่ยนอะไหล่"
    Dim mDes06 As String = "รออะไหล่"
    Dim mDes07 As String = "งานซ่อมเสร็จ"
    Dim mDes08 As String = "รอลูกค้ามารับ"
    Dim mDes09 As String = "ปิดงาน"
    Dim mDes10 As String = "แจ้งลูกค้าให้ทราบว่างานเสร็จแล้ว"
    Dim mDes11 As String = "แจ้งลูกค้าให้ทราบให้มารับเครื่องคืน"
    Dim mDes12 As String = "ยึดเครื่องในสภาพที่ดี"
    Dim mDes13 As String = "ยึดเครื่องในสภาพที่เสีย"
    Dim mDes14 As String = "ยกเลิกงาน"


#End Region

    ''' <summary>
    ''' Controls exist only after InitializeComponent returns, so any control set-up added here must
    ''' come after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer created nothing that needs disposing. Managed
        ' objects are released only when disposing is True, not on the finalizer path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs in both cases so the form's own resources are always released.
        MyBase.Dispose(disposing)
    End Sub

End Class

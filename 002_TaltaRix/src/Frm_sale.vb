' Windows Forms sale screen whose designer half is shown here, holding the screen's controls and
' its default settings. The constructor builds the controls, and Dispose releases the designer's
' component container when the form closes. The fields keep "Y"/"N" permission flags, two credit
' amounts, Thai-language document titles and Thai message texts for other parts of the class to
' use.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' A False disposing means the call came from finalization, so managed components are left
        ' alone. A Nothing container means no components were added.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases so the base form still releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ComboSaletype As System.Windows.Forms.ComboBox
    Friend WithEvents PrintBillSlip As System.Drawing.Printing.PrintDocument
    Friend WithEvents LabelDocno As System.Windows.Forms.Label
    Friend WithEvents ComboDoctype As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList As System.Windows.Forms.ImageList

    ''' <summary>
    ''' Permissions are "Y"/"N" strings, not Booleans, and all start as "Y".
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    ''' <summary>
    ''' This flag and mChkruntax start as "N".
    ''' </summary>
    Dim mChkrundoc As String = "N"
    Dim mImmages As Object
    Dim mBitConvert() As Byte
    Dim mChkLoop As Boolean = False
    Dim mPathfile As String = ""
    Dim mChkruntax As String = "N"

    ''' <summary>
    ''' Both credit values start at zero.
    ''' </summary>
    Dim mArCreditday As Double = 0
    Dim mArCreditmoney As Double = 0

    ''' <summary>
    ''' Thai document titles for receipt, tax invoice and delivery-note kinds, including temporary
    ''' ones.
    ''' </summary>
    Dim mReceipttax As String = "ใบเสร็จรับเงิน/ใบกำกับภาษี"
    Dim mReceipt As String = "ใบเสร็จรับเงิน"
    Dim mTax As String = "ใบกำกับภาษี"
    Dim mSendtax As String = "ใบส่งของ/ใบกำกับภาษี"
    Dim mSend As String = "ใบส่งของ"
    Dim mReceipttemp As String = "ใบเสร็จรับเงินชั่วคราว"
    Dim mSendtemp As String = "ใบส่งของชั่วคราว"

    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนเลขที่เอกสาร โปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนเลขที่ใบเสร็จโปรดตรวจสอบ ! "
    Dim mWarningMsg3 As String = "ไม่มีการป้อนรหัสลูกค้าโปรดตรวจสอบ ! "
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Dim mChkSNCount As String = "ไม่สามารถป้อนจำนวนสินค้าที่มี Series ได้โปรดตรวจสอบ !"
    Dim mChkSalepay As String = "จำนวนเงินรวมทั้งสิ้น ไม่เท่ากับ จำนวนเงินที่ชำระ โปรดตรวจสอบ ! "
    Dim mChkDes As String = "ไม่มีการป้อนรายละเอียด โปรดตรวจสอบ ! "
    Dim mChkStock As String = "ไม่มีการป้อนคลังสินค้า โปรดตรวจสอบ ! "
    Dim mChkSN As String = "สินค้ามี Series ไม่มีการป้อน Series Number โปรดตรวจสอบ ! "
    Dim mChkDupSN As String = "หมายเลข S/N ซ้ำ โปรดตรวจสอบ ! "

    ''' <summary>
    ''' The WithEvents controls stay Nothing until InitializeComponent creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

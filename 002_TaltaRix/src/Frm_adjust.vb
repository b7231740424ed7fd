' Holds a form's private state: Y/N permission flags, a loop guard, file and credit fields, and
' Thai prompt and warning texts. Its constructor only builds the designer controls.
Imports MySql.Data.MySqlClient
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Partial Public Class Frm_adjust

#Region "Var"
    ''' <summary>
    ''' Permissions are stored as "Y"/"N" strings, not Booleans, and each starts as "Y", so every
    ''' action is allowed until reassigned.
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
    Private mBitConvert As Byte()
    Private mPathfile As String = ""
    Private mArCreditday As Double = 0
    Private mArCreditmoney As Double = 0
    ''' <summary>
    ''' This text ends in "because ", so a reason is meant to be appended.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Private mWarningMsg As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mChkReturn As String = "สินค้าที่คืนมากกว่าจำนวนที่เบิก โปรดตรวจสอบ ! "
#End Region

    ''' <summary>
    ''' Field initializers have already run before InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class

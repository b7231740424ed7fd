' A Windows Forms dialog for cancelling a job, whose controls are declared here and built by
' InitializeComponent from the constructor. Form-level fields hold per-form state: permission
' flags, run flags, credit figures and the Thai popup and job description texts. Dispose releases
' the designer's component container before handing off to the base form.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports vb = Microsoft.VisualBasic
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dialogs


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_canceljob
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent must run first; until it does, every control field below is Nothing and
    ''' touching one throws.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is Nothing when the designer added no components, and managed cleanup only
        ' happens on an explicit Dispose, not from the finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, so the form's window handle and child controls are released
        ' even when there is no container.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind through Handles clauses, and assigning a new control to the
    ''' field moves those bindings to it.
    ''' </summary>
    Friend WithEvents TxtPdcode As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekPdcode As System.Windows.Forms.Button
    Friend WithEvents TxtMachinelocationdes As System.Windows.Forms.TextBox
    Friend WithEvents LbMachinelocationdes As System.Windows.Forms.Label
    Friend WithEvents TxtCancelcode As System.Windows.Forms.TextBox
    Friend WithEvents LbCancelcode As System.Windows.Forms.Label
    Friend WithEvents TxtCanceldes2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCanceldes1 As System.Windows.Forms.TextBox
    Friend WithEvents LbCanceldes As System.Windows.Forms.Label
    Friend WithEvents LbComments As System.Windows.Forms.Label
    Friend WithEvents TxtComments As System.Windows.Forms.TextBox
    Friend WithEvents TxtArmobile As System.Windows.Forms.TextBox
    Friend WithEvents LbArmobile As System.Windows.Forms.Label
    Friend WithEvents TxtArfax As System.Windows.Forms.TextBox
    Friend WithEvents LbArfax As System.Windows.Forms.Label
    Friend WithEvents TxtArtel As System.Windows.Forms.TextBox
    Friend WithEvents LbArtel As System.Windows.Forms.Label
    Friend WithEvents TxtPersoncode As System.Windows.Forms.TextBox
    Friend WithEvents LbPersoncode As System.Windows.Forms.Label
    Friend WithEvents BtnSeekPerson As System.Windows.Forms.Button
    Friend WithEvents TxtPersonname As System.Windows.Forms.TextBox
    Friend WithEvents LbPersonname As System.Windows.Forms.Label
    Friend WithEvents TxtMachineENV2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboJobstatus As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSeekCancelcode As System.Windows.Forms.Button
    Friend WithEvents BtnSeekJobNo As System.Windows.Forms.Button
    Friend WithEvents LbCustomerpickup As System.Windows.Forms.Label
    Friend WithEvents ComboCustomerpickup As System.Windows.Forms.ComboBox
    Friend WithEvents BtnBarcode As System.Windows.Forms.Button
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ImageList As System.Windows.Forms.ImageList

#End Region

    ''' <summary>
    ''' Permissions are "Y"/"N" strings rather than Booleans, all granted by default, so checks must
    ''' compare against these exact uppercase letters.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    ''' <summary>
    ''' The two run flags use the same "Y"/"N" convention but start off as "N".
    ''' </summary>
    Dim mChkrundoc As String = "N"
    Dim mChkruntax As String = "N"
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' Credit days and credit money both start at zero, as Doubles.
    ''' </summary>
    Dim mArCreditday As Double = 0
    Dim mArCreditmoney As Double = 0

    '
    ' *** ตัวแปรเกี่ยวกับการจัดการข้อความ Popup 
    '
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "             ' Msg บอกเมื่อไม่สามารถจัดการได้
    ''' <summary>
    ''' These are yes/no confirmation prompts for saving, editing and deleting.
    ''' </summary>
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "                ' Msg ก่อน Save
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "                ' Msg ก่อน Edit
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "                 ' Msg ก่อน Delete
    ''' <summary>
    ''' These are notices for duplicate data, picture deletion, data not found and a missing code.
    ''' </summary>
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Dim mDeletePicture As String = "ต้องการลบรูปภาพนี้หรือไม่ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mWarningMsg As String = "ไม่มีการป้อนรหัส โปรดตรวจสอบ !"
    ''' <summary>
    ''' These warn about a missing job receipt number and a missing cancellation code.
    ''' </summary>
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่ใบรับงาน โปรดตรวจสอบ ! "
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรหัสการยกเลิกงาน โปรดตรวจสอบ ! "

    ''' <summary>
    ''' Having no initializer, this field stays Nothing until it is assigned, unlike the other
    ''' strings.
    ''' </summary>
    Dim mBuystatus As String


    ''' <summary>
    ''' These three texts read as cancelling the job receipt and seizing the machine in good or in
    ''' broken condition.
    ''' </summary>
    Dim mJobdes1 As String = "ยกเลิกใบรับงาน"
    Dim mJobdes2 As String = "ยึดเครื่องในสภาพที่ดี"
    Dim mJobdes3 As String = "ยึดเครื่องในสภาพที่เสีย"

End Class

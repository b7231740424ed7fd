' Declares the designer half of a Windows form with the form's controls as fields, including
' DevExpress CalcEdit and TextBox inputs, a toolbar with save and exit buttons, a tooltip and an
' image list. It also holds access flags and Thai message texts, and it frees its component
' container when the form is disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_docno
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose call frees the container, and the Nothing check skips a form
        ' that never created one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths, so the base form's cleanup always happens.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtServicetempdocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtServicedocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtServicetempdocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtServicedocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TxtCardnorun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtCardnoref As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ImageList As System.Windows.Forms.ImageList

    ''' <summary>
    ''' Both flags are strings that start as "Y" rather than Booleans.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    ''' <summary>
    ''' This Thai prefix ends in a space, so a reason can be joined straight after it.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' These Thai prompts ask the user to confirm a save, an edit or a delete.
    ''' </summary>
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' Controls exist only after InitializeComponent returns, so other setup must come after this
    ''' call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

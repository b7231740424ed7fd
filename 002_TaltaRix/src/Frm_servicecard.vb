' Declares the designer-side half of a Windows Forms form that shows service data in a DevExpress
' grid, alongside buttons and text boxes. It also holds form-level state: permission flags, a few
' numeric and flag fields, and a set of Thai message texts. The constructor builds the controls
' through InitializeComponent. Dispose releases the component container before handing off to the
' base form.
Imports MySql.Data
Imports System.Drawing.Color
Imports System.Drawing.Drawing2D
Imports System.Data.DataRelation
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_servicecard
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class attach to these controls. The
    ''' RepositoryItem fields are in-place editors that grid columns can use for editing cells.
    ''' </summary>
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Items As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Dayappoint As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Dayservice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Description As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Moneytype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Refsaleno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Servicemoney As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Status As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnRemoveItem As System.Windows.Forms.Button
    Friend WithEvents BtnAddItem As System.Windows.Forms.Button
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemComboBox3 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemCalcEdit9 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemComboBox2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RpPersoncode As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents LbArmobile As System.Windows.Forms.Label
    Friend WithEvents TxtArmobile As System.Windows.Forms.TextBox
    Friend WithEvents BtnPerson As System.Windows.Forms.Button
    Friend WithEvents TxtDate As System.Windows.Forms.TextBox
    Friend WithEvents TxtEndmonth As System.Windows.Forms.TextBox
    Friend WithEvents TxtEndyear As System.Windows.Forms.TextBox
    Friend WithEvents TxtBeginyear As System.Windows.Forms.TextBox
    Friend WithEvents TxtBeginmonth As System.Windows.Forms.TextBox
    Friend WithEvents TxtCondition As System.Windows.Forms.TextBox
    Friend WithEvents RpSaledoc As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents BtnSort As System.Windows.Forms.Button

    ''' <summary>
    ''' Permission switches are kept as "Y"/"N" strings rather than Booleans, so checks must compare
    ''' against the text "Y". Every switch starts out enabled.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""

    ''' <summary>
    ''' A string flag in the same "Y"/"N" style, starting at "N".
    ''' </summary>
    Dim mChkrundoc As String = "N"

    ''' <summary>
    ''' A Boolean flag that starts False.
    ''' </summary>
    Dim mChkLoop As Boolean = False

    ''' <summary>
    ''' Both numeric fields start at zero until something assigns them.
    ''' </summary>
    Dim mArCreditday As Double = 0
    Dim mArCreditmoney As Double = 0

    ''' <summary>
    ''' The message texts live in fields so prompts can reuse them. mErrorMsg ends with a space, so
    ''' a reason appended after it stays separated from the text.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนรหัส โปรดตรวจสอบ !"
    Dim mDeletePicture As String = "ต้องการลบรูปภาพนี้หรือไม่ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    Dim mWarningMsg1 As String = "ไม่มีการเลือกเงื่อนไข โปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "การ์ดนี้มีการคำนวณการ์ดแล้วต้องการ คำนวณใหม่หรือไม่ ?"
    Dim mWarningMsg3 As String = "วันที่เริ่มสัญญา หรือวันที่ สิ้นสุดสัญญาไม่ถูกต้อง โปรดตรวจสอบ !"

    ''' <summary>
    ''' InitializeComponent must run before any of the WithEvents controls above are referenced,
    ''' because until then they are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the container
        ' throws.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True) and only
            ' when it exists. components stays Nothing when the form holds no container-managed
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

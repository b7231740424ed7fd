' Windows Form whose designer-side declarations hold a toolbar, person and document entry fields,
' a date editor, a masked time box and a DevExpress grid with its columns and two button-style
' cell editors. Per-form permission flags, run-mode flags and customer credit limits sit beside
' localized Thai prompt texts used for confirmations, warnings and errors. The constructor builds
' the controls before anything else touches them, and Dispose frees the designer's component
' container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_EA
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these WithEvents lets handler methods in other parts of this partial class bind to
    ''' them through Handles clauses; every one stays Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents Apphonetype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Apphoneno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Apphoneext As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BtnRemoveItem As System.Windows.Forms.Button
    Friend WithEvents BtnAddItem As System.Windows.Forms.Button
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Machinelocationcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnSeekPersoncode As System.Windows.Forms.Button
    Friend WithEvents LbPersoncode As System.Windows.Forms.Label
    Friend WithEvents TxtPersoncode As System.Windows.Forms.TextBox
    Friend WithEvents LbTimes As System.Windows.Forms.Label
    Friend WithEvents LbDays As System.Windows.Forms.Label
    Friend WithEvents BtnSeekdoc As System.Windows.Forms.Button
    Friend WithEvents TxtPersonname As System.Windows.Forms.TextBox
    Friend WithEvents BtnAutorun As System.Windows.Forms.Button
    Friend WithEvents LbPersonname As System.Windows.Forms.Label
    Friend WithEvents LbDocno As System.Windows.Forms.Label
    Friend WithEvents TxtDocno As System.Windows.Forms.TextBox
    Friend WithEvents JobNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TxtTimes As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtDays As DevExpress.XtraEditors.DateEdit
    ''' <summary>
    ''' A repository item only acts as a grid cell editor once a column's ColumnEdit refers to it,
    ''' so the column and editor pairing must stay in step.
    ''' </summary>
    Friend WithEvents RpMachine As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Arcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Artel As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arfax As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Armobile As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Aremail As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Pdcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Brandcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Pdclass As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Machineno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Currstatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Comments As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpJobNo As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents BtnBarcode As System.Windows.Forms.Button
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ImageList As System.Windows.Forms.ImageList

    ''' <summary>
    ''' Permission flags are the strings "Y" or "N", not Booleans, so checks must compare against
    ''' these exact letters; by default every action is allowed.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mFormtext As String = ""
    ''' <summary>
    ''' Starts as "N", unlike the permission flags above.
    ''' </summary>
    Private mChkrundoc As String = "N"
    Private mChkLoop As Boolean = False
    ''' <summary>
    ''' Credit day count and credit amount default to zero until a value is loaded.
    ''' </summary>
    Private mArCreditday As Double = 0
    Private mArCreditmoney As Double = 0

    ''' <summary>
    ''' The text ends in a space so that a specific reason can be appended directly after it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนรหัส โปรดตรวจสอบ !"
    Dim mDeletePicture As String = "ต้องการลบรูปภาพนี้หรือไม่ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' InitializeComponent must run first, since the WithEvents controls above are Nothing until it
    ''' creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base form still releases its resources even if disposing the
        ' component container throws.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects must not be touched; components is also Nothing if nothing was ever added to
            ' it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form then disposes its child controls and releases the window handle.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

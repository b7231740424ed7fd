' Defines the designer-managed half of a Windows Forms form for a person record. It declares a
' toolbar, text boxes for code, title, name, nickname, two address pairs, e-mail, position,
' department and password, and a picture box with add and remove buttons. It also declares a
' DevExpress grid with phone type, number and extension columns. Every control field is declared
' WithEvents, so handler methods in the class can bind to them through Handles clauses. Alongside
' the controls the form keeps Y/N permission strings, flags, a byte buffer, a file path and Thai
' prompt texts.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_personcode
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Toolbar buttons for save, delete, clear, print, design and exit, split into groups by two
    ''' separators.
    ''' </summary>
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPagePersoncode As System.Windows.Forms.TabPage
    Friend WithEvents BtnRundoc As System.Windows.Forms.Button
    Friend WithEvents BtnRemovePicture As System.Windows.Forms.Button
    Friend WithEvents BtnAddPicture As System.Windows.Forms.Button
    Friend WithEvents BtnSeek As System.Windows.Forms.Button
    Friend WithEvents LbDepart As System.Windows.Forms.Label
    Friend WithEvents TxtDepart As System.Windows.Forms.TextBox
    Friend WithEvents Picture As System.Windows.Forms.PictureBox
    Friend WithEvents TxtPersonmail As System.Windows.Forms.TextBox
    Friend WithEvents LbPersonmail As System.Windows.Forms.Label
    Friend WithEvents TxtPersonaddr2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPositions As System.Windows.Forms.TextBox
    Friend WithEvents LbPosition As System.Windows.Forms.Label
    Friend WithEvents TxtPersonaddr1 As System.Windows.Forms.TextBox
    Friend WithEvents LbPersonraddr As System.Windows.Forms.Label
    Friend WithEvents TxtPersonnickname As System.Windows.Forms.TextBox
    Friend WithEvents LbPersonnickname As System.Windows.Forms.Label
    Friend WithEvents TxtPersonname As System.Windows.Forms.TextBox
    Friend WithEvents LbPersonname As System.Windows.Forms.Label
    Friend WithEvents LbPersoncode As System.Windows.Forms.Label
    Friend WithEvents LbPersontitle As System.Windows.Forms.Label
    Friend WithEvents TxtPersoncode As System.Windows.Forms.TextBox
    Friend WithEvents TxtPersontitle As System.Windows.Forms.TextBox
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents TxtPersonlawaddr2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtPersonlawaddr1 As System.Windows.Forms.TextBox
    Friend WithEvents BtnCopy As System.Windows.Forms.Button
    ''' <summary>
    ''' The grid, its view and three columns hold the phone rows; these are separate from the plain
    ''' text-box fields.
    ''' </summary>
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Personphonetype As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Declared as a repository combo-box item, the DevExpress type used as an in-place cell editor
    ''' rather than as a standalone control.
    ''' </summary>
    Friend WithEvents RpPersonphoneno As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents Personphoneno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Personphoneext As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LbPersonlawaddr As System.Windows.Forms.Label
    Friend WithEvents BtnRemoveItem As System.Windows.Forms.Button
    Friend WithEvents BtnAddItem As System.Windows.Forms.Button
    ''' <summary>
    ''' Password and program-user inputs sit beside the person fields on the same tab page.
    ''' </summary>
    Friend WithEvents TxtPasswords As System.Windows.Forms.TextBox
    Friend WithEvents LbPasswords As System.Windows.Forms.Label
    Friend WithEvents ComboPrguser As System.Windows.Forms.ComboBox
    Friend WithEvents LbPrguser As System.Windows.Forms.Label

    ''' <summary>
    ''' Permission flags are strings compared as "Y"/"N" rather than Booleans, and each starts at
    ''' "Y".
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Unlike the permission flags, this one starts at "N".
    ''' </summary>
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Declared without a size, so it stays Nothing until an array is assigned.
    ''' </summary>
    Dim mBitConvert() As Byte
    Dim mPathfile As String = ""
    ''' <summary>
    ''' Ends with a space, so it reads as a prefix with the failure detail appended after it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' Confirmation prompts for add, edit and delete, each ending in a question mark and a trailing
    ''' space.
    ''' </summary>
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    ''' <summary>
    ''' Warning, not-found, duplicate and clear-picture notices end in "!" instead of forming yes/no
    ''' questions.
    ''' </summary>
    Dim mWarningMsg As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Dim mClearPicMsg As String = "ต้องการลบรูปภาพนี้หรือไม่ !"

    ''' <summary>
    ''' The constructor only calls InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form disposes even if disposing the container throws.
        Try
            ' The container can be Nothing, and is released only on an explicit Dispose, not
            ' during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

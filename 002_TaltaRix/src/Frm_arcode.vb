' Form for a record whose fields include a title, tax ID, branch code, coordinates, credit amount
' and days, and several combo-box choices, with a picture area and an embedded web browser.
' Designer-style controls are declared here for a partial class, so their setup and handlers can
' live in other parts of the same class. Private string flags, a few state fields and fixed
' Thai-language messages are held alongside the controls. The constructor calls
' InitializeComponent before anything else, so the controls exist before any other code uses them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only when disposing is True. It can be Nothing if no component
        ' was ever added to it, which is why it is tested first.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's Dispose runs in every case, after the container has been handled.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in other parts of this partial class wire events to these
    ''' controls.
    ''' </summary>
    Friend WithEvents TxtArtitle As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtnClearImg As System.Windows.Forms.Button
    Friend WithEvents BtnOpenFile As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents WebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents BtnSeekMap As System.Windows.Forms.Button
    Friend WithEvents LbLongitude As System.Windows.Forms.Label
    Friend WithEvents LbLatitude As System.Windows.Forms.Label
    Friend WithEvents TxtLongitude As System.Windows.Forms.TextBox
    Friend WithEvents TxtLatitude As System.Windows.Forms.TextBox
    Friend WithEvents ComboArsex As System.Windows.Forms.ComboBox
    Friend WithEvents TxtArbranchcode As System.Windows.Forms.TextBox
    Friend WithEvents LArbranchcode As System.Windows.Forms.Label
    Friend WithEvents TxtArtaxid As System.Windows.Forms.TextBox
    Friend WithEvents LbArtaxid As System.Windows.Forms.Label
    Friend WithEvents ComboArtype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboArlevel As System.Windows.Forms.ComboBox
    Friend WithEvents ComboArpricetype As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The credit amount and credit days use DevExpress CalcEdit controls rather than plain
    ''' TextBoxes.
    ''' </summary>
    Friend WithEvents TxtArcreditmoney As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtArcreditday As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents PrintForm As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents ComboArgroupcode As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Each permission is held as a "Y"/"N" string rather than a Boolean, and all six start as "Y".
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"

    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"

    Private mFormtext As String = ""
    ''' <summary>
    ''' Unlike the permission flags, this flag starts as "N".
    ''' </summary>
    Private mChkrundoc As String = "N"

    ''' <summary>
    ''' Object type, so this field can hold a value of any type.
    ''' </summary>
    Private mImmages As Object

    Private mBitConvert() As Byte

    Private mChkLoop As Boolean = False

    Private mPathfile As String = ""

    ''' <summary>
    ''' Fixed Thai-language prompt texts. This one ends with a trailing space, so any text
    ''' concatenated after it stays separated.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "

    ''' <summary>
    ''' Warning, not-found, duplicate and picture-delete texts. Each ends with a punctuation mark,
    ''' unlike the prompt above.
    ''' </summary>
    Private mWarningMsg As String = "ไม่มีการป้อนรหัสพนักงาน โปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Private mDeletePicture As String = "ต้องการลบรูปภาพนี้หรือไม่ !"

End Class

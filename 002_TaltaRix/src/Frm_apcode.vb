' Holds the designer-managed half of a Windows Forms class. It declares the form's controls: a
' DevExpress contact grid with its columns and editors, text boxes and labels for coordinates and
' tax and branch codes, a web browser, an image list and a print component. It also declares
' per-form state fields with default values. The constructor builds the controls, and Dispose
' releases the component container when the form is closed.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_apcode
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs if disposing the component container
        ' throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True), not during
            ' finalization, and only if the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The contact grid view and its columns are declared WithEvents so that handlers can attach to
    ''' them with Handles clauses.
    ''' </summary>
    Friend WithEvents GridViewContact As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemComboBox2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents Apcontacttitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Apcontactname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Apcontactposition As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Apcontactbirthday As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Apcontacttel As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Apcontactemail As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LbLongitude As System.Windows.Forms.Label
    Friend WithEvents LbLatitude As System.Windows.Forms.Label
    Friend WithEvents TxtLongitude As System.Windows.Forms.TextBox
    Friend WithEvents TxtLatitude As System.Windows.Forms.TextBox
    Friend WithEvents WebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents RpArcontactbirthday As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BtnSeekMap As System.Windows.Forms.Button
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents PrintForm As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
    Friend WithEvents ComboAptype As System.Windows.Forms.ComboBox
    Friend WithEvents LbAptype As System.Windows.Forms.Label
    Friend WithEvents TxtAptaxid As System.Windows.Forms.TextBox
    Friend WithEvents LbAptaxid As System.Windows.Forms.Label
    Friend WithEvents LbApbranchcode As System.Windows.Forms.Label
    Friend WithEvents TxtApbranchcode As System.Windows.Forms.TextBox

    ''' <summary>
    ''' These permission-style flags are Strings holding "Y" or "N" rather than Booleans, and every
    ''' one starts as "Y". Checks against them must compare with the same literals.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"

    Dim mFormtext As String = ""
    ''' <summary>
    ''' mChkrundoc uses the "Y"/"N" string style while mChkLoop is a real Boolean, so each flag must
    ''' be tested with its own type.
    ''' </summary>
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False

    ''' <summary>
    ''' The image object, byte buffer and file path start with no image loaded. mPathfile begins as
    ''' an empty string.
    ''' </summary>
    Dim mImmages As Object
    Dim mBitConvert As Byte()
    Dim mPathfile As String = ""

    ''' <summary>
    ''' These are the user-facing Thai message texts, kept as fields so prompts and warnings reuse
    ''' the same wording.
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
    ''' Field initializers have already run when InitializeComponent is called, so the flags and
    ''' messages hold their defaults during control setup.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

' Partial half of a Windows Forms purchase-order form that holds the designer-declared controls
' and the state fields shared with the rest of the class. The controls include DevExpress grid
' columns, date and calculator editors, in-cell repository editors and plain text boxes. The
' form's code also keeps permission flags, a few working fields and fixed Thai prompt texts. The
' constructor builds the controls, and Dispose releases the component container before the base
' form.
Imports System.Drawing.Printing
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Print
Imports Stimulsoft.Base
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_po
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The constructor must call InitializeComponent before any other member touches a WithEvents
    ''' field, because those fields stay Nothing until it creates the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's Dispose run even if disposing the component container
        ' throws.
        Try
            ' The container can be Nothing when the form created no container-owned components.
            ' When disposing is False (the finalizer path), managed objects are left alone.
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
    ''' WithEvents lets Handles clauses attach to these controls. Assigning a new object to one of
    ''' these fields moves the handlers to that object.
    ''' </summary>
    Friend WithEvents Reduceitempercent As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Reduceitem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Amount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TxtTimes As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtDays As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TxtSendday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TxtDateline As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TxtTaxrate As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtTotaltax As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtTotaltrade As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtTotalreduce As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtTotalall As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtTotalamount As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TxtApaddr2 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TxtReducepercent As DevExpress.XtraEditors.CalcEdit
    ''' <summary>
    ''' Repository items are in-place editors for grid cells, and more than one grid column can
    ''' reference the same item.
    ''' </summary>
    Friend WithEvents RepositoryItemComboBox As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepStcode As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepStcount As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents RpReduceItem As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents BtnLinkopen As System.Windows.Forms.Button
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPagePersoncode As System.Windows.Forms.TabPage
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents ComboTaxtype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBuytype As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtApbranchcode As System.Windows.Forms.TextBox
    Friend WithEvents TxtAptaxid As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label

    ''' <summary>
    ''' Permission flags are strings holding "Y" or "N" rather than Booleans, so any test must
    ''' compare the exact text. By default they grant opening, adding, editing, deleting, printing
    ''' and designing.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    ''' <summary>
    ''' Unlike the permission flags above, this flag starts as "N".
    ''' </summary>
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    Dim mFormtext As String = ""
    ''' <summary>
    ''' The byte array stays Nothing until some code assigns it, so it must be checked before it is
    ''' read.
    ''' </summary>
    Dim mBitConvert As Byte()
    Dim mPathfile As String = ""
    ''' <summary>
    ''' The DataSet is only declared here and is Nothing until it is created.
    ''' </summary>
    Dim dsPorefer As DataSet

    ''' <summary>
    ''' The error prefix ends with a space, so text concatenated after it stays separate.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "          'ข้อความแสดงความผิดพลาด
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "            'ข้อความแสดงก่อนการเพิ่มข้อมูล
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "           'ข้อความแสดงก่อนการแก้ไขข้อมูล
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "        'ข้อความแสดงก่อนการลบข้อมูล
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"                'ข้อความแสดงถ้าข้อมูลซ้ำ
    Dim mWarningMsg As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"   'ข้อความแสดงการเตือนทั่วไป
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"        'ข้อความแสดงถ้าไม่พบข้อมูล
End Class

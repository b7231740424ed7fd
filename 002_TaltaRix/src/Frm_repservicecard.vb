' Declares the designer-generated part of a Windows Forms filter form. Its controls fall into
' three groups: an unsuffixed set with a date range and pay-type and tax-type combos, a set
' suffixed 2 that adds card status and a from/to code range with seek buttons, and a set with a
' year box, a code lookup and card status 3. Form-level fields hold Y/N permission flags, a loop
' flag and fixed Thai message texts. The constructor builds the controls, and Dispose releases the
' component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_repservicecard
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RadioButton206 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton205 As System.Windows.Forms.RadioButton
    Friend WithEvents LbEndday As System.Windows.Forms.Label
    Friend WithEvents LbBeginday As System.Windows.Forms.Label
    ''' <summary>
    ''' Begin and end dates use DevExpress DateEdit controls, each paired with its own label.
    ''' </summary>
    Friend WithEvents TxtEndday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TxtBeginday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ComboServicepaytype As System.Windows.Forms.ComboBox
    Friend WithEvents LbTaxtype As System.Windows.Forms.Label
    Friend WithEvents ComboTaxtype As System.Windows.Forms.ComboBox
    Friend WithEvents LbTaxtype2 As System.Windows.Forms.Label
    Friend WithEvents ComboTaxtype2 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Controls suffixed 2 mirror the first group's pay type and date range and add card status and
    ''' a begin/end code range.
    ''' </summary>
    Friend WithEvents ComboServicepaytype2 As System.Windows.Forms.ComboBox
    Friend WithEvents LbEndday2 As System.Windows.Forms.Label
    Friend WithEvents LbBeginday2 As System.Windows.Forms.Label
    Friend WithEvents TxtEndday2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TxtBeginday2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ComboCardstatus2 As System.Windows.Forms.ComboBox
    Friend WithEvents LbCardstatus2 As System.Windows.Forms.Label
    Friend WithEvents LbServicepaytype2 As System.Windows.Forms.Label
    Friend WithEvents LbCodeend2 As System.Windows.Forms.Label
    Friend WithEvents LbCodebegin2 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekEnd2 As System.Windows.Forms.Button
    Friend WithEvents BtnSeekBegin2 As System.Windows.Forms.Button
    Friend WithEvents TxtMultiend2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtMultibegin2 As System.Windows.Forms.TextBox
    Friend WithEvents LbYear As System.Windows.Forms.Label
    ''' <summary>
    ''' The year is entered through a MaskedTextBox, so its input is constrained by whatever mask it
    ''' is given.
    ''' </summary>
    Friend WithEvents TxtYear As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LbPersoncode As System.Windows.Forms.Label
    Friend WithEvents ComboCardstatus3 As System.Windows.Forms.ComboBox
    Friend WithEvents LbCardstatus3 As System.Windows.Forms.Label
    Friend WithEvents LbArcode As System.Windows.Forms.Label
    Friend WithEvents BtnSeekcode As System.Windows.Forms.Button
    Friend WithEvents TxtCode As System.Windows.Forms.TextBox
    Friend WithEvents LbNDay As System.Windows.Forms.Label
    Friend WithEvents RadioButton017 As System.Windows.Forms.RadioButton
    Friend WithEvents ImageList As System.Windows.Forms.ImageList

    ''' <summary>
    ''' Permission and state flags are stored as "Y"/"N" strings rather than Booleans; open, print
    ''' and design default to "Y" and mChkrundoc to "N".
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' mErrorMsg ends in a space, so text appended after it reads as a continuation.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' InitializeComponent must run first so every WithEvents control exists before anything
    ''' touches it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit dispose and only if it was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed in both cases, whether or not the container was.
        MyBase.Dispose(disposing)
    End Sub
End Class

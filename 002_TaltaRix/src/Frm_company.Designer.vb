<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_company
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_company))
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtCompanyname = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtCompanySname = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtCompanyBranchcode = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtCompanyaddr1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtCompanyaddr2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtCompanytel = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtCompanyfax = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtCompanymail = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtCompanyweb = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtCompanytax = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtCompanyreg = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtTaxrate = New DevExpress.XtraEditors.CalcEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboSettax = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtDatebegin = New DevExpress.XtraEditors.DateEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ComboRunningdigit = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtLogclear = New DevExpress.XtraEditors.CalcEdit()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtComportno = New System.Windows.Forms.TextBox()
        Me.CheckRunningdoc = New System.Windows.Forms.CheckBox()
        Me.CheckClearText = New System.Windows.Forms.CheckBox()
        Me.CheckSetbarcode = New System.Windows.Forms.CheckBox()
        Me.CheckSeekauto = New System.Windows.Forms.CheckBox()
        Me.CheckJobprocess = New System.Windows.Forms.CheckBox()
        Me.CheckCashdrawer = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboPrintbilltype = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboPrintservicebilltype = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TxtBilltaxfile = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtBilltmpfile = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtServicetaxfile = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtServicetmpfile = New System.Windows.Forms.TextBox()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDatebegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDatebegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtLogclear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(874, 540)
        Me.TabControl.TabIndex = 1
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.TxtCompanyname)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TxtCompanySname)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TxtCompanyBranchcode)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TxtCompanyaddr1)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.TxtCompanyaddr2)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.TxtCompanytel)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.TxtCompanyfax)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.TxtCompanymail)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.TxtCompanyweb)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.TxtCompanytax)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.TxtCompanyreg)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(866, 513)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ข้อมูลบริษัท"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "ชื่อบริษัท"
        '
        'TxtCompanyname
        '
        Me.TxtCompanyname.Location = New System.Drawing.Point(230, 24)
        Me.TxtCompanyname.MaxLength = 100
        Me.TxtCompanyname.Name = "TxtCompanyname"
        Me.TxtCompanyname.Size = New System.Drawing.Size(500, 20)
        Me.TxtCompanyname.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "ชื่อย่อบริษัท"
        '
        'TxtCompanySname
        '
        Me.TxtCompanySname.Location = New System.Drawing.Point(230, 52)
        Me.TxtCompanySname.MaxLength = 50
        Me.TxtCompanySname.Name = "TxtCompanySname"
        Me.TxtCompanySname.Size = New System.Drawing.Size(200, 20)
        Me.TxtCompanySname.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 13)
        Me.Label3.TabIndex = 102
        Me.Label3.Text = "รหัสสาขา"
        '
        'TxtCompanyBranchcode
        '
        Me.TxtCompanyBranchcode.Location = New System.Drawing.Point(230, 80)
        Me.TxtCompanyBranchcode.MaxLength = 10
        Me.TxtCompanyBranchcode.Name = "TxtCompanyBranchcode"
        Me.TxtCompanyBranchcode.Size = New System.Drawing.Size(100, 20)
        Me.TxtCompanyBranchcode.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(24, 111)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 13)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "ที่อยู่ บรรทัดที่ 1"
        '
        'TxtCompanyaddr1
        '
        Me.TxtCompanyaddr1.Location = New System.Drawing.Point(230, 108)
        Me.TxtCompanyaddr1.MaxLength = 150
        Me.TxtCompanyaddr1.Name = "TxtCompanyaddr1"
        Me.TxtCompanyaddr1.Size = New System.Drawing.Size(500, 20)
        Me.TxtCompanyaddr1.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(24, 139)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 13)
        Me.Label5.TabIndex = 104
        Me.Label5.Text = "ที่อยู่ บรรทัดที่ 2"
        '
        'TxtCompanyaddr2
        '
        Me.TxtCompanyaddr2.Location = New System.Drawing.Point(230, 136)
        Me.TxtCompanyaddr2.MaxLength = 150
        Me.TxtCompanyaddr2.Name = "TxtCompanyaddr2"
        Me.TxtCompanyaddr2.Size = New System.Drawing.Size(500, 20)
        Me.TxtCompanyaddr2.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(24, 167)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 13)
        Me.Label6.TabIndex = 105
        Me.Label6.Text = "โทรศัพท์"
        '
        'TxtCompanytel
        '
        Me.TxtCompanytel.Location = New System.Drawing.Point(230, 164)
        Me.TxtCompanytel.MaxLength = 50
        Me.TxtCompanytel.Name = "TxtCompanytel"
        Me.TxtCompanytel.Size = New System.Drawing.Size(200, 20)
        Me.TxtCompanytel.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(24, 195)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 13)
        Me.Label7.TabIndex = 106
        Me.Label7.Text = "โทรสาร"
        '
        'TxtCompanyfax
        '
        Me.TxtCompanyfax.Location = New System.Drawing.Point(230, 192)
        Me.TxtCompanyfax.MaxLength = 50
        Me.TxtCompanyfax.Name = "TxtCompanyfax"
        Me.TxtCompanyfax.Size = New System.Drawing.Size(200, 20)
        Me.TxtCompanyfax.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(24, 223)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 13)
        Me.Label8.TabIndex = 107
        Me.Label8.Text = "อีเมล์"
        '
        'TxtCompanymail
        '
        Me.TxtCompanymail.Location = New System.Drawing.Point(230, 220)
        Me.TxtCompanymail.MaxLength = 100
        Me.TxtCompanymail.Name = "TxtCompanymail"
        Me.TxtCompanymail.Size = New System.Drawing.Size(300, 20)
        Me.TxtCompanymail.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(24, 251)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 13)
        Me.Label9.TabIndex = 108
        Me.Label9.Text = "เว็บไซต์"
        '
        'TxtCompanyweb
        '
        Me.TxtCompanyweb.Location = New System.Drawing.Point(230, 248)
        Me.TxtCompanyweb.MaxLength = 100
        Me.TxtCompanyweb.Name = "TxtCompanyweb"
        Me.TxtCompanyweb.Size = New System.Drawing.Size(300, 20)
        Me.TxtCompanyweb.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 279)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 13)
        Me.Label10.TabIndex = 109
        Me.Label10.Text = "เลขประจำตัวผู้เสียภาษี"
        '
        'TxtCompanytax
        '
        Me.TxtCompanytax.Location = New System.Drawing.Point(230, 276)
        Me.TxtCompanytax.MaxLength = 30
        Me.TxtCompanytax.Name = "TxtCompanytax"
        Me.TxtCompanytax.Size = New System.Drawing.Size(200, 20)
        Me.TxtCompanytax.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(24, 307)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 13)
        Me.Label11.TabIndex = 110
        Me.Label11.Text = "เลขทะเบียนการค้า"
        '
        'TxtCompanyreg
        '
        Me.TxtCompanyreg.Location = New System.Drawing.Point(230, 304)
        Me.TxtCompanyreg.MaxLength = 30
        Me.TxtCompanyreg.Name = "TxtCompanyreg"
        Me.TxtCompanyreg.Size = New System.Drawing.Size(200, 20)
        Me.TxtCompanyreg.TabIndex = 10
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.TxtTaxrate)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.ComboSettax)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.TxtDatebegin)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.ComboRunningdigit)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.TxtLogclear)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.TxtComportno)
        Me.TabPage2.Controls.Add(Me.CheckRunningdoc)
        Me.TabPage2.Controls.Add(Me.CheckClearText)
        Me.TabPage2.Controls.Add(Me.CheckSetbarcode)
        Me.TabPage2.Controls.Add(Me.CheckSeekauto)
        Me.TabPage2.Controls.Add(Me.CheckJobprocess)
        Me.TabPage2.Controls.Add(Me.CheckCashdrawer)
        Me.TabPage2.ImageIndex = 0
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(866, 513)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "ตั้งค่าการทำงาน"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(24, 27)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 13)
        Me.Label12.TabIndex = 100
        Me.Label12.Text = "อัตราภาษีมูลค่าเพิ่ม (%)"
        '
        'TxtTaxrate
        '
        Me.TxtTaxrate.Location = New System.Drawing.Point(230, 24)
        Me.TxtTaxrate.Name = "TxtTaxrate"
        Me.TxtTaxrate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTaxrate.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTaxrate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.EditFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Size = New System.Drawing.Size(129, 20)
        Me.TxtTaxrate.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(24, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 13)
        Me.Label13.TabIndex = 101
        Me.Label13.Text = "ชนิดภาษีเริ่มต้น"
        '
        'ComboSettax
        '
        Me.ComboSettax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSettax.FormattingEnabled = True
        Me.ComboSettax.Items.AddRange(New Object() {"1 = สินค้ารวมภาษี", "2 = สินค้าแยกภาษี", "3 = สินค้าไม่คิดภาษี"})
        Me.ComboSettax.Location = New System.Drawing.Point(230, 52)
        Me.ComboSettax.Name = "ComboSettax"
        Me.ComboSettax.Size = New System.Drawing.Size(200, 21)
        Me.ComboSettax.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(24, 83)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 13)
        Me.Label14.TabIndex = 102
        Me.Label14.Text = "วันที่เริ่มต้นใช้งาน"
        '
        'TxtDatebegin
        '
        Me.TxtDatebegin.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDatebegin.Location = New System.Drawing.Point(230, 80)
        Me.TxtDatebegin.Name = "TxtDatebegin"
        Me.TxtDatebegin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDatebegin.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDatebegin.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDatebegin.Size = New System.Drawing.Size(131, 20)
        Me.TxtDatebegin.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(24, 111)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 13)
        Me.Label15.TabIndex = 103
        Me.Label15.Text = "จำนวนหลักของเลขที่เอกสาร"
        '
        'ComboRunningdigit
        '
        Me.ComboRunningdigit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboRunningdigit.FormattingEnabled = True
        Me.ComboRunningdigit.Items.AddRange(New Object() {"3", "4", "5", "6", "7"})
        Me.ComboRunningdigit.Location = New System.Drawing.Point(230, 108)
        Me.ComboRunningdigit.Name = "ComboRunningdigit"
        Me.ComboRunningdigit.Size = New System.Drawing.Size(100, 21)
        Me.ComboRunningdigit.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(24, 139)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 13)
        Me.Label16.TabIndex = 104
        Me.Label16.Text = "เก็บประวัติการใช้งานโปรแกรม (วัน)"
        '
        'TxtLogclear
        '
        Me.TxtLogclear.Location = New System.Drawing.Point(230, 136)
        Me.TxtLogclear.Name = "TxtLogclear"
        Me.TxtLogclear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtLogclear.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtLogclear.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLogclear.Properties.EditFormat.FormatString = "n2"
        Me.TxtLogclear.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLogclear.Size = New System.Drawing.Size(129, 20)
        Me.TxtLogclear.TabIndex = 15
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(24, 167)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 13)
        Me.Label17.TabIndex = 105
        Me.Label17.Text = "พอร์ตลิ้นชักเก็บเงิน"
        '
        'TxtComportno
        '
        Me.TxtComportno.Location = New System.Drawing.Point(230, 164)
        Me.TxtComportno.MaxLength = 10
        Me.TxtComportno.Name = "TxtComportno"
        Me.TxtComportno.Size = New System.Drawing.Size(100, 20)
        Me.TxtComportno.TabIndex = 16
        '
        'CheckRunningdoc
        '
        Me.CheckRunningdoc.AutoSize = True
        Me.CheckRunningdoc.Location = New System.Drawing.Point(230, 192)
        Me.CheckRunningdoc.Name = "CheckRunningdoc"
        Me.CheckRunningdoc.Size = New System.Drawing.Size(250, 17)
        Me.CheckRunningdoc.Text = "รันเลขที่เอกสารอัตโนมัติ"
        Me.CheckRunningdoc.UseVisualStyleBackColor = True
        Me.CheckRunningdoc.TabIndex = 17
        '
        'CheckClearText
        '
        Me.CheckClearText.AutoSize = True
        Me.CheckClearText.Location = New System.Drawing.Point(230, 220)
        Me.CheckClearText.Name = "CheckClearText"
        Me.CheckClearText.Size = New System.Drawing.Size(250, 17)
        Me.CheckClearText.Text = "ล้างหน้าจอหลังบันทึกข้อมูล"
        Me.CheckClearText.UseVisualStyleBackColor = True
        Me.CheckClearText.TabIndex = 18
        '
        'CheckSetbarcode
        '
        Me.CheckSetbarcode.AutoSize = True
        Me.CheckSetbarcode.Location = New System.Drawing.Point(230, 248)
        Me.CheckSetbarcode.Name = "CheckSetbarcode"
        Me.CheckSetbarcode.Size = New System.Drawing.Size(250, 17)
        Me.CheckSetbarcode.Text = "ใช้รหัสสินค้าเป็นรหัสบาร์โค้ด"
        Me.CheckSetbarcode.UseVisualStyleBackColor = True
        Me.CheckSetbarcode.TabIndex = 19
        '
        'CheckSeekauto
        '
        Me.CheckSeekauto.AutoSize = True
        Me.CheckSeekauto.Location = New System.Drawing.Point(230, 276)
        Me.CheckSeekauto.Name = "CheckSeekauto"
        Me.CheckSeekauto.Size = New System.Drawing.Size(250, 17)
        Me.CheckSeekauto.Text = "แสดงข้อมูลทั้งหมดเมื่อเปิดหน้าจอค้นหา"
        Me.CheckSeekauto.UseVisualStyleBackColor = True
        Me.CheckSeekauto.TabIndex = 20
        '
        'CheckJobprocess
        '
        Me.CheckJobprocess.AutoSize = True
        Me.CheckJobprocess.Location = New System.Drawing.Point(230, 304)
        Me.CheckJobprocess.Name = "CheckJobprocess"
        Me.CheckJobprocess.Size = New System.Drawing.Size(250, 17)
        Me.CheckJobprocess.Text = "บังคับขั้นตอนการทำงานของใบรับงาน"
        Me.CheckJobprocess.UseVisualStyleBackColor = True
        Me.CheckJobprocess.TabIndex = 21
        '
        'CheckCashdrawer
        '
        Me.CheckCashdrawer.AutoSize = True
        Me.CheckCashdrawer.Location = New System.Drawing.Point(230, 332)
        Me.CheckCashdrawer.Name = "CheckCashdrawer"
        Me.CheckCashdrawer.Size = New System.Drawing.Size(250, 17)
        Me.CheckCashdrawer.Text = "ใช้ลิ้นชักเก็บเงิน"
        Me.CheckCashdrawer.UseVisualStyleBackColor = True
        Me.CheckCashdrawer.TabIndex = 22
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.ComboPrintbilltype)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.ComboPrintservicebilltype)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.TxtBilltaxfile)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.TxtBilltmpfile)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.TxtServicetaxfile)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.TxtServicetmpfile)
        Me.TabPage3.ImageIndex = 0
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(866, 513)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "รูปแบบการพิมพ์"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.Location = New System.Drawing.Point(24, 27)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 13)
        Me.Label18.TabIndex = 100
        Me.Label18.Text = "รูปแบบการพิมพ์บิลขาย"
        '
        'ComboPrintbilltype
        '
        Me.ComboPrintbilltype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPrintbilltype.FormattingEnabled = True
        Me.ComboPrintbilltype.Items.AddRange(New Object() {"1 = พิมพ์ฟอร์มมาตรฐาน", "2 = พิมพ์ฟอร์มที่กำหนดเอง", "3 = พิมพ์สลิปขนาดเล็ก", "4 = พิมพ์สลิปขนาดใหญ่"})
        Me.ComboPrintbilltype.Location = New System.Drawing.Point(230, 24)
        Me.ComboPrintbilltype.Name = "ComboPrintbilltype"
        Me.ComboPrintbilltype.Size = New System.Drawing.Size(250, 21)
        Me.ComboPrintbilltype.TabIndex = 23
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(24, 55)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 13)
        Me.Label19.TabIndex = 101
        Me.Label19.Text = "รูปแบบการพิมพ์บิลงานบริการ"
        '
        'ComboPrintservicebilltype
        '
        Me.ComboPrintservicebilltype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPrintservicebilltype.FormattingEnabled = True
        Me.ComboPrintservicebilltype.Items.AddRange(New Object() {"1 = พิมพ์ฟอร์มมาตรฐาน", "2 = พิมพ์ฟอร์มที่กำหนดเอง", "3 = พิมพ์สลิปขนาดเล็ก", "4 = พิมพ์สลิปขนาดใหญ่"})
        Me.ComboPrintservicebilltype.Location = New System.Drawing.Point(230, 52)
        Me.ComboPrintservicebilltype.Name = "ComboPrintservicebilltype"
        Me.ComboPrintservicebilltype.Size = New System.Drawing.Size(250, 21)
        Me.ComboPrintservicebilltype.TabIndex = 24
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.Location = New System.Drawing.Point(24, 83)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(120, 13)
        Me.Label20.TabIndex = 102
        Me.Label20.Text = "ไฟล์ฟอร์มใบกำกับภาษี (ขาย)"
        '
        'TxtBilltaxfile
        '
        Me.TxtBilltaxfile.Location = New System.Drawing.Point(230, 80)
        Me.TxtBilltaxfile.MaxLength = 255
        Me.TxtBilltaxfile.Name = "TxtBilltaxfile"
        Me.TxtBilltaxfile.Size = New System.Drawing.Size(560, 20)
        Me.TxtBilltaxfile.TabIndex = 25
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(24, 111)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 13)
        Me.Label21.TabIndex = 103
        Me.Label21.Text = "ไฟล์ฟอร์มใบเสร็จชั่วคราว (ขาย)"
        '
        'TxtBilltmpfile
        '
        Me.TxtBilltmpfile.Location = New System.Drawing.Point(230, 108)
        Me.TxtBilltmpfile.MaxLength = 255
        Me.TxtBilltmpfile.Name = "TxtBilltmpfile"
        Me.TxtBilltmpfile.Size = New System.Drawing.Size(560, 20)
        Me.TxtBilltmpfile.TabIndex = 26
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.Location = New System.Drawing.Point(24, 139)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 13)
        Me.Label22.TabIndex = 104
        Me.Label22.Text = "ไฟล์ฟอร์มใบกำกับภาษี (งานบริการ)"
        '
        'TxtServicetaxfile
        '
        Me.TxtServicetaxfile.Location = New System.Drawing.Point(230, 136)
        Me.TxtServicetaxfile.MaxLength = 255
        Me.TxtServicetaxfile.Name = "TxtServicetaxfile"
        Me.TxtServicetaxfile.Size = New System.Drawing.Size(560, 20)
        Me.TxtServicetaxfile.TabIndex = 27
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.Location = New System.Drawing.Point(24, 167)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 13)
        Me.Label23.TabIndex = 105
        Me.Label23.Text = "ไฟล์ฟอร์มใบเสร็จชั่วคราว (งานบริการ)"
        '
        'TxtServicetmpfile
        '
        Me.TxtServicetmpfile.Location = New System.Drawing.Point(230, 164)
        Me.TxtServicetmpfile.MaxLength = 255
        Me.TxtServicetmpfile.Name = "TxtServicetmpfile"
        Me.TxtServicetmpfile.Size = New System.Drawing.Size(560, 20)
        Me.TxtServicetmpfile.TabIndex = 28
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripSeparator1, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(874, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripSave
        '
        Me.ToolStripSave.Image = CType(resources.GetObject("ToolStripSave.Image"), System.Drawing.Image)
        Me.ToolStripSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSave.Name = "ToolStripSave"
        Me.ToolStripSave.Size = New System.Drawing.Size(86, 28)
        Me.ToolStripSave.Text = "บันทึก (F2)"
        Me.ToolStripSave.ToolTipText = "บันทึกข้อมูล"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripExit.Text = "ออก (F9)"
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        '
        'Frm_company
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_company"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ข้อมูลบริษัท"
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDatebegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDatebegin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtLogclear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyname As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanySname As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyBranchcode As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyaddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyaddr2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanytel As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyfax As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanymail As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyweb As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanytax As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyreg As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtTaxrate As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ComboSettax As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtDatebegin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ComboRunningdigit As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtLogclear As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtComportno As System.Windows.Forms.TextBox
    Friend WithEvents CheckRunningdoc As System.Windows.Forms.CheckBox
    Friend WithEvents CheckClearText As System.Windows.Forms.CheckBox
    Friend WithEvents CheckSetbarcode As System.Windows.Forms.CheckBox
    Friend WithEvents CheckSeekauto As System.Windows.Forms.CheckBox
    Friend WithEvents CheckJobprocess As System.Windows.Forms.CheckBox
    Friend WithEvents CheckCashdrawer As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboPrintbilltype As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboPrintservicebilltype As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtBilltaxfile As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtBilltmpfile As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtServicetaxfile As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtServicetmpfile As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
End Class

Partial Class Frm_docno
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_docno))
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TxtCardnorun = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtCardnoref = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtCamebackdocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtRecvdocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtCamebackdocref = New System.Windows.Forms.TextBox()
        Me.TxtRecvdocref = New System.Windows.Forms.TextBox()
        Me.TxtCamedocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtCamedocref = New System.Windows.Forms.TextBox()
        Me.TxtPresaledocref = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtRCdocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtPresaledocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtRCdocref = New System.Windows.Forms.TextBox()
        Me.TxtPodocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtPodocref = New System.Windows.Forms.TextBox()
        Me.TxtPDdocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtPDdocref = New System.Windows.Forms.TextBox()
        Me.TxtSaledocref = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TxtSaledocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtEAdocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtEAdocref = New System.Windows.Forms.TextBox()
        Me.TxtTaxdocref = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtTaxdocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtCalldocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtCalldocref = New System.Windows.Forms.TextBox()
        Me.TxtTempdocref = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtTempdocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtReturntooldocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtReturntooldocref = New System.Windows.Forms.TextBox()
        Me.TxtStcoderun = New DevExpress.XtraEditors.CalcEdit()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtStcoderef = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TxtCanceljobdocref = New System.Windows.Forms.TextBox()
        Me.TxtOpentooldocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtOpentooldocref = New System.Windows.Forms.TextBox()
        Me.TxtCanceljobdocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TxtArdocref = New System.Windows.Forms.TextBox()
        Me.TxtRecvtooldocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtArdocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtRecvtooldocref = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtOpendocref = New System.Windows.Forms.TextBox()
        Me.TxtAdjustdocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtOpendocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtAdjustdocref = New System.Windows.Forms.TextBox()
        Me.TxtApdocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtApdocref = New System.Windows.Forms.TextBox()
        Me.TxtToolcoderun = New DevExpress.XtraEditors.CalcEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtToolcoderef = New System.Windows.Forms.TextBox()
        Me.TxtPersoncoderef = New System.Windows.Forms.TextBox()
        Me.TxtJobnodocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtJobnodocref = New System.Windows.Forms.TextBox()
        Me.TxtPersoncoderun = New DevExpress.XtraEditors.CalcEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtServicetaxdocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtAnalysisdocref = New System.Windows.Forms.TextBox()
        Me.TxtServicetaxdocref = New System.Windows.Forms.TextBox()
        Me.TxtAnalysisdocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtServicetempdocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtServicedocref = New System.Windows.Forms.TextBox()
        Me.TxtServicetempdocref = New System.Windows.Forms.TextBox()
        Me.TxtServicedocrun = New DevExpress.XtraEditors.CalcEdit()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtCardnorun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCamebackdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtRecvdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCamedocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtRCdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPresaledocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPodocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPDdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtSaledocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtEAdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTaxdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCalldocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTempdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtReturntooldocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtStcoderun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtOpentooldocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCanceljobdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtRecvtooldocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtArdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtAdjustdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtOpendocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtApdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtToolcoderun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtJobnodocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPersoncoderun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtServicetaxdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtAnalysisdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtServicetempdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtServicedocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(874, 540)
        Me.TabControl.TabIndex = 55
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.TxtCardnorun)
        Me.TabPage1.Controls.Add(Me.TxtCardnoref)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.TxtCamebackdocrun)
        Me.TabPage1.Controls.Add(Me.TxtRecvdocrun)
        Me.TabPage1.Controls.Add(Me.TxtCamebackdocref)
        Me.TabPage1.Controls.Add(Me.TxtRecvdocref)
        Me.TabPage1.Controls.Add(Me.TxtCamedocrun)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.TxtCamedocref)
        Me.TabPage1.Controls.Add(Me.TxtPresaledocref)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.TxtRCdocrun)
        Me.TabPage1.Controls.Add(Me.TxtPresaledocrun)
        Me.TabPage1.Controls.Add(Me.TxtRCdocref)
        Me.TabPage1.Controls.Add(Me.TxtPodocrun)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.TxtPodocref)
        Me.TabPage1.Controls.Add(Me.TxtPDdocrun)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.TxtPDdocref)
        Me.TabPage1.Controls.Add(Me.TxtSaledocref)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.TxtSaledocrun)
        Me.TabPage1.Controls.Add(Me.TxtEAdocrun)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.TxtEAdocref)
        Me.TabPage1.Controls.Add(Me.TxtTaxdocref)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.TxtTaxdocrun)
        Me.TabPage1.Controls.Add(Me.TxtCalldocrun)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.TxtCalldocref)
        Me.TabPage1.Controls.Add(Me.TxtTempdocref)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.TxtTempdocrun)
        Me.TabPage1.Controls.Add(Me.TxtReturntooldocrun)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TxtReturntooldocref)
        Me.TabPage1.Controls.Add(Me.TxtStcoderun)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.TxtStcoderef)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.TxtCanceljobdocref)
        Me.TabPage1.Controls.Add(Me.TxtOpentooldocrun)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TxtOpentooldocref)
        Me.TabPage1.Controls.Add(Me.TxtCanceljobdocrun)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.TxtArdocref)
        Me.TabPage1.Controls.Add(Me.TxtRecvtooldocrun)
        Me.TabPage1.Controls.Add(Me.TxtArdocrun)
        Me.TabPage1.Controls.Add(Me.TxtRecvtooldocref)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.TxtOpendocref)
        Me.TabPage1.Controls.Add(Me.TxtAdjustdocrun)
        Me.TabPage1.Controls.Add(Me.TxtOpendocrun)
        Me.TabPage1.Controls.Add(Me.TxtAdjustdocref)
        Me.TabPage1.Controls.Add(Me.TxtApdocrun)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.TxtApdocref)
        Me.TabPage1.Controls.Add(Me.TxtToolcoderun)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.TxtToolcoderef)
        Me.TabPage1.Controls.Add(Me.TxtPersoncoderef)
        Me.TabPage1.Controls.Add(Me.TxtJobnodocrun)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TxtJobnodocref)
        Me.TabPage1.Controls.Add(Me.TxtPersoncoderun)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.TxtServicetaxdocrun)
        Me.TabPage1.Controls.Add(Me.TxtAnalysisdocref)
        Me.TabPage1.Controls.Add(Me.TxtServicetaxdocref)
        Me.TabPage1.Controls.Add(Me.TxtAnalysisdocrun)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.TxtServicetempdocrun)
        Me.TabPage1.Controls.Add(Me.TxtServicedocref)
        Me.TabPage1.Controls.Add(Me.TxtServicetempdocref)
        Me.TabPage1.Controls.Add(Me.TxtServicedocrun)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(866, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ตั้งค่าเลขที่เอกสาร"
        '
        'TxtCardnorun
        '
        Me.TxtCardnorun.Location = New System.Drawing.Point(720, 244)
        Me.TxtCardnorun.Name = "TxtCardnorun"
        Me.TxtCardnorun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCardnorun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtCardnorun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCardnorun.Properties.EditFormat.FormatString = "n2"
        Me.TxtCardnorun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCardnorun.Size = New System.Drawing.Size(129, 20)
        Me.TxtCardnorun.TabIndex = 144
        '
        'TxtCardnoref
        '
        Me.TxtCardnoref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCardnoref.Location = New System.Drawing.Point(623, 244)
        Me.TxtCardnoref.MaxLength = 20
        Me.TxtCardnoref.Name = "TxtCardnoref"
        Me.TxtCardnoref.ShortcutsEnabled = False
        Me.TxtCardnoref.Size = New System.Drawing.Size(91, 20)
        Me.TxtCardnoref.TabIndex = 143
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(422, 247)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 13)
        Me.Label11.TabIndex = 145
        Me.Label11.Text = "เลขที่การ์ดบริการ"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "เลขที่รหัสลูกค้า"
        '
        'TxtCamebackdocrun
        '
        Me.TxtCamebackdocrun.Location = New System.Drawing.Point(720, 218)
        Me.TxtCamebackdocrun.Name = "TxtCamebackdocrun"
        Me.TxtCamebackdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCamebackdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtCamebackdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCamebackdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtCamebackdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCamebackdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtCamebackdocrun.TabIndex = 35
        '
        'TxtRecvdocrun
        '
        Me.TxtRecvdocrun.Location = New System.Drawing.Point(720, 140)
        Me.TxtRecvdocrun.Name = "TxtRecvdocrun"
        Me.TxtRecvdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtRecvdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtRecvdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRecvdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtRecvdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRecvdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtRecvdocrun.TabIndex = 23
        '
        'TxtCamebackdocref
        '
        Me.TxtCamebackdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCamebackdocref.Location = New System.Drawing.Point(623, 218)
        Me.TxtCamebackdocref.MaxLength = 20
        Me.TxtCamebackdocref.Name = "TxtCamebackdocref"
        Me.TxtCamebackdocref.ShortcutsEnabled = False
        Me.TxtCamebackdocref.Size = New System.Drawing.Size(91, 20)
        Me.TxtCamebackdocref.TabIndex = 34
        '
        'TxtRecvdocref
        '
        Me.TxtRecvdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRecvdocref.Location = New System.Drawing.Point(623, 140)
        Me.TxtRecvdocref.MaxLength = 20
        Me.TxtRecvdocref.Name = "TxtRecvdocref"
        Me.TxtRecvdocref.ShortcutsEnabled = False
        Me.TxtRecvdocref.Size = New System.Drawing.Size(91, 20)
        Me.TxtRecvdocref.TabIndex = 22
        '
        'TxtCamedocrun
        '
        Me.TxtCamedocrun.Location = New System.Drawing.Point(280, 218)
        Me.TxtCamedocrun.Name = "TxtCamedocrun"
        Me.TxtCamedocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCamedocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtCamedocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCamedocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtCamedocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCamedocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtCamedocrun.TabIndex = 33
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(422, 65)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(92, 13)
        Me.Label15.TabIndex = 78
        Me.Label15.Text = "เลขที่ใบเสนอราคา"
        '
        'TxtCamedocref
        '
        Me.TxtCamedocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCamedocref.Location = New System.Drawing.Point(185, 218)
        Me.TxtCamedocref.MaxLength = 20
        Me.TxtCamedocref.Name = "TxtCamedocref"
        Me.TxtCamedocref.ShortcutsEnabled = False
        Me.TxtCamedocref.Size = New System.Drawing.Size(89, 20)
        Me.TxtCamedocref.TabIndex = 32
        '
        'TxtPresaledocref
        '
        Me.TxtPresaledocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPresaledocref.Location = New System.Drawing.Point(623, 62)
        Me.TxtPresaledocref.MaxLength = 20
        Me.TxtPresaledocref.Name = "TxtPresaledocref"
        Me.TxtPresaledocref.ShortcutsEnabled = False
        Me.TxtPresaledocref.Size = New System.Drawing.Size(91, 20)
        Me.TxtPresaledocref.TabIndex = 10
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label32.Location = New System.Drawing.Point(8, 478)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(126, 13)
        Me.Label32.TabIndex = 142
        Me.Label32.Text = "เลขที่การซ่อมเสร็จของช่าง"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(422, 143)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(118, 13)
        Me.Label5.TabIndex = 72
        Me.Label5.Text = "เลขที่ใบรับสินค้า/อะไหล่"
        '
        'TxtRCdocrun
        '
        Me.TxtRCdocrun.Location = New System.Drawing.Point(280, 478)
        Me.TxtRCdocrun.Name = "TxtRCdocrun"
        Me.TxtRCdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtRCdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtRCdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRCdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtRCdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRCdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtRCdocrun.TabIndex = 55
        '
        'TxtPresaledocrun
        '
        Me.TxtPresaledocrun.Location = New System.Drawing.Point(720, 62)
        Me.TxtPresaledocrun.Name = "TxtPresaledocrun"
        Me.TxtPresaledocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtPresaledocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtPresaledocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPresaledocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtPresaledocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPresaledocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtPresaledocrun.TabIndex = 11
        '
        'TxtRCdocref
        '
        Me.TxtRCdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRCdocref.Location = New System.Drawing.Point(185, 478)
        Me.TxtRCdocref.MaxLength = 20
        Me.TxtRCdocref.Name = "TxtRCdocref"
        Me.TxtRCdocref.ShortcutsEnabled = False
        Me.TxtRCdocref.Size = New System.Drawing.Size(89, 20)
        Me.TxtRCdocref.TabIndex = 54
        '
        'TxtPodocrun
        '
        Me.TxtPodocrun.Location = New System.Drawing.Point(280, 140)
        Me.TxtPodocrun.Name = "TxtPodocrun"
        Me.TxtPodocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtPodocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtPodocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPodocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtPodocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPodocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtPodocrun.TabIndex = 21
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label31.Location = New System.Drawing.Point(8, 455)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(119, 13)
        Me.Label31.TabIndex = 139
        Me.Label31.Text = "เลขที่การเริ่มงานของช่าง" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TxtPodocref
        '
        Me.TxtPodocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPodocref.Location = New System.Drawing.Point(185, 140)
        Me.TxtPodocref.MaxLength = 20
        Me.TxtPodocref.Name = "TxtPodocref"
        Me.TxtPodocref.Size = New System.Drawing.Size(89, 20)
        Me.TxtPodocref.TabIndex = 20
        '
        'TxtPDdocrun
        '
        Me.TxtPDdocrun.Location = New System.Drawing.Point(280, 452)
        Me.TxtPDdocrun.Name = "TxtPDdocrun"
        Me.TxtPDdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtPDdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtPDdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPDdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtPDdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPDdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtPDdocrun.TabIndex = 53
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 143)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(129, 13)
        Me.Label6.TabIndex = 69
        Me.Label6.Text = "เลขที่ใบสั่งซื้อสินค้า/อะไหล่"
        '
        'TxtPDdocref
        '
        Me.TxtPDdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPDdocref.Location = New System.Drawing.Point(185, 452)
        Me.TxtPDdocref.MaxLength = 20
        Me.TxtPDdocref.Name = "TxtPDdocref"
        Me.TxtPDdocref.ShortcutsEnabled = False
        Me.TxtPDdocref.Size = New System.Drawing.Size(89, 20)
        Me.TxtPDdocref.TabIndex = 52
        '
        'TxtSaledocref
        '
        Me.TxtSaledocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSaledocref.Location = New System.Drawing.Point(185, 62)
        Me.TxtSaledocref.MaxLength = 20
        Me.TxtSaledocref.Name = "TxtSaledocref"
        Me.TxtSaledocref.Size = New System.Drawing.Size(89, 20)
        Me.TxtSaledocref.TabIndex = 8
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label30.Location = New System.Drawing.Point(8, 429)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(130, 13)
        Me.Label30.TabIndex = 136
        Me.Label30.Text = "เลขที่การกำหนดช่างทำงาน"
        '
        'TxtSaledocrun
        '
        Me.TxtSaledocrun.Location = New System.Drawing.Point(280, 62)
        Me.TxtSaledocrun.Name = "TxtSaledocrun"
        Me.TxtSaledocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtSaledocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtSaledocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtSaledocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtSaledocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtSaledocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtSaledocrun.TabIndex = 9
        '
        'TxtEAdocrun
        '
        Me.TxtEAdocrun.Location = New System.Drawing.Point(280, 426)
        Me.TxtEAdocrun.Name = "TxtEAdocrun"
        Me.TxtEAdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtEAdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtEAdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtEAdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtEAdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtEAdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtEAdocrun.TabIndex = 51
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 13)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "เลขที่การขาย"
        '
        'TxtEAdocref
        '
        Me.TxtEAdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtEAdocref.Location = New System.Drawing.Point(185, 426)
        Me.TxtEAdocref.MaxLength = 20
        Me.TxtEAdocref.Name = "TxtEAdocref"
        Me.TxtEAdocref.ShortcutsEnabled = False
        Me.TxtEAdocref.Size = New System.Drawing.Size(89, 20)
        Me.TxtEAdocref.TabIndex = 50
        '
        'TxtTaxdocref
        '
        Me.TxtTaxdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTaxdocref.Location = New System.Drawing.Point(623, 88)
        Me.TxtTaxdocref.MaxLength = 20
        Me.TxtTaxdocref.Name = "TxtTaxdocref"
        Me.TxtTaxdocref.ShortcutsEnabled = False
        Me.TxtTaxdocref.Size = New System.Drawing.Size(91, 20)
        Me.TxtTaxdocref.TabIndex = 14
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label29.Location = New System.Drawing.Point(8, 403)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(111, 13)
        Me.Label29.TabIndex = 133
        Me.Label29.Text = "เลขที่การโทรแจ้งลูกค้า"
        '
        'TxtTaxdocrun
        '
        Me.TxtTaxdocrun.Location = New System.Drawing.Point(720, 88)
        Me.TxtTaxdocrun.Name = "TxtTaxdocrun"
        Me.TxtTaxdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTaxdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTaxdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtTaxdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtTaxdocrun.TabIndex = 15
        '
        'TxtCalldocrun
        '
        Me.TxtCalldocrun.Location = New System.Drawing.Point(280, 400)
        Me.TxtCalldocrun.Name = "TxtCalldocrun"
        Me.TxtCalldocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCalldocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtCalldocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCalldocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtCalldocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCalldocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtCalldocrun.TabIndex = 49
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(422, 91)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(170, 13)
        Me.Label8.TabIndex = 63
        Me.Label8.Text = "เลขที่ใบเสร็จ/ใบกำกับภาษี การขาย"
        '
        'TxtCalldocref
        '
        Me.TxtCalldocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCalldocref.Location = New System.Drawing.Point(185, 400)
        Me.TxtCalldocref.MaxLength = 20
        Me.TxtCalldocref.Name = "TxtCalldocref"
        Me.TxtCalldocref.ShortcutsEnabled = False
        Me.TxtCalldocref.Size = New System.Drawing.Size(89, 20)
        Me.TxtCalldocref.TabIndex = 48
        '
        'TxtTempdocref
        '
        Me.TxtTempdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTempdocref.Location = New System.Drawing.Point(623, 114)
        Me.TxtTempdocref.MaxLength = 20
        Me.TxtTempdocref.Name = "TxtTempdocref"
        Me.TxtTempdocref.ShortcutsEnabled = False
        Me.TxtTempdocref.Size = New System.Drawing.Size(91, 20)
        Me.TxtTempdocref.TabIndex = 18
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label28.Location = New System.Drawing.Point(8, 377)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(101, 13)
        Me.Label28.TabIndex = 130
        Me.Label28.Text = "เลขที่ใบคืนเครื่องมือ"
        '
        'TxtTempdocrun
        '
        Me.TxtTempdocrun.Location = New System.Drawing.Point(720, 114)
        Me.TxtTempdocrun.Name = "TxtTempdocrun"
        Me.TxtTempdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTempdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTempdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTempdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtTempdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTempdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtTempdocrun.TabIndex = 19
        '
        'TxtReturntooldocrun
        '
        Me.TxtReturntooldocrun.Location = New System.Drawing.Point(280, 374)
        Me.TxtReturntooldocrun.Name = "TxtReturntooldocrun"
        Me.TxtReturntooldocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtReturntooldocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtReturntooldocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReturntooldocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtReturntooldocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReturntooldocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtReturntooldocrun.TabIndex = 47
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(422, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(171, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "เลขที่ใบเสร็จรับเงินการขายชั่วคราว"
        '
        'TxtReturntooldocref
        '
        Me.TxtReturntooldocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtReturntooldocref.Location = New System.Drawing.Point(185, 374)
        Me.TxtReturntooldocref.MaxLength = 20
        Me.TxtReturntooldocref.Name = "TxtReturntooldocref"
        Me.TxtReturntooldocref.ShortcutsEnabled = False
        Me.TxtReturntooldocref.Size = New System.Drawing.Size(89, 20)
        Me.TxtReturntooldocref.TabIndex = 46
        '
        'TxtStcoderun
        '
        Me.TxtStcoderun.Location = New System.Drawing.Point(280, 36)
        Me.TxtStcoderun.Name = "TxtStcoderun"
        Me.TxtStcoderun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtStcoderun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtStcoderun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStcoderun.Properties.EditFormat.FormatString = "n2"
        Me.TxtStcoderun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStcoderun.Size = New System.Drawing.Size(129, 20)
        Me.TxtStcoderun.TabIndex = 5
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label27.Location = New System.Drawing.Point(8, 351)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(105, 13)
        Me.Label27.TabIndex = 127
        Me.Label27.Text = "เลขที่ใบเบิกเครื่องมือ"
        '
        'TxtStcoderef
        '
        Me.TxtStcoderef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtStcoderef.Location = New System.Drawing.Point(185, 36)
        Me.TxtStcoderef.MaxLength = 20
        Me.TxtStcoderef.Name = "TxtStcoderef"
        Me.TxtStcoderef.Size = New System.Drawing.Size(89, 20)
        Me.TxtStcoderef.TabIndex = 4
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label26.Location = New System.Drawing.Point(422, 221)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(195, 13)
        Me.Label26.TabIndex = 126
        Me.Label26.Text = "เลขที่การรับสินค้า/อะไหล่จากการส่งเครม"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 117)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(107, 13)
        Me.Label10.TabIndex = 93
        Me.Label10.Text = "เลขที่ยกเลิกใบรับงาน"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label25.Location = New System.Drawing.Point(8, 325)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(99, 13)
        Me.Label25.TabIndex = 125
        Me.Label25.Text = "เลขที่ใบรับเครื่องมือ"
        '
        'TxtCanceljobdocref
        '
        Me.TxtCanceljobdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCanceljobdocref.Location = New System.Drawing.Point(185, 114)
        Me.TxtCanceljobdocref.MaxLength = 20
        Me.TxtCanceljobdocref.Name = "TxtCanceljobdocref"
        Me.TxtCanceljobdocref.Size = New System.Drawing.Size(89, 20)
        Me.TxtCanceljobdocref.TabIndex = 16
        '
        'TxtOpentooldocrun
        '
        Me.TxtOpentooldocrun.Location = New System.Drawing.Point(280, 348)
        Me.TxtOpentooldocrun.Name = "TxtOpentooldocrun"
        Me.TxtOpentooldocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtOpentooldocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtOpentooldocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOpentooldocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtOpentooldocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOpentooldocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtOpentooldocrun.TabIndex = 45
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(111, 13)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "เลขที่รหัสสินค้า/อะไหล่"
        '
        'TxtOpentooldocref
        '
        Me.TxtOpentooldocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtOpentooldocref.Location = New System.Drawing.Point(185, 348)
        Me.TxtOpentooldocref.MaxLength = 20
        Me.TxtOpentooldocref.Name = "TxtOpentooldocref"
        Me.TxtOpentooldocref.ShortcutsEnabled = False
        Me.TxtOpentooldocref.Size = New System.Drawing.Size(89, 20)
        Me.TxtOpentooldocref.TabIndex = 44
        '
        'TxtCanceljobdocrun
        '
        Me.TxtCanceljobdocrun.Location = New System.Drawing.Point(280, 114)
        Me.TxtCanceljobdocrun.Name = "TxtCanceljobdocrun"
        Me.TxtCanceljobdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCanceljobdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtCanceljobdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCanceljobdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtCanceljobdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCanceljobdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtCanceljobdocrun.TabIndex = 17
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label24.Location = New System.Drawing.Point(8, 296)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(92, 13)
        Me.Label24.TabIndex = 122
        Me.Label24.Text = "เลขที่รหัสเครื่องมือ"
        '
        'TxtArdocref
        '
        Me.TxtArdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArdocref.Location = New System.Drawing.Point(185, 10)
        Me.TxtArdocref.MaxLength = 20
        Me.TxtArdocref.Name = "TxtArdocref"
        Me.TxtArdocref.Size = New System.Drawing.Size(89, 20)
        Me.TxtArdocref.TabIndex = 0
        '
        'TxtRecvtooldocrun
        '
        Me.TxtRecvtooldocrun.Location = New System.Drawing.Point(280, 322)
        Me.TxtRecvtooldocrun.Name = "TxtRecvtooldocrun"
        Me.TxtRecvtooldocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtRecvtooldocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtRecvtooldocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRecvtooldocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtRecvtooldocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRecvtooldocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtRecvtooldocrun.TabIndex = 43
        '
        'TxtArdocrun
        '
        Me.TxtArdocrun.Location = New System.Drawing.Point(280, 10)
        Me.TxtArdocrun.Name = "TxtArdocrun"
        Me.TxtArdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtArdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtArdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtArdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtArdocrun.TabIndex = 1
        '
        'TxtRecvtooldocref
        '
        Me.TxtRecvtooldocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRecvtooldocref.Location = New System.Drawing.Point(185, 322)
        Me.TxtRecvtooldocref.MaxLength = 20
        Me.TxtRecvtooldocref.Name = "TxtRecvtooldocref"
        Me.TxtRecvtooldocref.ShortcutsEnabled = False
        Me.TxtRecvtooldocref.Size = New System.Drawing.Size(89, 20)
        Me.TxtRecvtooldocref.TabIndex = 42
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(422, 169)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(124, 13)
        Me.Label9.TabIndex = 96
        Me.Label9.Text = "เลขที่ใบเบิกสินค้า/อะไหล่"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 221)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(146, 13)
        Me.Label13.TabIndex = 119
        Me.Label13.Text = "เลขที่การส่งเครมสินค้า/อะไหล่"
        '
        'TxtOpendocref
        '
        Me.TxtOpendocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtOpendocref.Location = New System.Drawing.Point(623, 166)
        Me.TxtOpendocref.MaxLength = 20
        Me.TxtOpendocref.Name = "TxtOpendocref"
        Me.TxtOpendocref.ShortcutsEnabled = False
        Me.TxtOpendocref.Size = New System.Drawing.Size(91, 20)
        Me.TxtOpendocref.TabIndex = 26
        '
        'TxtAdjustdocrun
        '
        Me.TxtAdjustdocrun.Location = New System.Drawing.Point(280, 270)
        Me.TxtAdjustdocrun.Name = "TxtAdjustdocrun"
        Me.TxtAdjustdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtAdjustdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtAdjustdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtAdjustdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtAdjustdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtAdjustdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtAdjustdocrun.TabIndex = 39
        '
        'TxtOpendocrun
        '
        Me.TxtOpendocrun.Location = New System.Drawing.Point(720, 166)
        Me.TxtOpendocrun.Name = "TxtOpendocrun"
        Me.TxtOpendocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtOpendocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtOpendocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOpendocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtOpendocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOpendocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtOpendocrun.TabIndex = 27
        '
        'TxtAdjustdocref
        '
        Me.TxtAdjustdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtAdjustdocref.Location = New System.Drawing.Point(185, 270)
        Me.TxtAdjustdocref.MaxLength = 20
        Me.TxtAdjustdocref.Name = "TxtAdjustdocref"
        Me.TxtAdjustdocref.Size = New System.Drawing.Size(89, 20)
        Me.TxtAdjustdocref.TabIndex = 38
        '
        'TxtApdocrun
        '
        Me.TxtApdocrun.Location = New System.Drawing.Point(720, 10)
        Me.TxtApdocrun.Name = "TxtApdocrun"
        Me.TxtApdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtApdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtApdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtApdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtApdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtApdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtApdocrun.TabIndex = 3
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.Location = New System.Drawing.Point(8, 273)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 13)
        Me.Label22.TabIndex = 118
        Me.Label22.Text = "เลขที่ใบคืนสินค้า/อะไหล่"
        '
        'TxtApdocref
        '
        Me.TxtApdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtApdocref.Location = New System.Drawing.Point(623, 10)
        Me.TxtApdocref.MaxLength = 20
        Me.TxtApdocref.Name = "TxtApdocref"
        Me.TxtApdocref.ShortcutsEnabled = False
        Me.TxtApdocref.Size = New System.Drawing.Size(91, 20)
        Me.TxtApdocref.TabIndex = 2
        '
        'TxtToolcoderun
        '
        Me.TxtToolcoderun.Location = New System.Drawing.Point(280, 296)
        Me.TxtToolcoderun.Name = "TxtToolcoderun"
        Me.TxtToolcoderun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtToolcoderun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtToolcoderun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtToolcoderun.Properties.EditFormat.FormatString = "n2"
        Me.TxtToolcoderun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtToolcoderun.Size = New System.Drawing.Size(129, 20)
        Me.TxtToolcoderun.TabIndex = 41
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(422, 39)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(91, 13)
        Me.Label19.TabIndex = 27
        Me.Label19.Text = "เลขที่รหัสพนักงาน"
        '
        'TxtToolcoderef
        '
        Me.TxtToolcoderef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtToolcoderef.Location = New System.Drawing.Point(185, 296)
        Me.TxtToolcoderef.MaxLength = 20
        Me.TxtToolcoderef.Name = "TxtToolcoderef"
        Me.TxtToolcoderef.ShortcutsEnabled = False
        Me.TxtToolcoderef.Size = New System.Drawing.Size(89, 20)
        Me.TxtToolcoderef.TabIndex = 40
        '
        'TxtPersoncoderef
        '
        Me.TxtPersoncoderef.AcceptsReturn = True
        Me.TxtPersoncoderef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPersoncoderef.Location = New System.Drawing.Point(623, 36)
        Me.TxtPersoncoderef.MaxLength = 20
        Me.TxtPersoncoderef.Name = "TxtPersoncoderef"
        Me.TxtPersoncoderef.Size = New System.Drawing.Size(91, 20)
        Me.TxtPersoncoderef.TabIndex = 6
        '
        'TxtJobnodocrun
        '
        Me.TxtJobnodocrun.Location = New System.Drawing.Point(280, 88)
        Me.TxtJobnodocrun.Name = "TxtJobnodocrun"
        Me.TxtJobnodocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtJobnodocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtJobnodocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtJobnodocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtJobnodocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtJobnodocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtJobnodocrun.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(422, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "เลขที่รหัสผู้จำหน่าย"
        '
        'TxtJobnodocref
        '
        Me.TxtJobnodocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtJobnodocref.Location = New System.Drawing.Point(185, 88)
        Me.TxtJobnodocref.MaxLength = 20
        Me.TxtJobnodocref.Name = "TxtJobnodocref"
        Me.TxtJobnodocref.Size = New System.Drawing.Size(89, 20)
        Me.TxtJobnodocref.TabIndex = 12
        '
        'TxtPersoncoderun
        '
        Me.TxtPersoncoderun.Location = New System.Drawing.Point(720, 36)
        Me.TxtPersoncoderun.Name = "TxtPersoncoderun"
        Me.TxtPersoncoderun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtPersoncoderun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtPersoncoderun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPersoncoderun.Properties.EditFormat.FormatString = "n2"
        Me.TxtPersoncoderun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPersoncoderun.Size = New System.Drawing.Size(129, 20)
        Me.TxtPersoncoderun.TabIndex = 7
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 91)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(95, 13)
        Me.Label20.TabIndex = 112
        Me.Label20.Text = "เลขที่ใบรับงานซ่อม"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(8, 247)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(137, 13)
        Me.Label17.TabIndex = 100
        Me.Label17.Text = "เลขที่การวิเคราะห์อาการเสีย"
        '
        'TxtServicetaxdocrun
        '
        Me.TxtServicetaxdocrun.Location = New System.Drawing.Point(280, 192)
        Me.TxtServicetaxdocrun.Name = "TxtServicetaxdocrun"
        Me.TxtServicetaxdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtServicetaxdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtServicetaxdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtServicetaxdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtServicetaxdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtServicetaxdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtServicetaxdocrun.TabIndex = 29
        '
        'TxtAnalysisdocref
        '
        Me.TxtAnalysisdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtAnalysisdocref.Location = New System.Drawing.Point(185, 244)
        Me.TxtAnalysisdocref.MaxLength = 20
        Me.TxtAnalysisdocref.Name = "TxtAnalysisdocref"
        Me.TxtAnalysisdocref.Size = New System.Drawing.Size(89, 20)
        Me.TxtAnalysisdocref.TabIndex = 36
        '
        'TxtServicetaxdocref
        '
        Me.TxtServicetaxdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtServicetaxdocref.Location = New System.Drawing.Point(185, 192)
        Me.TxtServicetaxdocref.MaxLength = 20
        Me.TxtServicetaxdocref.Name = "TxtServicetaxdocref"
        Me.TxtServicetaxdocref.ShortcutsEnabled = False
        Me.TxtServicetaxdocref.Size = New System.Drawing.Size(89, 20)
        Me.TxtServicetaxdocref.TabIndex = 28
        '
        'TxtAnalysisdocrun
        '
        Me.TxtAnalysisdocrun.Location = New System.Drawing.Point(280, 244)
        Me.TxtAnalysisdocrun.Name = "TxtAnalysisdocrun"
        Me.TxtAnalysisdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtAnalysisdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtAnalysisdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtAnalysisdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtAnalysisdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtAnalysisdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtAnalysisdocrun.TabIndex = 37
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(8, 195)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(139, 13)
        Me.Label21.TabIndex = 111
        Me.Label21.Text = "เลขที่ใบกำกับภาษีงานบริการ"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 169)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(116, 13)
        Me.Label18.TabIndex = 105
        Me.Label18.Text = "เลขที่การขายงานบริการ"
        '
        'TxtServicetempdocrun
        '
        Me.TxtServicetempdocrun.Location = New System.Drawing.Point(720, 192)
        Me.TxtServicetempdocrun.Name = "TxtServicetempdocrun"
        Me.TxtServicetempdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtServicetempdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtServicetempdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtServicetempdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtServicetempdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtServicetempdocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtServicetempdocrun.TabIndex = 31
        '
        'TxtServicedocref
        '
        Me.TxtServicedocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtServicedocref.Location = New System.Drawing.Point(185, 166)
        Me.TxtServicedocref.MaxLength = 20
        Me.TxtServicedocref.Name = "TxtServicedocref"
        Me.TxtServicedocref.ShortcutsEnabled = False
        Me.TxtServicedocref.Size = New System.Drawing.Size(89, 20)
        Me.TxtServicedocref.TabIndex = 24
        '
        'TxtServicetempdocref
        '
        Me.TxtServicetempdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtServicetempdocref.Location = New System.Drawing.Point(623, 192)
        Me.TxtServicetempdocref.MaxLength = 20
        Me.TxtServicetempdocref.Name = "TxtServicetempdocref"
        Me.TxtServicetempdocref.Size = New System.Drawing.Size(91, 20)
        Me.TxtServicetempdocref.TabIndex = 30
        '
        'TxtServicedocrun
        '
        Me.TxtServicedocrun.Location = New System.Drawing.Point(280, 166)
        Me.TxtServicedocrun.Name = "TxtServicedocrun"
        Me.TxtServicedocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtServicedocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtServicedocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtServicedocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtServicedocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtServicedocrun.Size = New System.Drawing.Size(129, 20)
        Me.TxtServicedocrun.TabIndex = 25
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(422, 195)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(153, 13)
        Me.Label16.TabIndex = 106
        Me.Label16.Text = "เลขที่ใบเสร็จชั่วคราวงานบริการ"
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
        'ToolStripExit
        '
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripExit.Text = "ออก (F9)"
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(874, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        '
        'Frm_docno
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_docno"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ตั้งค่าเลขที่เอกสาร"
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtCardnorun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCamebackdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtRecvdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCamedocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtRCdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPresaledocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPodocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPDdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtSaledocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtEAdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTaxdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCalldocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTempdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtReturntooldocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtStcoderun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtOpentooldocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCanceljobdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtRecvtooldocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtArdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtAdjustdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtOpendocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtApdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtToolcoderun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtJobnodocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPersoncoderun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtServicetaxdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtAnalysisdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtServicetempdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtServicedocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

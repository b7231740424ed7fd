Partial Class Frm_repapcode
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_repapcode))
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Apphoneext = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.BtnSeekEnd = New System.Windows.Forms.Button
        Me.BtnSeekBegin = New System.Windows.Forms.Button
        Me.TxtMultiend = New System.Windows.Forms.TextBox
        Me.TxtMultibegin = New System.Windows.Forms.TextBox
        Me.GroupBoxConditionhead = New System.Windows.Forms.GroupBox
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.LbMonth = New System.Windows.Forms.Label
        Me.ComboMonth = New System.Windows.Forms.ComboBox
        Me.BtnRefreshAp = New System.Windows.Forms.Button
        Me.ComboApgroupcode = New System.Windows.Forms.ComboBox
        Me.LbApgroupcode = New System.Windows.Forms.Label
        Me.ComboAptype = New System.Windows.Forms.ComboBox
        Me.LbAptype = New System.Windows.Forms.Label
        Me.ComboAplevel = New System.Windows.Forms.ComboBox
        Me.LbAplevel = New System.Windows.Forms.Label
        Me.LbApcodeend = New System.Windows.Forms.Label
        Me.LbApcodebegin = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.LbMonth2 = New System.Windows.Forms.Label
        Me.ComboMonth2 = New System.Windows.Forms.ComboBox
        Me.BtnRefreshAp2 = New System.Windows.Forms.Button
        Me.ComboApgroupcode2 = New System.Windows.Forms.ComboBox
        Me.LbApgroupcode2 = New System.Windows.Forms.Label
        Me.ComboAptype2 = New System.Windows.Forms.ComboBox
        Me.LbAptype2 = New System.Windows.Forms.Label
        Me.ComboAplevel2 = New System.Windows.Forms.ComboBox
        Me.LbAplevel2 = New System.Windows.Forms.Label
        Me.LbApcodeend2 = New System.Windows.Forms.Label
        Me.LbApcodebegin2 = New System.Windows.Forms.Label
        Me.BtnSeekEnd2 = New System.Windows.Forms.Button
        Me.BtnSeekBegin2 = New System.Windows.Forms.Button
        Me.TxtMultiend2 = New System.Windows.Forms.TextBox
        Me.TxtMultibegin2 = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.BtnApgroupcode1 = New System.Windows.Forms.Button
        Me.ComboApgroupcode1 = New System.Windows.Forms.ComboBox
        Me.LbApgroupcode1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton12 = New System.Windows.Forms.RadioButton
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.RadioButton11 = New System.Windows.Forms.RadioButton
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip.SuspendLayout()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxConditionhead.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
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
        'ToolStripClear
        '
        Me.ToolStripClear.Image = CType(resources.GetObject("ToolStripClear.Image"), System.Drawing.Image)
        Me.ToolStripClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Size = New System.Drawing.Size(74, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)"
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Image = CType(resources.GetObject("ToolStripPrint.Image"), System.Drawing.Image)
        Me.ToolStripPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Size = New System.Drawing.Size(81, 28)
        Me.ToolStripPrint.Text = "พิมพ์ (F5)"
        Me.ToolStripPrint.ToolTipText = "พิมพ์ข้อมูล"
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripClear, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(874, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripDesign
        '
        Me.ToolStripDesign.Image = CType(resources.GetObject("ToolStripDesign.Image"), System.Drawing.Image)
        Me.ToolStripDesign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDesign.Name = "ToolStripDesign"
        Me.ToolStripDesign.Size = New System.Drawing.Size(97, 28)
        Me.ToolStripDesign.Text = "ออกแบบ (F6)"
        Me.ToolStripDesign.ToolTipText = "ออกแบบรายงาน"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'Apphoneext
        '
        Me.Apphoneext.Caption = "เบอร์ต่อ"
        Me.Apphoneext.FieldName = "Apphoneext"
        Me.Apphoneext.Name = "Apphoneext"
        Me.Apphoneext.Visible = True
        Me.Apphoneext.VisibleIndex = 2
        Me.Apphoneext.Width = 200
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'RepositoryItemCalcEdit3
        '
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        '
        'BtnSeekEnd
        '
        Me.BtnSeekEnd.Image = CType(resources.GetObject("BtnSeekEnd.Image"), System.Drawing.Image)
        Me.BtnSeekEnd.Location = New System.Drawing.Point(735, 47)
        Me.BtnSeekEnd.Name = "BtnSeekEnd"
        Me.BtnSeekEnd.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekEnd.TabIndex = 184
        Me.BtnSeekEnd.TabStop = False
        Me.BtnSeekEnd.UseVisualStyleBackColor = True
        '
        'BtnSeekBegin
        '
        Me.BtnSeekBegin.Image = CType(resources.GetObject("BtnSeekBegin.Image"), System.Drawing.Image)
        Me.BtnSeekBegin.Location = New System.Drawing.Point(735, 22)
        Me.BtnSeekBegin.Name = "BtnSeekBegin"
        Me.BtnSeekBegin.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekBegin.TabIndex = 183
        Me.BtnSeekBegin.TabStop = False
        Me.BtnSeekBegin.UseVisualStyleBackColor = True
        '
        'TxtMultiend
        '
        Me.TxtMultiend.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMultiend.Location = New System.Drawing.Point(575, 50)
        Me.TxtMultiend.Name = "TxtMultiend"
        Me.TxtMultiend.Size = New System.Drawing.Size(154, 20)
        Me.TxtMultiend.TabIndex = 3
        '
        'TxtMultibegin
        '
        Me.TxtMultibegin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMultibegin.Location = New System.Drawing.Point(575, 24)
        Me.TxtMultibegin.Name = "TxtMultibegin"
        Me.TxtMultibegin.Size = New System.Drawing.Size(154, 20)
        Me.TxtMultibegin.TabIndex = 2
        '
        'GroupBoxConditionhead
        '
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton3)
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton2)
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton1)
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton4)
        Me.GroupBoxConditionhead.Location = New System.Drawing.Point(6, 6)
        Me.GroupBoxConditionhead.Name = "GroupBoxConditionhead"
        Me.GroupBoxConditionhead.Size = New System.Drawing.Size(415, 499)
        Me.GroupBoxConditionhead.TabIndex = 176
        Me.GroupBoxConditionhead.TabStop = False
        Me.GroupBoxConditionhead.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(6, 68)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(239, 17)
        Me.RadioButton3.TabIndex = 8
        Me.RadioButton3.Text = "รายงานสรุปข้อมูลผู้จำหน่ายตามระดับผู้จำหน่าย"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(6, 45)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(202, 17)
        Me.RadioButton2.TabIndex = 7
        Me.RadioButton2.Text = "รายงานสรุปข้อมูลผู้จำหน่ายตามวันเกิด"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(6, 22)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(233, 17)
        Me.RadioButton1.TabIndex = 6
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "รายงานสรุปข้อมูลผู้จำหน่ายตามรหัสผู้จำหน่าย"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(6, 91)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(206, 17)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.Text = "รายงานสรุปข้อมูลผู้จำหน่ายตามประเภท"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(874, 540)
        Me.TabControl.TabIndex = 179
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.LbMonth)
        Me.TabPage1.Controls.Add(Me.ComboMonth)
        Me.TabPage1.Controls.Add(Me.BtnRefreshAp)
        Me.TabPage1.Controls.Add(Me.ComboApgroupcode)
        Me.TabPage1.Controls.Add(Me.LbApgroupcode)
        Me.TabPage1.Controls.Add(Me.ComboAptype)
        Me.TabPage1.Controls.Add(Me.LbAptype)
        Me.TabPage1.Controls.Add(Me.ComboAplevel)
        Me.TabPage1.Controls.Add(Me.LbAplevel)
        Me.TabPage1.Controls.Add(Me.LbApcodeend)
        Me.TabPage1.Controls.Add(Me.LbApcodebegin)
        Me.TabPage1.Controls.Add(Me.GroupBoxConditionhead)
        Me.TabPage1.Controls.Add(Me.BtnSeekEnd)
        Me.TabPage1.Controls.Add(Me.BtnSeekBegin)
        Me.TabPage1.Controls.Add(Me.TxtMultiend)
        Me.TabPage1.Controls.Add(Me.TxtMultibegin)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(866, 513)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "รายงานสรุปข้อมูลผู้จำหน่าย"
        '
        'LbMonth
        '
        Me.LbMonth.AutoSize = True
        Me.LbMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbMonth.Location = New System.Drawing.Point(472, 160)
        Me.LbMonth.Name = "LbMonth"
        Me.LbMonth.Size = New System.Drawing.Size(33, 13)
        Me.LbMonth.TabIndex = 233
        Me.LbMonth.Text = "เดือน"
        '
        'ComboMonth
        '
        Me.ComboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMonth.FormattingEnabled = True
        Me.ComboMonth.Items.AddRange(New Object() {"01 = มกราคม", "02 = กุมภาพันธ์", "03 = มีนาคม", "04 = เมษายน", "05 = พฤษภาคม", "06 = มิถุนายน", "07 = กรกฎาคม", "08 = สิงหาคม", "09 = กันยายน", "10 = ตุลาคม", "11 = พฤศจิกายน", "12 = ธันวาคม"})
        Me.ComboMonth.Location = New System.Drawing.Point(575, 157)
        Me.ComboMonth.Name = "ComboMonth"
        Me.ComboMonth.Size = New System.Drawing.Size(154, 21)
        Me.ComboMonth.TabIndex = 232
        '
        'BtnRefreshAp
        '
        Me.BtnRefreshAp.Image = CType(resources.GetObject("BtnRefreshAp.Image"), System.Drawing.Image)
        Me.BtnRefreshAp.Location = New System.Drawing.Point(735, 74)
        Me.BtnRefreshAp.Name = "BtnRefreshAp"
        Me.BtnRefreshAp.Size = New System.Drawing.Size(27, 23)
        Me.BtnRefreshAp.TabIndex = 228
        Me.BtnRefreshAp.TabStop = False
        Me.BtnRefreshAp.UseVisualStyleBackColor = True
        '
        'ComboApgroupcode
        '
        Me.ComboApgroupcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboApgroupcode.FormattingEnabled = True
        Me.ComboApgroupcode.Location = New System.Drawing.Point(575, 76)
        Me.ComboApgroupcode.Name = "ComboApgroupcode"
        Me.ComboApgroupcode.Size = New System.Drawing.Size(154, 21)
        Me.ComboApgroupcode.TabIndex = 226
        '
        'LbApgroupcode
        '
        Me.LbApgroupcode.AutoSize = True
        Me.LbApgroupcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApgroupcode.Location = New System.Drawing.Point(472, 79)
        Me.LbApgroupcode.Name = "LbApgroupcode"
        Me.LbApgroupcode.Size = New System.Drawing.Size(91, 13)
        Me.LbApgroupcode.TabIndex = 227
        Me.LbApgroupcode.Text = "รหัสกลุ่มผู้จำหน่าย"
        '
        'ComboAptype
        '
        Me.ComboAptype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboAptype.FormattingEnabled = True
        Me.ComboAptype.Items.AddRange(New Object() {"1 = บุคคลธรรมดา", "2 = องค์กรเอกชน", "3 = ราชการ", "4 = รัฐวิสาหกิจ", "5 = อื่นๆ"})
        Me.ComboAptype.Location = New System.Drawing.Point(575, 130)
        Me.ComboAptype.Name = "ComboAptype"
        Me.ComboAptype.Size = New System.Drawing.Size(154, 21)
        Me.ComboAptype.TabIndex = 224
        '
        'LbAptype
        '
        Me.LbAptype.AutoSize = True
        Me.LbAptype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAptype.Location = New System.Drawing.Point(472, 133)
        Me.LbAptype.Name = "LbAptype"
        Me.LbAptype.Size = New System.Drawing.Size(44, 13)
        Me.LbAptype.TabIndex = 225
        Me.LbAptype.Text = "ประเภท"
        '
        'ComboAplevel
        '
        Me.ComboAplevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboAplevel.FormattingEnabled = True
        Me.ComboAplevel.Items.AddRange(New Object() {"A = ดีมาก", "B = ดี", "C = ปานกลาง", "D = พอใช้", "E = แย่", "F = Black list"})
        Me.ComboAplevel.Location = New System.Drawing.Point(575, 103)
        Me.ComboAplevel.Name = "ComboAplevel"
        Me.ComboAplevel.Size = New System.Drawing.Size(154, 21)
        Me.ComboAplevel.TabIndex = 220
        '
        'LbAplevel
        '
        Me.LbAplevel.AutoSize = True
        Me.LbAplevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAplevel.Location = New System.Drawing.Point(472, 106)
        Me.LbAplevel.Name = "LbAplevel"
        Me.LbAplevel.Size = New System.Drawing.Size(77, 13)
        Me.LbAplevel.TabIndex = 221
        Me.LbAplevel.Text = "ระดับผู้จำหน่าย"
        '
        'LbApcodeend
        '
        Me.LbApcodeend.AutoSize = True
        Me.LbApcodeend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApcodeend.Location = New System.Drawing.Point(472, 50)
        Me.LbApcodeend.Name = "LbApcodeend"
        Me.LbApcodeend.Size = New System.Drawing.Size(38, 13)
        Me.LbApcodeend.TabIndex = 217
        Me.LbApcodeend.Text = "ถึงรหัส"
        Me.LbApcodeend.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbApcodebegin
        '
        Me.LbApcodebegin.AutoSize = True
        Me.LbApcodebegin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApcodebegin.Location = New System.Drawing.Point(472, 27)
        Me.LbApcodebegin.Name = "LbApcodebegin"
        Me.LbApcodebegin.Size = New System.Drawing.Size(71, 13)
        Me.LbApcodebegin.TabIndex = 203
        Me.LbApcodebegin.Text = "รหัสผู้จำหน่าย"
        Me.LbApcodebegin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.LbMonth2)
        Me.TabPage3.Controls.Add(Me.ComboMonth2)
        Me.TabPage3.Controls.Add(Me.BtnRefreshAp2)
        Me.TabPage3.Controls.Add(Me.ComboApgroupcode2)
        Me.TabPage3.Controls.Add(Me.LbApgroupcode2)
        Me.TabPage3.Controls.Add(Me.ComboAptype2)
        Me.TabPage3.Controls.Add(Me.LbAptype2)
        Me.TabPage3.Controls.Add(Me.ComboAplevel2)
        Me.TabPage3.Controls.Add(Me.LbAplevel2)
        Me.TabPage3.Controls.Add(Me.LbApcodeend2)
        Me.TabPage3.Controls.Add(Me.LbApcodebegin2)
        Me.TabPage3.Controls.Add(Me.BtnSeekEnd2)
        Me.TabPage3.Controls.Add(Me.BtnSeekBegin2)
        Me.TabPage3.Controls.Add(Me.TxtMultiend2)
        Me.TabPage3.Controls.Add(Me.TxtMultibegin2)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.ImageIndex = 1
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(866, 513)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "รายงานรายละเอียดข้อมูลผู้จำหน่าย"
        '
        'LbMonth2
        '
        Me.LbMonth2.AutoSize = True
        Me.LbMonth2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbMonth2.Location = New System.Drawing.Point(472, 160)
        Me.LbMonth2.Name = "LbMonth2"
        Me.LbMonth2.Size = New System.Drawing.Size(33, 13)
        Me.LbMonth2.TabIndex = 248
        Me.LbMonth2.Text = "เดือน"
        '
        'ComboMonth2
        '
        Me.ComboMonth2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMonth2.FormattingEnabled = True
        Me.ComboMonth2.Items.AddRange(New Object() {"01 = มกราคม", "02 = กุมภาพันธ์", "03 = มีนาคม", "04 = เมษายน", "05 = พฤษภาคม", "06 = มิถุนายน", "07 = กรกฎาคม", "08 = สิงหาคม", "09 = กันยายน", "10 = ตุลาคม", "11 = พฤศจิกายน", "12 = ธันวาคม"})
        Me.ComboMonth2.Location = New System.Drawing.Point(575, 157)
        Me.ComboMonth2.Name = "ComboMonth2"
        Me.ComboMonth2.Size = New System.Drawing.Size(154, 21)
        Me.ComboMonth2.TabIndex = 247
        '
        'BtnRefreshAp2
        '
        Me.BtnRefreshAp2.Image = CType(resources.GetObject("BtnRefreshAp2.Image"), System.Drawing.Image)
        Me.BtnRefreshAp2.Location = New System.Drawing.Point(735, 74)
        Me.BtnRefreshAp2.Name = "BtnRefreshAp2"
        Me.BtnRefreshAp2.Size = New System.Drawing.Size(27, 23)
        Me.BtnRefreshAp2.TabIndex = 246
        Me.BtnRefreshAp2.TabStop = False
        Me.BtnRefreshAp2.UseVisualStyleBackColor = True
        '
        'ComboApgroupcode2
        '
        Me.ComboApgroupcode2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboApgroupcode2.FormattingEnabled = True
        Me.ComboApgroupcode2.Location = New System.Drawing.Point(575, 76)
        Me.ComboApgroupcode2.Name = "ComboApgroupcode2"
        Me.ComboApgroupcode2.Size = New System.Drawing.Size(154, 21)
        Me.ComboApgroupcode2.TabIndex = 244
        '
        'LbApgroupcode2
        '
        Me.LbApgroupcode2.AutoSize = True
        Me.LbApgroupcode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApgroupcode2.Location = New System.Drawing.Point(472, 79)
        Me.LbApgroupcode2.Name = "LbApgroupcode2"
        Me.LbApgroupcode2.Size = New System.Drawing.Size(91, 13)
        Me.LbApgroupcode2.TabIndex = 245
        Me.LbApgroupcode2.Text = "รหัสกลุ่มผู้จำหน่าย"
        '
        'ComboAptype2
        '
        Me.ComboAptype2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboAptype2.FormattingEnabled = True
        Me.ComboAptype2.Items.AddRange(New Object() {"1 = บุคคลธรรมดา", "2 = องค์กรเอกชน", "3 = ราชการ", "4 = รัฐวิสาหกิจ", "5 = อื่นๆ"})
        Me.ComboAptype2.Location = New System.Drawing.Point(575, 130)
        Me.ComboAptype2.Name = "ComboAptype2"
        Me.ComboAptype2.Size = New System.Drawing.Size(154, 21)
        Me.ComboAptype2.TabIndex = 242
        '
        'LbAptype2
        '
        Me.LbAptype2.AutoSize = True
        Me.LbAptype2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAptype2.Location = New System.Drawing.Point(472, 133)
        Me.LbAptype2.Name = "LbAptype2"
        Me.LbAptype2.Size = New System.Drawing.Size(44, 13)
        Me.LbAptype2.TabIndex = 243
        Me.LbAptype2.Text = "ประเภท"
        '
        'ComboAplevel2
        '
        Me.ComboAplevel2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboAplevel2.FormattingEnabled = True
        Me.ComboAplevel2.Items.AddRange(New Object() {"A = ดีมาก", "B = ดี", "C = ปานกลาง", "D = พอใช้", "E = แย่", "F = Black list"})
        Me.ComboAplevel2.Location = New System.Drawing.Point(575, 103)
        Me.ComboAplevel2.Name = "ComboAplevel2"
        Me.ComboAplevel2.Size = New System.Drawing.Size(154, 21)
        Me.ComboAplevel2.TabIndex = 240
        '
        'LbAplevel2
        '
        Me.LbAplevel2.AutoSize = True
        Me.LbAplevel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAplevel2.Location = New System.Drawing.Point(472, 106)
        Me.LbAplevel2.Name = "LbAplevel2"
        Me.LbAplevel2.Size = New System.Drawing.Size(77, 13)
        Me.LbAplevel2.TabIndex = 241
        Me.LbAplevel2.Text = "ระดับผู้จำหน่าย"
        '
        'LbApcodeend2
        '
        Me.LbApcodeend2.AutoSize = True
        Me.LbApcodeend2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApcodeend2.Location = New System.Drawing.Point(472, 50)
        Me.LbApcodeend2.Name = "LbApcodeend2"
        Me.LbApcodeend2.Size = New System.Drawing.Size(38, 13)
        Me.LbApcodeend2.TabIndex = 239
        Me.LbApcodeend2.Text = "ถึงรหัส"
        Me.LbApcodeend2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbApcodebegin2
        '
        Me.LbApcodebegin2.AutoSize = True
        Me.LbApcodebegin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApcodebegin2.Location = New System.Drawing.Point(472, 27)
        Me.LbApcodebegin2.Name = "LbApcodebegin2"
        Me.LbApcodebegin2.Size = New System.Drawing.Size(71, 13)
        Me.LbApcodebegin2.TabIndex = 238
        Me.LbApcodebegin2.Text = "รหัสผู้จำหน่าย"
        Me.LbApcodebegin2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnSeekEnd2
        '
        Me.BtnSeekEnd2.Image = CType(resources.GetObject("BtnSeekEnd2.Image"), System.Drawing.Image)
        Me.BtnSeekEnd2.Location = New System.Drawing.Point(735, 47)
        Me.BtnSeekEnd2.Name = "BtnSeekEnd2"
        Me.BtnSeekEnd2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekEnd2.TabIndex = 237
        Me.BtnSeekEnd2.TabStop = False
        Me.BtnSeekEnd2.UseVisualStyleBackColor = True
        '
        'BtnSeekBegin2
        '
        Me.BtnSeekBegin2.Image = CType(resources.GetObject("BtnSeekBegin2.Image"), System.Drawing.Image)
        Me.BtnSeekBegin2.Location = New System.Drawing.Point(735, 22)
        Me.BtnSeekBegin2.Name = "BtnSeekBegin2"
        Me.BtnSeekBegin2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekBegin2.TabIndex = 236
        Me.BtnSeekBegin2.TabStop = False
        Me.BtnSeekBegin2.UseVisualStyleBackColor = True
        '
        'TxtMultiend2
        '
        Me.TxtMultiend2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMultiend2.Location = New System.Drawing.Point(575, 50)
        Me.TxtMultiend2.Name = "TxtMultiend2"
        Me.TxtMultiend2.Size = New System.Drawing.Size(154, 20)
        Me.TxtMultiend2.TabIndex = 235
        '
        'TxtMultibegin2
        '
        Me.TxtMultibegin2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMultibegin2.Location = New System.Drawing.Point(575, 24)
        Me.TxtMultibegin2.Name = "TxtMultibegin2"
        Me.TxtMultibegin2.Size = New System.Drawing.Size(154, 20)
        Me.TxtMultibegin2.TabIndex = 234
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton5)
        Me.GroupBox2.Controls.Add(Me.RadioButton8)
        Me.GroupBox2.Controls.Add(Me.RadioButton6)
        Me.GroupBox2.Controls.Add(Me.RadioButton7)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(415, 499)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Checked = True
        Me.RadioButton5.Location = New System.Drawing.Point(6, 22)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(267, 17)
        Me.RadioButton5.TabIndex = 12
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "รายงานรายละเอียดข้อมูลรายชื่อผู้ติดต่อของผู้จำหน่าย"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(6, 91)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(319, 17)
        Me.RadioButton8.TabIndex = 14
        Me.RadioButton8.Text = "รายงานรายละเอียดข้อมูลรายชื่อผู้ติดต่อของผู้จำหน่ายตามวันเกิด"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(6, 45)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(323, 17)
        Me.RadioButton6.TabIndex = 11
        Me.RadioButton6.Text = "รายงานรายละเอียดข้อมูลรายชื่อผู้ติดต่อของผู้จำหน่ายตามประเภท"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(6, 68)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(311, 17)
        Me.RadioButton7.TabIndex = 13
        Me.RadioButton7.Text = "รายงานรายละเอียดข้อมูลรายชื่อผู้ติดต่อของผู้จำหน่ายตามระดับ"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.BtnApgroupcode1)
        Me.TabPage2.Controls.Add(Me.ComboApgroupcode1)
        Me.TabPage2.Controls.Add(Me.LbApgroupcode1)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.ImageIndex = 2
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(866, 513)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "รายงานเชิงวิเคราะห์ข้อมูลผู้จำหน่าย"
        '
        'BtnApgroupcode1
        '
        Me.BtnApgroupcode1.Image = CType(resources.GetObject("BtnApgroupcode1.Image"), System.Drawing.Image)
        Me.BtnApgroupcode1.Location = New System.Drawing.Point(748, 28)
        Me.BtnApgroupcode1.Name = "BtnApgroupcode1"
        Me.BtnApgroupcode1.Size = New System.Drawing.Size(27, 23)
        Me.BtnApgroupcode1.TabIndex = 231
        Me.BtnApgroupcode1.TabStop = False
        Me.BtnApgroupcode1.UseVisualStyleBackColor = True
        '
        'ComboApgroupcode1
        '
        Me.ComboApgroupcode1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboApgroupcode1.FormattingEnabled = True
        Me.ComboApgroupcode1.Location = New System.Drawing.Point(588, 30)
        Me.ComboApgroupcode1.Name = "ComboApgroupcode1"
        Me.ComboApgroupcode1.Size = New System.Drawing.Size(154, 21)
        Me.ComboApgroupcode1.TabIndex = 229
        '
        'LbApgroupcode1
        '
        Me.LbApgroupcode1.AutoSize = True
        Me.LbApgroupcode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbApgroupcode1.Location = New System.Drawing.Point(485, 33)
        Me.LbApgroupcode1.Name = "LbApgroupcode1"
        Me.LbApgroupcode1.Size = New System.Drawing.Size(91, 13)
        Me.LbApgroupcode1.TabIndex = 230
        Me.LbApgroupcode1.Text = "รหัสกลุ่มผู้จำหน่าย"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton12)
        Me.GroupBox1.Controls.Add(Me.RadioButton10)
        Me.GroupBox1.Controls.Add(Me.RadioButton9)
        Me.GroupBox1.Controls.Add(Me.RadioButton11)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(415, 499)
        Me.GroupBox1.TabIndex = 177
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(6, 93)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(323, 17)
        Me.RadioButton12.TabIndex = 10
        Me.RadioButton12.Text = "รายงานเชิงวิเคราะห์ข้อมูลรายชื่อผู้ติดต่อของผู้จำหน่ายตามวันเกิด"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(6, 47)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(278, 17)
        Me.RadioButton10.TabIndex = 8
        Me.RadioButton10.Text = "รายงานเชิงวิเคราะห์ข้อมูลผู้จำหน่ายตามระดับผู้จำหน่าย"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Checked = True
        Me.RadioButton9.Location = New System.Drawing.Point(6, 24)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(241, 17)
        Me.RadioButton9.TabIndex = 7
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "รายงานเชิงวิเคราะห์ข้อมูลผู้จำหน่ายตามวันเกิด"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(6, 70)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(245, 17)
        Me.RadioButton11.TabIndex = 1
        Me.RadioButton11.Text = "รายงานเชิงวิเคราะห์ข้อมูลผู้จำหน่ายตามประเภท"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        Me.ImageList.Images.SetKeyName(1, "press.png")
        Me.ImageList.Images.SetKeyName(2, "cubes_yellow.png")
        '
        'Frm_repapcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_repapcode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "รายงานข้อมูลผู้จำหน่าย"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxConditionhead.ResumeLayout(False)
        Me.GroupBoxConditionhead.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

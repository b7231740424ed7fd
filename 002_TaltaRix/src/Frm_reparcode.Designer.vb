Partial Class Frm_reparcode
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_reparcode))
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.BtnSeek2 = New System.Windows.Forms.Button()
        Me.TxtCodeend = New System.Windows.Forms.TextBox()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.TxtCodebegin = New System.Windows.Forms.TextBox()
        Me.ComboMonth = New System.Windows.Forms.ComboBox()
        Me.ComboArlevel = New System.Windows.Forms.ComboBox()
        Me.ComboArtype = New System.Windows.Forms.ComboBox()
        Me.ComboArsex = New System.Windows.Forms.ComboBox()
        Me.ComboArpricetype = New System.Windows.Forms.ComboBox()
        Me.LbArprice = New System.Windows.Forms.Label()
        Me.LbArtype = New System.Windows.Forms.Label()
        Me.LbSex = New System.Windows.Forms.Label()
        Me.LbBirthday = New System.Windows.Forms.Label()
        Me.LbArlevel = New System.Windows.Forms.Label()
        Me.LbArgroupcode = New System.Windows.Forms.Label()
        Me.BtnSeek1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TxtCodebegin2 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.LbArPrice2 = New System.Windows.Forms.Label()
        Me.ComboMonth2 = New System.Windows.Forms.ComboBox()
        Me.BtnSeek4 = New System.Windows.Forms.Button()
        Me.TxtCodeend2 = New System.Windows.Forms.TextBox()
        Me.ComboArlevel2 = New System.Windows.Forms.ComboBox()
        Me.LbArgroupcode2 = New System.Windows.Forms.Label()
        Me.BtnSeek3 = New System.Windows.Forms.Button()
        Me.ComboArtype2 = New System.Windows.Forms.ComboBox()
        Me.LbArlevel2 = New System.Windows.Forms.Label()
        Me.LbCode3 = New System.Windows.Forms.Label()
        Me.ComboArsex2 = New System.Windows.Forms.ComboBox()
        Me.LbBirthday2 = New System.Windows.Forms.Label()
        Me.LbCode2 = New System.Windows.Forms.Label()
        Me.ComboArpricetype2 = New System.Windows.Forms.ComboBox()
        Me.LbSex2 = New System.Windows.Forms.Label()
        Me.LbArtype2 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButton20 = New System.Windows.Forms.RadioButton()
        Me.RadioButton19 = New System.Windows.Forms.RadioButton()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.RadioButton7)
        Me.GroupBox.Controls.Add(Me.RadioButton6)
        Me.GroupBox.Controls.Add(Me.RadioButton5)
        Me.GroupBox.Controls.Add(Me.RadioButton9)
        Me.GroupBox.Controls.Add(Me.RadioButton8)
        Me.GroupBox.Controls.Add(Me.RadioButton4)
        Me.GroupBox.Controls.Add(Me.RadioButton3)
        Me.GroupBox.Controls.Add(Me.RadioButton2)
        Me.GroupBox.Controls.Add(Me.RadioButton1)
        Me.GroupBox.Location = New System.Drawing.Point(7, 6)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(416, 502)
        Me.GroupBox.TabIndex = 141
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(12, 162)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(198, 17)
        Me.RadioButton7.TabIndex = 9
        Me.RadioButton7.Text = "รายงานสรุปรายชื่อลูกค้าตามราคาที่ใช้"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(12, 139)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(192, 17)
        Me.RadioButton6.TabIndex = 8
        Me.RadioButton6.Text = "รายงานสรุปรายชื่อลูกค้าตามประเภท"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(12, 116)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(176, 17)
        Me.RadioButton5.TabIndex = 7
        Me.RadioButton5.Text = "รายงานสรุปรายชื่อลูกค้าตามเพศ"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(12, 208)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(100, 17)
        Me.RadioButton9.TabIndex = 6
        Me.RadioButton9.Text = "พิมพ์บัตรสมาชิก"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(12, 185)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(136, 17)
        Me.RadioButton8.TabIndex = 5
        Me.RadioButton8.Text = "พิมพ์จ่าหน้าซองจดหมาย"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(12, 93)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(188, 17)
        Me.RadioButton4.TabIndex = 4
        Me.RadioButton4.Text = "รายงานสรุปรายชื่อลูกค้าตามวันเกิด"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(12, 70)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(180, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "รายงานสรุปรายชื่อลูกค้าตามระดับ"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(12, 47)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(175, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "รายงานสรุปรายชื่อลูกค้าตามกลุ่ม"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(174, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "รายงานสรุปรายชื่อลูกค้าตามรหัส"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'BtnSeek2
        '
        Me.BtnSeek2.Image = CType(resources.GetObject("BtnSeek2.Image"), System.Drawing.Image)
        Me.BtnSeek2.Location = New System.Drawing.Point(751, 54)
        Me.BtnSeek2.Name = "BtnSeek2"
        Me.BtnSeek2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek2.TabIndex = 151
        Me.BtnSeek2.TabStop = False
        Me.BtnSeek2.UseVisualStyleBackColor = True
        '
        'TxtCodeend
        '
        Me.TxtCodeend.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodeend.Location = New System.Drawing.Point(617, 55)
        Me.TxtCodeend.MaxLength = 15
        Me.TxtCodeend.Name = "TxtCodeend"
        Me.TxtCodeend.Size = New System.Drawing.Size(128, 20)
        Me.TxtCodeend.TabIndex = 150
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator3, Me.ToolStripClear, Me.ToolStripSeparator4, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(874, 31)
        Me.ToolStrip.TabIndex = 143
        Me.ToolStrip.Text = "เพิ่ม"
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
        'ToolStripDesign
        '
        Me.ToolStripDesign.Image = CType(resources.GetObject("ToolStripDesign.Image"), System.Drawing.Image)
        Me.ToolStripDesign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDesign.Name = "ToolStripDesign"
        Me.ToolStripDesign.Size = New System.Drawing.Size(97, 28)
        Me.ToolStripDesign.Text = "ออกแบบ (F6)"
        Me.ToolStripDesign.ToolTipText = "ออกแบบรายงาน"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 31)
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
        'TxtCodebegin
        '
        Me.TxtCodebegin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodebegin.Location = New System.Drawing.Point(617, 29)
        Me.TxtCodebegin.MaxLength = 15
        Me.TxtCodebegin.Name = "TxtCodebegin"
        Me.TxtCodebegin.Size = New System.Drawing.Size(128, 20)
        Me.TxtCodebegin.TabIndex = 3
        '
        'ComboMonth
        '
        Me.ComboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMonth.FormattingEnabled = True
        Me.ComboMonth.Items.AddRange(New Object() {"01 = มกราคม", "02 = กุมภาพันธ์", "03 = มีนาคม", "04 = เมษายน", "05 = พฤษภาคม", "06 = มิถุนายน", "07 = กรกฎาคม", "08 = สิงหาคม", "09 = กันยายน", "10 = ตุลาคม", "11 = พฤศจิกายน", "12 = ธันวาคม"})
        Me.ComboMonth.Location = New System.Drawing.Point(617, 29)
        Me.ComboMonth.Name = "ComboMonth"
        Me.ComboMonth.Size = New System.Drawing.Size(128, 21)
        Me.ComboMonth.TabIndex = 559
        '
        'ComboArlevel
        '
        Me.ComboArlevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArlevel.FormattingEnabled = True
        Me.ComboArlevel.Items.AddRange(New Object() {"A = ดีมาก", "B = ดี", "C = ปานกลาง", "D = แย่", "F = Black List"})
        Me.ComboArlevel.Location = New System.Drawing.Point(617, 29)
        Me.ComboArlevel.Name = "ComboArlevel"
        Me.ComboArlevel.Size = New System.Drawing.Size(128, 21)
        Me.ComboArlevel.TabIndex = 558
        '
        'ComboArtype
        '
        Me.ComboArtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArtype.FormattingEnabled = True
        Me.ComboArtype.Items.AddRange(New Object() {"1 = บุคคลธรรมดา", "2 = องค์กรเอกชน", "3 = ราชการ", "4 = รัฐวิสาหกิจ", "5 = อื่นๆ"})
        Me.ComboArtype.Location = New System.Drawing.Point(617, 29)
        Me.ComboArtype.Name = "ComboArtype"
        Me.ComboArtype.Size = New System.Drawing.Size(128, 21)
        Me.ComboArtype.TabIndex = 556
        '
        'ComboArsex
        '
        Me.ComboArsex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArsex.FormattingEnabled = True
        Me.ComboArsex.Items.AddRange(New Object() {"N = ไม่ระบุ", "M = ชาย", "F = หญิง"})
        Me.ComboArsex.Location = New System.Drawing.Point(617, 29)
        Me.ComboArsex.Name = "ComboArsex"
        Me.ComboArsex.Size = New System.Drawing.Size(128, 21)
        Me.ComboArsex.TabIndex = 555
        '
        'ComboArpricetype
        '
        Me.ComboArpricetype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArpricetype.FormattingEnabled = True
        Me.ComboArpricetype.Items.AddRange(New Object() {"A", "B", "C", "D", "E"})
        Me.ComboArpricetype.Location = New System.Drawing.Point(617, 29)
        Me.ComboArpricetype.Name = "ComboArpricetype"
        Me.ComboArpricetype.Size = New System.Drawing.Size(128, 21)
        Me.ComboArpricetype.TabIndex = 554
        '
        'LbArprice
        '
        Me.LbArprice.AutoSize = True
        Me.LbArprice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArprice.Location = New System.Drawing.Point(526, 32)
        Me.LbArprice.Name = "LbArprice"
        Me.LbArprice.Size = New System.Drawing.Size(50, 13)
        Me.LbArprice.TabIndex = 160
        Me.LbArprice.Text = "ราคาที่ใช้"
        '
        'LbArtype
        '
        Me.LbArtype.AutoSize = True
        Me.LbArtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtype.Location = New System.Drawing.Point(526, 32)
        Me.LbArtype.Name = "LbArtype"
        Me.LbArtype.Size = New System.Drawing.Size(69, 13)
        Me.LbArtype.TabIndex = 159
        Me.LbArtype.Text = "ประเภทลูกค้า"
        '
        'LbSex
        '
        Me.LbSex.AutoSize = True
        Me.LbSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbSex.Location = New System.Drawing.Point(526, 32)
        Me.LbSex.Name = "LbSex"
        Me.LbSex.Size = New System.Drawing.Size(28, 13)
        Me.LbSex.TabIndex = 158
        Me.LbSex.Text = "เพศ"
        '
        'LbBirthday
        '
        Me.LbBirthday.AutoSize = True
        Me.LbBirthday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBirthday.Location = New System.Drawing.Point(526, 32)
        Me.LbBirthday.Name = "LbBirthday"
        Me.LbBirthday.Size = New System.Drawing.Size(62, 13)
        Me.LbBirthday.TabIndex = 157
        Me.LbBirthday.Text = "ประจำเดือน"
        '
        'LbArlevel
        '
        Me.LbArlevel.AutoSize = True
        Me.LbArlevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArlevel.Location = New System.Drawing.Point(526, 32)
        Me.LbArlevel.Name = "LbArlevel"
        Me.LbArlevel.Size = New System.Drawing.Size(57, 13)
        Me.LbArlevel.TabIndex = 156
        Me.LbArlevel.Text = "ระดับลูกค้า"
        '
        'LbArgroupcode
        '
        Me.LbArgroupcode.AutoSize = True
        Me.LbArgroupcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArgroupcode.Location = New System.Drawing.Point(526, 32)
        Me.LbArgroupcode.Name = "LbArgroupcode"
        Me.LbArgroupcode.Size = New System.Drawing.Size(71, 13)
        Me.LbArgroupcode.TabIndex = 155
        Me.LbArgroupcode.Text = "รหัสกลุ่มลูกค้า"
        '
        'BtnSeek1
        '
        Me.BtnSeek1.Image = CType(resources.GetObject("BtnSeek1.Image"), System.Drawing.Image)
        Me.BtnSeek1.Location = New System.Drawing.Point(751, 27)
        Me.BtnSeek1.Name = "BtnSeek1"
        Me.BtnSeek1.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek1.TabIndex = 142
        Me.BtnSeek1.TabStop = False
        Me.BtnSeek1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(526, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 140
        Me.Label2.Text = "ถึงรหัส"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(526, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 138
        Me.Label1.Text = "ตั้งแต่รหัส"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(793, 524)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 46)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 144
        Me.PictureBox1.TabStop = False
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(874, 540)
        Me.TabControl.TabIndex = 392
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.TxtCodebegin)
        Me.TabPage1.Controls.Add(Me.GroupBox)
        Me.TabPage1.Controls.Add(Me.LbArprice)
        Me.TabPage1.Controls.Add(Me.ComboMonth)
        Me.TabPage1.Controls.Add(Me.TxtCodeend)
        Me.TabPage1.Controls.Add(Me.BtnSeek1)
        Me.TabPage1.Controls.Add(Me.ComboArlevel)
        Me.TabPage1.Controls.Add(Me.BtnSeek2)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.ComboArtype)
        Me.TabPage1.Controls.Add(Me.LbArgroupcode)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.ComboArsex)
        Me.TabPage1.Controls.Add(Me.LbArlevel)
        Me.TabPage1.Controls.Add(Me.LbBirthday)
        Me.TabPage1.Controls.Add(Me.ComboArpricetype)
        Me.TabPage1.Controls.Add(Me.LbSex)
        Me.TabPage1.Controls.Add(Me.LbArtype)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(866, 513)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "รายงานสรุป"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.TxtCodebegin2)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.LbArPrice2)
        Me.TabPage2.Controls.Add(Me.ComboMonth2)
        Me.TabPage2.Controls.Add(Me.BtnSeek4)
        Me.TabPage2.Controls.Add(Me.TxtCodeend2)
        Me.TabPage2.Controls.Add(Me.ComboArlevel2)
        Me.TabPage2.Controls.Add(Me.LbArgroupcode2)
        Me.TabPage2.Controls.Add(Me.BtnSeek3)
        Me.TabPage2.Controls.Add(Me.ComboArtype2)
        Me.TabPage2.Controls.Add(Me.LbArlevel2)
        Me.TabPage2.Controls.Add(Me.LbCode3)
        Me.TabPage2.Controls.Add(Me.ComboArsex2)
        Me.TabPage2.Controls.Add(Me.LbBirthday2)
        Me.TabPage2.Controls.Add(Me.LbCode2)
        Me.TabPage2.Controls.Add(Me.ComboArpricetype2)
        Me.TabPage2.Controls.Add(Me.LbSex2)
        Me.TabPage2.Controls.Add(Me.LbArtype2)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(866, 513)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "รายงานรายละเอียด"
        '
        'TxtCodebegin2
        '
        Me.TxtCodebegin2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodebegin2.Location = New System.Drawing.Point(617, 29)
        Me.TxtCodebegin2.MaxLength = 15
        Me.TxtCodebegin2.Name = "TxtCodebegin2"
        Me.TxtCodebegin2.Size = New System.Drawing.Size(128, 20)
        Me.TxtCodebegin2.TabIndex = 560
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton16)
        Me.GroupBox2.Controls.Add(Me.RadioButton15)
        Me.GroupBox2.Controls.Add(Me.RadioButton14)
        Me.GroupBox2.Controls.Add(Me.RadioButton13)
        Me.GroupBox2.Controls.Add(Me.RadioButton12)
        Me.GroupBox2.Controls.Add(Me.RadioButton11)
        Me.GroupBox2.Controls.Add(Me.RadioButton10)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(416, 502)
        Me.GroupBox2.TabIndex = 143
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(12, 162)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(233, 17)
        Me.RadioButton16.TabIndex = 16
        Me.RadioButton16.Text = "รายงานรายละเอียดรายชื่อลูกค้าตามราคาที่ใช้"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(12, 139)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(227, 17)
        Me.RadioButton15.TabIndex = 15
        Me.RadioButton15.Text = "รายงานรายละเอียดรายชื่อลูกค้าตามประเภท"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(12, 116)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(211, 17)
        Me.RadioButton14.TabIndex = 14
        Me.RadioButton14.Text = "รายงานรายละเอียดรายชื่อลูกค้าตามเพศ"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(12, 93)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(223, 17)
        Me.RadioButton13.TabIndex = 13
        Me.RadioButton13.Text = "รายงานรายละเอียดรายชื่อลูกค้าตามวันเกิด"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(12, 70)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(215, 17)
        Me.RadioButton12.TabIndex = 12
        Me.RadioButton12.Text = "รายงานรายละเอียดรายชื่อลูกค้าตามระดับ"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(12, 47)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(210, 17)
        Me.RadioButton11.TabIndex = 11
        Me.RadioButton11.Text = "รายงานรายละเอียดรายชื่อลูกค้าตามกลุ่ม"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Checked = True
        Me.RadioButton10.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(209, 17)
        Me.RadioButton10.TabIndex = 10
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "รายงานรายละเอียดรายชื่อลูกค้าตามรหัส"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'LbArPrice2
        '
        Me.LbArPrice2.AutoSize = True
        Me.LbArPrice2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArPrice2.Location = New System.Drawing.Point(526, 32)
        Me.LbArPrice2.Name = "LbArPrice2"
        Me.LbArPrice2.Size = New System.Drawing.Size(50, 13)
        Me.LbArPrice2.TabIndex = 571
        Me.LbArPrice2.Text = "ราคาที่ใช้"
        '
        'ComboMonth2
        '
        Me.ComboMonth2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMonth2.FormattingEnabled = True
        Me.ComboMonth2.Items.AddRange(New Object() {"01 = มกราคม", "02 = กุมภาพันธ์", "03 = มีนาคม", "04 = เมษายน", "05 = พฤษภาคม", "06 = มิถุนายน", "07 = กรกฎาคม", "08 = สิงหาคม", "09 = กันยายน", "10 = ตุลาคม", "11 = พฤศจิกายน", "12 = ธันวาคม"})
        Me.ComboMonth2.Location = New System.Drawing.Point(617, 29)
        Me.ComboMonth2.Name = "ComboMonth2"
        Me.ComboMonth2.Size = New System.Drawing.Size(128, 21)
        Me.ComboMonth2.TabIndex = 576
        '
        'BtnSeek4
        '
        Me.BtnSeek4.Image = CType(resources.GetObject("BtnSeek4.Image"), System.Drawing.Image)
        Me.BtnSeek4.Location = New System.Drawing.Point(751, 54)
        Me.BtnSeek4.Name = "BtnSeek4"
        Me.BtnSeek4.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek4.TabIndex = 565
        Me.BtnSeek4.TabStop = False
        Me.BtnSeek4.UseVisualStyleBackColor = True
        '
        'TxtCodeend2
        '
        Me.TxtCodeend2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodeend2.Location = New System.Drawing.Point(617, 55)
        Me.TxtCodeend2.MaxLength = 15
        Me.TxtCodeend2.Name = "TxtCodeend2"
        Me.TxtCodeend2.Size = New System.Drawing.Size(128, 20)
        Me.TxtCodeend2.TabIndex = 564
        '
        'ComboArlevel2
        '
        Me.ComboArlevel2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArlevel2.FormattingEnabled = True
        Me.ComboArlevel2.Items.AddRange(New Object() {"A = ดีมาก", "B = ดี", "C = ปานกลาง", "D = แย่", "F = Black List"})
        Me.ComboArlevel2.Location = New System.Drawing.Point(617, 29)
        Me.ComboArlevel2.Name = "ComboArlevel2"
        Me.ComboArlevel2.Size = New System.Drawing.Size(128, 21)
        Me.ComboArlevel2.TabIndex = 575
        '
        'LbArgroupcode2
        '
        Me.LbArgroupcode2.AutoSize = True
        Me.LbArgroupcode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArgroupcode2.Location = New System.Drawing.Point(526, 32)
        Me.LbArgroupcode2.Name = "LbArgroupcode2"
        Me.LbArgroupcode2.Size = New System.Drawing.Size(71, 13)
        Me.LbArgroupcode2.TabIndex = 566
        Me.LbArgroupcode2.Text = "รหัสกลุ่มลูกค้า"
        '
        'BtnSeek3
        '
        Me.BtnSeek3.Image = CType(resources.GetObject("BtnSeek3.Image"), System.Drawing.Image)
        Me.BtnSeek3.Location = New System.Drawing.Point(751, 27)
        Me.BtnSeek3.Name = "BtnSeek3"
        Me.BtnSeek3.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek3.TabIndex = 563
        Me.BtnSeek3.TabStop = False
        Me.BtnSeek3.UseVisualStyleBackColor = True
        '
        'ComboArtype2
        '
        Me.ComboArtype2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArtype2.FormattingEnabled = True
        Me.ComboArtype2.Items.AddRange(New Object() {"1 = บุคคลธรรมดา", "2 = องค์กรเอกชน", "3 = ราชการ", "4 = รัฐวิสาหกิจ", "5 = อื่นๆ"})
        Me.ComboArtype2.Location = New System.Drawing.Point(617, 29)
        Me.ComboArtype2.Name = "ComboArtype2"
        Me.ComboArtype2.Size = New System.Drawing.Size(128, 21)
        Me.ComboArtype2.TabIndex = 574
        '
        'LbArlevel2
        '
        Me.LbArlevel2.AutoSize = True
        Me.LbArlevel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArlevel2.Location = New System.Drawing.Point(526, 32)
        Me.LbArlevel2.Name = "LbArlevel2"
        Me.LbArlevel2.Size = New System.Drawing.Size(57, 13)
        Me.LbArlevel2.TabIndex = 567
        Me.LbArlevel2.Text = "ระดับลูกค้า"
        '
        'LbCode3
        '
        Me.LbCode3.AutoSize = True
        Me.LbCode3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCode3.Location = New System.Drawing.Point(526, 58)
        Me.LbCode3.Name = "LbCode3"
        Me.LbCode3.Size = New System.Drawing.Size(38, 13)
        Me.LbCode3.TabIndex = 562
        Me.LbCode3.Text = "ถึงรหัส"
        '
        'ComboArsex2
        '
        Me.ComboArsex2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArsex2.FormattingEnabled = True
        Me.ComboArsex2.Items.AddRange(New Object() {"N = ไม่ระบุ", "M = ชาย", "F = หญิง"})
        Me.ComboArsex2.Location = New System.Drawing.Point(617, 29)
        Me.ComboArsex2.Name = "ComboArsex2"
        Me.ComboArsex2.Size = New System.Drawing.Size(128, 21)
        Me.ComboArsex2.TabIndex = 573
        '
        'LbBirthday2
        '
        Me.LbBirthday2.AutoSize = True
        Me.LbBirthday2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBirthday2.Location = New System.Drawing.Point(526, 32)
        Me.LbBirthday2.Name = "LbBirthday2"
        Me.LbBirthday2.Size = New System.Drawing.Size(62, 13)
        Me.LbBirthday2.TabIndex = 568
        Me.LbBirthday2.Text = "ประจำเดือน"
        '
        'LbCode2
        '
        Me.LbCode2.AutoSize = True
        Me.LbCode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCode2.Location = New System.Drawing.Point(526, 32)
        Me.LbCode2.Name = "LbCode2"
        Me.LbCode2.Size = New System.Drawing.Size(53, 13)
        Me.LbCode2.TabIndex = 561
        Me.LbCode2.Text = "ตั้งแต่รหัส"
        '
        'ComboArpricetype2
        '
        Me.ComboArpricetype2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArpricetype2.FormattingEnabled = True
        Me.ComboArpricetype2.Items.AddRange(New Object() {"A", "B", "C", "D", "E"})
        Me.ComboArpricetype2.Location = New System.Drawing.Point(617, 29)
        Me.ComboArpricetype2.Name = "ComboArpricetype2"
        Me.ComboArpricetype2.Size = New System.Drawing.Size(128, 21)
        Me.ComboArpricetype2.TabIndex = 572
        '
        'LbSex2
        '
        Me.LbSex2.AutoSize = True
        Me.LbSex2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbSex2.Location = New System.Drawing.Point(526, 32)
        Me.LbSex2.Name = "LbSex2"
        Me.LbSex2.Size = New System.Drawing.Size(28, 13)
        Me.LbSex2.TabIndex = 569
        Me.LbSex2.Text = "เพศ"
        '
        'LbArtype2
        '
        Me.LbArtype2.AutoSize = True
        Me.LbArtype2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtype2.Location = New System.Drawing.Point(526, 32)
        Me.LbArtype2.Name = "LbArtype2"
        Me.LbArtype2.Size = New System.Drawing.Size(69, 13)
        Me.LbArtype2.TabIndex = 570
        Me.LbArtype2.Text = "ประเภทลูกค้า"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(866, 513)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "รายงานเชิงวิเคราะห์"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButton20)
        Me.GroupBox4.Controls.Add(Me.RadioButton19)
        Me.GroupBox4.Controls.Add(Me.RadioButton18)
        Me.GroupBox4.Controls.Add(Me.RadioButton17)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(416, 502)
        Me.GroupBox4.TabIndex = 143
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton20
        '
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.Location = New System.Drawing.Point(12, 93)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(206, 17)
        Me.RadioButton20.TabIndex = 14
        Me.RadioButton20.Text = "รายงานเชิงวิเคราะห์ลูกค้าตามราคาที่ใช้"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Location = New System.Drawing.Point(12, 70)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(200, 17)
        Me.RadioButton19.TabIndex = 13
        Me.RadioButton19.Text = "รายงานเชิงวิเคราะห์ลูกค้าตามประเภท"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Location = New System.Drawing.Point(12, 47)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(184, 17)
        Me.RadioButton18.TabIndex = 12
        Me.RadioButton18.Text = "รายงานเชิงวิเคราะห์ลูกค้าตามเพศ"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Checked = True
        Me.RadioButton17.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(188, 17)
        Me.RadioButton17.TabIndex = 11
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.Text = "รายงานเชิงวิเคราะห์ลูกค้าตามระดับ"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        Me.ImageList.Images.SetKeyName(1, "press.png")
        Me.ImageList.Images.SetKeyName(2, "cubes_yellow.png")
        '
        'Frm_reparcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_reparcode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "รายงานข้อมูลพื้นฐานลูกค้า"
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

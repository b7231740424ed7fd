<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_errorcode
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_errorcode))
        Me.BtnSeek = New System.Windows.Forms.Button
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.LbErrorcode = New System.Windows.Forms.Label
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.LbErrdes = New System.Windows.Forms.Label
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.TxtErrorcode = New System.Windows.Forms.TextBox
        Me.TxtErrdes1 = New System.Windows.Forms.TextBox
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.PictureBoxBg = New System.Windows.Forms.PictureBox
        Me.LbRepairdes = New System.Windows.Forms.Label
        Me.LbBrandcode = New System.Windows.Forms.Label
        Me.TxtErrdes2 = New System.Windows.Forms.TextBox
        Me.TxtErrdes3 = New System.Windows.Forms.TextBox
        Me.TxtErrdes4 = New System.Windows.Forms.TextBox
        Me.TxtRepairdes1 = New System.Windows.Forms.TextBox
        Me.TxtRepairdes2 = New System.Windows.Forms.TextBox
        Me.TxtRepairdes3 = New System.Windows.Forms.TextBox
        Me.TxtRepairdes4 = New System.Windows.Forms.TextBox
        Me.TxtRepairdes5 = New System.Windows.Forms.TextBox
        Me.TxtBrandcode = New System.Windows.Forms.TextBox
        Me.TxtBranddes = New System.Windows.Forms.TextBox
        Me.TxtPddes = New System.Windows.Forms.TextBox
        Me.TxtPdcode = New System.Windows.Forms.TextBox
        Me.LbBranddes = New System.Windows.Forms.Label
        Me.LbPddes = New System.Windows.Forms.Label
        Me.LbPdcode = New System.Windows.Forms.Label
        Me.BtnSeekBrandcode = New System.Windows.Forms.Button
        Me.BtnSeekPdcode = New System.Windows.Forms.Button
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip.SuspendLayout()
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnSeek
        '
        Me.BtnSeek.Image = CType(resources.GetObject("BtnSeek.Image"), System.Drawing.Image)
        Me.BtnSeek.Location = New System.Drawing.Point(266, 14)
        Me.BtnSeek.Name = "BtnSeek"
        Me.BtnSeek.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek.TabIndex = 59
        Me.BtnSeek.TabStop = False
        Me.BtnSeek.UseVisualStyleBackColor = True
        '
        'LbErrorcode
        '
        Me.LbErrorcode.AutoSize = True
        Me.LbErrorcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbErrorcode.Location = New System.Drawing.Point(16, 19)
        Me.LbErrorcode.Name = "LbErrorcode"
        Me.LbErrorcode.Size = New System.Drawing.Size(73, 13)
        Me.LbErrorcode.TabIndex = 61
        Me.LbErrorcode.Text = "รหัสอาการเสีย"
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
        'LbErrdes
        '
        Me.LbErrdes.AutoSize = True
        Me.LbErrdes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbErrdes.Location = New System.Drawing.Point(16, 46)
        Me.LbErrdes.Name = "LbErrdes"
        Me.LbErrdes.Size = New System.Drawing.Size(61, 13)
        Me.LbErrdes.TabIndex = 62
        Me.LbErrdes.Text = "รายละเอียด"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'TxtErrorcode
        '
        Me.TxtErrorcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtErrorcode.Location = New System.Drawing.Point(113, 16)
        Me.TxtErrorcode.MaxLength = 30
        Me.TxtErrorcode.Name = "TxtErrorcode"
        Me.TxtErrorcode.Size = New System.Drawing.Size(147, 20)
        Me.TxtErrorcode.TabIndex = 0
        '
        'TxtErrdes1
        '
        Me.TxtErrdes1.Location = New System.Drawing.Point(113, 43)
        Me.TxtErrdes1.MaxLength = 255
        Me.TxtErrdes1.Name = "TxtErrdes1"
        Me.TxtErrdes1.Size = New System.Drawing.Size(360, 20)
        Me.TxtErrdes1.TabIndex = 1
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
        'ToolStripDesign
        '
        Me.ToolStripDesign.Image = CType(resources.GetObject("ToolStripDesign.Image"), System.Drawing.Image)
        Me.ToolStripDesign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDesign.Name = "ToolStripDesign"
        Me.ToolStripDesign.Size = New System.Drawing.Size(97, 28)
        Me.ToolStripDesign.Text = "ออกแบบ (F6)"
        Me.ToolStripDesign.ToolTipText = "ออกแบบรายงาน"
        '
        'ToolStripDel
        '
        Me.ToolStripDel.Image = CType(resources.GetObject("ToolStripDel.Image"), System.Drawing.Image)
        Me.ToolStripDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDel.Name = "ToolStripDel"
        Me.ToolStripDel.Size = New System.Drawing.Size(71, 28)
        Me.ToolStripDel.Text = "ลบ (F3)"
        Me.ToolStripDel.ToolTipText = "ลบข้อมูล"
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(874, 31)
        Me.ToolStrip.TabIndex = 57
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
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
        'PictureBoxBg
        '
        Me.PictureBoxBg.Image = CType(resources.GetObject("PictureBoxBg.Image"), System.Drawing.Image)
        Me.PictureBoxBg.Location = New System.Drawing.Point(818, 467)
        Me.PictureBoxBg.Name = "PictureBoxBg"
        Me.PictureBoxBg.Size = New System.Drawing.Size(48, 46)
        Me.PictureBoxBg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxBg.TabIndex = 63
        Me.PictureBoxBg.TabStop = False
        '
        'LbRepairdes
        '
        Me.LbRepairdes.AutoSize = True
        Me.LbRepairdes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbRepairdes.Location = New System.Drawing.Point(16, 150)
        Me.LbRepairdes.Name = "LbRepairdes"
        Me.LbRepairdes.Size = New System.Drawing.Size(52, 13)
        Me.LbRepairdes.TabIndex = 64
        Me.LbRepairdes.Text = "การแก้ไข"
        '
        'LbBrandcode
        '
        Me.LbBrandcode.AutoSize = True
        Me.LbBrandcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBrandcode.Location = New System.Drawing.Point(16, 280)
        Me.LbBrandcode.Name = "LbBrandcode"
        Me.LbBrandcode.Size = New System.Drawing.Size(46, 13)
        Me.LbBrandcode.TabIndex = 65
        Me.LbBrandcode.Text = "รหัสยี่ห้อ"
        '
        'TxtErrdes2
        '
        Me.TxtErrdes2.Location = New System.Drawing.Point(113, 69)
        Me.TxtErrdes2.MaxLength = 255
        Me.TxtErrdes2.Name = "TxtErrdes2"
        Me.TxtErrdes2.Size = New System.Drawing.Size(360, 20)
        Me.TxtErrdes2.TabIndex = 2
        '
        'TxtErrdes3
        '
        Me.TxtErrdes3.Location = New System.Drawing.Point(113, 95)
        Me.TxtErrdes3.MaxLength = 255
        Me.TxtErrdes3.Name = "TxtErrdes3"
        Me.TxtErrdes3.Size = New System.Drawing.Size(360, 20)
        Me.TxtErrdes3.TabIndex = 3
        '
        'TxtErrdes4
        '
        Me.TxtErrdes4.Location = New System.Drawing.Point(113, 121)
        Me.TxtErrdes4.MaxLength = 255
        Me.TxtErrdes4.Name = "TxtErrdes4"
        Me.TxtErrdes4.Size = New System.Drawing.Size(360, 20)
        Me.TxtErrdes4.TabIndex = 4
        '
        'TxtRepairdes1
        '
        Me.TxtRepairdes1.Location = New System.Drawing.Point(113, 147)
        Me.TxtRepairdes1.MaxLength = 255
        Me.TxtRepairdes1.Name = "TxtRepairdes1"
        Me.TxtRepairdes1.Size = New System.Drawing.Size(360, 20)
        Me.TxtRepairdes1.TabIndex = 5
        '
        'TxtRepairdes2
        '
        Me.TxtRepairdes2.Location = New System.Drawing.Point(113, 173)
        Me.TxtRepairdes2.MaxLength = 255
        Me.TxtRepairdes2.Name = "TxtRepairdes2"
        Me.TxtRepairdes2.Size = New System.Drawing.Size(360, 20)
        Me.TxtRepairdes2.TabIndex = 6
        '
        'TxtRepairdes3
        '
        Me.TxtRepairdes3.Location = New System.Drawing.Point(113, 199)
        Me.TxtRepairdes3.MaxLength = 255
        Me.TxtRepairdes3.Name = "TxtRepairdes3"
        Me.TxtRepairdes3.Size = New System.Drawing.Size(360, 20)
        Me.TxtRepairdes3.TabIndex = 7
        '
        'TxtRepairdes4
        '
        Me.TxtRepairdes4.Location = New System.Drawing.Point(113, 225)
        Me.TxtRepairdes4.MaxLength = 255
        Me.TxtRepairdes4.Name = "TxtRepairdes4"
        Me.TxtRepairdes4.Size = New System.Drawing.Size(360, 20)
        Me.TxtRepairdes4.TabIndex = 8
        '
        'TxtRepairdes5
        '
        Me.TxtRepairdes5.Location = New System.Drawing.Point(113, 251)
        Me.TxtRepairdes5.MaxLength = 255
        Me.TxtRepairdes5.Name = "TxtRepairdes5"
        Me.TxtRepairdes5.Size = New System.Drawing.Size(360, 20)
        Me.TxtRepairdes5.TabIndex = 9
        '
        'TxtBrandcode
        '
        Me.TxtBrandcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBrandcode.Location = New System.Drawing.Point(113, 277)
        Me.TxtBrandcode.MaxLength = 30
        Me.TxtBrandcode.Name = "TxtBrandcode"
        Me.TxtBrandcode.Size = New System.Drawing.Size(147, 20)
        Me.TxtBrandcode.TabIndex = 10
        '
        'TxtBranddes
        '
        Me.TxtBranddes.Location = New System.Drawing.Point(113, 303)
        Me.TxtBranddes.MaxLength = 100
        Me.TxtBranddes.Name = "TxtBranddes"
        Me.TxtBranddes.Size = New System.Drawing.Size(360, 20)
        Me.TxtBranddes.TabIndex = 11
        '
        'TxtPddes
        '
        Me.TxtPddes.Location = New System.Drawing.Point(113, 355)
        Me.TxtPddes.MaxLength = 100
        Me.TxtPddes.Name = "TxtPddes"
        Me.TxtPddes.Size = New System.Drawing.Size(360, 20)
        Me.TxtPddes.TabIndex = 13
        '
        'TxtPdcode
        '
        Me.TxtPdcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPdcode.Location = New System.Drawing.Point(113, 329)
        Me.TxtPdcode.MaxLength = 30
        Me.TxtPdcode.Name = "TxtPdcode"
        Me.TxtPdcode.Size = New System.Drawing.Size(147, 20)
        Me.TxtPdcode.TabIndex = 12
        '
        'LbBranddes
        '
        Me.LbBranddes.AutoSize = True
        Me.LbBranddes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBranddes.Location = New System.Drawing.Point(16, 306)
        Me.LbBranddes.Name = "LbBranddes"
        Me.LbBranddes.Size = New System.Drawing.Size(61, 13)
        Me.LbBranddes.TabIndex = 78
        Me.LbBranddes.Text = "รายละเอียด"
        '
        'LbPddes
        '
        Me.LbPddes.AutoSize = True
        Me.LbPddes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPddes.Location = New System.Drawing.Point(16, 358)
        Me.LbPddes.Name = "LbPddes"
        Me.LbPddes.Size = New System.Drawing.Size(61, 13)
        Me.LbPddes.TabIndex = 79
        Me.LbPddes.Text = "รายละเอียด"
        '
        'LbPdcode
        '
        Me.LbPdcode.AutoSize = True
        Me.LbPdcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdcode.Location = New System.Drawing.Point(16, 332)
        Me.LbPdcode.Name = "LbPdcode"
        Me.LbPdcode.Size = New System.Drawing.Size(72, 13)
        Me.LbPdcode.TabIndex = 80
        Me.LbPdcode.Text = "รหัสกลุ่มสินค้า"
        '
        'BtnSeekBrandcode
        '
        Me.BtnSeekBrandcode.Image = CType(resources.GetObject("BtnSeekBrandcode.Image"), System.Drawing.Image)
        Me.BtnSeekBrandcode.Location = New System.Drawing.Point(266, 275)
        Me.BtnSeekBrandcode.Name = "BtnSeekBrandcode"
        Me.BtnSeekBrandcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekBrandcode.TabIndex = 81
        Me.BtnSeekBrandcode.TabStop = False
        Me.BtnSeekBrandcode.UseVisualStyleBackColor = True
        '
        'BtnSeekPdcode
        '
        Me.BtnSeekPdcode.Image = CType(resources.GetObject("BtnSeekPdcode.Image"), System.Drawing.Image)
        Me.BtnSeekPdcode.Location = New System.Drawing.Point(266, 327)
        Me.BtnSeekPdcode.Name = "BtnSeekPdcode"
        Me.BtnSeekPdcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekPdcode.TabIndex = 82
        Me.BtnSeekPdcode.TabStop = False
        Me.BtnSeekPdcode.UseVisualStyleBackColor = True
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(874, 540)
        Me.TabControl.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.PictureBoxBg)
        Me.TabPage1.Controls.Add(Me.BtnSeekPdcode)
        Me.TabPage1.Controls.Add(Me.TxtErrorcode)
        Me.TabPage1.Controls.Add(Me.BtnSeekBrandcode)
        Me.TabPage1.Controls.Add(Me.TxtErrdes1)
        Me.TabPage1.Controls.Add(Me.LbPdcode)
        Me.TabPage1.Controls.Add(Me.LbErrdes)
        Me.TabPage1.Controls.Add(Me.LbPddes)
        Me.TabPage1.Controls.Add(Me.LbErrorcode)
        Me.TabPage1.Controls.Add(Me.LbBranddes)
        Me.TabPage1.Controls.Add(Me.BtnSeek)
        Me.TabPage1.Controls.Add(Me.TxtPddes)
        Me.TabPage1.Controls.Add(Me.LbRepairdes)
        Me.TabPage1.Controls.Add(Me.TxtPdcode)
        Me.TabPage1.Controls.Add(Me.LbBrandcode)
        Me.TabPage1.Controls.Add(Me.TxtBranddes)
        Me.TabPage1.Controls.Add(Me.TxtErrdes2)
        Me.TabPage1.Controls.Add(Me.TxtBrandcode)
        Me.TabPage1.Controls.Add(Me.TxtErrdes3)
        Me.TabPage1.Controls.Add(Me.TxtRepairdes5)
        Me.TabPage1.Controls.Add(Me.TxtErrdes4)
        Me.TabPage1.Controls.Add(Me.TxtRepairdes4)
        Me.TabPage1.Controls.Add(Me.TxtRepairdes1)
        Me.TabPage1.Controls.Add(Me.TxtRepairdes3)
        Me.TabPage1.Controls.Add(Me.TxtRepairdes2)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(866, 513)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ข้อมูลรหัสอาการเสีย"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        '
        'Frm_errorcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_errorcode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกรหัสอาการเสีย"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnSeek As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents LbErrorcode As System.Windows.Forms.Label
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents LbErrdes As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TxtErrorcode As System.Windows.Forms.TextBox
    Friend WithEvents TxtErrdes1 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBoxBg As System.Windows.Forms.PictureBox
    Friend WithEvents LbRepairdes As System.Windows.Forms.Label
    Friend WithEvents LbBrandcode As System.Windows.Forms.Label
    Friend WithEvents TxtErrdes2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtErrdes3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtErrdes4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtRepairdes1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtRepairdes2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtRepairdes3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtRepairdes4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtRepairdes5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBrandcode As System.Windows.Forms.TextBox
    Friend WithEvents TxtBranddes As System.Windows.Forms.TextBox
    Friend WithEvents TxtPddes As System.Windows.Forms.TextBox
    Friend WithEvents TxtPdcode As System.Windows.Forms.TextBox
    Friend WithEvents LbBranddes As System.Windows.Forms.Label
    Friend WithEvents LbPddes As System.Windows.Forms.Label
    Friend WithEvents LbPdcode As System.Windows.Forms.Label
    Friend WithEvents BtnSeekBrandcode As System.Windows.Forms.Button
    Friend WithEvents BtnSeekPdcode As System.Windows.Forms.Button
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
End Class

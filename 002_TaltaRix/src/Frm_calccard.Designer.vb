<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_calccard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_calccard))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.TxtDay = New DevExpress.XtraEditors.CalcEdit()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ComboWeek = New System.Windows.Forms.ComboBox()
        Me.LbWeek = New System.Windows.Forms.Label()
        Me.LbDay = New System.Windows.Forms.Label()
        Me.LbEndyear = New System.Windows.Forms.Label()
        Me.TxtEndyear = New System.Windows.Forms.MaskedTextBox()
        Me.LbEndmonth = New System.Windows.Forms.Label()
        Me.ComboEndmonth = New System.Windows.Forms.ComboBox()
        Me.LbBeginyear = New System.Windows.Forms.Label()
        Me.TxtBeginyear = New System.Windows.Forms.MaskedTextBox()
        Me.LbBeginmonth = New System.Windows.Forms.Label()
        Me.ComboBeginmonth = New System.Windows.Forms.ComboBox()
        Me.LbCondition = New System.Windows.Forms.Label()
        Me.ComboCondition = New System.Windows.Forms.ComboBox()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.TxtDay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnOK
        '
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Image = CType(resources.GetObject("BtnOK.Image"), System.Drawing.Image)
        Me.BtnOK.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnOK.Location = New System.Drawing.Point(6, 145)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(159, 54)
        Me.BtnOK.TabIndex = 279
        Me.BtnOK.Text = "ตกลง"
        Me.BtnOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.ForeColor = System.Drawing.Color.Black
        Me.BtnExit.Image = CType(resources.GetObject("BtnExit.Image"), System.Drawing.Image)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnExit.Location = New System.Drawing.Point(171, 145)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(159, 54)
        Me.BtnExit.TabIndex = 280
        Me.BtnExit.Text = "ยกเลิก"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'TxtDay
        '
        Me.TxtDay.Location = New System.Drawing.Point(89, 96)
        Me.TxtDay.Name = "TxtDay"
        Me.TxtDay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDay.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1)
        Me.TxtDay.Properties.DisplayFormat.FormatString = "n0"
        Me.TxtDay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtDay.Properties.EditFormat.FormatString = "n0"
        Me.TxtDay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtDay.Properties.Mask.EditMask = "n0"
        Me.TxtDay.Size = New System.Drawing.Size(109, 20)
        Me.TxtDay.TabIndex = 281
        Me.TxtDay.Visible = False
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(347, 239)
        Me.TabControl.TabIndex = 282
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.ComboWeek)
        Me.TabPage1.Controls.Add(Me.LbWeek)
        Me.TabPage1.Controls.Add(Me.LbDay)
        Me.TabPage1.Controls.Add(Me.LbEndyear)
        Me.TabPage1.Controls.Add(Me.TxtEndyear)
        Me.TabPage1.Controls.Add(Me.LbEndmonth)
        Me.TabPage1.Controls.Add(Me.ComboEndmonth)
        Me.TabPage1.Controls.Add(Me.LbBeginyear)
        Me.TabPage1.Controls.Add(Me.TxtBeginyear)
        Me.TabPage1.Controls.Add(Me.LbBeginmonth)
        Me.TabPage1.Controls.Add(Me.ComboBeginmonth)
        Me.TabPage1.Controls.Add(Me.LbCondition)
        Me.TabPage1.Controls.Add(Me.ComboCondition)
        Me.TabPage1.Controls.Add(Me.TxtDay)
        Me.TabPage1.Controls.Add(Me.BtnExit)
        Me.TabPage1.Controls.Add(Me.BtnOK)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(339, 212)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ข้อมูลเงื่อนไข"
        '
        'ComboWeek
        '
        Me.ComboWeek.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboWeek.FormattingEnabled = True
        Me.ComboWeek.Items.AddRange(New Object() {"วันจันทร์", "วันอังคาร", "วันพุธ", "วันพฤหัสบดี", "วันศุกร์", "วันเสาร์", "วันอาทิตย์"})
        Me.ComboWeek.Location = New System.Drawing.Point(89, 95)
        Me.ComboWeek.Name = "ComboWeek"
        Me.ComboWeek.Size = New System.Drawing.Size(109, 21)
        Me.ComboWeek.TabIndex = 382
        '
        'LbWeek
        '
        Me.LbWeek.AutoSize = True
        Me.LbWeek.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbWeek.Location = New System.Drawing.Point(23, 98)
        Me.LbWeek.Name = "LbWeek"
        Me.LbWeek.Size = New System.Drawing.Size(35, 13)
        Me.LbWeek.TabIndex = 381
        Me.LbWeek.Text = "ทุกวัน"
        '
        'LbDay
        '
        Me.LbDay.AutoSize = True
        Me.LbDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDay.Location = New System.Drawing.Point(23, 99)
        Me.LbDay.Name = "LbDay"
        Me.LbDay.Size = New System.Drawing.Size(42, 13)
        Me.LbDay.TabIndex = 380
        Me.LbDay.Text = "ทุกวันที่"
        '
        'LbEndyear
        '
        Me.LbEndyear.AutoSize = True
        Me.LbEndyear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEndyear.Location = New System.Drawing.Point(204, 72)
        Me.LbEndyear.Name = "LbEndyear"
        Me.LbEndyear.Size = New System.Drawing.Size(14, 13)
        Me.LbEndyear.TabIndex = 379
        Me.LbEndyear.Text = "ปี"
        '
        'TxtEndyear
        '
        Me.TxtEndyear.Location = New System.Drawing.Point(234, 69)
        Me.TxtEndyear.Mask = "0000"
        Me.TxtEndyear.Name = "TxtEndyear"
        Me.TxtEndyear.Size = New System.Drawing.Size(34, 20)
        Me.TxtEndyear.TabIndex = 378
        '
        'LbEndmonth
        '
        Me.LbEndmonth.AutoSize = True
        Me.LbEndmonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEndmonth.Location = New System.Drawing.Point(23, 72)
        Me.LbEndmonth.Name = "LbEndmonth"
        Me.LbEndmonth.Size = New System.Drawing.Size(45, 13)
        Me.LbEndmonth.TabIndex = 377
        Me.LbEndmonth.Text = "ถึงเดือน"
        '
        'ComboEndmonth
        '
        Me.ComboEndmonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboEndmonth.FormattingEnabled = True
        Me.ComboEndmonth.Items.AddRange(New Object() {"มกราคม", "กุมภาพันธ์", "มีนาคม", "เมษายน", "พฤษภาคม", "มิถุนายน", "กรกฎาคม", "สิงหาคม", "กันยายน", "ตุลาคม", "พฤศจิกายน", "ธันวาคม"})
        Me.ComboEndmonth.Location = New System.Drawing.Point(89, 69)
        Me.ComboEndmonth.MaxLength = 1
        Me.ComboEndmonth.Name = "ComboEndmonth"
        Me.ComboEndmonth.Size = New System.Drawing.Size(109, 21)
        Me.ComboEndmonth.TabIndex = 376
        '
        'LbBeginyear
        '
        Me.LbBeginyear.AutoSize = True
        Me.LbBeginyear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBeginyear.Location = New System.Drawing.Point(204, 45)
        Me.LbBeginyear.Name = "LbBeginyear"
        Me.LbBeginyear.Size = New System.Drawing.Size(14, 13)
        Me.LbBeginyear.TabIndex = 375
        Me.LbBeginyear.Text = "ปี"
        '
        'TxtBeginyear
        '
        Me.TxtBeginyear.Location = New System.Drawing.Point(234, 42)
        Me.TxtBeginyear.Mask = "0000"
        Me.TxtBeginyear.Name = "TxtBeginyear"
        Me.TxtBeginyear.Size = New System.Drawing.Size(34, 20)
        Me.TxtBeginyear.TabIndex = 374
        '
        'LbBeginmonth
        '
        Me.LbBeginmonth.AutoSize = True
        Me.LbBeginmonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBeginmonth.Location = New System.Drawing.Point(23, 45)
        Me.LbBeginmonth.Name = "LbBeginmonth"
        Me.LbBeginmonth.Size = New System.Drawing.Size(60, 13)
        Me.LbBeginmonth.TabIndex = 373
        Me.LbBeginmonth.Text = "ตั้งแต่เดือน"
        '
        'ComboBeginmonth
        '
        Me.ComboBeginmonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBeginmonth.FormattingEnabled = True
        Me.ComboBeginmonth.Items.AddRange(New Object() {"มกราคม", "กุมภาพันธ์", "มีนาคม", "เมษายน", "พฤษภาคม", "มิถุนายน", "กรกฎาคม", "สิงหาคม", "กันยายน", "ตุลาคม", "พฤศจิกายน", "ธันวาคม"})
        Me.ComboBeginmonth.Location = New System.Drawing.Point(89, 42)
        Me.ComboBeginmonth.MaxLength = 1
        Me.ComboBeginmonth.Name = "ComboBeginmonth"
        Me.ComboBeginmonth.Size = New System.Drawing.Size(109, 21)
        Me.ComboBeginmonth.TabIndex = 372
        '
        'LbCondition
        '
        Me.LbCondition.AutoSize = True
        Me.LbCondition.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCondition.Location = New System.Drawing.Point(23, 18)
        Me.LbCondition.Name = "LbCondition"
        Me.LbCondition.Size = New System.Drawing.Size(43, 13)
        Me.LbCondition.TabIndex = 371
        Me.LbCondition.Text = "เงื่อนไข"
        '
        'ComboCondition
        '
        Me.ComboCondition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCondition.FormattingEnabled = True
        Me.ComboCondition.Items.AddRange(New Object() {"อาทิตย์ละครั้ง", "เดือนละครั้ง", "กำหนดเอง"})
        Me.ComboCondition.Location = New System.Drawing.Point(89, 15)
        Me.ComboCondition.Name = "ComboCondition"
        Me.ComboCondition.Size = New System.Drawing.Size(179, 21)
        Me.ComboCondition.TabIndex = 370
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        '
        'Frm_calccard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(347, 239)
        Me.Controls.Add(Me.TabControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_calccard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "เงื่อนไข"
        CType(Me.TxtDay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents TxtDay As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents LbEndyear As System.Windows.Forms.Label
    Friend WithEvents TxtEndyear As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LbEndmonth As System.Windows.Forms.Label
    Friend WithEvents ComboEndmonth As System.Windows.Forms.ComboBox
    Friend WithEvents LbBeginyear As System.Windows.Forms.Label
    Friend WithEvents TxtBeginyear As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LbBeginmonth As System.Windows.Forms.Label
    Friend WithEvents ComboBeginmonth As System.Windows.Forms.ComboBox
    Friend WithEvents LbCondition As System.Windows.Forms.Label
    Friend WithEvents ComboCondition As System.Windows.Forms.ComboBox
    Friend WithEvents ComboWeek As System.Windows.Forms.ComboBox
    Friend WithEvents LbWeek As System.Windows.Forms.Label
    Friend WithEvents LbDay As System.Windows.Forms.Label
End Class

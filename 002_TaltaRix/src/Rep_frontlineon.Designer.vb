Partial Class Rep_frontlineon
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rep_frontlineon))
        Me.BTNselect = New DevComponents.DotNetBar.ButtonX()
        Me.BTNprint = New DevComponents.DotNetBar.ButtonX()
        Me.Label4 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCustomer = New System.Windows.Forms.ComboBox()
        Me.TxtDateIN = New DevExpress.XtraEditors.DateEdit()
        Me.Label2 = New DevComponents.DotNetBar.LabelX()
        Me.TxtDateOUT = New DevExpress.XtraEditors.DateEdit()
        Me.Label1 = New DevComponents.DotNetBar.LabelX()
        Me.Label5 = New DevComponents.DotNetBar.LabelX()
        Me.TxtBillingType = New System.Windows.Forms.ComboBox()
        CType(Me.TxtDateIN.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDateIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDateOUT.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDateOUT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BTNselect
        '
        Me.BTNselect.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BTNselect.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.BTNselect.Image = Global.TaltaRix.My.Resources.Resources.View_26
        Me.BTNselect.ImageAlign = DevComponents.DotNetBar.eButtonImageAlignment.ImageLeft
        Me.BTNselect.Location = New System.Drawing.Point(387, 154)
        Me.BTNselect.Name = "BTNselect"
        Me.BTNselect.Size = New System.Drawing.Size(121, 36)
        Me.BTNselect.TabIndex = 604
        Me.BTNselect.Text = "ตกลง"
        '
        'BTNprint
        '
        Me.BTNprint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BTNprint.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.BTNprint.Image = Global.TaltaRix.My.Resources.Resources.Printer_26
        Me.BTNprint.ImageAlign = DevComponents.DotNetBar.eButtonImageAlignment.ImageLeft
        Me.BTNprint.Location = New System.Drawing.Point(508, 154)
        Me.BTNprint.Name = "BTNprint"
        Me.BTNprint.Size = New System.Drawing.Size(135, 36)
        Me.BTNprint.TabIndex = 605
        Me.BTNprint.Text = "ดูก่อนพิมพ์"
        '
        'Label4
        '
        '
        '
        '
        Me.Label4.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.Label4.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.Label4.BackgroundStyle.Class = ""
        Me.Label4.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.Label4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label4.Location = New System.Drawing.Point(12, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.PaddingTop = 3
        Me.Label4.Size = New System.Drawing.Size(126, 29)
        Me.Label4.SingleLineColor = System.Drawing.Color.Transparent
        Me.Label4.TabIndex = 611
        Me.Label4.Text = "ชื่อร้านค้า/ลูกค้า"
        '
        'TxtCustomer
        '
        Me.TxtCustomer.DropDownHeight = 200
        Me.TxtCustomer.DropDownWidth = 300
        Me.TxtCustomer.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TxtCustomer.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtCustomer.FormatString = "N2"
        Me.TxtCustomer.FormattingEnabled = True
        Me.TxtCustomer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TxtCustomer.IntegralHeight = False
        Me.TxtCustomer.Location = New System.Drawing.Point(144, 109)
        Me.TxtCustomer.Name = "TxtCustomer"
        Me.TxtCustomer.Size = New System.Drawing.Size(317, 26)
        Me.TxtCustomer.TabIndex = 612
        '
        'TxtDateIN
        '
        Me.TxtDateIN.EditValue = New Date(2013, 1, 29, 0, 0, 0, 0)
        Me.TxtDateIN.Location = New System.Drawing.Point(337, 61)
        Me.TxtDateIN.Name = "TxtDateIN"
        Me.TxtDateIN.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TxtDateIN.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtDateIN.Properties.Appearance.Options.UseFont = True
        Me.TxtDateIN.Properties.Appearance.Options.UseForeColor = True
        Me.TxtDateIN.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TxtDateIN.Properties.AppearanceDropDown.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtDateIN.Properties.AppearanceDropDown.Options.UseFont = True
        Me.TxtDateIN.Properties.AppearanceDropDown.Options.UseForeColor = True
        Me.TxtDateIN.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TxtDateIN.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.TxtDateIN.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.TxtDateIN.Size = New System.Drawing.Size(123, 25)
        Me.TxtDateIN.TabIndex = 613
        '
        'Label2
        '
        '
        '
        '
        Me.Label2.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.Label2.BackgroundStyle.Class = ""
        Me.Label2.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(247, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.PaddingTop = 3
        Me.Label2.Size = New System.Drawing.Size(84, 29)
        Me.Label2.SingleLineColor = System.Drawing.Color.Transparent
        Me.Label2.TabIndex = 614
        Me.Label2.Text = "ถึงวันที่"
        '
        'TxtDateOUT
        '
        Me.TxtDateOUT.EditValue = New Date(2013, 1, 29, 0, 0, 0, 0)
        Me.TxtDateOUT.Location = New System.Drawing.Point(337, 15)
        Me.TxtDateOUT.Name = "TxtDateOUT"
        Me.TxtDateOUT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TxtDateOUT.Properties.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtDateOUT.Properties.Appearance.Options.UseFont = True
        Me.TxtDateOUT.Properties.Appearance.Options.UseForeColor = True
        Me.TxtDateOUT.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TxtDateOUT.Properties.AppearanceDropDown.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtDateOUT.Properties.AppearanceDropDown.Options.UseFont = True
        Me.TxtDateOUT.Properties.AppearanceDropDown.Options.UseForeColor = True
        Me.TxtDateOUT.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TxtDateOUT.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.TxtDateOUT.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[True]
        Me.TxtDateOUT.Size = New System.Drawing.Size(123, 25)
        Me.TxtDateOUT.TabIndex = 615
        '
        'Label1
        '
        '
        '
        '
        Me.Label1.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.Label1.BackgroundStyle.Class = ""
        Me.Label1.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(247, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.PaddingTop = 3
        Me.Label1.Size = New System.Drawing.Size(84, 29)
        Me.Label1.SingleLineColor = System.Drawing.Color.Transparent
        Me.Label1.TabIndex = 616
        Me.Label1.Text = "  ตั้งแต่วันที่"
        '
        'Label5
        '
        '
        '
        '
        Me.Label5.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.Label5.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.Label5.BackgroundStyle.Class = ""
        Me.Label5.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label5.Location = New System.Drawing.Point(11, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.PaddingTop = 3
        Me.Label5.Size = New System.Drawing.Size(90, 29)
        Me.Label5.SingleLineColor = System.Drawing.Color.Transparent
        Me.Label5.TabIndex = 618
        Me.Label5.Text = "ประเภทบิล"
        '
        'TxtBillingType
        '
        Me.TxtBillingType.DropDownHeight = 200
        Me.TxtBillingType.DropDownWidth = 300
        Me.TxtBillingType.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TxtBillingType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtBillingType.FormatString = "N2"
        Me.TxtBillingType.FormattingEnabled = True
        Me.TxtBillingType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TxtBillingType.IntegralHeight = False
        Me.TxtBillingType.Location = New System.Drawing.Point(100, 59)
        Me.TxtBillingType.Name = "TxtBillingType"
        Me.TxtBillingType.Size = New System.Drawing.Size(141, 26)
        Me.TxtBillingType.TabIndex = 617
        '
        'Rep_frontlineon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(662, 208)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtBillingType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtDateOUT)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtDateIN)
        Me.Controls.Add(Me.TxtCustomer)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.BTNprint)
        Me.Controls.Add(Me.BTNselect)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Rep_frontlineon"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "รายงานสินค้าหมวดหน้าร้าน"
        Me.TopMost = True
        CType(Me.TxtDateIN.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDateIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDateOUT.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDateOUT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BTNselect As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BTNprint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label4 As DevComponents.DotNetBar.LabelX
    Private WithEvents TxtCustomer As System.Windows.Forms.ComboBox
    Private WithEvents TxtDateIN As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label2 As DevComponents.DotNetBar.LabelX
    Private WithEvents TxtDateOUT As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label5 As DevComponents.DotNetBar.LabelX
    Private WithEvents TxtBillingType As System.Windows.Forms.ComboBox
End Class

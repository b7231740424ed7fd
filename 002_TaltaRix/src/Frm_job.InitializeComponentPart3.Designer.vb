Partial Class Frm_job
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_job))
        Me.TabPage2.Controls.Add(Me.TxtErrdes1)
        Me.TabPage2.Controls.Add(Me.LbErrorcode)
        Me.TabPage2.Controls.Add(Me.TxtErrorcode)
        Me.TabPage2.Controls.Add(Me.BtnSeekError)
        Me.TabPage2.Controls.Add(Me.LbMachineno)
        Me.TabPage2.Controls.Add(Me.TxtMachineno)
        Me.TabPage2.Controls.Add(Me.LbBrandcode)
        Me.TabPage2.Controls.Add(Me.TxtBrandcode)
        Me.TabPage2.Controls.Add(Me.BtnSeekBrand)
        Me.TabPage2.Controls.Add(Me.LbPdclass)
        Me.TabPage2.Controls.Add(Me.TxtPdclass)
        Me.TabPage2.Controls.Add(Me.LbPdcode)
        Me.TabPage2.Controls.Add(Me.TxtPdcode)
        Me.TabPage2.Controls.Add(Me.BtnSeekStgroup)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(866, 510)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "  รายละเอียดเครื่องซ่อม"
        '
        'ComboServicevoice
        '
        Me.ComboServicevoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboServicevoice.FormattingEnabled = True
        Me.ComboServicevoice.Items.AddRange(New Object() {"N/A = None", "VOC = ลูกค้าร้องเรียน", "VOD = ตัวแทนจำหน่ายร้องเรียน"})
        Me.ComboServicevoice.Location = New System.Drawing.Point(442, 425)
        Me.ComboServicevoice.Name = "ComboServicevoice"
        Me.ComboServicevoice.Size = New System.Drawing.Size(207, 21)
        Me.ComboServicevoice.TabIndex = 24
        '
        'LbServicevoice
        '
        Me.LbServicevoice.AutoSize = True
        Me.LbServicevoice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbServicevoice.Location = New System.Drawing.Point(324, 428)
        Me.LbServicevoice.Name = "LbServicevoice"
        Me.LbServicevoice.Size = New System.Drawing.Size(62, 13)
        Me.LbServicevoice.TabIndex = 343
        Me.LbServicevoice.Text = "ข้อร้องเรียน"
        '
        'ComboPdtype
        '
        Me.ComboPdtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPdtype.FormattingEnabled = True
        Me.ComboPdtype.Items.AddRange(New Object() {"N = Normal", "H = Hi-end"})
        Me.ComboPdtype.Location = New System.Drawing.Point(443, 398)
        Me.ComboPdtype.Name = "ComboPdtype"
        Me.ComboPdtype.Size = New System.Drawing.Size(206, 21)
        Me.ComboPdtype.TabIndex = 22
        '
        'LbPdtype
        '
        Me.LbPdtype.AutoSize = True
        Me.LbPdtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdtype.Location = New System.Drawing.Point(324, 401)
        Me.LbPdtype.Name = "LbPdtype"
        Me.LbPdtype.Size = New System.Drawing.Size(93, 13)
        Me.LbPdtype.TabIndex = 342
        Me.LbPdtype.Text = "ประเภทเครื่องซ่อม"
        '
        'LbJobrecvname
        '
        Me.LbJobrecvname.AutoSize = True
        Me.LbJobrecvname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbJobrecvname.Location = New System.Drawing.Point(10, 454)
        Me.LbJobrecvname.Name = "LbJobrecvname"
        Me.LbJobrecvname.Size = New System.Drawing.Size(20, 13)
        Me.LbJobrecvname.TabIndex = 341
        Me.LbJobrecvname.Text = "ชื่อ"
        '
        'TxtJobrecvname
        '
        Me.TxtJobrecvname.Location = New System.Drawing.Point(106, 451)
        Me.TxtJobrecvname.MaxLength = 100
        Me.TxtJobrecvname.Name = "TxtJobrecvname"
        Me.TxtJobrecvname.Size = New System.Drawing.Size(543, 20)
        Me.TxtJobrecvname.TabIndex = 25
        '
        'LbJobrecvcode
        '
        Me.LbJobrecvcode.AutoSize = True
        Me.LbJobrecvcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbJobrecvcode.Location = New System.Drawing.Point(10, 428)
        Me.LbJobrecvcode.Name = "LbJobrecvcode"
        Me.LbJobrecvcode.Size = New System.Drawing.Size(64, 13)
        Me.LbJobrecvcode.TabIndex = 339
        Me.LbJobrecvcode.Text = "รหัสผู้รับงาน"
        '
        'TxtJobrecvcode
        '
        Me.TxtJobrecvcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtJobrecvcode.Location = New System.Drawing.Point(106, 425)
        Me.TxtJobrecvcode.MaxLength = 30
        Me.TxtJobrecvcode.Name = "TxtJobrecvcode"
        Me.TxtJobrecvcode.Size = New System.Drawing.Size(179, 20)
        Me.TxtJobrecvcode.TabIndex = 23
        '
        'BtnSeekPerson
        '
        Me.BtnSeekPerson.Image = CType(resources.GetObject("BtnSeekPerson.Image"), System.Drawing.Image)
        Me.BtnSeekPerson.Location = New System.Drawing.Point(291, 423)
        Me.BtnSeekPerson.Name = "BtnSeekPerson"
        Me.BtnSeekPerson.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekPerson.TabIndex = 338
        Me.BtnSeekPerson.TabStop = False
        Me.BtnSeekPerson.UseVisualStyleBackColor = True
        '
        'ComboJoblevel
        '
        Me.ComboJoblevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboJoblevel.FormattingEnabled = True
        Me.ComboJoblevel.Items.AddRange(New Object() {"1 = ยาก", "2 = ปานกลาง", "3 = ง่าย"})
        Me.ComboJoblevel.Location = New System.Drawing.Point(106, 398)
        Me.ComboJoblevel.Name = "ComboJoblevel"
        Me.ComboJoblevel.Size = New System.Drawing.Size(212, 21)
        Me.ComboJoblevel.TabIndex = 21
        '
        'LbJoblevel
        '
        Me.LbJoblevel.AutoSize = True
        Me.LbJoblevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbJoblevel.Location = New System.Drawing.Point(10, 401)
        Me.LbJoblevel.Name = "LbJoblevel"
        Me.LbJoblevel.Size = New System.Drawing.Size(93, 13)
        Me.LbJoblevel.TabIndex = 336
        Me.LbJoblevel.Text = "ระดับความยากง่าย"
        '
        'TxtFinalTime
        '
        Me.TxtFinalTime.Location = New System.Drawing.Point(603, 372)
        Me.TxtFinalTime.Mask = "00:00"
        Me.TxtFinalTime.Name = "TxtFinalTime"
        Me.TxtFinalTime.Size = New System.Drawing.Size(46, 20)
        Me.TxtFinalTime.TabIndex = 21
        Me.TxtFinalTime.ValidatingType = GetType(Date)
        '
        'LbFinalTime
        '
        Me.LbFinalTime.AutoSize = True
        Me.LbFinalTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbFinalTime.Location = New System.Drawing.Point(568, 375)
        Me.LbFinalTime.Name = "LbFinalTime"
        Me.LbFinalTime.Size = New System.Drawing.Size(29, 13)
        Me.LbFinalTime.TabIndex = 333
        Me.LbFinalTime.Text = "เวลา"
        '
        'TxtFinalday
        '
        Me.TxtFinalday.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtFinalday.Location = New System.Drawing.Point(442, 372)
        Me.TxtFinalday.Name = "TxtFinalday"
        Me.TxtFinalday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtFinalday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtFinalday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtFinalday.Size = New System.Drawing.Size(120, 20)
        Me.TxtFinalday.TabIndex = 20
        '
        'LbFinalday
        '
        Me.LbFinalday.AutoSize = True
        Me.LbFinalday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbFinalday.Location = New System.Drawing.Point(324, 375)
        Me.LbFinalday.Name = "LbFinalday"
        Me.LbFinalday.Size = New System.Drawing.Size(82, 13)
        Me.LbFinalday.TabIndex = 332
        Me.LbFinalday.Text = "กำหนดงานเสร็จ"
        '
        'TxtMaxmoney
        '
        Me.TxtMaxmoney.Location = New System.Drawing.Point(106, 372)
        Me.TxtMaxmoney.Name = "TxtMaxmoney"
        Me.TxtMaxmoney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtMaxmoney.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtMaxmoney.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtMaxmoney.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtMaxmoney.Properties.EditFormat.FormatString = "n2"
        Me.TxtMaxmoney.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtMaxmoney.Properties.Mask.EditMask = "n2"
        Me.TxtMaxmoney.Size = New System.Drawing.Size(212, 20)
        Me.TxtMaxmoney.TabIndex = 19
        '
        'LbMaxmoney
        '
        Me.LbMaxmoney.AutoSize = True
        Me.LbMaxmoney.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbMaxmoney.Location = New System.Drawing.Point(10, 375)
        Me.LbMaxmoney.Name = "LbMaxmoney"
        Me.LbMaxmoney.Size = New System.Drawing.Size(56, 13)
        Me.LbMaxmoney.TabIndex = 330
        Me.LbMaxmoney.Text = "วงเงินซ่อม"
        '
        'ComboPaytype
        '
        Me.ComboPaytype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPaytype.FormattingEnabled = True
        Me.ComboPaytype.Items.AddRange(New Object() {"1 = คิดเฉพาะค่าอะไหล่", "2 = คิดเฉพาะค่าบริการ", "3 = คิดค่าอะไหล่และบริการ", "4 = ฟรี"})
        Me.ComboPaytype.Location = New System.Drawing.Point(442, 345)
        Me.ComboPaytype.Name = "ComboPaytype"
        Me.ComboPaytype.Size = New System.Drawing.Size(207, 21)
        Me.ComboPaytype.TabIndex = 18
        '
        'LbPaytype
        '
        Me.LbPaytype.AutoSize = True
        Me.LbPaytype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPaytype.Location = New System.Drawing.Point(324, 348)
        Me.LbPaytype.Name = "LbPaytype"
        Me.LbPaytype.Size = New System.Drawing.Size(93, 13)
        Me.LbPaytype.TabIndex = 328
        Me.LbPaytype.Text = "ประเภทการบริการ"
        '
        'ComboJobtype
        '
        Me.ComboJobtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboJobtype.FormattingEnabled = True
        Me.ComboJobtype.Items.AddRange(New Object() {"1 = ปกติ", "2 = ตีกลับอาการเดิม", "3 = ตีกลับอาการใหม่"})
        Me.ComboJobtype.Location = New System.Drawing.Point(106, 345)
        Me.ComboJobtype.Name = "ComboJobtype"
        Me.ComboJobtype.Size = New System.Drawing.Size(212, 21)
        Me.ComboJobtype.TabIndex = 17
        '
        'LbJobtype
        '
        Me.LbJobtype.AutoSize = True
        Me.LbJobtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbJobtype.Location = New System.Drawing.Point(10, 348)
        Me.LbJobtype.Name = "LbJobtype"
        Me.LbJobtype.Size = New System.Drawing.Size(47, 13)
        Me.LbJobtype.TabIndex = 326
        Me.LbJobtype.Text = "ชนิดงาน"
        '
        'LbTransferjobno
        '
        Me.LbTransferjobno.AutoSize = True
        Me.LbTransferjobno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTransferjobno.Location = New System.Drawing.Point(324, 322)
        Me.LbTransferjobno.Name = "LbTransferjobno"
        Me.LbTransferjobno.Size = New System.Drawing.Size(112, 13)
        Me.LbTransferjobno.TabIndex = 324
        Me.LbTransferjobno.Text = "โอนจากใบรับงานเลขที่"
        '
        'TxtWarrantyexp
        '
        Me.TxtWarrantyexp.Location = New System.Drawing.Point(106, 319)
        Me.TxtWarrantyexp.Mask = "00/00/0000"
        Me.TxtWarrantyexp.Name = "TxtWarrantyexp"
        Me.TxtWarrantyexp.Size = New System.Drawing.Size(212, 20)
        Me.TxtWarrantyexp.TabIndex = 15
        Me.TxtWarrantyexp.ValidatingType = GetType(Date)
        '
        'LbWarrantyexp
        '
        Me.LbWarrantyexp.AutoSize = True
        Me.LbWarrantyexp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbWarrantyexp.Location = New System.Drawing.Point(10, 322)
        Me.LbWarrantyexp.Name = "LbWarrantyexp"
        Me.LbWarrantyexp.Size = New System.Drawing.Size(67, 13)
        Me.LbWarrantyexp.TabIndex = 322
        Me.LbWarrantyexp.Text = "หมดอายุวันที่"
        '
        'TxtTransferjobno
        '
        Me.TxtTransferjobno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTransferjobno.Location = New System.Drawing.Point(442, 319)
        Me.TxtTransferjobno.MaxLength = 30
        Me.TxtTransferjobno.Name = "TxtTransferjobno"
        Me.TxtTransferjobno.Size = New System.Drawing.Size(207, 20)
        Me.TxtTransferjobno.TabIndex = 16
        '
        'LbWarrantycardno
        '
        Me.LbWarrantycardno.AutoSize = True
        Me.LbWarrantycardno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbWarrantycardno.Location = New System.Drawing.Point(324, 296)
        Me.LbWarrantycardno.Name = "LbWarrantycardno"
        Me.LbWarrantycardno.Size = New System.Drawing.Size(90, 13)
        Me.LbWarrantycardno.TabIndex = 320
        Me.LbWarrantycardno.Text = "เลขที่ใบรับประกัน"
        '
        'TxtWarrantycardno
        '
        Me.TxtWarrantycardno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtWarrantycardno.Location = New System.Drawing.Point(442, 293)
        Me.TxtWarrantycardno.MaxLength = 30
        Me.TxtWarrantycardno.Name = "TxtWarrantycardno"
        Me.TxtWarrantycardno.Size = New System.Drawing.Size(207, 20)
        Me.TxtWarrantycardno.TabIndex = 14
        '
        'ComboWarrantytype
        '
        Me.ComboWarrantytype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboWarrantytype.FormattingEnabled = True
        Me.ComboWarrantytype.Items.AddRange(New Object() {"1 = ในประกัน", "2 = นอกประกัน", "3 = โอนมาจากใบรับงาน"})
        Me.ComboWarrantytype.Location = New System.Drawing.Point(106, 292)
        Me.ComboWarrantytype.Name = "ComboWarrantytype"
        Me.ComboWarrantytype.Size = New System.Drawing.Size(212, 21)
        Me.ComboWarrantytype.TabIndex = 13
        '
        'LbWarrantytype
        '
        Me.LbWarrantytype.AutoSize = True
        Me.LbWarrantytype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbWarrantytype.Location = New System.Drawing.Point(10, 295)
        Me.LbWarrantytype.Name = "LbWarrantytype"
        Me.LbWarrantytype.Size = New System.Drawing.Size(93, 13)
        Me.LbWarrantytype.TabIndex = 318
        Me.LbWarrantytype.Text = "ชนิดการรับประกัน"
        '
        'TxtMachineENV2
        '
        Me.TxtMachineENV2.Location = New System.Drawing.Point(106, 266)
        Me.TxtMachineENV2.MaxLength = 255
        Me.TxtMachineENV2.Name = "TxtMachineENV2"
        Me.TxtMachineENV2.Size = New System.Drawing.Size(543, 20)
        Me.TxtMachineENV2.TabIndex = 12
        '
        'LbMachineENV
        '
        Me.LbMachineENV.AutoSize = True
        Me.LbMachineENV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbMachineENV.Location = New System.Drawing.Point(10, 243)
        Me.LbMachineENV.Name = "LbMachineENV"
        Me.LbMachineENV.Size = New System.Drawing.Size(62, 13)
        Me.LbMachineENV.TabIndex = 308
        Me.LbMachineENV.Text = "สภาพเครื่อง"
        '
        'TxtMachineENV1
        '
        Me.TxtMachineENV1.Location = New System.Drawing.Point(106, 240)
        Me.TxtMachineENV1.MaxLength = 255
        Me.TxtMachineENV1.Name = "TxtMachineENV1"
        Me.TxtMachineENV1.Size = New System.Drawing.Size(543, 20)
        Me.TxtMachineENV1.TabIndex = 11
        '
        'TxtAccessory2
        '
        Me.TxtAccessory2.Location = New System.Drawing.Point(106, 214)
        Me.TxtAccessory2.MaxLength = 255
        Me.TxtAccessory2.Name = "TxtAccessory2"
        Me.TxtAccessory2.Size = New System.Drawing.Size(543, 20)
        Me.TxtAccessory2.TabIndex = 10
        '
        'LbAccessory
        '
        Me.LbAccessory.AutoSize = True
        Me.LbAccessory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAccessory.Location = New System.Drawing.Point(10, 191)
        Me.LbAccessory.Name = "LbAccessory"
        Me.LbAccessory.Size = New System.Drawing.Size(75, 13)
        Me.LbAccessory.TabIndex = 304
        Me.LbAccessory.Text = "อุปกรณ์ที่ติดมา"
        '
        'TxtAccessory1
        '
        Me.TxtAccessory1.Location = New System.Drawing.Point(106, 188)
        Me.TxtAccessory1.MaxLength = 255
        Me.TxtAccessory1.Name = "TxtAccessory1"
        Me.TxtAccessory1.Size = New System.Drawing.Size(543, 20)
        Me.TxtAccessory1.TabIndex = 9
        '
        'TxtErrdes4
        '
        Me.TxtErrdes4.Location = New System.Drawing.Point(106, 162)
        Me.TxtErrdes4.MaxLength = 255
        Me.TxtErrdes4.Name = "TxtErrdes4"
        Me.TxtErrdes4.Size = New System.Drawing.Size(543, 20)
        Me.TxtErrdes4.TabIndex = 8
        '
        'TxtErrdes3
        '
        Me.TxtErrdes3.Location = New System.Drawing.Point(106, 136)
        Me.TxtErrdes3.MaxLength = 255
        Me.TxtErrdes3.Name = "TxtErrdes3"
        Me.TxtErrdes3.Size = New System.Drawing.Size(543, 20)
        Me.TxtErrdes3.TabIndex = 7
        '
        'TxtErrdes2
        '
        Me.TxtErrdes2.Location = New System.Drawing.Point(106, 110)
        Me.TxtErrdes2.MaxLength = 255
        Me.TxtErrdes2.Name = "TxtErrdes2"
        Me.TxtErrdes2.Size = New System.Drawing.Size(543, 20)
        Me.TxtErrdes2.TabIndex = 6
        '
        'LbErrdes
        '
        Me.LbErrdes.AutoSize = True
        Me.LbErrdes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbErrdes.Location = New System.Drawing.Point(10, 87)
        Me.LbErrdes.Name = "LbErrdes"
        Me.LbErrdes.Size = New System.Drawing.Size(61, 13)
        Me.LbErrdes.TabIndex = 296
        Me.LbErrdes.Text = "รายละเอียด"
        '
        'TxtErrdes1
        '
        Me.TxtErrdes1.Location = New System.Drawing.Point(106, 84)
        Me.TxtErrdes1.MaxLength = 255
        Me.TxtErrdes1.Name = "TxtErrdes1"
        Me.TxtErrdes1.Size = New System.Drawing.Size(543, 20)
        Me.TxtErrdes1.TabIndex = 5
        '
        'LbErrorcode
        '
        Me.LbErrorcode.AutoSize = True
        Me.LbErrorcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbErrorcode.Location = New System.Drawing.Point(10, 61)
        Me.LbErrorcode.Name = "LbErrorcode"
        Me.LbErrorcode.Size = New System.Drawing.Size(73, 13)
        Me.LbErrorcode.TabIndex = 294
        Me.LbErrorcode.Text = "รหัสอาการเสีย"
        '
        'TxtErrorcode
        '
        Me.TxtErrorcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtErrorcode.Location = New System.Drawing.Point(106, 58)
        Me.TxtErrorcode.MaxLength = 30
        Me.TxtErrorcode.Name = "TxtErrorcode"
        Me.TxtErrorcode.Size = New System.Drawing.Size(179, 20)
        Me.TxtErrorcode.TabIndex = 4
        '
        'BtnSeekError
        '
        Me.BtnSeekError.Image = CType(resources.GetObject("BtnSeekError.Image"), System.Drawing.Image)
        Me.BtnSeekError.Location = New System.Drawing.Point(291, 56)
        Me.BtnSeekError.Name = "BtnSeekError"
        Me.BtnSeekError.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekError.TabIndex = 293
        Me.BtnSeekError.TabStop = False
        Me.BtnSeekError.UseVisualStyleBackColor = True
        '
        'LbMachineno
        '
        Me.LbMachineno.AutoSize = True
        Me.LbMachineno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbMachineno.Location = New System.Drawing.Point(329, 35)
        Me.LbMachineno.Name = "LbMachineno"
        Me.LbMachineno.Size = New System.Drawing.Size(79, 13)
        Me.LbMachineno.TabIndex = 291
        Me.LbMachineno.Text = "หมายเลขเครื่อง"
        '
        'TxtMachineno
        '
        Me.TxtMachineno.Location = New System.Drawing.Point(442, 32)
        Me.TxtMachineno.MaxLength = 30
        Me.TxtMachineno.Name = "TxtMachineno"
        Me.TxtMachineno.Size = New System.Drawing.Size(207, 20)
        Me.TxtMachineno.TabIndex = 3
        '
        'LbBrandcode
        '
        Me.LbBrandcode.AutoSize = True
        Me.LbBrandcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBrandcode.Location = New System.Drawing.Point(329, 9)
        Me.LbBrandcode.Name = "LbBrandcode"
        Me.LbBrandcode.Size = New System.Drawing.Size(107, 13)
        Me.LbBrandcode.TabIndex = 289
        Me.LbBrandcode.Text = "รหัสยี่ห้อสินค้า/อะไหล่"
        '
        'TxtBrandcode
        '
        Me.TxtBrandcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBrandcode.Location = New System.Drawing.Point(442, 6)
        Me.TxtBrandcode.MaxLength = 30
        Me.TxtBrandcode.Name = "TxtBrandcode"
        Me.TxtBrandcode.Size = New System.Drawing.Size(174, 20)
        Me.TxtBrandcode.TabIndex = 1
        '
        'BtnSeekBrand
        '
        Me.BtnSeekBrand.Image = CType(resources.GetObject("BtnSeekBrand.Image"), System.Drawing.Image)
        Me.BtnSeekBrand.Location = New System.Drawing.Point(622, 4)
        Me.BtnSeekBrand.Name = "BtnSeekBrand"
        Me.BtnSeekBrand.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekBrand.TabIndex = 288
        Me.BtnSeekBrand.TabStop = False
        Me.BtnSeekBrand.UseVisualStyleBackColor = True
        '
        'LbPdclass
        '
        Me.LbPdclass.AutoSize = True
        Me.LbPdclass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdclass.Location = New System.Drawing.Point(10, 35)
        Me.LbPdclass.Name = "LbPdclass"
        Me.LbPdclass.Size = New System.Drawing.Size(21, 13)
        Me.LbPdclass.TabIndex = 286
        Me.LbPdclass.Text = "รุ่น"
        '
        'TxtPdclass
        '
        Me.TxtPdclass.Location = New System.Drawing.Point(106, 32)
        Me.TxtPdclass.MaxLength = 80
        Me.TxtPdclass.Name = "TxtPdclass"
        Me.TxtPdclass.Size = New System.Drawing.Size(212, 20)
        Me.TxtPdclass.TabIndex = 2
        '
        'LbPdcode
        '
        Me.LbPdcode.AutoSize = True
        Me.LbPdcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdcode.Location = New System.Drawing.Point(10, 8)
        Me.LbPdcode.Name = "LbPdcode"
        Me.LbPdcode.Size = New System.Drawing.Size(90, 13)
        Me.LbPdcode.TabIndex = 285
        Me.LbPdcode.Text = "รหัสกลุ่มผลิตภัณฑ์"
        '
        'TxtPdcode
        '
        Me.TxtPdcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPdcode.Location = New System.Drawing.Point(106, 6)
        Me.TxtPdcode.MaxLength = 30
        Me.TxtPdcode.Name = "TxtPdcode"
        Me.TxtPdcode.Size = New System.Drawing.Size(179, 20)
        Me.TxtPdcode.TabIndex = 0
        '
        'BtnSeekStgroup
        '
        Me.BtnSeekStgroup.Image = CType(resources.GetObject("BtnSeekStgroup.Image"), System.Drawing.Image)
        Me.BtnSeekStgroup.Location = New System.Drawing.Point(291, 3)
        Me.BtnSeekStgroup.Name = "BtnSeekStgroup"
        Me.BtnSeekStgroup.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekStgroup.TabIndex = 284
        Me.BtnSeekStgroup.TabStop = False
        Me.BtnSeekStgroup.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.LbJobmemo)
        Me.TabPage3.Controls.Add(Me.TxtJobmemo5)
        Me.TabPage3.Controls.Add(Me.TxtJobmemo4)
        Me.TabPage3.Controls.Add(Me.TxtJobmemo3)
        Me.TabPage3.Controls.Add(Me.TxtJobmemo2)
        Me.TabPage3.Controls.Add(Me.TxtJobmemo1)
        Me.TabPage3.Controls.Add(Me.BtnRemoveitemPerson)
        Me.TabPage3.Controls.Add(Me.BtnAdditemPerson)
        Me.TabPage3.Controls.Add(Me.GridControlPerson)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(866, 510)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "  ช่างผู้รับผิดชอบ  "
        '
        'LbJobmemo
        '
        Me.LbJobmemo.AutoSize = True
        Me.LbJobmemo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbJobmemo.Location = New System.Drawing.Point(5, 382)
        Me.LbJobmemo.Name = "LbJobmemo"
        Me.LbJobmemo.Size = New System.Drawing.Size(53, 13)
        Me.LbJobmemo.TabIndex = 292
        Me.LbJobmemo.Text = "บันทึกช่าง"
        '
        'TxtJobmemo5
        '
        Me.TxtJobmemo5.Location = New System.Drawing.Point(87, 483)
        Me.TxtJobmemo5.MaxLength = 255
        Me.TxtJobmemo5.Name = "TxtJobmemo5"
        Me.TxtJobmemo5.Size = New System.Drawing.Size(737, 20)
        Me.TxtJobmemo5.TabIndex = 7
        '
        'TxtJobmemo4
        '
        Me.TxtJobmemo4.Location = New System.Drawing.Point(87, 457)
        Me.TxtJobmemo4.MaxLength = 255
        Me.TxtJobmemo4.Name = "TxtJobmemo4"
        Me.TxtJobmemo4.Size = New System.Drawing.Size(737, 20)
        Me.TxtJobmemo4.TabIndex = 6
        '
        'TxtJobmemo3
        '
        Me.TxtJobmemo3.Location = New System.Drawing.Point(87, 431)
        Me.TxtJobmemo3.MaxLength = 255
        Me.TxtJobmemo3.Name = "TxtJobmemo3"
        Me.TxtJobmemo3.Size = New System.Drawing.Size(737, 20)
        Me.TxtJobmemo3.TabIndex = 5
        '
        'TxtJobmemo2
        '
        Me.TxtJobmemo2.Location = New System.Drawing.Point(87, 405)
        Me.TxtJobmemo2.MaxLength = 255
        Me.TxtJobmemo2.Name = "TxtJobmemo2"
        Me.TxtJobmemo2.Size = New System.Drawing.Size(737, 20)
        Me.TxtJobmemo2.TabIndex = 4
        '
        'TxtJobmemo1
        '
        Me.TxtJobmemo1.Location = New System.Drawing.Point(87, 379)
        Me.TxtJobmemo1.MaxLength = 255
        Me.TxtJobmemo1.Name = "TxtJobmemo1"
        Me.TxtJobmemo1.Size = New System.Drawing.Size(737, 20)
        Me.TxtJobmemo1.TabIndex = 3
        '
        'BtnRemoveitemPerson
        '
        Me.BtnRemoveitemPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveitemPerson.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveitemPerson.Location = New System.Drawing.Point(41, 351)
        Me.BtnRemoveitemPerson.Name = "BtnRemoveitemPerson"
        Me.BtnRemoveitemPerson.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveitemPerson.TabIndex = 2
        Me.BtnRemoveitemPerson.TabStop = False
        Me.BtnRemoveitemPerson.Text = "-"
        Me.BtnRemoveitemPerson.UseVisualStyleBackColor = True
        '
        'BtnAdditemPerson
        '
        Me.BtnAdditemPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditemPerson.ForeColor = System.Drawing.Color.Blue
        Me.BtnAdditemPerson.Location = New System.Drawing.Point(8, 351)
        Me.BtnAdditemPerson.Name = "BtnAdditemPerson"
        Me.BtnAdditemPerson.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditemPerson.TabIndex = 1
        Me.BtnAdditemPerson.TabStop = False
        Me.BtnAdditemPerson.Text = "+"
        Me.BtnAdditemPerson.UseVisualStyleBackColor = True
        '
        'GridControlPerson
        '
        Me.GridControlPerson.Location = New System.Drawing.Point(8, 9)
        Me.GridControlPerson.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlPerson.MainView = Me.GridViewPerson
        Me.GridControlPerson.Name = "GridControlPerson"
        Me.GridControlPerson.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpPersoncode, Me.RepositoryItemCalcEdit4, Me.RepositoryItemCalcEdit9})
        Me.GridControlPerson.Size = New System.Drawing.Size(850, 330)
        Me.GridControlPerson.TabIndex = 0
        Me.GridControlPerson.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewPerson})
        '
        'GridViewPerson
        '
        Me.GridViewPerson.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPerson.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPerson.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPerson.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPerson.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewPerson.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewPerson.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewPerson.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewPerson.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPerson.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewPerson.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewPerson.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewPerson.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPerson.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPerson.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPerson.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPerson.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewPerson.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewPerson.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewPerson.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewPerson.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewPerson.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewPerson.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewPerson.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPerson.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPerson.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPerson.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPerson.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewPerson.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPerson.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPerson.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewPerson.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPerson.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPerson.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewPerson.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewPerson.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPerson.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPerson.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPerson.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewPerson.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewPerson.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewPerson.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPerson.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPerson.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPerson.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPerson.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewPerson.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPerson.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewPerson.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewPerson.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewPerson.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewPerson.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewPerson.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewPerson.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewPerson.Appearance.Row.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.Row.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewPerson.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewPerson.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewPerson.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewPerson.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewPerson.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewPerson.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewPerson.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Personcode, Me.Personname, Me.Labor, Me.Commition})
        Me.GridViewPerson.GridControl = Me.GridControlPerson
        Me.GridViewPerson.Name = "GridViewPerson"
        Me.GridViewPerson.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewPerson.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewPerson.OptionsCustomization.AllowGroup = False
        Me.GridViewPerson.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewPerson.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewPerson.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewPerson.OptionsView.ShowGroupPanel = False
        Me.GridViewPerson.OptionsView.ShowIndicator = False
        Me.GridViewPerson.PaintStyleName = "Office2003"
        '
        'Personcode
        '
        Me.Personcode.Caption = "รหัสช่าง"
        Me.Personcode.ColumnEdit = Me.RpPersoncode
        Me.Personcode.FieldName = "Personcode"
        Me.Personcode.Name = "Personcode"
        Me.Personcode.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Personcode.OptionsFilter.AllowFilter = False
        Me.Personcode.Visible = True
        Me.Personcode.VisibleIndex = 0
        Me.Personcode.Width = 118
        '
        'RpPersoncode
        '
        Me.RpPersoncode.AutoHeight = False
        Me.RpPersoncode.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpPersoncode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RpPersoncode.Name = "RpPersoncode"
        '
        'Personname
        '
        Me.Personname.Caption = "ชื่อ"
        Me.Personname.FieldName = "Personname"
        Me.Personname.Name = "Personname"
        Me.Personname.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Personname.OptionsFilter.AllowFilter = False
        Me.Personname.Visible = True
        Me.Personname.VisibleIndex = 1
        Me.Personname.Width = 500
        '
        'Labor
        '
        Me.Labor.Caption = "ค่าแรง"
        Me.Labor.ColumnEdit = Me.RepositoryItemCalcEdit4
        Me.Labor.DisplayFormat.FormatString = "n2"
        Me.Labor.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Labor.FieldName = "Labor"
        Me.Labor.Name = "Labor"
        Me.Labor.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Labor.OptionsFilter.AllowFilter = False
        Me.Labor.Visible = True
        Me.Labor.VisibleIndex = 2
        Me.Labor.Width = 100
        '
        'RepositoryItemCalcEdit4
        '
        Me.RepositoryItemCalcEdit4.AutoHeight = False
        Me.RepositoryItemCalcEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit4.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit4.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit4.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit4.Name = "RepositoryItemCalcEdit4"
        '
        'Commition
        '
        Me.Commition.Caption = "คอมฯ"
        Me.Commition.ColumnEdit = Me.RepositoryItemCalcEdit9
        Me.Commition.DisplayFormat.FormatString = "n2"
        Me.Commition.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Commition.FieldName = "Commition"
        Me.Commition.Name = "Commition"
        Me.Commition.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Commition.OptionsFilter.AllowFilter = False
        Me.Commition.Visible = True
        Me.Commition.VisibleIndex = 3
        Me.Commition.Width = 100
        '
        'RepositoryItemCalcEdit9
        '
        Me.RepositoryItemCalcEdit9.AutoHeight = False
        Me.RepositoryItemCalcEdit9.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit9.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit9.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit9.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit9.Name = "RepositoryItemCalcEdit9"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.BtnRemovesubstatus)
        Me.TabPage4.Controls.Add(Me.BtnAddsubstatus)
        Me.TabPage4.Controls.Add(Me.GridControlSubstatus)
        Me.TabPage4.Controls.Add(Me.BtnRemoveitemStatus)
        Me.TabPage4.Controls.Add(Me.BtnAdditemStatus)
        Me.TabPage4.Controls.Add(Me.GridControlStatus)
        Me.TabPage4.ImageIndex = 3
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(866, 510)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "  สถานะงาน  "
        '
        'BtnRemovesubstatus
        '
        Me.BtnRemovesubstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemovesubstatus.ForeColor = System.Drawing.Color.Red
        Me.BtnRemovesubstatus.Location = New System.Drawing.Point(41, 482)
        Me.BtnRemovesubstatus.Name = "BtnRemovesubstatus"
        Me.BtnRemovesubstatus.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemovesubstatus.TabIndex = 282
        Me.BtnRemovesubstatus.TabStop = False
        Me.BtnRemovesubstatus.Text = "-"
        Me.BtnRemovesubstatus.UseVisualStyleBackColor = True
        '
        'BtnAddsubstatus
        '
        Me.BtnAddsubstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddsubstatus.ForeColor = System.Drawing.Color.Blue
        Me.BtnAddsubstatus.Location = New System.Drawing.Point(8, 482)
        Me.BtnAddsubstatus.Name = "BtnAddsubstatus"
        Me.BtnAddsubstatus.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddsubstatus.TabIndex = 281
        Me.BtnAddsubstatus.TabStop = False
        Me.BtnAddsubstatus.Text = "+"
        Me.BtnAddsubstatus.UseVisualStyleBackColor = True
        '
        'GridControlSubstatus
        '
        Me.GridControlSubstatus.Location = New System.Drawing.Point(8, 327)
        Me.GridControlSubstatus.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlSubstatus.MainView = Me.GridViewSubstatus
        '
        'GridViewSubstatus
        '
        Me.GridViewSubstatus.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubstatus.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSubstatus.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubstatus.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubstatus.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSubstatus.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewSubstatus.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSubstatus.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewSubstatus.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSubstatus.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubstatus.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSubstatus.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewSubstatus.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewSubstatus.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewSubstatus.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewSubstatus.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubstatus.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewSubstatus.Appearance.EvenRow.Options.UseForeColor = True
    End Sub

End Class

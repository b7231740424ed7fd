Partial Class Frm_repservicecard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_repservicecard))
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Apphoneext = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.BtnSeekEnd = New System.Windows.Forms.Button()
        Me.BtnSeekBegin = New System.Windows.Forms.Button()
        Me.TxtMultiend = New System.Windows.Forms.TextBox()
        Me.TxtMultibegin = New System.Windows.Forms.TextBox()
        Me.GroupBoxConditionhead = New System.Windows.Forms.GroupBox()
        Me.RadioButton017 = New System.Windows.Forms.RadioButton()
        Me.RadioButton016 = New System.Windows.Forms.RadioButton()
        Me.RadioButton015 = New System.Windows.Forms.RadioButton()
        Me.RadioButton014 = New System.Windows.Forms.RadioButton()
        Me.RadioButton013 = New System.Windows.Forms.RadioButton()
        Me.RadioButton012 = New System.Windows.Forms.RadioButton()
        Me.RadioButton011 = New System.Windows.Forms.RadioButton()
        Me.RadioButton010 = New System.Windows.Forms.RadioButton()
        Me.RadioButton009 = New System.Windows.Forms.RadioButton()
        Me.RadioButton008 = New System.Windows.Forms.RadioButton()
        Me.RadioButton007 = New System.Windows.Forms.RadioButton()
        Me.RadioButton006 = New System.Windows.Forms.RadioButton()
        Me.RadioButton005 = New System.Windows.Forms.RadioButton()
        Me.RadioButton003 = New System.Windows.Forms.RadioButton()
        Me.RadioButton002 = New System.Windows.Forms.RadioButton()
        Me.RadioButton001 = New System.Windows.Forms.RadioButton()
        Me.RadioButton004 = New System.Windows.Forms.RadioButton()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LbNDay = New System.Windows.Forms.Label()
        Me.LbTaxtype = New System.Windows.Forms.Label()
        Me.ComboTaxtype = New System.Windows.Forms.ComboBox()
        Me.ComboServicepaytype = New System.Windows.Forms.ComboBox()
        Me.LbEndday = New System.Windows.Forms.Label()
        Me.LbBeginday = New System.Windows.Forms.Label()
        Me.TxtEndday = New DevExpress.XtraEditors.DateEdit()
        Me.TxtBeginday = New DevExpress.XtraEditors.DateEdit()
        Me.ComboCardstatus = New System.Windows.Forms.ComboBox()
        Me.LbCardstatus = New System.Windows.Forms.Label()
        Me.LbServicepaytype = New System.Windows.Forms.Label()
        Me.LbCodeend = New System.Windows.Forms.Label()
        Me.LbCodebegin = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.LbTaxtype2 = New System.Windows.Forms.Label()
        Me.ComboTaxtype2 = New System.Windows.Forms.ComboBox()
        Me.ComboServicepaytype2 = New System.Windows.Forms.ComboBox()
        Me.LbEndday2 = New System.Windows.Forms.Label()
        Me.LbBeginday2 = New System.Windows.Forms.Label()
        Me.TxtEndday2 = New DevExpress.XtraEditors.DateEdit()
        Me.TxtBeginday2 = New DevExpress.XtraEditors.DateEdit()
        Me.ComboCardstatus2 = New System.Windows.Forms.ComboBox()
        Me.LbCardstatus2 = New System.Windows.Forms.Label()
        Me.LbServicepaytype2 = New System.Windows.Forms.Label()
        Me.LbCodeend2 = New System.Windows.Forms.Label()
        Me.LbCodebegin2 = New System.Windows.Forms.Label()
        Me.BtnSeekEnd2 = New System.Windows.Forms.Button()
        Me.BtnSeekBegin2 = New System.Windows.Forms.Button()
        Me.TxtMultiend2 = New System.Windows.Forms.TextBox()
        Me.TxtMultibegin2 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton105 = New System.Windows.Forms.RadioButton()
        Me.RadioButton101 = New System.Windows.Forms.RadioButton()
        Me.RadioButton104 = New System.Windows.Forms.RadioButton()
        Me.RadioButton102 = New System.Windows.Forms.RadioButton()
        Me.RadioButton103 = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.LbPersoncode = New System.Windows.Forms.Label()
        Me.ComboCardstatus3 = New System.Windows.Forms.ComboBox()
        Me.LbCardstatus3 = New System.Windows.Forms.Label()
        Me.LbArcode = New System.Windows.Forms.Label()
        Me.BtnSeekcode = New System.Windows.Forms.Button()
        Me.TxtCode = New System.Windows.Forms.TextBox()
        Me.LbYear = New System.Windows.Forms.Label()
        Me.TxtYear = New System.Windows.Forms.MaskedTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton207 = New System.Windows.Forms.RadioButton()
        Me.RadioButton206 = New System.Windows.Forms.RadioButton()
        Me.RadioButton205 = New System.Windows.Forms.RadioButton()
        Me.RadioButton204 = New System.Windows.Forms.RadioButton()
        Me.RadioButton202 = New System.Windows.Forms.RadioButton()
        Me.RadioButton201 = New System.Windows.Forms.RadioButton()
        Me.RadioButton203 = New System.Windows.Forms.RadioButton()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip.SuspendLayout()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxConditionhead.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtEndday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtEndday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBeginday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.TxtEndday2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtEndday2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBeginday2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBeginday2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripSeparator2, Me.ToolStripExit})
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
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
        Me.BtnSeekEnd.Location = New System.Drawing.Point(744, 77)
        Me.BtnSeekEnd.Name = "BtnSeekEnd"
        Me.BtnSeekEnd.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekEnd.TabIndex = 184
        Me.BtnSeekEnd.TabStop = False
        Me.BtnSeekEnd.UseVisualStyleBackColor = True
        '
        'BtnSeekBegin
        '
        Me.BtnSeekBegin.Image = CType(resources.GetObject("BtnSeekBegin.Image"), System.Drawing.Image)
        Me.BtnSeekBegin.Location = New System.Drawing.Point(744, 53)
        Me.BtnSeekBegin.Name = "BtnSeekBegin"
        Me.BtnSeekBegin.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekBegin.TabIndex = 183
        Me.BtnSeekBegin.TabStop = False
        Me.BtnSeekBegin.UseVisualStyleBackColor = True
        '
        'TxtMultiend
        '
        Me.TxtMultiend.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMultiend.Location = New System.Drawing.Point(584, 105)
        Me.TxtMultiend.Name = "TxtMultiend"
        Me.TxtMultiend.Size = New System.Drawing.Size(154, 20)
        Me.TxtMultiend.TabIndex = 3
        '
        'TxtMultibegin
        '
        Me.TxtMultibegin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMultibegin.Location = New System.Drawing.Point(584, 79)
        Me.TxtMultibegin.Name = "TxtMultibegin"
        Me.TxtMultibegin.Size = New System.Drawing.Size(154, 20)
        Me.TxtMultibegin.TabIndex = 2
        '
        'GroupBoxConditionhead
        '
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton017)
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton016)
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton015)
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton014)
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton013)
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton012)
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton011)
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton010)
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton009)
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton008)
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton007)
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton006)
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton005)
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton003)
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton002)
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton001)
        Me.GroupBoxConditionhead.Controls.Add(Me.RadioButton004)
        Me.GroupBoxConditionhead.Location = New System.Drawing.Point(6, 6)
        Me.GroupBoxConditionhead.Name = "GroupBoxConditionhead"
        Me.GroupBoxConditionhead.Size = New System.Drawing.Size(415, 499)
        Me.GroupBoxConditionhead.TabIndex = 176
        Me.GroupBoxConditionhead.TabStop = False
        Me.GroupBoxConditionhead.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton017
        '
        Me.RadioButton017.AutoSize = True
        Me.RadioButton017.Location = New System.Drawing.Point(6, 390)
        Me.RadioButton017.Name = "RadioButton017"
        Me.RadioButton017.Size = New System.Drawing.Size(267, 17)
        Me.RadioButton017.TabIndex = 21
        Me.RadioButton017.Text = "รายงานสรุปข้อมูลการ์ดบริการที่ให้บริการตามรหัสช่าง"
        Me.RadioButton017.UseVisualStyleBackColor = True
        '
        'RadioButton016
        '
        Me.RadioButton016.AutoSize = True
        Me.RadioButton016.Location = New System.Drawing.Point(6, 367)
        Me.RadioButton016.Name = "RadioButton016"
        Me.RadioButton016.Size = New System.Drawing.Size(321, 17)
        Me.RadioButton016.TabIndex = 20
        Me.RadioButton016.Text = "รายงานสรุปข้อมูลการ์ดบริการที่ให้บริการตามเงื่อนไขการจ่ายเงิน"
        Me.RadioButton016.UseVisualStyleBackColor = True
        '
        'RadioButton015
        '
        Me.RadioButton015.AutoSize = True
        Me.RadioButton015.Location = New System.Drawing.Point(6, 344)
        Me.RadioButton015.Name = "RadioButton015"
        Me.RadioButton015.Size = New System.Drawing.Size(275, 17)
        Me.RadioButton015.TabIndex = 19
        Me.RadioButton015.Text = "รายงานสรุปข้อมูลการ์ดบริการที่ให้บริการตามรหัสลูกค้า"
        Me.RadioButton015.UseVisualStyleBackColor = True
        '
        'RadioButton014
        '
        Me.RadioButton014.AutoSize = True
        Me.RadioButton014.Location = New System.Drawing.Point(6, 321)
        Me.RadioButton014.Name = "RadioButton014"
        Me.RadioButton014.Size = New System.Drawing.Size(255, 17)
        Me.RadioButton014.TabIndex = 18
        Me.RadioButton014.Text = "รายงานสรุปข้อมูลการ์ดบริการที่ให้บริการประจำวัน"
        Me.RadioButton014.UseVisualStyleBackColor = True
        '
        'RadioButton013
        '
        Me.RadioButton013.AutoSize = True
        Me.RadioButton013.Location = New System.Drawing.Point(6, 298)
        Me.RadioButton013.Name = "RadioButton013"
        Me.RadioButton013.Size = New System.Drawing.Size(287, 17)
        Me.RadioButton013.TabIndex = 17
        Me.RadioButton013.Text = "รายงานสรุปข้อมูลการ์ดบริการที่สิ้นสุดสัญญาตามรหัสลูกค้า"
        Me.RadioButton013.UseVisualStyleBackColor = True
        '
        'RadioButton012
        '
        Me.RadioButton012.AutoSize = True
        Me.RadioButton012.Location = New System.Drawing.Point(6, 275)
        Me.RadioButton012.Name = "RadioButton012"
        Me.RadioButton012.Size = New System.Drawing.Size(224, 17)
        Me.RadioButton012.TabIndex = 16
        Me.RadioButton012.Text = "รายงานสรุปข้อมูลการ์ดบริการที่สิ้นสุดสัญญา"
        Me.RadioButton012.UseVisualStyleBackColor = True
        '
        'RadioButton011
        '
        Me.RadioButton011.AutoSize = True
        Me.RadioButton011.Location = New System.Drawing.Point(6, 252)
        Me.RadioButton011.Name = "RadioButton011"
        Me.RadioButton011.Size = New System.Drawing.Size(270, 17)
        Me.RadioButton011.TabIndex = 15
        Me.RadioButton011.Text = "รายงานสรุปข้อมูลค่าคอมมิชชั่นการบริการตามรหัสช่าง"
        Me.RadioButton011.UseVisualStyleBackColor = True
        '
        'RadioButton010
        '
        Me.RadioButton010.AutoSize = True
        Me.RadioButton010.Location = New System.Drawing.Point(6, 229)
        Me.RadioButton010.Name = "RadioButton010"
        Me.RadioButton010.Size = New System.Drawing.Size(258, 17)
        Me.RadioButton010.TabIndex = 14
        Me.RadioButton010.Text = "รายงานสรุปข้อมูลค่าคอมมิชชั่นการบริการประจำวัน"
        Me.RadioButton010.UseVisualStyleBackColor = True
        '
        'RadioButton009
        '
        Me.RadioButton009.AutoSize = True
        Me.RadioButton009.Location = New System.Drawing.Point(6, 206)
        Me.RadioButton009.Name = "RadioButton009"
        Me.RadioButton009.Size = New System.Drawing.Size(245, 17)
        Me.RadioButton009.TabIndex = 13
        Me.RadioButton009.Text = "รายงานสรุปข้อมูลการ์ดบริการคงค้างตามรหัสช่าง"
        Me.RadioButton009.UseVisualStyleBackColor = True
        '
        'RadioButton008
        '
        Me.RadioButton008.AutoSize = True
        Me.RadioButton008.Location = New System.Drawing.Point(6, 183)
        Me.RadioButton008.Name = "RadioButton008"
        Me.RadioButton008.Size = New System.Drawing.Size(299, 17)
        Me.RadioButton008.TabIndex = 12
        Me.RadioButton008.Text = "รายงานสรุปข้อมูลการ์ดบริการคงค้างตามเงื่อนไขการจ่ายเงิน"
        Me.RadioButton008.UseVisualStyleBackColor = True
        '
        'RadioButton007
        '
        Me.RadioButton007.AutoSize = True
        Me.RadioButton007.Location = New System.Drawing.Point(6, 160)
        Me.RadioButton007.Name = "RadioButton007"
        Me.RadioButton007.Size = New System.Drawing.Size(253, 17)
        Me.RadioButton007.TabIndex = 11
        Me.RadioButton007.Text = "รายงานสรุปข้อมูลการ์ดบริการคงค้างตามรหัสลูกค้า"
        Me.RadioButton007.UseVisualStyleBackColor = True
        '
        'RadioButton006
        '
        Me.RadioButton006.AutoSize = True
        Me.RadioButton006.Location = New System.Drawing.Point(6, 137)
        Me.RadioButton006.Name = "RadioButton006"
        Me.RadioButton006.Size = New System.Drawing.Size(233, 17)
        Me.RadioButton006.TabIndex = 10
        Me.RadioButton006.Text = "รายงานสรุปข้อมูลการ์ดบริการคงค้างประจำวัน"
        Me.RadioButton006.UseVisualStyleBackColor = True
        '
        'RadioButton005
        '
        Me.RadioButton005.AutoSize = True
        Me.RadioButton005.Location = New System.Drawing.Point(6, 114)
        Me.RadioButton005.Name = "RadioButton005"
        Me.RadioButton005.Size = New System.Drawing.Size(222, 17)
        Me.RadioButton005.TabIndex = 9
        Me.RadioButton005.Text = "รายงานสรุปข้อมูลการ์ดบริการตามชนิดภาษี"
        Me.RadioButton005.UseVisualStyleBackColor = True
        '
        'RadioButton003
        '
        Me.RadioButton003.AutoSize = True
        Me.RadioButton003.Location = New System.Drawing.Point(6, 68)
        Me.RadioButton003.Name = "RadioButton003"
        Me.RadioButton003.Size = New System.Drawing.Size(224, 17)
        Me.RadioButton003.TabIndex = 8
        Me.RadioButton003.Text = "รายงานสรุปข้อมูลการ์ดบริการตามรหัสลูกค้า" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.RadioButton003.UseVisualStyleBackColor = True
        '
        'RadioButton002
        '
        Me.RadioButton002.AutoSize = True
        Me.RadioButton002.Location = New System.Drawing.Point(6, 45)
        Me.RadioButton002.Name = "RadioButton002"
        Me.RadioButton002.Size = New System.Drawing.Size(270, 17)
        Me.RadioButton002.TabIndex = 7
        Me.RadioButton002.Text = "รายงานสรุปข้อมูลการ์ดบริการตามเงื่อนไขการจ่ายเงิน"
        Me.RadioButton002.UseVisualStyleBackColor = True
        '
        'RadioButton001
        '
        Me.RadioButton001.AutoSize = True
        Me.RadioButton001.Checked = True
        Me.RadioButton001.Location = New System.Drawing.Point(6, 22)
        Me.RadioButton001.Name = "RadioButton001"
        Me.RadioButton001.Size = New System.Drawing.Size(204, 17)
        Me.RadioButton001.TabIndex = 6
        Me.RadioButton001.TabStop = True
        Me.RadioButton001.Text = "รายงานสรุปข้อมูลการ์ดบริการประจำวัน"
        Me.RadioButton001.UseVisualStyleBackColor = True
        '
        'RadioButton004
        '
        Me.RadioButton004.AutoSize = True
        Me.RadioButton004.Location = New System.Drawing.Point(6, 91)
        Me.RadioButton004.Name = "RadioButton004"
        Me.RadioButton004.Size = New System.Drawing.Size(226, 17)
        Me.RadioButton004.TabIndex = 1
        Me.RadioButton004.Text = "รายงานสรุปข้อมูลการ์ดบริการตามเลขสัญญา"
        Me.RadioButton004.UseVisualStyleBackColor = True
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
        Me.TabPage1.Controls.Add(Me.LbNDay)
        Me.TabPage1.Controls.Add(Me.LbTaxtype)
        Me.TabPage1.Controls.Add(Me.ComboTaxtype)
        Me.TabPage1.Controls.Add(Me.ComboServicepaytype)
        Me.TabPage1.Controls.Add(Me.LbEndday)
        Me.TabPage1.Controls.Add(Me.LbBeginday)
        Me.TabPage1.Controls.Add(Me.TxtEndday)
        Me.TabPage1.Controls.Add(Me.TxtBeginday)
        Me.TabPage1.Controls.Add(Me.ComboCardstatus)
        Me.TabPage1.Controls.Add(Me.LbCardstatus)
        Me.TabPage1.Controls.Add(Me.LbServicepaytype)
        Me.TabPage1.Controls.Add(Me.LbCodeend)
        Me.TabPage1.Controls.Add(Me.LbCodebegin)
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
        Me.TabPage1.Text = "รายงานสรุปข้อมูลการ์ดบริการ"
        '
        'LbNDay
        '
        Me.LbNDay.AutoSize = True
        Me.LbNDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbNDay.Location = New System.Drawing.Point(469, 30)
        Me.LbNDay.Name = "LbNDay"
        Me.LbNDay.Size = New System.Drawing.Size(43, 13)
        Me.LbNDay.TabIndex = 361
        Me.LbNDay.Text = "ณ. วันที่"
        '
        'LbTaxtype
        '
        Me.LbTaxtype.AutoSize = True
        Me.LbTaxtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxtype.Location = New System.Drawing.Point(469, 188)
        Me.LbTaxtype.Name = "LbTaxtype"
        Me.LbTaxtype.Size = New System.Drawing.Size(49, 13)
        Me.LbTaxtype.TabIndex = 360
        Me.LbTaxtype.Text = "ชนิดภาษี"
        '
        'ComboTaxtype
        '
        Me.ComboTaxtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTaxtype.FormattingEnabled = True
        Me.ComboTaxtype.Items.AddRange(New Object() {"1 = สินค้ารวมภาษี", "2 = สินค้าแยกภาษี", "3 = สินค้าไม่คิดภาษี"})
        Me.ComboTaxtype.Location = New System.Drawing.Point(584, 185)
        Me.ComboTaxtype.MaxLength = 1
        Me.ComboTaxtype.Name = "ComboTaxtype"
        Me.ComboTaxtype.Size = New System.Drawing.Size(154, 21)
        Me.ComboTaxtype.TabIndex = 359
        '
        'ComboServicepaytype
        '
        Me.ComboServicepaytype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboServicepaytype.FormattingEnabled = True
        Me.ComboServicepaytype.Items.AddRange(New Object() {"1 = จ่ายครั้งเดียว", "2 = จ่ายตามจำนวณครั้งที่บริการ", "3 = อยู่ในการรับประกัน"})
        Me.ComboServicepaytype.Location = New System.Drawing.Point(584, 158)
        Me.ComboServicepaytype.MaxLength = 1
        Me.ComboServicepaytype.Name = "ComboServicepaytype"
        Me.ComboServicepaytype.Size = New System.Drawing.Size(154, 21)
        Me.ComboServicepaytype.TabIndex = 358
        '
        'LbEndday
        '
        Me.LbEndday.AutoSize = True
        Me.LbEndday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEndday.Location = New System.Drawing.Point(469, 58)
        Me.LbEndday.Name = "LbEndday"
        Me.LbEndday.Size = New System.Drawing.Size(40, 13)
        Me.LbEndday.TabIndex = 357
        Me.LbEndday.Text = "ถึงวันที่"
        '
        'LbBeginday
        '
        Me.LbBeginday.AutoSize = True
        Me.LbBeginday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBeginday.Location = New System.Drawing.Point(469, 30)
        Me.LbBeginday.Name = "LbBeginday"
        Me.LbBeginday.Size = New System.Drawing.Size(55, 13)
        Me.LbBeginday.TabIndex = 356
        Me.LbBeginday.Text = "ตั้งแต่วันที่"
        '
        'TxtEndday
        '
        Me.TxtEndday.EditValue = New Date(2015, 8, 6, 0, 0, 0, 0)
        Me.TxtEndday.Location = New System.Drawing.Point(584, 53)
        Me.TxtEndday.Name = "TxtEndday"
        Me.TxtEndday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtEndday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtEndday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtEndday.Size = New System.Drawing.Size(154, 20)
        Me.TxtEndday.TabIndex = 355
        '
        'TxtBeginday
        '
        Me.TxtBeginday.EditValue = New Date(2015, 8, 6, 0, 0, 0, 0)
        Me.TxtBeginday.Location = New System.Drawing.Point(584, 27)
        Me.TxtBeginday.Name = "TxtBeginday"
        Me.TxtBeginday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBeginday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtBeginday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtBeginday.Size = New System.Drawing.Size(154, 20)
        Me.TxtBeginday.TabIndex = 354
        '
        'ComboCardstatus
        '
        Me.ComboCardstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardstatus.FormattingEnabled = True
        Me.ComboCardstatus.Items.AddRange(New Object() {"N = Normal", "C = Cancel"})
        Me.ComboCardstatus.Location = New System.Drawing.Point(584, 131)
        Me.ComboCardstatus.Name = "ComboCardstatus"
        Me.ComboCardstatus.Size = New System.Drawing.Size(154, 21)
        Me.ComboCardstatus.TabIndex = 226
        '
        'LbCardstatus
        '
        Me.LbCardstatus.AutoSize = True
        Me.LbCardstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardstatus.Location = New System.Drawing.Point(469, 134)
        Me.LbCardstatus.Name = "LbCardstatus"
        Me.LbCardstatus.Size = New System.Drawing.Size(38, 13)
        Me.LbCardstatus.TabIndex = 227
        Me.LbCardstatus.Text = "สถานะ"
        '
        'LbServicepaytype
        '
        Me.LbServicepaytype.AutoSize = True
        Me.LbServicepaytype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbServicepaytype.Location = New System.Drawing.Point(469, 162)
        Me.LbServicepaytype.Name = "LbServicepaytype"
        Me.LbServicepaytype.Size = New System.Drawing.Size(97, 13)
        Me.LbServicepaytype.TabIndex = 221
        Me.LbServicepaytype.Text = "เงื่อนไขการจ่ายเงิน"
        '
        'LbCodeend
        '
        Me.LbCodeend.AutoSize = True
        Me.LbCodeend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCodeend.Location = New System.Drawing.Point(469, 108)
        Me.LbCodeend.Name = "LbCodeend"
        Me.LbCodeend.Size = New System.Drawing.Size(19, 13)
        Me.LbCodeend.TabIndex = 217
        Me.LbCodeend.Text = "ถึง"
        Me.LbCodeend.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbCodebegin
        '
        Me.LbCodebegin.AutoSize = True
        Me.LbCodebegin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCodebegin.Location = New System.Drawing.Point(469, 82)
        Me.LbCodebegin.Name = "LbCodebegin"
        Me.LbCodebegin.Size = New System.Drawing.Size(34, 13)
        Me.LbCodebegin.TabIndex = 203
        Me.LbCodebegin.Text = "ตั้งแต่"
        Me.LbCodebegin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.LbTaxtype2)
        Me.TabPage3.Controls.Add(Me.ComboTaxtype2)
        Me.TabPage3.Controls.Add(Me.ComboServicepaytype2)
        Me.TabPage3.Controls.Add(Me.LbEndday2)
        Me.TabPage3.Controls.Add(Me.LbBeginday2)
        Me.TabPage3.Controls.Add(Me.TxtEndday2)
        Me.TabPage3.Controls.Add(Me.TxtBeginday2)
        Me.TabPage3.Controls.Add(Me.ComboCardstatus2)
        Me.TabPage3.Controls.Add(Me.LbCardstatus2)
        Me.TabPage3.Controls.Add(Me.LbServicepaytype2)
        Me.TabPage3.Controls.Add(Me.LbCodeend2)
        Me.TabPage3.Controls.Add(Me.LbCodebegin2)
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
        Me.TabPage3.Text = "รายงานรายละเอียดข้อมูลการ์ดบริการ"
        '
        'LbTaxtype2
        '
        Me.LbTaxtype2.AutoSize = True
        Me.LbTaxtype2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxtype2.Location = New System.Drawing.Point(469, 109)
        Me.LbTaxtype2.Name = "LbTaxtype2"
        Me.LbTaxtype2.Size = New System.Drawing.Size(49, 13)
        Me.LbTaxtype2.TabIndex = 370
        Me.LbTaxtype2.Text = "ชนิดภาษี"
        '
        'ComboTaxtype2
        '
        Me.ComboTaxtype2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTaxtype2.FormattingEnabled = True
        Me.ComboTaxtype2.Items.AddRange(New Object() {"1 = สินค้ารวมภาษี", "2 = สินค้าแยกภาษี", "3 = สินค้าไม่คิดภาษี"})
        Me.ComboTaxtype2.Location = New System.Drawing.Point(584, 106)
        Me.ComboTaxtype2.MaxLength = 1
        Me.ComboTaxtype2.Name = "ComboTaxtype2"
        Me.ComboTaxtype2.Size = New System.Drawing.Size(154, 21)
        Me.ComboTaxtype2.TabIndex = 369
        '
        'ComboServicepaytype2
        '
        Me.ComboServicepaytype2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboServicepaytype2.FormattingEnabled = True
        Me.ComboServicepaytype2.Items.AddRange(New Object() {"1 = จ่ายครั้งเดียว", "2 = จ่ายตามจำนวณครั้งที่บริการ", "3 = อยู่ในการรับประกัน"})
        Me.ComboServicepaytype2.Location = New System.Drawing.Point(584, 106)
        Me.ComboServicepaytype2.MaxLength = 1
        Me.ComboServicepaytype2.Name = "ComboServicepaytype2"
        Me.ComboServicepaytype2.Size = New System.Drawing.Size(154, 21)
        Me.ComboServicepaytype2.TabIndex = 368
        '
        'LbEndday2
        '
        Me.LbEndday2.AutoSize = True
        Me.LbEndday2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEndday2.Location = New System.Drawing.Point(469, 58)
        Me.LbEndday2.Name = "LbEndday2"
        Me.LbEndday2.Size = New System.Drawing.Size(40, 13)
        Me.LbEndday2.TabIndex = 367
        Me.LbEndday2.Text = "ถึงวันที่"
        '
        'LbBeginday2
        '
        Me.LbBeginday2.AutoSize = True
        Me.LbBeginday2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBeginday2.Location = New System.Drawing.Point(469, 30)
        Me.LbBeginday2.Name = "LbBeginday2"
        Me.LbBeginday2.Size = New System.Drawing.Size(55, 13)
        Me.LbBeginday2.TabIndex = 366
        Me.LbBeginday2.Text = "ตั้งแต่วันที่"
        '
        'TxtEndday2
        '
        Me.TxtEndday2.EditValue = New Date(2015, 8, 6, 0, 0, 0, 0)
        Me.TxtEndday2.Location = New System.Drawing.Point(584, 53)
        Me.TxtEndday2.Name = "TxtEndday2"
        Me.TxtEndday2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtEndday2.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtEndday2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtEndday2.Size = New System.Drawing.Size(154, 20)
        Me.TxtEndday2.TabIndex = 365
        '
        'TxtBeginday2
        '
        Me.TxtBeginday2.EditValue = New Date(2015, 8, 6, 0, 0, 0, 0)
        Me.TxtBeginday2.Location = New System.Drawing.Point(584, 27)
        Me.TxtBeginday2.Name = "TxtBeginday2"
        Me.TxtBeginday2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBeginday2.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtBeginday2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtBeginday2.Size = New System.Drawing.Size(154, 20)
        Me.TxtBeginday2.TabIndex = 364
        '
        'ComboCardstatus2
        '
        Me.ComboCardstatus2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardstatus2.FormattingEnabled = True
        Me.ComboCardstatus2.Items.AddRange(New Object() {"N = Normal", "C = Cancel"})
        Me.ComboCardstatus2.Location = New System.Drawing.Point(584, 79)
        Me.ComboCardstatus2.Name = "ComboCardstatus2"
        Me.ComboCardstatus2.Size = New System.Drawing.Size(154, 21)
        Me.ComboCardstatus2.TabIndex = 362
        '
        'LbCardstatus2
        '
        Me.LbCardstatus2.AutoSize = True
        Me.LbCardstatus2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardstatus2.Location = New System.Drawing.Point(469, 82)
        Me.LbCardstatus2.Name = "LbCardstatus2"
        Me.LbCardstatus2.Size = New System.Drawing.Size(38, 13)
        Me.LbCardstatus2.TabIndex = 363
        Me.LbCardstatus2.Text = "สถานะ"
        '
        'LbServicepaytype2
        '
        Me.LbServicepaytype2.AutoSize = True
        Me.LbServicepaytype2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbServicepaytype2.Location = New System.Drawing.Point(469, 110)
        Me.LbServicepaytype2.Name = "LbServicepaytype2"
        Me.LbServicepaytype2.Size = New System.Drawing.Size(97, 13)
        Me.LbServicepaytype2.TabIndex = 361
        Me.LbServicepaytype2.Text = "เงื่อนไขการจ่ายเงิน"
        '
        'LbCodeend2
        '
        Me.LbCodeend2.AutoSize = True
        Me.LbCodeend2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCodeend2.Location = New System.Drawing.Point(469, 135)
        Me.LbCodeend2.Name = "LbCodeend2"
        Me.LbCodeend2.Size = New System.Drawing.Size(19, 13)
        Me.LbCodeend2.TabIndex = 239
        Me.LbCodeend2.Text = "ถึง"
        Me.LbCodeend2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbCodebegin2
        '
        Me.LbCodebegin2.AutoSize = True
        Me.LbCodebegin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCodebegin2.Location = New System.Drawing.Point(469, 109)
        Me.LbCodebegin2.Name = "LbCodebegin2"
        Me.LbCodebegin2.Size = New System.Drawing.Size(34, 13)
        Me.LbCodebegin2.TabIndex = 238
        Me.LbCodebegin2.Text = "ตั้งแต่"
        Me.LbCodebegin2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnSeekEnd2
        '
        Me.BtnSeekEnd2.Image = CType(resources.GetObject("BtnSeekEnd2.Image"), System.Drawing.Image)
        Me.BtnSeekEnd2.Location = New System.Drawing.Point(744, 52)
        Me.BtnSeekEnd2.Name = "BtnSeekEnd2"
        Me.BtnSeekEnd2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekEnd2.TabIndex = 237
        Me.BtnSeekEnd2.TabStop = False
        Me.BtnSeekEnd2.UseVisualStyleBackColor = True
        '
        'BtnSeekBegin2
        '
        Me.BtnSeekBegin2.Image = CType(resources.GetObject("BtnSeekBegin2.Image"), System.Drawing.Image)
        Me.BtnSeekBegin2.Location = New System.Drawing.Point(744, 27)
        Me.BtnSeekBegin2.Name = "BtnSeekBegin2"
        Me.BtnSeekBegin2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekBegin2.TabIndex = 236
        Me.BtnSeekBegin2.TabStop = False
        Me.BtnSeekBegin2.UseVisualStyleBackColor = True
        '
        'TxtMultiend2
        '
        Me.TxtMultiend2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMultiend2.Location = New System.Drawing.Point(584, 132)
        Me.TxtMultiend2.Name = "TxtMultiend2"
        Me.TxtMultiend2.Size = New System.Drawing.Size(154, 20)
        Me.TxtMultiend2.TabIndex = 235
        '
        'TxtMultibegin2
        '
        Me.TxtMultibegin2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMultibegin2.Location = New System.Drawing.Point(584, 106)
        Me.TxtMultibegin2.Name = "TxtMultibegin2"
        Me.TxtMultibegin2.Size = New System.Drawing.Size(154, 20)
        Me.TxtMultibegin2.TabIndex = 234
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton105)
        Me.GroupBox2.Controls.Add(Me.RadioButton101)
        Me.GroupBox2.Controls.Add(Me.RadioButton104)
        Me.GroupBox2.Controls.Add(Me.RadioButton102)
        Me.GroupBox2.Controls.Add(Me.RadioButton103)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(415, 499)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton105
        '
        Me.RadioButton105.AutoSize = True
        Me.RadioButton105.Location = New System.Drawing.Point(6, 114)
        Me.RadioButton105.Name = "RadioButton105"
        Me.RadioButton105.Size = New System.Drawing.Size(257, 17)
        Me.RadioButton105.TabIndex = 15
        Me.RadioButton105.Text = "รายงานรายละเอียดข้อมูลการ์ดบริการตามชนิดภาษี"
        Me.RadioButton105.UseVisualStyleBackColor = True
        '
        'RadioButton101
        '
        Me.RadioButton101.AutoSize = True
        Me.RadioButton101.Checked = True
        Me.RadioButton101.Location = New System.Drawing.Point(6, 22)
        Me.RadioButton101.Name = "RadioButton101"
        Me.RadioButton101.Size = New System.Drawing.Size(239, 17)
        Me.RadioButton101.TabIndex = 12
        Me.RadioButton101.TabStop = True
        Me.RadioButton101.Text = "รายงานรายละเอียดข้อมูลการ์ดบริการประจำวัน"
        Me.RadioButton101.UseVisualStyleBackColor = True
        '
        'RadioButton104
        '
        Me.RadioButton104.AutoSize = True
        Me.RadioButton104.Location = New System.Drawing.Point(6, 91)
        Me.RadioButton104.Name = "RadioButton104"
        Me.RadioButton104.Size = New System.Drawing.Size(259, 17)
        Me.RadioButton104.TabIndex = 14
        Me.RadioButton104.Text = "รายงานรายละเอียดข้อมูลการ์ดบริการตามรหัสลูกค้า"
        Me.RadioButton104.UseVisualStyleBackColor = True
        '
        'RadioButton102
        '
        Me.RadioButton102.AutoSize = True
        Me.RadioButton102.Location = New System.Drawing.Point(6, 45)
        Me.RadioButton102.Name = "RadioButton102"
        Me.RadioButton102.Size = New System.Drawing.Size(305, 17)
        Me.RadioButton102.TabIndex = 11
        Me.RadioButton102.Text = "รายงานรายละเอียดข้อมูลการ์ดบริการตามเงื่อนไขการจ่ายเงิน"
        Me.RadioButton102.UseVisualStyleBackColor = True
        '
        'RadioButton103
        '
        Me.RadioButton103.AutoSize = True
        Me.RadioButton103.Location = New System.Drawing.Point(6, 68)
        Me.RadioButton103.Name = "RadioButton103"
        Me.RadioButton103.Size = New System.Drawing.Size(261, 17)
        Me.RadioButton103.TabIndex = 13
        Me.RadioButton103.Text = "รายงานรายละเอียดข้อมูลการ์ดบริการตามเลขสัญญา"
        Me.RadioButton103.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.LbPersoncode)
        Me.TabPage2.Controls.Add(Me.ComboCardstatus3)
        Me.TabPage2.Controls.Add(Me.LbCardstatus3)
        Me.TabPage2.Controls.Add(Me.LbArcode)
        Me.TabPage2.Controls.Add(Me.BtnSeekcode)
        Me.TabPage2.Controls.Add(Me.TxtCode)
        Me.TabPage2.Controls.Add(Me.LbYear)
        Me.TabPage2.Controls.Add(Me.TxtYear)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.ImageIndex = 2
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(866, 513)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "รายงานเชิงวิเคราะห์ข้อมูลการ์ดบริการ"
        '
        'LbPersoncode
        '
        Me.LbPersoncode.AutoSize = True
        Me.LbPersoncode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPersoncode.Location = New System.Drawing.Point(470, 85)
        Me.LbPersoncode.Name = "LbPersoncode"
        Me.LbPersoncode.Size = New System.Drawing.Size(43, 13)
        Me.LbPersoncode.TabIndex = 376
        Me.LbPersoncode.Text = "รหัสช่าง"
        Me.LbPersoncode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboCardstatus3
        '
        Me.ComboCardstatus3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardstatus3.FormattingEnabled = True
        Me.ComboCardstatus3.Items.AddRange(New Object() {"ALL", "N = Normal", "C = Cancel"})
        Me.ComboCardstatus3.Location = New System.Drawing.Point(585, 55)
        Me.ComboCardstatus3.Name = "ComboCardstatus3"
        Me.ComboCardstatus3.Size = New System.Drawing.Size(154, 21)
        Me.ComboCardstatus3.TabIndex = 373
        '
        'LbCardstatus3
        '
        Me.LbCardstatus3.AutoSize = True
        Me.LbCardstatus3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardstatus3.Location = New System.Drawing.Point(470, 58)
        Me.LbCardstatus3.Name = "LbCardstatus3"
        Me.LbCardstatus3.Size = New System.Drawing.Size(38, 13)
        Me.LbCardstatus3.TabIndex = 374
        Me.LbCardstatus3.Text = "สถานะ"
        '
        'LbArcode
        '
        Me.LbArcode.AutoSize = True
        Me.LbArcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArcode.Location = New System.Drawing.Point(470, 85)
        Me.LbArcode.Name = "LbArcode"
        Me.LbArcode.Size = New System.Drawing.Size(51, 13)
        Me.LbArcode.TabIndex = 371
        Me.LbArcode.Text = "รหัสลูกค้า"
        Me.LbArcode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnSeekcode
        '
        Me.BtnSeekcode.Image = CType(resources.GetObject("BtnSeekcode.Image"), System.Drawing.Image)
        Me.BtnSeekcode.Location = New System.Drawing.Point(745, 81)
        Me.BtnSeekcode.Name = "BtnSeekcode"
        Me.BtnSeekcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekcode.TabIndex = 370
        Me.BtnSeekcode.TabStop = False
        Me.BtnSeekcode.UseVisualStyleBackColor = True
        '
        'TxtCode
        '
        Me.TxtCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCode.Location = New System.Drawing.Point(585, 83)
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.Size = New System.Drawing.Size(154, 20)
        Me.TxtCode.TabIndex = 369
        '
        'LbYear
        '
        Me.LbYear.AutoSize = True
        Me.LbYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbYear.Location = New System.Drawing.Point(470, 32)
        Me.LbYear.Name = "LbYear"
        Me.LbYear.Size = New System.Drawing.Size(14, 13)
        Me.LbYear.TabIndex = 233
        Me.LbYear.Text = "ปี"
        '
        'TxtYear
        '
        Me.TxtYear.Location = New System.Drawing.Point(585, 29)
        Me.TxtYear.Mask = "0000"
        Me.TxtYear.Name = "TxtYear"
        Me.TxtYear.Size = New System.Drawing.Size(47, 20)
        Me.TxtYear.TabIndex = 232
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton207)
        Me.GroupBox1.Controls.Add(Me.RadioButton206)
        Me.GroupBox1.Controls.Add(Me.RadioButton205)
        Me.GroupBox1.Controls.Add(Me.RadioButton204)
        Me.GroupBox1.Controls.Add(Me.RadioButton202)
        Me.GroupBox1.Controls.Add(Me.RadioButton201)
        Me.GroupBox1.Controls.Add(Me.RadioButton203)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(415, 499)
        Me.GroupBox1.TabIndex = 177
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton207
        '
        Me.RadioButton207.AutoSize = True
        Me.RadioButton207.Location = New System.Drawing.Point(6, 162)
        Me.RadioButton207.Name = "RadioButton207"
        Me.RadioButton207.Size = New System.Drawing.Size(353, 17)
        Me.RadioButton207.TabIndex = 13
        Me.RadioButton207.Text = "รายงานเชิงวิเคราะห์การ์ดบริการตามลำดับรหัสลูกค้าที่ให้บริการมากที่สุด"
        Me.RadioButton207.UseVisualStyleBackColor = True
        '
        'RadioButton206
        '
        Me.RadioButton206.AutoSize = True
        Me.RadioButton206.Location = New System.Drawing.Point(6, 139)
        Me.RadioButton206.Name = "RadioButton206"
        Me.RadioButton206.Size = New System.Drawing.Size(238, 17)
        Me.RadioButton206.TabIndex = 12
        Me.RadioButton206.Text = "รายงานเชิงวิเคราะห์การ์ดบริการที่สิ้นสุดสัญญา"
        Me.RadioButton206.UseVisualStyleBackColor = True
        '
        'RadioButton205
        '
        Me.RadioButton205.AutoSize = True
        Me.RadioButton205.Location = New System.Drawing.Point(6, 116)
        Me.RadioButton205.Name = "RadioButton205"
        Me.RadioButton205.Size = New System.Drawing.Size(230, 17)
        Me.RadioButton205.TabIndex = 11
        Me.RadioButton205.Text = "รายงานเชิงวิเคราะห์การ์ดบริการตามรหัสช่าง"
        Me.RadioButton205.UseVisualStyleBackColor = True
        '
        'RadioButton204
        '
        Me.RadioButton204.AutoSize = True
        Me.RadioButton204.Location = New System.Drawing.Point(6, 93)
        Me.RadioButton204.Name = "RadioButton204"
        Me.RadioButton204.Size = New System.Drawing.Size(236, 17)
        Me.RadioButton204.TabIndex = 10
        Me.RadioButton204.Text = "รายงานเชิงวิเคราะห์การ์ดบริการตามชนิดภาษี"
        Me.RadioButton204.UseVisualStyleBackColor = True
        '
        'RadioButton202
        '
        Me.RadioButton202.AutoSize = True
        Me.RadioButton202.Location = New System.Drawing.Point(6, 47)
        Me.RadioButton202.Name = "RadioButton202"
        Me.RadioButton202.Size = New System.Drawing.Size(323, 17)
        Me.RadioButton202.TabIndex = 8
        Me.RadioButton202.Text = "รายงานเชิงวิเคราะห์จำนวนการให้บริการตามเงื่อนไขการจ่ายเงิน" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.RadioButton202.UseVisualStyleBackColor = True
        '
        'RadioButton201
        '
        Me.RadioButton201.AutoSize = True
        Me.RadioButton201.Checked = True
        Me.RadioButton201.Location = New System.Drawing.Point(6, 24)
        Me.RadioButton201.Name = "RadioButton201"
        Me.RadioButton201.Size = New System.Drawing.Size(211, 17)
        Me.RadioButton201.TabIndex = 7
        Me.RadioButton201.TabStop = True
        Me.RadioButton201.Text = "รายงานเชิงวิเคราะห์การ์ดบริการประจำปี"
        Me.RadioButton201.UseVisualStyleBackColor = True
        '
        'RadioButton203
        '
        Me.RadioButton203.AutoSize = True
        Me.RadioButton203.Location = New System.Drawing.Point(6, 70)
        Me.RadioButton203.Name = "RadioButton203"
        Me.RadioButton203.Size = New System.Drawing.Size(238, 17)
        Me.RadioButton203.TabIndex = 1
        Me.RadioButton203.Text = "รายงานเชิงวิเคราะห์การ์ดบริการตามรหัสลูกค้า"
        Me.RadioButton203.UseVisualStyleBackColor = True
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        Me.ImageList.Images.SetKeyName(1, "press.png")
        Me.ImageList.Images.SetKeyName(2, "cubes_yellow.png")
        '
        'Frm_repservicecard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_repservicecard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "รายงานการ์ดบริการ"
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
        CType(Me.TxtEndday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtEndday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBeginday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.TxtEndday2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtEndday2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBeginday2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBeginday2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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

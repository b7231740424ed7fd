Partial Class Frm_canceljob
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_canceljob))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Apphoneext = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemButtonEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.TxtJobdescript = New System.Windows.Forms.TextBox
        Me.TxtTimes = New System.Windows.Forms.TextBox
        Me.TxtDocno = New System.Windows.Forms.TextBox
        Me.TxtJobNo = New System.Windows.Forms.TextBox
        Me.LbJobdescript = New System.Windows.Forms.Label
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit
        Me.LbDays = New System.Windows.Forms.Label
        Me.LbTimes = New System.Windows.Forms.Label
        Me.LbJobstatus = New System.Windows.Forms.Label
        Me.BtnAutorun = New System.Windows.Forms.Button
        Me.BtnSeekcode = New System.Windows.Forms.Button
        Me.LbDocno = New System.Windows.Forms.Label
        Me.LbJobNo = New System.Windows.Forms.Label
        Me.ComboServicetype = New System.Windows.Forms.ComboBox
        Me.LbServicetype = New System.Windows.Forms.Label
        Me.TxtMachinelocationcode = New System.Windows.Forms.TextBox
        Me.LbMachinelocationcode = New System.Windows.Forms.Label
        Me.BtnSeekMachine = New System.Windows.Forms.Button
        Me.LbArtitle = New System.Windows.Forms.Label
        Me.TxtArtitle = New System.Windows.Forms.TextBox
        Me.LbArcode = New System.Windows.Forms.Label
        Me.TxtArcode = New System.Windows.Forms.TextBox
        Me.TxtAraddr2 = New System.Windows.Forms.TextBox
        Me.BtnSeekAr = New System.Windows.Forms.Button
        Me.TxtAraddr1 = New System.Windows.Forms.TextBox
        Me.LbAraddr = New System.Windows.Forms.Label
        Me.TxtArname = New System.Windows.Forms.TextBox
        Me.LbArname = New System.Windows.Forms.Label
        Me.LbMachineENV = New System.Windows.Forms.Label
        Me.TxtMachineENV1 = New System.Windows.Forms.TextBox
        Me.TxtAccessory2 = New System.Windows.Forms.TextBox
        Me.LbAccessory = New System.Windows.Forms.Label
        Me.TxtAccessory1 = New System.Windows.Forms.TextBox
        Me.TxtErrdes4 = New System.Windows.Forms.TextBox
        Me.TxtErrdes3 = New System.Windows.Forms.TextBox
        Me.TxtErrdes2 = New System.Windows.Forms.TextBox
        Me.LbErrdes = New System.Windows.Forms.Label
        Me.TxtErrdes1 = New System.Windows.Forms.TextBox
        Me.LbErrorcode = New System.Windows.Forms.Label
        Me.TxtErrorcode = New System.Windows.Forms.TextBox
        Me.BtnSeekError = New System.Windows.Forms.Button
        Me.LbMachineno = New System.Windows.Forms.Label
        Me.TxtMachineno = New System.Windows.Forms.TextBox
        Me.LbBrandcode = New System.Windows.Forms.Label
        Me.TxtBrandcode = New System.Windows.Forms.TextBox
        Me.BtnSeekBrandcode = New System.Windows.Forms.Button
        Me.LbPdclass = New System.Windows.Forms.Label
        Me.TxtPdclass = New System.Windows.Forms.TextBox
        Me.LbPdcode = New System.Windows.Forms.Label
        Me.TxtPdcode = New System.Windows.Forms.TextBox
        Me.BtnSeekPdcode = New System.Windows.Forms.Button
        Me.TxtMachinelocationdes = New System.Windows.Forms.TextBox
        Me.LbMachinelocationdes = New System.Windows.Forms.Label
        Me.TxtCancelcode = New System.Windows.Forms.TextBox
        Me.LbCancelcode = New System.Windows.Forms.Label
        Me.TxtCanceldes2 = New System.Windows.Forms.TextBox
        Me.TxtCanceldes1 = New System.Windows.Forms.TextBox
        Me.LbCanceldes = New System.Windows.Forms.Label
        Me.LbComments = New System.Windows.Forms.Label
        Me.TxtComments = New System.Windows.Forms.TextBox
        Me.TxtArmobile = New System.Windows.Forms.TextBox
        Me.LbArmobile = New System.Windows.Forms.Label
        Me.TxtArfax = New System.Windows.Forms.TextBox
        Me.LbArfax = New System.Windows.Forms.Label
        Me.TxtArtel = New System.Windows.Forms.TextBox
        Me.LbArtel = New System.Windows.Forms.Label
        Me.TxtPersoncode = New System.Windows.Forms.TextBox
        Me.LbPersoncode = New System.Windows.Forms.Label
        Me.BtnSeekPerson = New System.Windows.Forms.Button
        Me.TxtPersonname = New System.Windows.Forms.TextBox
        Me.LbPersonname = New System.Windows.Forms.Label
        Me.TxtMachineENV2 = New System.Windows.Forms.TextBox
        Me.ComboJobstatus = New System.Windows.Forms.ComboBox
        Me.BtnSeekCancelcode = New System.Windows.Forms.Button
        Me.BtnSeekJobNo = New System.Windows.Forms.Button
        Me.LbCustomerpickup = New System.Windows.Forms.Label
        Me.ComboCustomerpickup = New System.Windows.Forms.ComboBox
        Me.BtnBarcode = New System.Windows.Forms.Button
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        'Apphoneext
        Me.Apphoneext.Caption = "เบอร์ต่อ"
        Me.Apphoneext.FieldName = "Apphoneext"
        Me.Apphoneext.Name = "Apphoneext"
        Me.Apphoneext.Visible = True
        Me.Apphoneext.VisibleIndex = 2
        Me.Apphoneext.Width = 200
        'RepositoryItemButtonEdit1
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        'RepositoryItemCalcEdit1
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        'RepositoryItemCalcEdit2
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        'RepositoryItemCalcEdit3
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        'RepositoryItemButtonEdit3
        Me.RepositoryItemButtonEdit3.AutoHeight = False
        Me.RepositoryItemButtonEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit3.Name = "RepositoryItemButtonEdit3"
        'ToolStrip
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator3, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator4, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(874, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        'ToolStripSave
        Me.ToolStripSave.Image = CType(resources.GetObject("ToolStripSave.Image"), System.Drawing.Image)
        Me.ToolStripSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSave.Name = "ToolStripSave"
        Me.ToolStripSave.Size = New System.Drawing.Size(87, 28)
        Me.ToolStripSave.Text = "บันทึก (F2)"
        Me.ToolStripSave.ToolTipText = "บันทึกข้อมูล"
        'ToolStripDel
        Me.ToolStripDel.Image = CType(resources.GetObject("ToolStripDel.Image"), System.Drawing.Image)
        Me.ToolStripDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDel.Name = "ToolStripDel"
        Me.ToolStripDel.Size = New System.Drawing.Size(71, 28)
        Me.ToolStripDel.Text = "ลบ (F3)"
        Me.ToolStripDel.ToolTipText = "ลบข้อมูล"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        'ToolStripClear
        Me.ToolStripClear.Image = CType(resources.GetObject("ToolStripClear.Image"), System.Drawing.Image)
        Me.ToolStripClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Size = New System.Drawing.Size(74, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)"
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        'ToolStripPrint
        Me.ToolStripPrint.Image = CType(resources.GetObject("ToolStripPrint.Image"), System.Drawing.Image)
        Me.ToolStripPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Size = New System.Drawing.Size(81, 28)
        Me.ToolStripPrint.Text = "พิมพ์ (F5)"
        Me.ToolStripPrint.ToolTipText = "พิมพ์ข้อมูล"
        'ToolStripDesign
        Me.ToolStripDesign.Image = CType(resources.GetObject("ToolStripDesign.Image"), System.Drawing.Image)
        Me.ToolStripDesign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDesign.Name = "ToolStripDesign"
        Me.ToolStripDesign.Size = New System.Drawing.Size(99, 28)
        Me.ToolStripDesign.Text = "ออกแบบ (F6)"
        Me.ToolStripDesign.ToolTipText = "ออกแบบรายงาน"
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 31)
        'ToolStripExit
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripExit.Text = "ออก (F9)"
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        'GridView1
        Me.GridView1.Name = "GridView1"
        'GridView2
        Me.GridView2.Name = "GridView2"
        'TxtJobdescript
        Me.TxtJobdescript.Location = New System.Drawing.Point(447, 35)
        Me.TxtJobdescript.MaxLength = 100
        Me.TxtJobdescript.Name = "TxtJobdescript"
        Me.TxtJobdescript.Size = New System.Drawing.Size(328, 20)
        Me.TxtJobdescript.TabIndex = 4
        'TxtTimes
        Me.TxtTimes.Location = New System.Drawing.Point(647, 9)
        Me.TxtTimes.MaxLength = 5
        Me.TxtTimes.Name = "TxtTimes"
        Me.TxtTimes.Size = New System.Drawing.Size(66, 20)
        Me.TxtTimes.TabIndex = 2
        'TxtDocno
        Me.TxtDocno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDocno.Location = New System.Drawing.Point(118, 9)
        Me.TxtDocno.MaxLength = 30
        Me.TxtDocno.Name = "TxtDocno"
        Me.TxtDocno.Size = New System.Drawing.Size(145, 20)
        Me.TxtDocno.TabIndex = 0
        'TxtJobNo
        Me.TxtJobNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtJobNo.Location = New System.Drawing.Point(118, 60)
        Me.TxtJobNo.MaxLength = 30
        Me.TxtJobNo.Name = "TxtJobNo"
        Me.TxtJobNo.Size = New System.Drawing.Size(178, 20)
        Me.TxtJobNo.TabIndex = 5
        'LbJobdescript
        Me.LbJobdescript.AutoSize = True
        Me.LbJobdescript.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbJobdescript.Location = New System.Drawing.Point(334, 36)
        Me.LbJobdescript.Name = "LbJobdescript"
        Me.LbJobdescript.Size = New System.Drawing.Size(61, 13)
        Me.LbJobdescript.TabIndex = 347
        Me.LbJobdescript.Text = "รายละเอียด"
        'TxtDays
        Me.TxtDays.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDays.Location = New System.Drawing.Point(447, 9)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDays.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDays.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDays.Size = New System.Drawing.Size(138, 20)
        Me.TxtDays.TabIndex = 1
        'LbDays
        Me.LbDays.AutoSize = True
        Me.LbDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDays.Location = New System.Drawing.Point(334, 11)
        Me.LbDays.Name = "LbDays"
        Me.LbDays.Size = New System.Drawing.Size(28, 13)
        Me.LbDays.TabIndex = 341
        Me.LbDays.Text = "วันที่"
        'LbTimes
        Me.LbTimes.AutoSize = True
        Me.LbTimes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTimes.Location = New System.Drawing.Point(591, 12)
        Me.LbTimes.Name = "LbTimes"
        Me.LbTimes.Size = New System.Drawing.Size(29, 13)
        Me.LbTimes.TabIndex = 340
        Me.LbTimes.Text = "เวลา"
        'LbJobstatus
        Me.LbJobstatus.AutoSize = True
        Me.LbJobstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbJobstatus.Location = New System.Drawing.Point(5, 38)
        Me.LbJobstatus.Name = "LbJobstatus"
        Me.LbJobstatus.Size = New System.Drawing.Size(94, 13)
        Me.LbJobstatus.TabIndex = 339
        Me.LbJobstatus.Text = "รหัสการยกเลิกงาน"
        'BtnAutorun
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(269, 6)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 334
        Me.BtnAutorun.TabStop = False
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        'BtnSeekcode
        Me.BtnSeekcode.Image = CType(resources.GetObject("BtnSeekcode.Image"), System.Drawing.Image)
        Me.BtnSeekcode.Location = New System.Drawing.Point(302, 6)
        Me.BtnSeekcode.Name = "BtnSeekcode"
        Me.BtnSeekcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekcode.TabIndex = 2
        Me.BtnSeekcode.TabStop = False
        Me.BtnSeekcode.UseVisualStyleBackColor = True
        'LbDocno
        Me.LbDocno.AutoSize = True
        Me.LbDocno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDocno.Location = New System.Drawing.Point(5, 13)
        Me.LbDocno.Name = "LbDocno"
        Me.LbDocno.Size = New System.Drawing.Size(66, 13)
        Me.LbDocno.TabIndex = 331
        Me.LbDocno.Text = "เลขที่เอกสาร"
        'LbJobNo
        Me.LbJobNo.AutoSize = True
        Me.LbJobNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbJobNo.Location = New System.Drawing.Point(5, 63)
        Me.LbJobNo.Name = "LbJobNo"
        Me.LbJobNo.Size = New System.Drawing.Size(75, 13)
        Me.LbJobNo.TabIndex = 332
        Me.LbJobNo.Text = "เลขที่ใบรับงาน"
        'ComboServicetype
        Me.ComboServicetype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboServicetype.FormattingEnabled = True
        Me.ComboServicetype.Items.AddRange(New Object() {"1 = บริการภายใน", "2 = บริการตามบ้าน", "3 = รับจากร้านค้า"})
        Me.ComboServicetype.Location = New System.Drawing.Point(447, 60)
        Me.ComboServicetype.MaxLength = 1
        Me.ComboServicetype.Name = "ComboServicetype"
        Me.ComboServicetype.Size = New System.Drawing.Size(266, 21)
        Me.ComboServicetype.TabIndex = 6
        'LbServicetype
        Me.LbServicetype.AutoSize = True
        Me.LbServicetype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbServicetype.Location = New System.Drawing.Point(334, 63)
        Me.LbServicetype.Name = "LbServicetype"
        Me.LbServicetype.Size = New System.Drawing.Size(78, 13)
        Me.LbServicetype.TabIndex = 350
        Me.LbServicetype.Text = "ชนิดการบริการ"
        'TxtMachinelocationcode
        Me.TxtMachinelocationcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMachinelocationcode.Location = New System.Drawing.Point(118, 137)
        Me.TxtMachinelocationcode.MaxLength = 30
        Me.TxtMachinelocationcode.Name = "TxtMachinelocationcode"
        Me.TxtMachinelocationcode.Size = New System.Drawing.Size(178, 20)
        Me.TxtMachinelocationcode.TabIndex = 11
        'LbMachinelocationcode
        Me.LbMachinelocationcode.AutoSize = True
        Me.LbMachinelocationcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbMachinelocationcode.Location = New System.Drawing.Point(5, 141)
        Me.LbMachinelocationcode.Name = "LbMachinelocationcode"
        Me.LbMachinelocationcode.Size = New System.Drawing.Size(107, 13)
        Me.LbMachinelocationcode.TabIndex = 352
        Me.LbMachinelocationcode.Text = "รหัสสถานที่เก็บเครื่อง"
        'BtnSeekMachine
        Me.BtnSeekMachine.Image = CType(resources.GetObject("BtnSeekMachine.Image"), System.Drawing.Image)
        Me.BtnSeekMachine.Location = New System.Drawing.Point(301, 137)
        Me.BtnSeekMachine.Name = "BtnSeekMachine"
        Me.BtnSeekMachine.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekMachine.TabIndex = 353
        Me.BtnSeekMachine.TabStop = False
        Me.BtnSeekMachine.UseVisualStyleBackColor = True
        'LbArtitle
        Me.LbArtitle.AutoSize = True
        Me.LbArtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtitle.Location = New System.Drawing.Point(6, 192)
        Me.LbArtitle.Name = "LbArtitle"
        Me.LbArtitle.Size = New System.Drawing.Size(65, 13)
        Me.LbArtitle.TabIndex = 369
        Me.LbArtitle.Text = "คำนำหน้าชื่อ"
        'TxtArtitle
        Me.TxtArtitle.Location = New System.Drawing.Point(118, 189)
        Me.TxtArtitle.MaxLength = 50
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(178, 20)
        Me.TxtArtitle.TabIndex = 14
        'LbArcode
        Me.LbArcode.AutoSize = True
        Me.LbArcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArcode.Location = New System.Drawing.Point(6, 166)
        Me.LbArcode.Name = "LbArcode"
        Me.LbArcode.Size = New System.Drawing.Size(51, 13)
        Me.LbArcode.TabIndex = 366
        Me.LbArcode.Text = "รหัสลูกค้า"
        'TxtArcode
        Me.TxtArcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArcode.Location = New System.Drawing.Point(118, 163)
        Me.TxtArcode.MaxLength = 30
        Me.TxtArcode.Name = "TxtArcode"
        Me.TxtArcode.Size = New System.Drawing.Size(178, 20)
        Me.TxtArcode.TabIndex = 13
        'TxtAraddr2
        Me.TxtAraddr2.Location = New System.Drawing.Point(447, 215)
        Me.TxtAraddr2.MaxLength = 100
        Me.TxtAraddr2.Name = "TxtAraddr2"
        Me.TxtAraddr2.Size = New System.Drawing.Size(408, 20)
        Me.TxtAraddr2.TabIndex = 17
        'BtnSeekAr
        Me.BtnSeekAr.Image = CType(resources.GetObject("BtnSeekAr.Image"), System.Drawing.Image)
        Me.BtnSeekAr.Location = New System.Drawing.Point(301, 161)
        Me.BtnSeekAr.Name = "BtnSeekAr"
        Me.BtnSeekAr.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekAr.TabIndex = 365
        Me.BtnSeekAr.TabStop = False
        Me.BtnSeekAr.UseVisualStyleBackColor = True
        'TxtAraddr1
        Me.TxtAraddr1.Location = New System.Drawing.Point(118, 215)
        Me.TxtAraddr1.MaxLength = 100
        Me.TxtAraddr1.Name = "TxtAraddr1"
        Me.TxtAraddr1.Size = New System.Drawing.Size(323, 20)
        Me.TxtAraddr1.TabIndex = 16
        'LbAraddr
        Me.LbAraddr.AutoSize = True
        Me.LbAraddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAraddr.Location = New System.Drawing.Point(6, 216)
        Me.LbAraddr.Name = "LbAraddr"
        Me.LbAraddr.Size = New System.Drawing.Size(27, 13)
        Me.LbAraddr.TabIndex = 364
        Me.LbAraddr.Text = "ที่อยู่"
        'TxtArname
        Me.TxtArname.Location = New System.Drawing.Point(447, 189)
        Me.TxtArname.MaxLength = 100
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(408, 20)
        Me.TxtArname.TabIndex = 15
        'LbArname
        Me.LbArname.AutoSize = True
        Me.LbArname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArname.Location = New System.Drawing.Point(335, 192)
        Me.LbArname.Name = "LbArname"
        Me.LbArname.Size = New System.Drawing.Size(20, 13)
        Me.LbArname.TabIndex = 363
        Me.LbArname.Text = "ชื่อ"
        'LbMachineENV
        Me.LbMachineENV.AutoSize = True
        Me.LbMachineENV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbMachineENV.Location = New System.Drawing.Point(6, 426)
        Me.LbMachineENV.Name = "LbMachineENV"
        Me.LbMachineENV.Size = New System.Drawing.Size(62, 13)
        Me.LbMachineENV.TabIndex = 396
        Me.LbMachineENV.Text = "สภาพเครื่อง"
        'TxtMachineENV1
        Me.TxtMachineENV1.Location = New System.Drawing.Point(118, 423)
        Me.TxtMachineENV1.MaxLength = 255
        Me.TxtMachineENV1.Name = "TxtMachineENV1"
        Me.TxtMachineENV1.Size = New System.Drawing.Size(323, 20)
        Me.TxtMachineENV1.TabIndex = 34
        'TxtAccessory2
        Me.TxtAccessory2.Location = New System.Drawing.Point(447, 397)
        Me.TxtAccessory2.MaxLength = 255
        Me.TxtAccessory2.Name = "TxtAccessory2"
        Me.TxtAccessory2.Size = New System.Drawing.Size(408, 20)
        Me.TxtAccessory2.TabIndex = 33
        'LbAccessory
        Me.LbAccessory.AutoSize = True
        Me.LbAccessory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAccessory.Location = New System.Drawing.Point(6, 400)
        Me.LbAccessory.Name = "LbAccessory"
        Me.LbAccessory.Size = New System.Drawing.Size(75, 13)
        Me.LbAccessory.TabIndex = 395
        Me.LbAccessory.Text = "อุปกรณ์ที่ติดมา"
        'TxtAccessory1
        Me.TxtAccessory1.Location = New System.Drawing.Point(118, 397)
        Me.TxtAccessory1.MaxLength = 255
        Me.TxtAccessory1.Name = "TxtAccessory1"
        Me.TxtAccessory1.Size = New System.Drawing.Size(323, 20)
        Me.TxtAccessory1.TabIndex = 32
        'TxtErrdes4
        Me.TxtErrdes4.Location = New System.Drawing.Point(118, 371)
        Me.TxtErrdes4.MaxLength = 255
        Me.TxtErrdes4.Name = "TxtErrdes4"
        Me.TxtErrdes4.Size = New System.Drawing.Size(323, 20)
        Me.TxtErrdes4.TabIndex = 31
        'TxtErrdes3
        Me.TxtErrdes3.Location = New System.Drawing.Point(447, 345)
        Me.TxtErrdes3.MaxLength = 255
        Me.TxtErrdes3.Name = "TxtErrdes3"
        Me.TxtErrdes3.Size = New System.Drawing.Size(408, 20)
        Me.TxtErrdes3.TabIndex = 30
        'TxtErrdes2
        Me.TxtErrdes2.Location = New System.Drawing.Point(118, 345)
        Me.TxtErrdes2.MaxLength = 255
        Me.TxtErrdes2.Name = "TxtErrdes2"
        Me.TxtErrdes2.Size = New System.Drawing.Size(323, 20)
        Me.TxtErrdes2.TabIndex = 29
        'LbErrdes
        Me.LbErrdes.AutoSize = True
        Me.LbErrdes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbErrdes.Location = New System.Drawing.Point(334, 322)
        Me.LbErrdes.Name = "LbErrdes"
        Me.LbErrdes.Size = New System.Drawing.Size(61, 13)
        Me.LbErrdes.TabIndex = 394
        Me.LbErrdes.Text = "รายละเอียด"
        'TxtErrdes1
        Me.TxtErrdes1.Location = New System.Drawing.Point(447, 319)
        Me.TxtErrdes1.MaxLength = 255
        Me.TxtErrdes1.Name = "TxtErrdes1"
        Me.TxtErrdes1.Size = New System.Drawing.Size(408, 20)
        Me.TxtErrdes1.TabIndex = 28
        'LbErrorcode
        Me.LbErrorcode.AutoSize = True
        Me.LbErrorcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbErrorcode.Location = New System.Drawing.Point(4, 322)
        Me.LbErrorcode.Name = "LbErrorcode"
        Me.LbErrorcode.Size = New System.Drawing.Size(73, 13)
        Me.LbErrorcode.TabIndex = 393
        Me.LbErrorcode.Text = "รหัสอาการเสีย"
        'TxtErrorcode
        Me.TxtErrorcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtErrorcode.Location = New System.Drawing.Point(118, 319)
        Me.TxtErrorcode.MaxLength = 30
        Me.TxtErrorcode.Name = "TxtErrorcode"
        Me.TxtErrorcode.Size = New System.Drawing.Size(178, 20)
        Me.TxtErrorcode.TabIndex = 27
        'BtnSeekError
        Me.BtnSeekError.Image = CType(resources.GetObject("BtnSeekError.Image"), System.Drawing.Image)
        Me.BtnSeekError.Location = New System.Drawing.Point(302, 317)
        Me.BtnSeekError.Name = "BtnSeekError"
        Me.BtnSeekError.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekError.TabIndex = 392
        Me.BtnSeekError.TabStop = False
        Me.BtnSeekError.UseVisualStyleBackColor = True
        'LbMachineno
        Me.LbMachineno.AutoSize = True
        Me.LbMachineno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbMachineno.Location = New System.Drawing.Point(6, 296)
        Me.LbMachineno.Name = "LbMachineno"
        Me.LbMachineno.Size = New System.Drawing.Size(79, 13)
        Me.LbMachineno.TabIndex = 391
        Me.LbMachineno.Text = "หมายเลขเครื่อง"
        'TxtMachineno
        Me.TxtMachineno.Location = New System.Drawing.Point(118, 293)
        Me.TxtMachineno.MaxLength = 30
        Me.TxtMachineno.Name = "TxtMachineno"
        Me.TxtMachineno.Size = New System.Drawing.Size(210, 20)
        Me.TxtMachineno.TabIndex = 24
        'LbBrandcode
        Me.LbBrandcode.AutoSize = True
        Me.LbBrandcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBrandcode.Location = New System.Drawing.Point(335, 270)
        Me.LbBrandcode.Name = "LbBrandcode"
        Me.LbBrandcode.Size = New System.Drawing.Size(107, 13)
        Me.LbBrandcode.TabIndex = 390
        Me.LbBrandcode.Text = "รหัสยี่ห้อสินค้า/อะไหล่"
        'TxtBrandcode
        Me.TxtBrandcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBrandcode.Location = New System.Drawing.Point(447, 267)
        Me.TxtBrandcode.MaxLength = 30
        Me.TxtBrandcode.Name = "TxtBrandcode"
        Me.TxtBrandcode.Size = New System.Drawing.Size(138, 20)
        Me.TxtBrandcode.TabIndex = 22
        'BtnSeekBrandcode
        Me.BtnSeekBrandcode.Image = CType(resources.GetObject("BtnSeekBrandcode.Image"), System.Drawing.Image)
        Me.BtnSeekBrandcode.Location = New System.Drawing.Point(591, 264)
        Me.BtnSeekBrandcode.Name = "BtnSeekBrandcode"
        Me.BtnSeekBrandcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekBrandcode.TabIndex = 389
        Me.BtnSeekBrandcode.TabStop = False
        Me.BtnSeekBrandcode.UseVisualStyleBackColor = True
        'LbPdclass
        Me.LbPdclass.AutoSize = True
        Me.LbPdclass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdclass.Location = New System.Drawing.Point(624, 270)
        Me.LbPdclass.Name = "LbPdclass"
        Me.LbPdclass.Size = New System.Drawing.Size(21, 13)
        Me.LbPdclass.TabIndex = 388
        Me.LbPdclass.Text = "รุ่น"
        'TxtPdclass
        Me.TxtPdclass.Location = New System.Drawing.Point(676, 267)
        Me.TxtPdclass.MaxLength = 80
        Me.TxtPdclass.Name = "TxtPdclass"
        Me.TxtPdclass.Size = New System.Drawing.Size(179, 20)
        Me.TxtPdclass.TabIndex = 23
        'LbPdcode
        Me.LbPdcode.AutoSize = True
        Me.LbPdcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdcode.Location = New System.Drawing.Point(5, 270)
        Me.LbPdcode.Name = "LbPdcode"
        Me.LbPdcode.Size = New System.Drawing.Size(90, 13)
        Me.LbPdcode.TabIndex = 387
        Me.LbPdcode.Text = "รหัสกลุ่มผลิตภัณฑ์"
        'TxtPdcode
        Me.TxtPdcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPdcode.Location = New System.Drawing.Point(118, 267)
        Me.TxtPdcode.MaxLength = 30
        Me.TxtPdcode.Name = "TxtPdcode"
        Me.TxtPdcode.Size = New System.Drawing.Size(178, 20)
        Me.TxtPdcode.TabIndex = 21
        'BtnSeekPdcode
        Me.BtnSeekPdcode.Image = CType(resources.GetObject("BtnSeekPdcode.Image"), System.Drawing.Image)
        Me.BtnSeekPdcode.Location = New System.Drawing.Point(301, 265)
        Me.BtnSeekPdcode.Name = "BtnSeekPdcode"
        Me.BtnSeekPdcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekPdcode.TabIndex = 386
        Me.BtnSeekPdcode.TabStop = False
        Me.BtnSeekPdcode.UseVisualStyleBackColor = True
        'TxtMachinelocationdes
        Me.TxtMachinelocationdes.Location = New System.Drawing.Point(447, 137)
        Me.TxtMachinelocationdes.MaxLength = 80
        Me.TxtMachinelocationdes.Name = "TxtMachinelocationdes"
        Me.TxtMachinelocationdes.Size = New System.Drawing.Size(408, 20)
        Me.TxtMachinelocationdes.TabIndex = 12
        'LbMachinelocationdes
        Me.LbMachinelocationdes.AutoSize = True
        Me.LbMachinelocationdes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbMachinelocationdes.Location = New System.Drawing.Point(334, 140)
        Me.LbMachinelocationdes.Name = "LbMachinelocationdes"
        Me.LbMachinelocationdes.Size = New System.Drawing.Size(61, 13)
        Me.LbMachinelocationdes.TabIndex = 398
        Me.LbMachinelocationdes.Text = "รายละเอียด"
        'TxtCancelcode
        Me.TxtCancelcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCancelcode.Location = New System.Drawing.Point(118, 85)
        Me.TxtCancelcode.MaxLength = 30
        Me.TxtCancelcode.Name = "TxtCancelcode"
        Me.TxtCancelcode.Size = New System.Drawing.Size(178, 20)
        Me.TxtCancelcode.TabIndex = 7
        'LbCancelcode
        Me.LbCancelcode.AutoSize = True
        Me.LbCancelcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCancelcode.Location = New System.Drawing.Point(5, 87)
        Me.LbCancelcode.Name = "LbCancelcode"
        Me.LbCancelcode.Size = New System.Drawing.Size(108, 13)
        Me.LbCancelcode.TabIndex = 400
        Me.LbCancelcode.Text = "รหัสเหตุผลการยกเลิก"
        'TxtCanceldes2
        Me.TxtCanceldes2.Location = New System.Drawing.Point(447, 111)
        Me.TxtCanceldes2.MaxLength = 100
        Me.TxtCanceldes2.Name = "TxtCanceldes2"
        Me.TxtCanceldes2.Size = New System.Drawing.Size(408, 20)
        Me.TxtCanceldes2.TabIndex = 10
        'TxtCanceldes1
        Me.TxtCanceldes1.Location = New System.Drawing.Point(118, 111)
        Me.TxtCanceldes1.MaxLength = 100
        Me.TxtCanceldes1.Name = "TxtCanceldes1"
        Me.TxtCanceldes1.Size = New System.Drawing.Size(323, 20)
        Me.TxtCanceldes1.TabIndex = 9
        'LbCanceldes
        Me.LbCanceldes.AutoSize = True
        Me.LbCanceldes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCanceldes.Location = New System.Drawing.Point(5, 115)
        Me.LbCanceldes.Name = "LbCanceldes"
        Me.LbCanceldes.Size = New System.Drawing.Size(61, 13)
        Me.LbCanceldes.TabIndex = 403
        Me.LbCanceldes.Text = "รายละเอียด"
        'LbComments
        Me.LbComments.AutoSize = True
        Me.LbComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbComments.Location = New System.Drawing.Point(6, 452)
        Me.LbComments.Name = "LbComments"
        Me.LbComments.Size = New System.Drawing.Size(52, 13)
        Me.LbComments.TabIndex = 406
        Me.LbComments.Text = "หมายเหตุ"
        'TxtComments
        Me.TxtComments.Location = New System.Drawing.Point(118, 449)
        Me.TxtComments.MaxLength = 255
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(737, 20)
        Me.TxtComments.TabIndex = 36
        'TxtArmobile
        Me.TxtArmobile.Location = New System.Drawing.Point(447, 241)
        Me.TxtArmobile.MaxLength = 100
        Me.TxtArmobile.Name = "TxtArmobile"
        Me.TxtArmobile.Size = New System.Drawing.Size(171, 20)
        Me.TxtArmobile.TabIndex = 19
        'LbArmobile
        Me.LbArmobile.AutoSize = True
        Me.LbArmobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArmobile.Location = New System.Drawing.Point(335, 244)
        Me.LbArmobile.Name = "LbArmobile"
        Me.LbArmobile.Size = New System.Drawing.Size(33, 13)
        Me.LbArmobile.TabIndex = 412
        Me.LbArmobile.Text = "มือถือ"
        'TxtArfax
        Me.TxtArfax.Location = New System.Drawing.Point(676, 241)
        Me.TxtArfax.MaxLength = 100
        Me.TxtArfax.Name = "TxtArfax"
        Me.TxtArfax.Size = New System.Drawing.Size(179, 20)
        Me.TxtArfax.TabIndex = 20
        'LbArfax
        Me.LbArfax.AutoSize = True
        Me.LbArfax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArfax.Location = New System.Drawing.Point(624, 244)
        Me.LbArfax.Name = "LbArfax"
        Me.LbArfax.Size = New System.Drawing.Size(37, 13)
        Me.LbArfax.TabIndex = 411
        Me.LbArfax.Text = "แฟกซ์"
        'TxtArtel
        Me.TxtArtel.Location = New System.Drawing.Point(118, 241)
        Me.TxtArtel.MaxLength = 100
        Me.TxtArtel.Name = "TxtArtel"
        Me.TxtArtel.Size = New System.Drawing.Size(210, 20)
        Me.TxtArtel.TabIndex = 18
        'LbArtel
        Me.LbArtel.AutoSize = True
        Me.LbArtel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtel.Location = New System.Drawing.Point(5, 244)
        Me.LbArtel.Name = "LbArtel"
        Me.LbArtel.Size = New System.Drawing.Size(48, 13)
        Me.LbArtel.TabIndex = 410
        Me.LbArtel.Text = "โทรศัพท์"
        'TxtPersoncode
        Me.TxtPersoncode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPersoncode.Location = New System.Drawing.Point(447, 293)
        Me.TxtPersoncode.MaxLength = 30
        Me.TxtPersoncode.Name = "TxtPersoncode"
        Me.TxtPersoncode.Size = New System.Drawing.Size(138, 20)
        Me.TxtPersoncode.TabIndex = 25
        'LbPersoncode
        Me.LbPersoncode.AutoSize = True
        Me.LbPersoncode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPersoncode.Location = New System.Drawing.Point(334, 296)
        Me.LbPersoncode.Name = "LbPersoncode"
        Me.LbPersoncode.Size = New System.Drawing.Size(65, 13)
        Me.LbPersoncode.TabIndex = 414
        Me.LbPersoncode.Text = "รหัสผู้ยกเลิก"
        'BtnSeekPerson
        Me.BtnSeekPerson.Image = CType(resources.GetObject("BtnSeekPerson.Image"), System.Drawing.Image)
        Me.BtnSeekPerson.Location = New System.Drawing.Point(592, 291)
        Me.BtnSeekPerson.Name = "BtnSeekPerson"
        Me.BtnSeekPerson.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekPerson.TabIndex = 415
        Me.BtnSeekPerson.TabStop = False
        Me.BtnSeekPerson.UseVisualStyleBackColor = True
        'TxtPersonname
        Me.TxtPersonname.Location = New System.Drawing.Point(676, 293)
        Me.TxtPersonname.MaxLength = 100
        Me.TxtPersonname.Name = "TxtPersonname"
        Me.TxtPersonname.Size = New System.Drawing.Size(179, 20)
        Me.TxtPersonname.TabIndex = 26
        'LbPersonname
        Me.LbPersonname.AutoSize = True
        Me.LbPersonname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPersonname.Location = New System.Drawing.Point(625, 296)
        Me.LbPersonname.Name = "LbPersonname"
        Me.LbPersonname.Size = New System.Drawing.Size(20, 13)
        Me.LbPersonname.TabIndex = 417
        Me.LbPersonname.Text = "ชื่อ"
        'TxtMachineENV2
        Me.TxtMachineENV2.Location = New System.Drawing.Point(447, 423)
        Me.TxtMachineENV2.MaxLength = 255
        Me.TxtMachineENV2.Name = "TxtMachineENV2"
        Me.TxtMachineENV2.Size = New System.Drawing.Size(408, 20)
        Me.TxtMachineENV2.TabIndex = 35
        'ComboJobstatus
        Me.ComboJobstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboJobstatus.FormattingEnabled = True
        Me.ComboJobstatus.Items.AddRange(New Object() {"CL", "HG", "HB"})
        Me.ComboJobstatus.Location = New System.Drawing.Point(118, 33)
        Me.ComboJobstatus.MaxLength = 15
        Me.ComboJobstatus.Name = "ComboJobstatus"
        Me.ComboJobstatus.Size = New System.Drawing.Size(210, 21)
        Me.ComboJobstatus.TabIndex = 3
        'BtnSeekCancelcode
        Me.BtnSeekCancelcode.Image = CType(resources.GetObject("BtnSeekCancelcode.Image"), System.Drawing.Image)
        Me.BtnSeekCancelcode.Location = New System.Drawing.Point(302, 83)
        Me.BtnSeekCancelcode.Name = "BtnSeekCancelcode"
        Me.BtnSeekCancelcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCancelcode.TabIndex = 420
        Me.BtnSeekCancelcode.TabStop = False
        Me.BtnSeekCancelcode.UseVisualStyleBackColor = True
        'BtnSeekJobNo
        Me.BtnSeekJobNo.Image = CType(resources.GetObject("BtnSeekJobNo.Image"), System.Drawing.Image)
        Me.BtnSeekJobNo.Location = New System.Drawing.Point(302, 58)
        Me.BtnSeekJobNo.Name = "BtnSeekJobNo"
        Me.BtnSeekJobNo.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekJobNo.TabIndex = 421
        Me.BtnSeekJobNo.TabStop = False
        Me.BtnSeekJobNo.UseVisualStyleBackColor = True
        'LbCustomerpickup
        Me.LbCustomerpickup.AutoSize = True
        Me.LbCustomerpickup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCustomerpickup.Location = New System.Drawing.Point(334, 87)
        Me.LbCustomerpickup.Name = "LbCustomerpickup"
        Me.LbCustomerpickup.Size = New System.Drawing.Size(94, 13)
        Me.LbCustomerpickup.TabIndex = 422
        Me.LbCustomerpickup.Text = "ลูกค้ารับเครื่องกลับ"
        'ComboCustomerpickup
        Me.ComboCustomerpickup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCustomerpickup.FormattingEnabled = True
        Me.ComboCustomerpickup.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboCustomerpickup.Location = New System.Drawing.Point(447, 85)
        Me.ComboCustomerpickup.Name = "ComboCustomerpickup"
        Me.ComboCustomerpickup.Size = New System.Drawing.Size(266, 21)
        Me.ComboCustomerpickup.TabIndex = 8
        'BtnBarcode
        Me.BtnBarcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnBarcode.Image = CType(resources.GetObject("BtnBarcode.Image"), System.Drawing.Image)
        Me.BtnBarcode.Location = New System.Drawing.Point(781, 9)
        Me.BtnBarcode.Name = "BtnBarcode"
        Me.BtnBarcode.Size = New System.Drawing.Size(74, 71)
        Me.BtnBarcode.TabIndex = 423
        Me.BtnBarcode.TabStop = False
        Me.BtnBarcode.UseVisualStyleBackColor = True
        'TabControl
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(874, 540)
        Me.TabControl.TabIndex = 1
        'TabPage1
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.TxtDocno)
        Me.TabPage1.Controls.Add(Me.BtnBarcode)
        Me.TabPage1.Controls.Add(Me.LbJobNo)
        Me.TabPage1.Controls.Add(Me.ComboCustomerpickup)
        Me.TabPage1.Controls.Add(Me.LbDocno)
        Me.TabPage1.Controls.Add(Me.LbCustomerpickup)
        Me.TabPage1.Controls.Add(Me.BtnSeekcode)
        Me.TabPage1.Controls.Add(Me.BtnSeekJobNo)
        Me.TabPage1.Controls.Add(Me.BtnAutorun)
        Me.TabPage1.Controls.Add(Me.BtnSeekCancelcode)
        Me.TabPage1.Controls.Add(Me.LbJobstatus)
        Me.TabPage1.Controls.Add(Me.ComboJobstatus)
        Me.TabPage1.Controls.Add(Me.LbTimes)
        Me.TabPage1.Controls.Add(Me.TxtMachineENV2)
        Me.TabPage1.Controls.Add(Me.LbDays)
        Me.TabPage1.Controls.Add(Me.TxtPersonname)
        Me.TabPage1.Controls.Add(Me.TxtDays)
        Me.TabPage1.Controls.Add(Me.LbPersonname)
        Me.TabPage1.Controls.Add(Me.LbJobdescript)
        Me.TabPage1.Controls.Add(Me.BtnSeekPerson)
        Me.TabPage1.Controls.Add(Me.TxtJobNo)
        Me.TabPage1.Controls.Add(Me.TxtPersoncode)
        Me.TabPage1.Controls.Add(Me.TxtTimes)
        Me.TabPage1.Controls.Add(Me.LbPersoncode)
        Me.TabPage1.Controls.Add(Me.TxtJobdescript)
        Me.TabPage1.Controls.Add(Me.TxtArmobile)
        Me.TabPage1.Controls.Add(Me.LbServicetype)
        Me.TabPage1.Controls.Add(Me.LbArmobile)
        Me.TabPage1.Controls.Add(Me.ComboServicetype)
        Me.TabPage1.Controls.Add(Me.TxtArfax)
        Me.TabPage1.Controls.Add(Me.LbMachinelocationcode)
        Me.TabPage1.Controls.Add(Me.LbArfax)
        Me.TabPage1.Controls.Add(Me.TxtMachinelocationcode)
        Me.TabPage1.Controls.Add(Me.TxtArtel)
        Me.TabPage1.Controls.Add(Me.BtnSeekMachine)
        Me.TabPage1.Controls.Add(Me.LbArtel)
        Me.TabPage1.Controls.Add(Me.LbArname)
        Me.TabPage1.Controls.Add(Me.LbComments)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Controls.Add(Me.LbAraddr)
        Me.TabPage1.Controls.Add(Me.LbCanceldes)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1)
        Me.TabPage1.Controls.Add(Me.TxtCanceldes2)
        Me.TabPage1.Controls.Add(Me.BtnSeekAr)
        Me.TabPage1.Controls.Add(Me.TxtCanceldes1)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2)
        Me.TabPage1.Controls.Add(Me.TxtCancelcode)
        Me.TabPage1.Controls.Add(Me.TxtArcode)
        Me.TabPage1.Controls.Add(Me.LbCancelcode)
        Me.TabPage1.Controls.Add(Me.LbArcode)
        Me.TabPage1.Controls.Add(Me.TxtMachinelocationdes)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.LbMachinelocationdes)
        Me.TabPage1.Controls.Add(Me.LbArtitle)
        Me.TabPage1.Controls.Add(Me.LbMachineENV)
        Me.TabPage1.Controls.Add(Me.BtnSeekPdcode)
        Me.TabPage1.Controls.Add(Me.TxtMachineENV1)
        Me.TabPage1.Controls.Add(Me.TxtPdcode)
        Me.TabPage1.Controls.Add(Me.TxtAccessory2)
        Me.TabPage1.Controls.Add(Me.LbPdcode)
        Me.TabPage1.Controls.Add(Me.LbAccessory)
        Me.TabPage1.Controls.Add(Me.TxtPdclass)
        Me.TabPage1.Controls.Add(Me.TxtAccessory1)
        Me.TabPage1.Controls.Add(Me.LbPdclass)
        Me.TabPage1.Controls.Add(Me.TxtErrdes4)
        Me.TabPage1.Controls.Add(Me.BtnSeekBrandcode)
        Me.TabPage1.Controls.Add(Me.TxtErrdes3)
        Me.TabPage1.Controls.Add(Me.TxtBrandcode)
        Me.TabPage1.Controls.Add(Me.TxtErrdes2)
        Me.TabPage1.Controls.Add(Me.LbBrandcode)
        Me.TabPage1.Controls.Add(Me.LbErrdes)
        Me.TabPage1.Controls.Add(Me.TxtMachineno)
        Me.TabPage1.Controls.Add(Me.TxtErrdes1)
        Me.TabPage1.Controls.Add(Me.LbMachineno)
        Me.TabPage1.Controls.Add(Me.LbErrorcode)
        Me.TabPage1.Controls.Add(Me.BtnSeekError)
        Me.TabPage1.Controls.Add(Me.TxtErrorcode)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(866, 513)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "รายละเอียดการยกเลิกใบรับงานซ่อม"
        'ImageList
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        'Frm_canceljob
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_canceljob"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกการยกเลิกใบรับงานซ่อม"
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

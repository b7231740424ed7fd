Partial Class Frm_arcode
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_arcode))
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ComboArgroupcode = New System.Windows.Forms.ComboBox()
        Me.TxtArcreditday = New DevExpress.XtraEditors.CalcEdit()
        Me.ComboArlevel = New System.Windows.Forms.ComboBox()
        Me.ComboArpricetype = New System.Windows.Forms.ComboBox()
        Me.TxtArcreditmoney = New DevExpress.XtraEditors.CalcEdit()
        Me.ComboArtype = New System.Windows.Forms.ComboBox()
        Me.TxtArbranchcode = New System.Windows.Forms.TextBox()
        Me.LArbranchcode = New System.Windows.Forms.Label()
        Me.TxtArtaxid = New System.Windows.Forms.TextBox()
        Me.LbArtaxid = New System.Windows.Forms.Label()
        Me.ComboArsex = New System.Windows.Forms.ComboBox()
        Me.BtnClearImg = New System.Windows.Forms.Button()
        Me.BtnOpenFile = New System.Windows.Forms.Button()
        Me.BtnRemovePhone = New System.Windows.Forms.Button()
        Me.BtnAddPhone = New System.Windows.Forms.Button()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Arphonetype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.Arphoneno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arphoneext = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TxtArcomments = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtArbirthday = New System.Windows.Forms.MaskedTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Arpicture = New System.Windows.Forms.PictureBox()
        Me.TxtArwebsite = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtAremail = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BtnCopy = New System.Windows.Forms.Button()
        Me.TxtArdocaddr2 = New System.Windows.Forms.TextBox()
        Me.TxtArdocaddr1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtAraddr2 = New System.Windows.Forms.TextBox()
        Me.BtnRefargroup = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtAraddr1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtArcallname = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtArname = New System.Windows.Forms.TextBox()
        Me.BtnAutorun = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnSeekcode = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtArcode = New System.Windows.Forms.TextBox()
        Me.TxtArtitle = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.BtnRemoveContact = New System.Windows.Forms.Button()
        Me.BtnAddContact = New System.Windows.Forms.Button()
        Me.GridControlContact = New DevExpress.XtraGrid.GridControl()
        Me.GridViewContact = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Arcontacttitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontactname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontactposition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontactbirthday = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontacttel = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arcontactemail = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemCalcEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemCalcEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.WebBrowser = New System.Windows.Forms.WebBrowser()
        Me.BtnSeekMap = New System.Windows.Forms.Button()
        Me.LbLongitude = New System.Windows.Forms.Label()
        Me.LbLatitude = New System.Windows.Forms.Label()
        Me.TxtLongitude = New System.Windows.Forms.TextBox()
        Me.TxtLatitude = New System.Windows.Forms.TextBox()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.PrintForm = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtArcreditday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtArcreditmoney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Arpicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.GridControlContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 34)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(874, 537)
        Me.TabControl.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.ComboArgroupcode)
        Me.TabPage1.Controls.Add(Me.TxtArcreditday)
        Me.TabPage1.Controls.Add(Me.ComboArlevel)
        Me.TabPage1.Controls.Add(Me.ComboArpricetype)
        Me.TabPage1.Controls.Add(Me.TxtArcreditmoney)
        Me.TabPage1.Controls.Add(Me.ComboArtype)
        Me.TabPage1.Controls.Add(Me.TxtArbranchcode)
        Me.TabPage1.Controls.Add(Me.LArbranchcode)
        Me.TabPage1.Controls.Add(Me.TxtArtaxid)
        Me.TabPage1.Controls.Add(Me.LbArtaxid)
        Me.TabPage1.Controls.Add(Me.ComboArsex)
        Me.TabPage1.Controls.Add(Me.BtnClearImg)
        Me.TabPage1.Controls.Add(Me.BtnOpenFile)
        Me.TabPage1.Controls.Add(Me.BtnRemovePhone)
        Me.TabPage1.Controls.Add(Me.BtnAddPhone)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Controls.Add(Me.TxtArcomments)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.TxtArbirthday)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Arpicture)
        Me.TabPage1.Controls.Add(Me.TxtArwebsite)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.TxtAremail)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.BtnCopy)
        Me.TabPage1.Controls.Add(Me.TxtArdocaddr2)
        Me.TabPage1.Controls.Add(Me.TxtArdocaddr1)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2)
        Me.TabPage1.Controls.Add(Me.BtnRefargroup)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.TxtArcallname)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.BtnAutorun)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.BtnSeekcode)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TxtArcode)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(866, 510)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "รายละเอียดลูกค้า"
        '
        'ComboArgroupcode
        '
        Me.ComboArgroupcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArgroupcode.FormattingEnabled = True
        Me.ComboArgroupcode.Location = New System.Drawing.Point(374, 110)
        Me.ComboArgroupcode.Name = "ComboArgroupcode"
        Me.ComboArgroupcode.Size = New System.Drawing.Size(238, 21)
        Me.ComboArgroupcode.TabIndex = 7
        '
        'TxtArcreditday
        '
        Me.TxtArcreditday.Location = New System.Drawing.Point(425, 269)
        Me.TxtArcreditday.Name = "TxtArcreditday"
        Me.TxtArcreditday.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TxtArcreditday.Properties.Appearance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtArcreditday.Properties.Appearance.Options.UseBackColor = True
        Me.TxtArcreditday.Properties.Appearance.Options.UseForeColor = True
        Me.TxtArcreditday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtArcreditday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtArcreditday.Properties.DisplayFormat.FormatString = "n0"
        Me.TxtArcreditday.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArcreditday.Properties.EditFormat.FormatString = "n0"
        Me.TxtArcreditday.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArcreditday.Properties.Mask.EditMask = "n0"
        Me.TxtArcreditday.Size = New System.Drawing.Size(187, 20)
        Me.TxtArcreditday.TabIndex = 19
        '
        'ComboArlevel
        '
        Me.ComboArlevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArlevel.FormattingEnabled = True
        Me.ComboArlevel.Items.AddRange(New Object() {"A = ดีมาก", "B = ดี", "C = ปานกลาง", "D = แย่", "F = Black List"})
        Me.ComboArlevel.Location = New System.Drawing.Point(425, 241)
        Me.ComboArlevel.Name = "ComboArlevel"
        Me.ComboArlevel.Size = New System.Drawing.Size(187, 21)
        Me.ComboArlevel.TabIndex = 17
        '
        'ComboArpricetype
        '
        Me.ComboArpricetype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArpricetype.FormattingEnabled = True
        Me.ComboArpricetype.Items.AddRange(New Object() {"A", "B", "C", "D", "E"})
        Me.ComboArpricetype.Location = New System.Drawing.Point(96, 241)
        Me.ComboArpricetype.Name = "ComboArpricetype"
        Me.ComboArpricetype.Size = New System.Drawing.Size(142, 21)
        Me.ComboArpricetype.TabIndex = 16
        '
        'TxtArcreditmoney
        '
        Me.TxtArcreditmoney.Location = New System.Drawing.Point(96, 268)
        Me.TxtArcreditmoney.Name = "TxtArcreditmoney"
        Me.TxtArcreditmoney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtArcreditmoney.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtArcreditmoney.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtArcreditmoney.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArcreditmoney.Properties.EditFormat.FormatString = "n2"
        Me.TxtArcreditmoney.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArcreditmoney.Properties.NullText = "0.00"
        Me.TxtArcreditmoney.Size = New System.Drawing.Size(142, 20)
        Me.TxtArcreditmoney.TabIndex = 18
        '
        'ComboArtype
        '
        Me.ComboArtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArtype.FormattingEnabled = True
        Me.ComboArtype.Items.AddRange(New Object() {"1 = บุคคลธรรมดา", "2 = องค์กรเอกชน", "3 = ราชการ", "4 = รัฐวิสาหกิจ", "5 = อื่นๆ"})
        Me.ComboArtype.Location = New System.Drawing.Point(96, 110)
        Me.ComboArtype.Name = "ComboArtype"
        Me.ComboArtype.Size = New System.Drawing.Size(142, 21)
        Me.ComboArtype.TabIndex = 6
        '
        'TxtArbranchcode
        '
        Me.TxtArbranchcode.Location = New System.Drawing.Point(96, 84)
        Me.TxtArbranchcode.MaxLength = 30
        Me.TxtArbranchcode.Name = "TxtArbranchcode"
        Me.TxtArbranchcode.Size = New System.Drawing.Size(142, 20)
        Me.TxtArbranchcode.TabIndex = 4
        '
        'LArbranchcode
        '
        Me.LArbranchcode.AutoSize = True
        Me.LArbranchcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LArbranchcode.Location = New System.Drawing.Point(8, 87)
        Me.LArbranchcode.Name = "LArbranchcode"
        Me.LArbranchcode.Size = New System.Drawing.Size(53, 13)
        Me.LArbranchcode.TabIndex = 550
        Me.LArbranchcode.Text = "เลขที่สาขา"
        '
        'TxtArtaxid
        '
        Me.TxtArtaxid.Location = New System.Drawing.Point(374, 84)
        Me.TxtArtaxid.MaxLength = 30
        Me.TxtArtaxid.Name = "TxtArtaxid"
        Me.TxtArtaxid.Size = New System.Drawing.Size(238, 20)
        Me.TxtArtaxid.TabIndex = 5
        '
        'LbArtaxid
        '
        Me.LbArtaxid.AutoSize = True
        Me.LbArtaxid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtaxid.Location = New System.Drawing.Point(257, 87)
        Me.LbArtaxid.Name = "LbArtaxid"
        Me.LbArtaxid.Size = New System.Drawing.Size(111, 13)
        Me.LbArtaxid.TabIndex = 549
        Me.LbArtaxid.Text = "เลขประจำตัวผู้เสียภาษี"
        '
        'ComboArsex
        '
        Me.ComboArsex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArsex.FormattingEnabled = True
        Me.ComboArsex.Items.AddRange(New Object() {"N = ไม่ระบุ", "M = ชาย", "F = หญิง"})
        Me.ComboArsex.Location = New System.Drawing.Point(425, 215)
        Me.ComboArsex.Name = "ComboArsex"
        Me.ComboArsex.Size = New System.Drawing.Size(187, 21)
        Me.ComboArsex.TabIndex = 15
        '
        'BtnClearImg
        '
        Me.BtnClearImg.Image = CType(resources.GetObject("BtnClearImg.Image"), System.Drawing.Image)
        Me.BtnClearImg.Location = New System.Drawing.Point(831, 240)
        Me.BtnClearImg.Name = "BtnClearImg"
        Me.BtnClearImg.Size = New System.Drawing.Size(27, 23)
        Me.BtnClearImg.TabIndex = 545
        Me.BtnClearImg.TabStop = False
        Me.BtnClearImg.UseVisualStyleBackColor = True
        '
        'BtnOpenFile
        '
        Me.BtnOpenFile.Image = CType(resources.GetObject("BtnOpenFile.Image"), System.Drawing.Image)
        Me.BtnOpenFile.Location = New System.Drawing.Point(798, 240)
        Me.BtnOpenFile.Name = "BtnOpenFile"
        Me.BtnOpenFile.Size = New System.Drawing.Size(27, 23)
        Me.BtnOpenFile.TabIndex = 544
        Me.BtnOpenFile.TabStop = False
        Me.BtnOpenFile.UseVisualStyleBackColor = True
        '
        'BtnRemovePhone
        '
        Me.BtnRemovePhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemovePhone.ForeColor = System.Drawing.Color.Red
        Me.BtnRemovePhone.Location = New System.Drawing.Point(41, 482)
        Me.BtnRemovePhone.Name = "BtnRemovePhone"
        Me.BtnRemovePhone.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemovePhone.TabIndex = 23
        Me.BtnRemovePhone.TabStop = False
        Me.BtnRemovePhone.Text = "-"
        Me.BtnRemovePhone.UseVisualStyleBackColor = True
        '
        'BtnAddPhone
        '
        Me.BtnAddPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddPhone.ForeColor = System.Drawing.Color.Blue
        Me.BtnAddPhone.Location = New System.Drawing.Point(7, 482)
        Me.BtnAddPhone.Name = "BtnAddPhone"
        Me.BtnAddPhone.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddPhone.TabIndex = 22
        Me.BtnAddPhone.TabStop = False
        Me.BtnAddPhone.Text = "+"
        Me.BtnAddPhone.UseVisualStyleBackColor = True
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(7, 325)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1, Me.RepositoryItemCalcEdit2, Me.RepositoryItemCalcEdit3, Me.RepositoryItemButtonEdit1, Me.RepositoryItemComboBox})
        Me.GridControl.Size = New System.Drawing.Size(851, 151)
        Me.GridControl.TabIndex = 21
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView, Me.GridView1})
        '
        'GridView
        '
        Me.GridView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridView.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridView.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridView.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridView.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridView.Appearance.Empty.Options.UseBackColor = True
        Me.GridView.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridView.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridView.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridView.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridView.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridView.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridView.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridView.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridView.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridView.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridView.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridView.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridView.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridView.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridView.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridView.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridView.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridView.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridView.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridView.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridView.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridView.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridView.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridView.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridView.Appearance.GroupRow.Options.UseFont = True
        Me.GridView.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridView.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridView.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridView.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridView.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridView.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridView.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridView.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.OddRow.Options.UseBackColor = True
        Me.GridView.Appearance.OddRow.Options.UseForeColor = True
        Me.GridView.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridView.Appearance.Preview.Options.UseBackColor = True
        Me.GridView.Appearance.Preview.Options.UseForeColor = True
        Me.GridView.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.Row.Options.UseBackColor = True
        Me.GridView.Appearance.Row.Options.UseForeColor = True
        Me.GridView.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridView.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridView.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridView.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridView.Appearance.VertLine.Options.UseBackColor = True
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Arphonetype, Me.Arphoneno, Me.Arphoneext})
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsBehavior.AutoPopulateColumns = False
        Me.GridView.OptionsCustomization.AllowColumnMoving = False
        Me.GridView.OptionsCustomization.AllowGroup = False
        Me.GridView.OptionsNavigation.AutoFocusNewRow = True
        Me.GridView.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView.OptionsView.EnableAppearanceOddRow = True
        Me.GridView.OptionsView.ShowGroupPanel = False
        Me.GridView.OptionsView.ShowIndicator = False
        Me.GridView.PaintStyleName = "Office2003"
        '
        'Arphonetype
        '
        Me.Arphonetype.Caption = "ชนิดหมายเลข"
        Me.Arphonetype.ColumnEdit = Me.RepositoryItemComboBox
        Me.Arphonetype.FieldName = "Arphonetype"
        Me.Arphonetype.Name = "Arphonetype"
        Me.Arphonetype.Visible = True
        Me.Arphonetype.VisibleIndex = 0
        Me.Arphonetype.Width = 200
        '
        'RepositoryItemComboBox
        '
        Me.RepositoryItemComboBox.AutoHeight = False
        Me.RepositoryItemComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox.Items.AddRange(New Object() {"1 = มือถือ", "2 = ที่บ้าน", "3 = ที่ทำงาน", "4 = แฟกซ์", "5 = อื่นๆ"})
        Me.RepositoryItemComboBox.Name = "RepositoryItemComboBox"
        '
        'Arphoneno
        '
        Me.Arphoneno.Caption = "หมายเลขโทรศัพท์"
        Me.Arphoneno.FieldName = "Arphoneno"
        Me.Arphoneno.Name = "Arphoneno"
        Me.Arphoneno.Visible = True
        Me.Arphoneno.VisibleIndex = 1
        Me.Arphoneno.Width = 377
        '
        'Arphoneext
        '
        Me.Arphoneext.Caption = "เบอร์ต่อ"
        Me.Arphoneext.FieldName = "Arphoneext"
        Me.Arphoneext.Name = "Arphoneext"
        Me.Arphoneext.Visible = True
        Me.Arphoneext.VisibleIndex = 2
        Me.Arphoneext.Width = 200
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
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl
        Me.GridView1.Name = "GridView1"
        '
        'TxtArcomments
        '
        Me.TxtArcomments.Location = New System.Drawing.Point(96, 294)
        Me.TxtArcomments.MaxLength = 255
        Me.TxtArcomments.Name = "TxtArcomments"
        Me.TxtArcomments.Size = New System.Drawing.Size(516, 20)
        Me.TxtArcomments.TabIndex = 20
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(8, 297)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 13)
        Me.Label17.TabIndex = 138
        Me.Label17.Text = "หมายเหตุ"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(342, 272)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 13)
        Me.Label16.TabIndex = 136
        Me.Label16.Text = "จน.วันเครดิต"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 272)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(68, 13)
        Me.Label15.TabIndex = 134
        Me.Label15.Text = "วงเงินเครดิต"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(342, 245)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 13)
        Me.Label14.TabIndex = 132
        Me.Label14.Text = "ระดับลูกค้า"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 244)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 13)
        Me.Label13.TabIndex = 130
        Me.Label13.Text = "ราคาที่ใช้"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(342, 218)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(28, 13)
        Me.Label12.TabIndex = 128
        Me.Label12.Text = "เพศ"
        '
        'TxtArbirthday
        '
        Me.TxtArbirthday.Location = New System.Drawing.Point(96, 215)
        Me.TxtArbirthday.Mask = "00/00/0000"
        Me.TxtArbirthday.Name = "TxtArbirthday"
        Me.TxtArbirthday.Size = New System.Drawing.Size(142, 20)
        Me.TxtArbirthday.TabIndex = 14
        Me.TxtArbirthday.ValidatingType = GetType(Date)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 218)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 126
        Me.Label11.Text = "วันเกิด"
        '
        'Arpicture
        '
        Me.Arpicture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Arpicture.Location = New System.Drawing.Point(651, 5)
        Me.Arpicture.Name = "Arpicture"
        Me.Arpicture.Size = New System.Drawing.Size(207, 229)
        Me.Arpicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Arpicture.TabIndex = 125
        Me.Arpicture.TabStop = False
        '
        'TxtArwebsite
        '
        Me.TxtArwebsite.AcceptsReturn = True
        Me.TxtArwebsite.Location = New System.Drawing.Point(425, 189)
        Me.TxtArwebsite.MaxLength = 100
        Me.TxtArwebsite.Name = "TxtArwebsite"
        Me.TxtArwebsite.Size = New System.Drawing.Size(187, 20)
        Me.TxtArwebsite.TabIndex = 13
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(342, 192)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 13)
        Me.Label10.TabIndex = 123
        Me.Label10.Text = "WebSite"
        '
        'TxtAremail
        '
        Me.TxtAremail.Location = New System.Drawing.Point(96, 189)
        Me.TxtAremail.MaxLength = 100
        Me.TxtAremail.Name = "TxtAremail"
        Me.TxtAremail.Size = New System.Drawing.Size(240, 20)
        Me.TxtAremail.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 192)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 13)
        Me.Label9.TabIndex = 121
        Me.Label9.Text = "E-Mail"
        '
        'BtnCopy
        '
        Me.BtnCopy.Image = CType(resources.GetObject("BtnCopy.Image"), System.Drawing.Image)
        Me.BtnCopy.Location = New System.Drawing.Point(618, 161)
        Me.BtnCopy.Name = "BtnCopy"
        Me.BtnCopy.Size = New System.Drawing.Size(27, 23)
        Me.BtnCopy.TabIndex = 120
        Me.BtnCopy.TabStop = False
        Me.BtnCopy.UseVisualStyleBackColor = True
        '
        'TxtArdocaddr2
        '
        Me.TxtArdocaddr2.Location = New System.Drawing.Point(345, 163)
        Me.TxtArdocaddr2.MaxLength = 100
        Me.TxtArdocaddr2.Name = "TxtArdocaddr2"
        Me.TxtArdocaddr2.Size = New System.Drawing.Size(267, 20)
        Me.TxtArdocaddr2.TabIndex = 11
        '
        'TxtArdocaddr1
        '
        Me.TxtArdocaddr1.Location = New System.Drawing.Point(96, 163)
        Me.TxtArdocaddr1.MaxLength = 100
        Me.TxtArdocaddr1.Name = "TxtArdocaddr1"
        Me.TxtArdocaddr1.Size = New System.Drawing.Size(243, 20)
        Me.TxtArdocaddr1.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 166)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 13)
        Me.Label8.TabIndex = 117
        Me.Label8.Text = "ที่อยู่จัดส่งสินค้า"
        '
        'TxtAraddr2
        '
        Me.TxtAraddr2.Location = New System.Drawing.Point(345, 136)
        Me.TxtAraddr2.MaxLength = 100
        Me.TxtAraddr2.Name = "TxtAraddr2"
        Me.TxtAraddr2.Size = New System.Drawing.Size(267, 20)
        Me.TxtAraddr2.TabIndex = 9
        '
        'BtnRefargroup
        '
        Me.BtnRefargroup.Image = CType(resources.GetObject("BtnRefargroup.Image"), System.Drawing.Image)
        Me.BtnRefargroup.Location = New System.Drawing.Point(618, 108)
        Me.BtnRefargroup.Name = "BtnRefargroup"
        Me.BtnRefargroup.Size = New System.Drawing.Size(27, 23)
        Me.BtnRefargroup.TabIndex = 115
        Me.BtnRefargroup.TabStop = False
        Me.BtnRefargroup.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(257, 113)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 13)
        Me.Label7.TabIndex = 114
        Me.Label7.Text = "รหัสกลุ่มลูกค้า"
        '
        'TxtAraddr1
        '
        Me.TxtAraddr1.Location = New System.Drawing.Point(96, 137)
        Me.TxtAraddr1.MaxLength = 100
        Me.TxtAraddr1.Name = "TxtAraddr1"
        Me.TxtAraddr1.Size = New System.Drawing.Size(243, 20)
        Me.TxtAraddr1.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 139)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 13)
        Me.Label6.TabIndex = 113
        Me.Label6.Text = "ที่อยู่ที่ติดต่อได้"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 113)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 112
        Me.Label5.Text = "ประเภทลูกค้า"
        '
        'TxtArcallname
        '
        Me.TxtArcallname.Location = New System.Drawing.Point(374, 32)
        Me.TxtArcallname.MaxLength = 100
        Me.TxtArcallname.Name = "TxtArcallname"
        Me.TxtArcallname.Size = New System.Drawing.Size(238, 20)
        Me.TxtArcallname.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(257, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 111
        Me.Label4.Text = "ชื่อเรียก"
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(96, 58)
        Me.TxtArname.MaxLength = 100
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(516, 20)
        Me.TxtArname.TabIndex = 3
        '
        'BtnAutorun
        '
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(244, 4)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 110
        Me.BtnAutorun.TabStop = False
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "ชื่อ"
        '
        'BtnSeekcode
        '
        Me.BtnSeekcode.Image = CType(resources.GetObject("BtnSeekcode.Image"), System.Drawing.Image)
        Me.BtnSeekcode.Location = New System.Drawing.Point(275, 4)
        Me.BtnSeekcode.Name = "BtnSeekcode"
        Me.BtnSeekcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekcode.TabIndex = 106
        Me.BtnSeekcode.TabStop = False
        Me.BtnSeekcode.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 107
        Me.Label1.Text = "รหัสลูกค้า"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 108
        Me.Label3.Text = "คำนำหน้าชื่อ"
        '
        'TxtArcode
        '
        Me.TxtArcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArcode.Location = New System.Drawing.Point(96, 6)
        Me.TxtArcode.MaxLength = 30
        Me.TxtArcode.Name = "TxtArcode"
        Me.TxtArcode.Size = New System.Drawing.Size(142, 20)
        Me.TxtArcode.TabIndex = 0
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(96, 32)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(142, 20)
        Me.TxtArtitle.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(818, 465)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 46)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 53
        Me.PictureBox1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.BtnRemoveContact)
        Me.TabPage2.Controls.Add(Me.BtnAddContact)
        Me.TabPage2.Controls.Add(Me.GridControlContact)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(866, 510)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "  รายชื่อผู้ติดต่อ  "
        '
        'BtnRemoveContact
        '
        Me.BtnRemoveContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveContact.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveContact.Location = New System.Drawing.Point(41, 480)
        Me.BtnRemoveContact.Name = "BtnRemoveContact"
        Me.BtnRemoveContact.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveContact.TabIndex = 150
        Me.BtnRemoveContact.TabStop = False
        Me.BtnRemoveContact.Text = "-"
        Me.BtnRemoveContact.UseVisualStyleBackColor = True
        '
        'BtnAddContact
        '
        Me.BtnAddContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddContact.ForeColor = System.Drawing.Color.Blue
        Me.BtnAddContact.Location = New System.Drawing.Point(8, 480)
        Me.BtnAddContact.Name = "BtnAddContact"
        Me.BtnAddContact.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddContact.TabIndex = 149
        Me.BtnAddContact.TabStop = False
        Me.BtnAddContact.Text = "+"
        Me.BtnAddContact.UseVisualStyleBackColor = True
        '
        'GridControlContact
        '
        Me.GridControlContact.Location = New System.Drawing.Point(8, 6)
        Me.GridControlContact.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlContact.MainView = Me.GridViewContact
        Me.GridControlContact.Name = "GridControlContact"
        Me.GridControlContact.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit4, Me.RepositoryItemCalcEdit5, Me.RepositoryItemCalcEdit6, Me.RepositoryItemButtonEdit2, Me.RepositoryItemComboBox1, Me.RepositoryItemTextEdit1})
        Me.GridControlContact.Size = New System.Drawing.Size(851, 468)
        Me.GridControlContact.TabIndex = 147
        Me.GridControlContact.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewContact})
        '
        'GridViewContact
        '
        Me.GridViewContact.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewContact.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewContact.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewContact.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewContact.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewContact.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewContact.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewContact.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewContact.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewContact.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewContact.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewContact.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewContact.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewContact.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewContact.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewContact.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewContact.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewContact.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewContact.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewContact.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewContact.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewContact.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewContact.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewContact.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewContact.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewContact.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewContact.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewContact.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewContact.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewContact.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewContact.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewContact.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewContact.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewContact.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewContact.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewContact.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewContact.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewContact.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewContact.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewContact.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewContact.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewContact.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewContact.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewContact.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewContact.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewContact.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewContact.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewContact.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewContact.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewContact.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewContact.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewContact.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewContact.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewContact.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewContact.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewContact.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewContact.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewContact.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewContact.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewContact.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewContact.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewContact.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewContact.Appearance.Row.Options.UseBackColor = True
        Me.GridViewContact.Appearance.Row.Options.UseForeColor = True
        Me.GridViewContact.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewContact.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewContact.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewContact.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewContact.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewContact.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewContact.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewContact.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Arcontacttitle, Me.Arcontactname, Me.Arcontactposition, Me.Arcontactbirthday, Me.Arcontacttel, Me.Arcontactemail})
        Me.GridViewContact.GridControl = Me.GridControlContact
        Me.GridViewContact.Name = "GridViewContact"
        Me.GridViewContact.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewContact.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewContact.OptionsCustomization.AllowGroup = False
        Me.GridViewContact.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewContact.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewContact.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewContact.OptionsView.ShowGroupPanel = False
        Me.GridViewContact.OptionsView.ShowIndicator = False
        Me.GridViewContact.PaintStyleName = "Office2003"
        '
        'Arcontacttitle
        '
        Me.Arcontacttitle.Caption = "คำนำหน้าชื่อ"
        Me.Arcontacttitle.FieldName = "Arcontacttitle"
        Me.Arcontacttitle.Name = "Arcontacttitle"
        Me.Arcontacttitle.Visible = True
        Me.Arcontacttitle.VisibleIndex = 0
        Me.Arcontacttitle.Width = 89
        '
        'Arcontactname
        '
        Me.Arcontactname.Caption = "ชื่อ"
        Me.Arcontactname.FieldName = "Arcontactname"
        Me.Arcontactname.Name = "Arcontactname"
        Me.Arcontactname.Visible = True
        Me.Arcontactname.VisibleIndex = 1
        Me.Arcontactname.Width = 200
        '
        'Arcontactposition
        '
        Me.Arcontactposition.Caption = "ตำแหน่ง"
        Me.Arcontactposition.FieldName = "Arcontactposition"
        Me.Arcontactposition.Name = "Arcontactposition"
        Me.Arcontactposition.Visible = True
        Me.Arcontactposition.VisibleIndex = 2
        Me.Arcontactposition.Width = 118
        '
        'Arcontactbirthday
        '
        Me.Arcontactbirthday.Caption = "วันเกิด"
        Me.Arcontactbirthday.FieldName = "Arcontactbirthday"
        Me.Arcontactbirthday.Name = "Arcontactbirthday"
        Me.Arcontactbirthday.Visible = True
        Me.Arcontactbirthday.VisibleIndex = 3
        Me.Arcontactbirthday.Width = 107
        '
        'Arcontacttel
        '
        Me.Arcontacttel.Caption = "หมายเลขโทรศัพท์"
        Me.Arcontacttel.FieldName = "Arcontacttel"
        Me.Arcontacttel.Name = "Arcontacttel"
        Me.Arcontacttel.Visible = True
        Me.Arcontacttel.VisibleIndex = 4
        Me.Arcontacttel.Width = 127
        '
        'Arcontactemail
        '
        Me.Arcontactemail.Caption = "E-Mail"
        Me.Arcontactemail.FieldName = "Arcontactemail"
        Me.Arcontactemail.Name = "Arcontactemail"
        Me.Arcontactemail.Visible = True
        Me.Arcontactemail.VisibleIndex = 5
        Me.Arcontactemail.Width = 175
        '
        'RepositoryItemCalcEdit4
        '
        Me.RepositoryItemCalcEdit4.AutoHeight = False
        Me.RepositoryItemCalcEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit4.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit4.Name = "RepositoryItemCalcEdit4"
        '
        'RepositoryItemCalcEdit5
        '
        Me.RepositoryItemCalcEdit5.AutoHeight = False
        Me.RepositoryItemCalcEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit5.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit5.Name = "RepositoryItemCalcEdit5"
        '
        'RepositoryItemCalcEdit6
        '
        Me.RepositoryItemCalcEdit6.AutoHeight = False
        Me.RepositoryItemCalcEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit6.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit6.Name = "RepositoryItemCalcEdit6"
        '
        'RepositoryItemButtonEdit2
        '
        Me.RepositoryItemButtonEdit2.AutoHeight = False
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"1 = มือถือ", "2 = ที่บ้าน", "3 = ที่ทำงาน", "4 = แฟกซ์", "5 = อื่นๆ"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.DisplayFormat.FormatString = "99/99/9999"
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.WebBrowser)
        Me.TabPage3.Controls.Add(Me.BtnSeekMap)
        Me.TabPage3.Controls.Add(Me.LbLongitude)
        Me.TabPage3.Controls.Add(Me.LbLatitude)
        Me.TabPage3.Controls.Add(Me.TxtLongitude)
        Me.TabPage3.Controls.Add(Me.TxtLatitude)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(866, 510)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "       แผนที่       "
        '
        'WebBrowser
        '
        Me.WebBrowser.Location = New System.Drawing.Point(8, 35)
        Me.WebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser.Name = "WebBrowser"
        Me.WebBrowser.Size = New System.Drawing.Size(850, 465)
        Me.WebBrowser.TabIndex = 154
        '
        'BtnSeekMap
        '
        Me.BtnSeekMap.Image = CType(resources.GetObject("BtnSeekMap.Image"), System.Drawing.Image)
        Me.BtnSeekMap.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSeekMap.Location = New System.Drawing.Point(644, 7)
        Me.BtnSeekMap.Name = "BtnSeekMap"
        Me.BtnSeekMap.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekMap.TabIndex = 153
        Me.BtnSeekMap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSeekMap.UseVisualStyleBackColor = True
        '
        'LbLongitude
        '
        Me.LbLongitude.AutoSize = True
        Me.LbLongitude.Location = New System.Drawing.Point(323, 12)
        Me.LbLongitude.Name = "LbLongitude"
        Me.LbLongitude.Size = New System.Drawing.Size(43, 13)
        Me.LbLongitude.TabIndex = 152
        Me.LbLongitude.Text = "ลองจิจูด"
        '
        'LbLatitude
        '
        Me.LbLatitude.AutoSize = True
        Me.LbLatitude.Location = New System.Drawing.Point(8, 12)
        Me.LbLatitude.Name = "LbLatitude"
        Me.LbLatitude.Size = New System.Drawing.Size(38, 13)
        Me.LbLatitude.TabIndex = 151
        Me.LbLatitude.Text = "ละติจูด"
        '
        'TxtLongitude
        '
        Me.TxtLongitude.Location = New System.Drawing.Point(383, 9)
        Me.TxtLongitude.MaxLength = 50
        Me.TxtLongitude.Name = "TxtLongitude"
        Me.TxtLongitude.Size = New System.Drawing.Size(255, 20)
        Me.TxtLongitude.TabIndex = 1
        '
        'TxtLatitude
        '
        Me.TxtLatitude.Location = New System.Drawing.Point(64, 9)
        Me.TxtLatitude.MaxLength = 50
        Me.TxtLatitude.Name = "TxtLatitude"
        Me.TxtLatitude.Size = New System.Drawing.Size(253, 20)
        Me.TxtLatitude.TabIndex = 0
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        Me.ImageList.Images.SetKeyName(1, "user1.png")
        Me.ImageList.Images.SetKeyName(2, "earth_view.png")
        Me.ImageList.Images.SetKeyName(3, "book_green.png")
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
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator3, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator4, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(874, 31)
        Me.ToolStrip.TabIndex = 52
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
        'ToolStripDel
        '
        Me.ToolStripDel.Image = CType(resources.GetObject("ToolStripDel.Image"), System.Drawing.Image)
        Me.ToolStripDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDel.Name = "ToolStripDel"
        Me.ToolStripDel.Size = New System.Drawing.Size(71, 28)
        Me.ToolStripDel.Text = "ลบ (F3)"
        Me.ToolStripDel.ToolTipText = "ลบข้อมูล"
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
        'PrintForm
        '
        Me.PrintForm.DocumentName = "document"
        Me.PrintForm.Form = Me
        Me.PrintForm.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm.PrinterSettings = CType(resources.GetObject("PrintForm.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm.PrintFileName = Nothing
        '
        'Frm_arcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.TabControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_arcode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกรหัสลูกค้า"
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtArcreditday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtArcreditmoney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Arpicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.GridControlContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

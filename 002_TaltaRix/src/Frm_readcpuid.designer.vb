<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_readcpuid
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_readcpuid))
        Me.BtnReadCPU = New System.Windows.Forms.Button()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TxtMainboard = New System.Windows.Forms.TextBox()
        Me.TxtShowMacName = New System.Windows.Forms.TextBox()
        Me.TxtShowMyMac = New System.Windows.Forms.TextBox()
        Me.LbID = New System.Windows.Forms.Label()
        Me.TxtShowIDOld = New System.Windows.Forms.TextBox()
        Me.TxtMAC = New System.Windows.Forms.TextBox()
        Me.TxtShowID = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TxtCompanytax = New System.Windows.Forms.TextBox()
        Me.TxtCompanytel = New System.Windows.Forms.TextBox()
        Me.LbCompanyshortname = New System.Windows.Forms.Label()
        Me.TxtCompanyaddr1 = New System.Windows.Forms.TextBox()
        Me.LbOpencode = New System.Windows.Forms.Label()
        Me.TxtCompanybranchcode = New System.Windows.Forms.TextBox()
        Me.LbCompanybranchcode = New System.Windows.Forms.Label()
        Me.LbCompanytax = New System.Windows.Forms.Label()
        Me.TxtCompanyshortname = New System.Windows.Forms.TextBox()
        Me.TxtCompanyname = New System.Windows.Forms.TextBox()
        Me.LbCompanyname = New System.Windows.Forms.Label()
        Me.TxtCompanyaddr2 = New System.Windows.Forms.TextBox()
        Me.LbCompanytel = New System.Windows.Forms.Label()
        Me.LabelStatus = New System.Windows.Forms.Label()
        Me.BtnReadComp = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TextBoxShow = New System.Windows.Forms.TextBox()
        Me.TxtWIFI = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtEthernet = New System.Windows.Forms.TextBox()
        Me.BtnReadMac = New System.Windows.Forms.Button()
        Me.ListBox = New System.Windows.Forms.ListBox()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnReadCPU
        '
        Me.BtnReadCPU.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnReadCPU.Image = CType(resources.GetObject("BtnReadCPU.Image"), System.Drawing.Image)
        Me.BtnReadCPU.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnReadCPU.Location = New System.Drawing.Point(575, 436)
        Me.BtnReadCPU.Name = "BtnReadCPU"
        Me.BtnReadCPU.Size = New System.Drawing.Size(147, 59)
        Me.BtnReadCPU.TabIndex = 1
        Me.BtnReadCPU.Text = "Read CPU"
        Me.BtnReadCPU.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnReadCPU.UseVisualStyleBackColor = True
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 0)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1004, 576)
        Me.TabControl.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.TxtMainboard)
        Me.TabPage1.Controls.Add(Me.TxtShowMacName)
        Me.TabPage1.Controls.Add(Me.TxtShowMyMac)
        Me.TabPage1.Controls.Add(Me.LbID)
        Me.TabPage1.Controls.Add(Me.TxtShowIDOld)
        Me.TabPage1.Controls.Add(Me.TxtMAC)
        Me.TabPage1.Controls.Add(Me.TxtShowID)
        Me.TabPage1.Controls.Add(Me.BtnReadCPU)
        Me.TabPage1.Controls.Add(Me.ShapeContainer1)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 549)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Read CPU ID"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 28)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(288, 491)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'TxtMainboard
        '
        Me.TxtMainboard.BackColor = System.Drawing.Color.White
        Me.TxtMainboard.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtMainboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TxtMainboard.ForeColor = System.Drawing.Color.Magenta
        Me.TxtMainboard.Location = New System.Drawing.Point(359, 320)
        Me.TxtMainboard.Name = "TxtMainboard"
        Me.TxtMainboard.Size = New System.Drawing.Size(573, 28)
        Me.TxtMainboard.TabIndex = 10
        Me.TxtMainboard.Text = "Main Board"
        Me.TxtMainboard.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtShowMacName
        '
        Me.TxtShowMacName.BackColor = System.Drawing.Color.White
        Me.TxtShowMacName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtShowMacName.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TxtShowMacName.ForeColor = System.Drawing.Color.Purple
        Me.TxtShowMacName.Location = New System.Drawing.Point(359, 242)
        Me.TxtShowMacName.Name = "TxtShowMacName"
        Me.TxtShowMacName.Size = New System.Drawing.Size(573, 28)
        Me.TxtShowMacName.TabIndex = 9
        Me.TxtShowMacName.Text = "MAC Name"
        Me.TxtShowMacName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtShowMyMac
        '
        Me.TxtShowMyMac.BackColor = System.Drawing.Color.White
        Me.TxtShowMyMac.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtShowMyMac.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TxtShowMyMac.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtShowMyMac.Location = New System.Drawing.Point(359, 203)
        Me.TxtShowMyMac.Name = "TxtShowMyMac"
        Me.TxtShowMyMac.Size = New System.Drawing.Size(573, 28)
        Me.TxtShowMyMac.TabIndex = 8
        Me.TxtShowMyMac.Text = "ShowMyMac"
        Me.TxtShowMyMac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LbID
        '
        Me.LbID.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbID.ForeColor = System.Drawing.Color.Blue
        Me.LbID.Location = New System.Drawing.Point(355, 169)
        Me.LbID.Name = "LbID"
        Me.LbID.Size = New System.Drawing.Size(573, 23)
        Me.LbID.TabIndex = 7
        Me.LbID.Text = "[ ID ]"
        Me.LbID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtShowIDOld
        '
        Me.TxtShowIDOld.BackColor = System.Drawing.Color.White
        Me.TxtShowIDOld.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtShowIDOld.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TxtShowIDOld.ForeColor = System.Drawing.Color.Green
        Me.TxtShowIDOld.Location = New System.Drawing.Point(359, 281)
        Me.TxtShowIDOld.Name = "TxtShowIDOld"
        Me.TxtShowIDOld.Size = New System.Drawing.Size(573, 28)
        Me.TxtShowIDOld.TabIndex = 6
        Me.TxtShowIDOld.Text = "Old ID"
        Me.TxtShowIDOld.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtMAC
        '
        Me.TxtMAC.BackColor = System.Drawing.Color.White
        Me.TxtMAC.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtMAC.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TxtMAC.ForeColor = System.Drawing.Color.Blue
        Me.TxtMAC.Location = New System.Drawing.Point(359, 130)
        Me.TxtMAC.Name = "TxtMAC"
        Me.TxtMAC.Size = New System.Drawing.Size(573, 28)
        Me.TxtMAC.TabIndex = 5
        Me.TxtMAC.Text = "MAC Address"
        Me.TxtMAC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtShowID
        '
        Me.TxtShowID.BackColor = System.Drawing.Color.White
        Me.TxtShowID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtShowID.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TxtShowID.ForeColor = System.Drawing.Color.Red
        Me.TxtShowID.Location = New System.Drawing.Point(359, 91)
        Me.TxtShowID.Name = "TxtShowID"
        Me.TxtShowID.Size = New System.Drawing.Size(573, 28)
        Me.TxtShowID.TabIndex = 4
        Me.TxtShowID.Text = "New ID"
        Me.TxtShowID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.PictureBox2)
        Me.TabPage2.Controls.Add(Me.TxtCompanytax)
        Me.TabPage2.Controls.Add(Me.TxtCompanytel)
        Me.TabPage2.Controls.Add(Me.LbCompanyshortname)
        Me.TabPage2.Controls.Add(Me.TxtCompanyaddr1)
        Me.TabPage2.Controls.Add(Me.LbOpencode)
        Me.TabPage2.Controls.Add(Me.TxtCompanybranchcode)
        Me.TabPage2.Controls.Add(Me.LbCompanybranchcode)
        Me.TabPage2.Controls.Add(Me.LbCompanytax)
        Me.TabPage2.Controls.Add(Me.TxtCompanyshortname)
        Me.TabPage2.Controls.Add(Me.TxtCompanyname)
        Me.TabPage2.Controls.Add(Me.LbCompanyname)
        Me.TabPage2.Controls.Add(Me.TxtCompanyaddr2)
        Me.TabPage2.Controls.Add(Me.LbCompanytel)
        Me.TabPage2.Controls.Add(Me.LabelStatus)
        Me.TabPage2.Controls.Add(Me.BtnReadComp)
        Me.TabPage2.Controls.Add(Me.ShapeContainer2)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(996, 549)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Read Company"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(8, 28)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(288, 491)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 206
        Me.PictureBox2.TabStop = False
        '
        'TxtCompanytax
        '
        Me.TxtCompanytax.Location = New System.Drawing.Point(513, 265)
        Me.TxtCompanytax.MaxLength = 50
        Me.TxtCompanytax.Name = "TxtCompanytax"
        Me.TxtCompanytax.Size = New System.Drawing.Size(400, 20)
        Me.TxtCompanytax.TabIndex = 199
        '
        'TxtCompanytel
        '
        Me.TxtCompanytel.Location = New System.Drawing.Point(513, 239)
        Me.TxtCompanytel.MaxLength = 50
        Me.TxtCompanytel.Name = "TxtCompanytel"
        Me.TxtCompanytel.Size = New System.Drawing.Size(400, 20)
        Me.TxtCompanytel.TabIndex = 198
        '
        'LbCompanyshortname
        '
        Me.LbCompanyshortname.AutoSize = True
        Me.LbCompanyshortname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCompanyshortname.Location = New System.Drawing.Point(382, 138)
        Me.LbCompanyshortname.Name = "LbCompanyshortname"
        Me.LbCompanyshortname.Size = New System.Drawing.Size(64, 13)
        Me.LbCompanyshortname.TabIndex = 205
        Me.LbCompanyshortname.Text = "ชื่อย่อกิจการ"
        '
        'TxtCompanyaddr1
        '
        Me.TxtCompanyaddr1.Location = New System.Drawing.Point(513, 187)
        Me.TxtCompanyaddr1.MaxLength = 150
        Me.TxtCompanyaddr1.Name = "TxtCompanyaddr1"
        Me.TxtCompanyaddr1.Size = New System.Drawing.Size(400, 20)
        Me.TxtCompanyaddr1.TabIndex = 196
        '
        'LbOpencode
        '
        Me.LbOpencode.AutoSize = True
        Me.LbOpencode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbOpencode.Location = New System.Drawing.Point(382, 191)
        Me.LbOpencode.Name = "LbOpencode"
        Me.LbOpencode.Size = New System.Drawing.Size(27, 13)
        Me.LbOpencode.TabIndex = 204
        Me.LbOpencode.Text = "ที่อยู่"
        '
        'TxtCompanybranchcode
        '
        Me.TxtCompanybranchcode.Location = New System.Drawing.Point(513, 161)
        Me.TxtCompanybranchcode.MaxLength = 30
        Me.TxtCompanybranchcode.Name = "TxtCompanybranchcode"
        Me.TxtCompanybranchcode.Size = New System.Drawing.Size(157, 20)
        Me.TxtCompanybranchcode.TabIndex = 195
        '
        'LbCompanybranchcode
        '
        Me.LbCompanybranchcode.AutoSize = True
        Me.LbCompanybranchcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCompanybranchcode.Location = New System.Drawing.Point(382, 165)
        Me.LbCompanybranchcode.Name = "LbCompanybranchcode"
        Me.LbCompanybranchcode.Size = New System.Drawing.Size(48, 13)
        Me.LbCompanybranchcode.TabIndex = 203
        Me.LbCompanybranchcode.Text = "รหัสสาขา"
        '
        'LbCompanytax
        '
        Me.LbCompanytax.AutoSize = True
        Me.LbCompanytax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCompanytax.Location = New System.Drawing.Point(382, 268)
        Me.LbCompanytax.Name = "LbCompanytax"
        Me.LbCompanytax.Size = New System.Drawing.Size(111, 13)
        Me.LbCompanytax.TabIndex = 202
        Me.LbCompanytax.Text = "เลขประจำตัวผู้เสียภาษี"
        '
        'TxtCompanyshortname
        '
        Me.TxtCompanyshortname.Location = New System.Drawing.Point(513, 135)
        Me.TxtCompanyshortname.MaxLength = 100
        Me.TxtCompanyshortname.Name = "TxtCompanyshortname"
        Me.TxtCompanyshortname.Size = New System.Drawing.Size(400, 20)
        Me.TxtCompanyshortname.TabIndex = 194
        '
        'TxtCompanyname
        '
        Me.TxtCompanyname.Location = New System.Drawing.Point(513, 109)
        Me.TxtCompanyname.MaxLength = 150
        Me.TxtCompanyname.Name = "TxtCompanyname"
        Me.TxtCompanyname.Size = New System.Drawing.Size(400, 20)
        Me.TxtCompanyname.TabIndex = 193
        '
        'LbCompanyname
        '
        Me.LbCompanyname.AutoSize = True
        Me.LbCompanyname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCompanyname.Location = New System.Drawing.Point(382, 113)
        Me.LbCompanyname.Name = "LbCompanyname"
        Me.LbCompanyname.Size = New System.Drawing.Size(51, 13)
        Me.LbCompanyname.TabIndex = 200
        Me.LbCompanyname.Text = "ชื่อกิจการ"
        '
        'TxtCompanyaddr2
        '
        Me.TxtCompanyaddr2.Location = New System.Drawing.Point(513, 213)
        Me.TxtCompanyaddr2.MaxLength = 150
        Me.TxtCompanyaddr2.Name = "TxtCompanyaddr2"
        Me.TxtCompanyaddr2.Size = New System.Drawing.Size(400, 20)
        Me.TxtCompanyaddr2.TabIndex = 197
        '
        'LbCompanytel
        '
        Me.LbCompanytel.AutoSize = True
        Me.LbCompanytel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCompanytel.Location = New System.Drawing.Point(382, 242)
        Me.LbCompanytel.Name = "LbCompanytel"
        Me.LbCompanytel.Size = New System.Drawing.Size(48, 13)
        Me.LbCompanytel.TabIndex = 201
        Me.LbCompanytel.Text = "โทรศัพท์"
        '
        'LabelStatus
        '
        Me.LabelStatus.BackColor = System.Drawing.Color.White
        Me.LabelStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelStatus.Location = New System.Drawing.Point(3, 533)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(990, 13)
        Me.LabelStatus.TabIndex = 3
        Me.LabelStatus.Text = "LabelStatus"
        '
        'BtnReadComp
        '
        Me.BtnReadComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnReadComp.Image = CType(resources.GetObject("BtnReadComp.Image"), System.Drawing.Image)
        Me.BtnReadComp.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnReadComp.Location = New System.Drawing.Point(575, 436)
        Me.BtnReadComp.Name = "BtnReadComp"
        Me.BtnReadComp.Size = New System.Drawing.Size(147, 59)
        Me.BtnReadComp.TabIndex = 2
        Me.BtnReadComp.Text = "Read Company"
        Me.BtnReadComp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnReadComp.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.PictureBox3)
        Me.TabPage3.Controls.Add(Me.TextBoxShow)
        Me.TabPage3.Controls.Add(Me.TxtWIFI)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.TxtEthernet)
        Me.TabPage3.Controls.Add(Me.BtnReadMac)
        Me.TabPage3.Controls.Add(Me.ListBox)
        Me.TabPage3.Controls.Add(Me.ShapeContainer3)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(996, 549)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "MAC Lists"
        '
        'TextBoxShow
        '
        Me.TextBoxShow.BackColor = System.Drawing.Color.White
        Me.TextBoxShow.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TextBoxShow.ForeColor = System.Drawing.Color.Red
        Me.TextBoxShow.Location = New System.Drawing.Point(342, 41)
        Me.TextBoxShow.Name = "TextBoxShow"
        Me.TextBoxShow.Size = New System.Drawing.Size(615, 19)
        Me.TextBoxShow.TabIndex = 15
        Me.TextBoxShow.Text = "XXX"
        Me.TextBoxShow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtWIFI
        '
        Me.TxtWIFI.BackColor = System.Drawing.Color.White
        Me.TxtWIFI.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtWIFI.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TxtWIFI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtWIFI.Location = New System.Drawing.Point(489, 365)
        Me.TxtWIFI.Name = "TxtWIFI"
        Me.TxtWIFI.Size = New System.Drawing.Size(468, 28)
        Me.TxtWIFI.TabIndex = 14
        Me.TxtWIFI.Text = "XXX"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(337, 365)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 29)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "WIFI : "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(337, 324)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 29)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Ethernet : "
        '
        'TxtEthernet
        '
        Me.TxtEthernet.BackColor = System.Drawing.Color.White
        Me.TxtEthernet.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtEthernet.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TxtEthernet.ForeColor = System.Drawing.Color.Blue
        Me.TxtEthernet.Location = New System.Drawing.Point(489, 324)
        Me.TxtEthernet.Name = "TxtEthernet"
        Me.TxtEthernet.Size = New System.Drawing.Size(468, 28)
        Me.TxtEthernet.TabIndex = 9
        Me.TxtEthernet.Text = "XXX"
        '
        'BtnReadMac
        '
        Me.BtnReadMac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnReadMac.Image = CType(resources.GetObject("BtnReadMac.Image"), System.Drawing.Image)
        Me.BtnReadMac.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnReadMac.Location = New System.Drawing.Point(575, 436)
        Me.BtnReadMac.Name = "BtnReadMac"
        Me.BtnReadMac.Size = New System.Drawing.Size(147, 59)
        Me.BtnReadMac.TabIndex = 2
        Me.BtnReadMac.Text = "Read MAC"
        Me.BtnReadMac.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnReadMac.UseVisualStyleBackColor = True
        '
        'ListBox
        '
        Me.ListBox.FormattingEnabled = True
        Me.ListBox.Location = New System.Drawing.Point(342, 76)
        Me.ListBox.Name = "ListBox"
        Me.ListBox.Size = New System.Drawing.Size(615, 225)
        Me.ListBox.TabIndex = 0
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "server_network.png")
        Me.ImageList.Images.SetKeyName(1, "information.png")
        Me.ImageList.Images.SetKeyName(2, "book_red.png")
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(8, 28)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(288, 491)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 207
        Me.PictureBox3.TabStop = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(990, 543)
        Me.ShapeContainer1.TabIndex = 12
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.RectangleShape1.Location = New System.Drawing.Point(309, 25)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(673, 489)
        '
        'RectangleShape2
        '
        Me.RectangleShape2.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.RectangleShape2.Location = New System.Drawing.Point(309, 25)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(673, 489)
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(990, 543)
        Me.ShapeContainer2.TabIndex = 207
        Me.ShapeContainer2.TabStop = False
        '
        'RectangleShape3
        '
        Me.RectangleShape3.BorderColor = System.Drawing.SystemColors.AppWorkspace
        Me.RectangleShape3.Location = New System.Drawing.Point(309, 25)
        Me.RectangleShape3.Name = "RectangleShape3"
        Me.RectangleShape3.Size = New System.Drawing.Size(673, 489)
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape3})
        Me.ShapeContainer3.Size = New System.Drawing.Size(990, 543)
        Me.ShapeContainer3.TabIndex = 208
        Me.ShapeContainer3.TabStop = False
        '
        'Frm_readcpuid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_readcpuid"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Read CPU ID Tools"
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnReadCPU As System.Windows.Forms.Button
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents BtnReadComp As System.Windows.Forms.Button
    Friend WithEvents LabelStatus As System.Windows.Forms.Label
    Friend WithEvents TxtCompanytax As System.Windows.Forms.TextBox
    Friend WithEvents TxtCompanytel As System.Windows.Forms.TextBox
    Friend WithEvents LbCompanyshortname As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyaddr1 As System.Windows.Forms.TextBox
    Friend WithEvents LbOpencode As System.Windows.Forms.Label
    Friend WithEvents TxtCompanybranchcode As System.Windows.Forms.TextBox
    Friend WithEvents LbCompanybranchcode As System.Windows.Forms.Label
    Friend WithEvents LbCompanytax As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyshortname As System.Windows.Forms.TextBox
    Friend WithEvents TxtCompanyname As System.Windows.Forms.TextBox
    Friend WithEvents LbCompanyname As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyaddr2 As System.Windows.Forms.TextBox
    Friend WithEvents LbCompanytel As System.Windows.Forms.Label
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents TxtShowID As System.Windows.Forms.TextBox
    Friend WithEvents TxtMAC As System.Windows.Forms.TextBox
    Friend WithEvents TxtShowIDOld As System.Windows.Forms.TextBox
    Friend WithEvents LbID As System.Windows.Forms.Label
    Friend WithEvents TxtShowMyMac As System.Windows.Forms.TextBox
    Friend WithEvents TxtShowMacName As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ListBox As System.Windows.Forms.ListBox
    Friend WithEvents BtnReadMac As System.Windows.Forms.Button
    Friend WithEvents TxtWIFI As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtEthernet As System.Windows.Forms.TextBox
    Friend WithEvents TxtMainboard As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxShow As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
End Class

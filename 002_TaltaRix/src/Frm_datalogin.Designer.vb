<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_datalogin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_datalogin))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtAccData = New System.Windows.Forms.TextBox()
        Me.BtnOpen = New System.Windows.Forms.Button()
        Me.BtnConnect = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.PictureOn = New System.Windows.Forms.PictureBox()
        Me.LabelStatus = New System.Windows.Forms.Label()
        Me.PictureOff = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PictureBoxAccess = New System.Windows.Forms.PictureBox()
        Me.PictureBoxAccLogo = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PictureBoxMySQLLogo = New System.Windows.Forms.PictureBox()
        Me.CheckBoxAuthentication = New System.Windows.Forms.CheckBox()
        Me.BtnFindhost = New System.Windows.Forms.Button()
        Me.PictureBoxSQL = New System.Windows.Forms.PictureBox()
        Me.TxtPassword = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtUsername = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtDBName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtServerName = New System.Windows.Forms.TextBox()
        Me.PictureBoxSQLServerLogo = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckBoxAuto = New System.Windows.Forms.CheckBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.LabelDbtype = New System.Windows.Forms.Label()
        Me.CheckBoxSQLVersion = New System.Windows.Forms.CheckBox()
        CType(Me.PictureOn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureOff, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBoxAccess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAccLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBoxMySQLLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxSQL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxSQLServerLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(157, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Database Type :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Access Database File"
        '
        'TxtAccData
        '
        Me.TxtAccData.Location = New System.Drawing.Point(8, 81)
        Me.TxtAccData.Name = "TxtAccData"
        Me.TxtAccData.Size = New System.Drawing.Size(633, 20)
        Me.TxtAccData.TabIndex = 5
        '
        'BtnOpen
        '
        Me.BtnOpen.Image = CType(resources.GetObject("BtnOpen.Image"), System.Drawing.Image)
        Me.BtnOpen.Location = New System.Drawing.Point(647, 76)
        Me.BtnOpen.Name = "BtnOpen"
        Me.BtnOpen.Size = New System.Drawing.Size(38, 28)
        Me.BtnOpen.TabIndex = 6
        Me.BtnOpen.Tag = ""
        Me.BtnOpen.UseVisualStyleBackColor = True
        '
        'BtnConnect
        '
        Me.BtnConnect.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnConnect.Image = CType(resources.GetObject("BtnConnect.Image"), System.Drawing.Image)
        Me.BtnConnect.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnConnect.Location = New System.Drawing.Point(289, 502)
        Me.BtnConnect.Name = "BtnConnect"
        Me.BtnConnect.Size = New System.Drawing.Size(118, 57)
        Me.BtnConnect.TabIndex = 4
        Me.BtnConnect.Text = "Connect Data"
        Me.BtnConnect.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnConnect.UseVisualStyleBackColor = True
        '
        'BtnExit
        '
        Me.BtnExit.Image = CType(resources.GetObject("BtnExit.Image"), System.Drawing.Image)
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnExit.Location = New System.Drawing.Point(607, 502)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(118, 57)
        Me.BtnExit.TabIndex = 6
        Me.BtnExit.Text = "Exit"
        Me.BtnExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnExit.UseVisualStyleBackColor = True
        '
        'PictureOn
        '
        Me.PictureOn.Image = CType(resources.GetObject("PictureOn.Image"), System.Drawing.Image)
        Me.PictureOn.Location = New System.Drawing.Point(822, 14)
        Me.PictureOn.Name = "PictureOn"
        Me.PictureOn.Size = New System.Drawing.Size(36, 34)
        Me.PictureOn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureOn.TabIndex = 13
        Me.PictureOn.TabStop = False
        Me.PictureOn.Visible = False
        '
        'LabelStatus
        '
        Me.LabelStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LabelStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelStatus.ForeColor = System.Drawing.Color.Red
        Me.LabelStatus.Location = New System.Drawing.Point(519, 19)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(297, 23)
        Me.LabelStatus.TabIndex = 14
        Me.LabelStatus.Text = "Status"
        Me.LabelStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureOff
        '
        Me.PictureOff.Image = CType(resources.GetObject("PictureOff.Image"), System.Drawing.Image)
        Me.PictureOff.Location = New System.Drawing.Point(822, 12)
        Me.PictureOff.Name = "PictureOff"
        Me.PictureOff.Size = New System.Drawing.Size(36, 36)
        Me.PictureOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureOff.TabIndex = 15
        Me.PictureOff.TabStop = False
        Me.PictureOff.UseWaitCursor = True
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Location = New System.Drawing.Point(160, 53)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(702, 417)
        Me.TabControl.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PictureBoxAccess)
        Me.TabPage1.Controls.Add(Me.TxtAccData)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.BtnOpen)
        Me.TabPage1.Controls.Add(Me.PictureBoxAccLogo)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(694, 391)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Access Database"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PictureBoxAccess
        '
        Me.PictureBoxAccess.Image = CType(resources.GetObject("PictureBoxAccess.Image"), System.Drawing.Image)
        Me.PictureBoxAccess.Location = New System.Drawing.Point(4, 6)
        Me.PictureBoxAccess.Name = "PictureBoxAccess"
        Me.PictureBoxAccess.Size = New System.Drawing.Size(18, 10)
        Me.PictureBoxAccess.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxAccess.TabIndex = 20
        Me.PictureBoxAccess.TabStop = False
        Me.PictureBoxAccess.Visible = False
        '
        'PictureBoxAccLogo
        '
        Me.PictureBoxAccLogo.Image = CType(resources.GetObject("PictureBoxAccLogo.Image"), System.Drawing.Image)
        Me.PictureBoxAccLogo.Location = New System.Drawing.Point(440, 18)
        Me.PictureBoxAccLogo.Name = "PictureBoxAccLogo"
        Me.PictureBoxAccLogo.Size = New System.Drawing.Size(201, 48)
        Me.PictureBoxAccLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxAccLogo.TabIndex = 23
        Me.PictureBoxAccLogo.TabStop = False
        Me.PictureBoxAccLogo.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CheckBoxSQLVersion)
        Me.TabPage2.Controls.Add(Me.PictureBoxMySQLLogo)
        Me.TabPage2.Controls.Add(Me.CheckBoxAuthentication)
        Me.TabPage2.Controls.Add(Me.BtnFindhost)
        Me.TabPage2.Controls.Add(Me.PictureBoxSQL)
        Me.TabPage2.Controls.Add(Me.TxtPassword)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.TxtUsername)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.TxtDBName)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.TxtServerName)
        Me.TabPage2.Controls.Add(Me.PictureBoxSQLServerLogo)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(694, 391)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "SQL Server Database"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PictureBoxMySQLLogo
        '
        Me.PictureBoxMySQLLogo.Image = CType(resources.GetObject("PictureBoxMySQLLogo.Image"), System.Drawing.Image)
        Me.PictureBoxMySQLLogo.Location = New System.Drawing.Point(550, 18)
        Me.PictureBoxMySQLLogo.Name = "PictureBoxMySQLLogo"
        Me.PictureBoxMySQLLogo.Size = New System.Drawing.Size(93, 48)
        Me.PictureBoxMySQLLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxMySQLLogo.TabIndex = 21
        Me.PictureBoxMySQLLogo.TabStop = False
        Me.PictureBoxMySQLLogo.Visible = False
        '
        'CheckBoxAuthentication
        '
        Me.CheckBoxAuthentication.AutoSize = True
        Me.CheckBoxAuthentication.Location = New System.Drawing.Point(387, 321)
        Me.CheckBoxAuthentication.Name = "CheckBoxAuthentication"
        Me.CheckBoxAuthentication.Size = New System.Drawing.Size(141, 17)
        Me.CheckBoxAuthentication.TabIndex = 22
        Me.CheckBoxAuthentication.Text = "Windows Authentication"
        Me.CheckBoxAuthentication.UseVisualStyleBackColor = True
        '
        'BtnFindhost
        '
        Me.BtnFindhost.Image = CType(resources.GetObject("BtnFindhost.Image"), System.Drawing.Image)
        Me.BtnFindhost.Location = New System.Drawing.Point(649, 76)
        Me.BtnFindhost.Name = "BtnFindhost"
        Me.BtnFindhost.Size = New System.Drawing.Size(38, 28)
        Me.BtnFindhost.TabIndex = 21
        Me.BtnFindhost.TabStop = False
        Me.BtnFindhost.Tag = ""
        Me.BtnFindhost.UseVisualStyleBackColor = True
        '
        'PictureBoxSQL
        '
        Me.PictureBoxSQL.Image = CType(resources.GetObject("PictureBoxSQL.Image"), System.Drawing.Image)
        Me.PictureBoxSQL.Location = New System.Drawing.Point(4, 6)
        Me.PictureBoxSQL.Name = "PictureBoxSQL"
        Me.PictureBoxSQL.Size = New System.Drawing.Size(25, 10)
        Me.PictureBoxSQL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxSQL.TabIndex = 19
        Me.PictureBoxSQL.TabStop = False
        Me.PictureBoxSQL.Visible = False
        '
        'TxtPassword
        '
        Me.TxtPassword.Location = New System.Drawing.Point(9, 263)
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.Size = New System.Drawing.Size(635, 20)
        Me.TxtPassword.TabIndex = 18
        Me.TxtPassword.UseSystemPasswordChar = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 247)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(119, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Database Password"
        '
        'TxtUsername
        '
        Me.TxtUsername.Location = New System.Drawing.Point(9, 202)
        Me.TxtUsername.Name = "TxtUsername"
        Me.TxtUsername.Size = New System.Drawing.Size(635, 20)
        Me.TxtUsername.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 186)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(127, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Database User Name"
        '
        'TxtDBName
        '
        Me.TxtDBName.Location = New System.Drawing.Point(9, 142)
        Me.TxtDBName.Name = "TxtDBName"
        Me.TxtDBName.Size = New System.Drawing.Size(635, 20)
        Me.TxtDBName.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Database Name"
        '
        'TxtServerName
        '
        Me.TxtServerName.Location = New System.Drawing.Point(8, 81)
        Me.TxtServerName.Name = "TxtServerName"
        Me.TxtServerName.Size = New System.Drawing.Size(635, 20)
        Me.TxtServerName.TabIndex = 12
        '
        'PictureBoxSQLServerLogo
        '
        Me.PictureBoxSQLServerLogo.Image = CType(resources.GetObject("PictureBoxSQLServerLogo.Image"), System.Drawing.Image)
        Me.PictureBoxSQLServerLogo.Location = New System.Drawing.Point(491, 18)
        Me.PictureBoxSQLServerLogo.Name = "PictureBoxSQLServerLogo"
        Me.PictureBoxSQLServerLogo.Size = New System.Drawing.Size(153, 48)
        Me.PictureBoxSQLServerLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxSQLServerLogo.TabIndex = 22
        Me.PictureBoxSQLServerLogo.TabStop = False
        Me.PictureBoxSQLServerLogo.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Server Name"
        '
        'BtnSave
        '
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnSave.Location = New System.Drawing.Point(450, 502)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(118, 57)
        Me.BtnSave.TabIndex = 5
        Me.BtnSave.Text = "Save"
        Me.BtnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'CheckBoxAuto
        '
        Me.CheckBoxAuto.AutoSize = True
        Me.CheckBoxAuto.Location = New System.Drawing.Point(767, 476)
        Me.CheckBoxAuto.Name = "CheckBoxAuto"
        Me.CheckBoxAuto.Size = New System.Drawing.Size(91, 17)
        Me.CheckBoxAuto.TabIndex = 18
        Me.CheckBoxAuto.Text = "Auto Connect"
        Me.CheckBoxAuto.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(5, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(144, 567)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 19
        Me.PictureBox3.TabStop = False
        '
        'LabelDbtype
        '
        Me.LabelDbtype.AutoSize = True
        Me.LabelDbtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelDbtype.ForeColor = System.Drawing.Color.Green
        Me.LabelDbtype.Location = New System.Drawing.Point(270, 24)
        Me.LabelDbtype.Name = "LabelDbtype"
        Me.LabelDbtype.Size = New System.Drawing.Size(93, 13)
        Me.LabelDbtype.TabIndex = 20
        Me.LabelDbtype.Text = "Database Type"
        '
        'CheckBoxSQLVersion
        '
        Me.CheckBoxSQLVersion.AutoSize = True
        Me.CheckBoxSQLVersion.Location = New System.Drawing.Point(542, 321)
        Me.CheckBoxSQLVersion.Name = "CheckBoxSQLVersion"
        Me.CheckBoxSQLVersion.Size = New System.Drawing.Size(101, 17)
        Me.CheckBoxSQLVersion.TabIndex = 23
        Me.CheckBoxSQLVersion.Text = "Express Version"
        Me.CheckBoxSQLVersion.UseVisualStyleBackColor = True
        '
        'Frm_datalogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.LabelDbtype)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.CheckBoxAuto)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.PictureOff)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.LabelStatus)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnConnect)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureOn)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_datalogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Connect Database"
        CType(Me.PictureOn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureOff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBoxAccess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAccLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBoxMySQLLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxSQL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxSQLServerLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtAccData As System.Windows.Forms.TextBox
    Friend WithEvents BtnOpen As System.Windows.Forms.Button
    Friend WithEvents BtnConnect As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents PictureOn As System.Windows.Forms.PictureBox
    Friend WithEvents LabelStatus As System.Windows.Forms.Label
    Friend WithEvents PictureOff As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TxtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtDBName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtServerName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBoxAuto As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSQL As System.Windows.Forms.PictureBox
    Friend WithEvents LabelDbtype As System.Windows.Forms.Label
    Friend WithEvents PictureBoxAccess As System.Windows.Forms.PictureBox
    Friend WithEvents BtnFindhost As System.Windows.Forms.Button
    Friend WithEvents CheckBoxAuthentication As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBoxMySQLLogo As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSQLServerLogo As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxAccLogo As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBoxSQLVersion As System.Windows.Forms.CheckBox
End Class

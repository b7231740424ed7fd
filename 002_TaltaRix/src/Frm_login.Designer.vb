<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_login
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_login))
        Me.Btnlogin = New System.Windows.Forms.Button()
        Me.PictureBox = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboUserName = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtPassword = New System.Windows.Forms.TextBox()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.LabelShowID = New System.Windows.Forms.Label()
        Me.TxtKey = New System.Windows.Forms.TextBox()
        Me.LabelKey = New System.Windows.Forms.Label()
        Me.LabelID = New System.Windows.Forms.Label()
        Me.LabelShowSN = New System.Windows.Forms.Label()
        Me.LabelSN = New System.Windows.Forms.Label()
        Me.PictureBoxAddress = New System.Windows.Forms.PictureBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBoxLogin = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox.SuspendLayout()
        CType(Me.PictureBoxAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btnlogin
        '
        Me.Btnlogin.Image = CType(resources.GetObject("Btnlogin.Image"), System.Drawing.Image)
        Me.Btnlogin.Location = New System.Drawing.Point(159, 360)
        Me.Btnlogin.Name = "Btnlogin"
        Me.Btnlogin.Size = New System.Drawing.Size(700, 61)
        Me.Btnlogin.TabIndex = 1
        Me.Btnlogin.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btnlogin.UseVisualStyleBackColor = True
        '
        'PictureBox
        '
        Me.PictureBox.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox.Image = CType(resources.GetObject("PictureBox.Image"), System.Drawing.Image)
        Me.PictureBox.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox.Name = "PictureBox"
        Me.PictureBox.Size = New System.Drawing.Size(144, 571)
        Me.PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox.TabIndex = 20
        Me.PictureBox.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(129, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "User Name"
        '
        'ComboUserName
        '
        Me.ComboUserName.ForeColor = System.Drawing.Color.Black
        Me.ComboUserName.FormattingEnabled = True
        Me.ComboUserName.Location = New System.Drawing.Point(230, 51)
        Me.ComboUserName.Name = "ComboUserName"
        Me.ComboUserName.Size = New System.Drawing.Size(355, 21)
        Me.ComboUserName.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(129, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Password"
        '
        'TxtPassword
        '
        Me.TxtPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TxtPassword.ForeColor = System.Drawing.Color.Red
        Me.TxtPassword.Location = New System.Drawing.Point(230, 78)
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPassword.Size = New System.Drawing.Size(190, 20)
        Me.TxtPassword.TabIndex = 1
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.LabelShowID)
        Me.GroupBox.Controls.Add(Me.TxtKey)
        Me.GroupBox.Controls.Add(Me.LabelKey)
        Me.GroupBox.Controls.Add(Me.LabelID)
        Me.GroupBox.Controls.Add(Me.LabelShowSN)
        Me.GroupBox.Controls.Add(Me.LabelSN)
        Me.GroupBox.Controls.Add(Me.TxtPassword)
        Me.GroupBox.Controls.Add(Me.Label2)
        Me.GroupBox.Controls.Add(Me.ComboUserName)
        Me.GroupBox.Controls.Add(Me.Label1)
        Me.GroupBox.Location = New System.Drawing.Point(159, 135)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(700, 219)
        Me.GroupBox.TabIndex = 0
        Me.GroupBox.TabStop = False
        '
        'LabelShowID
        '
        Me.LabelShowID.AutoSize = True
        Me.LabelShowID.ForeColor = System.Drawing.Color.Red
        Me.LabelShowID.Location = New System.Drawing.Point(227, 111)
        Me.LabelShowID.Name = "LabelShowID"
        Me.LabelShowID.Size = New System.Drawing.Size(63, 13)
        Me.LabelShowID.TabIndex = 4
        Me.LabelShowID.Text = "Software ID"
        '
        'TxtKey
        '
        Me.TxtKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.TxtKey.ForeColor = System.Drawing.Color.Green
        Me.TxtKey.Location = New System.Drawing.Point(230, 159)
        Me.TxtKey.Name = "TxtKey"
        Me.TxtKey.Size = New System.Drawing.Size(190, 20)
        Me.TxtKey.TabIndex = 6
        '
        'LabelKey
        '
        Me.LabelKey.AutoSize = True
        Me.LabelKey.Location = New System.Drawing.Point(129, 162)
        Me.LabelKey.Name = "LabelKey"
        Me.LabelKey.Size = New System.Drawing.Size(67, 13)
        Me.LabelKey.TabIndex = 27
        Me.LabelKey.Text = "Activate Key"
        '
        'LabelID
        '
        Me.LabelID.AutoSize = True
        Me.LabelID.Location = New System.Drawing.Point(129, 111)
        Me.LabelID.Name = "LabelID"
        Me.LabelID.Size = New System.Drawing.Size(63, 13)
        Me.LabelID.TabIndex = 26
        Me.LabelID.Text = "Software ID"
        '
        'LabelShowSN
        '
        Me.LabelShowSN.AutoSize = True
        Me.LabelShowSN.ForeColor = System.Drawing.Color.Blue
        Me.LabelShowSN.Location = New System.Drawing.Point(226, 136)
        Me.LabelShowSN.Name = "LabelShowSN"
        Me.LabelShowSN.Size = New System.Drawing.Size(75, 13)
        Me.LabelShowSN.TabIndex = 5
        Me.LabelShowSN.Text = "Software S/N "
        '
        'LabelSN
        '
        Me.LabelSN.AutoSize = True
        Me.LabelSN.Location = New System.Drawing.Point(128, 136)
        Me.LabelSN.Name = "LabelSN"
        Me.LabelSN.Size = New System.Drawing.Size(75, 13)
        Me.LabelSN.TabIndex = 24
        Me.LabelSN.Text = "Software S/N "
        '
        'PictureBoxAddress
        '
        Me.PictureBoxAddress.Image = CType(resources.GetObject("PictureBoxAddress.Image"), System.Drawing.Image)
        Me.PictureBoxAddress.Location = New System.Drawing.Point(159, 427)
        Me.PictureBoxAddress.Name = "PictureBoxAddress"
        Me.PictureBoxAddress.Size = New System.Drawing.Size(700, 138)
        Me.PictureBoxAddress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxAddress.TabIndex = 33
        Me.PictureBoxAddress.TabStop = False
        '
        'PictureBoxLogin
        '
        Me.PictureBoxLogin.Image = CType(resources.GetObject("PictureBoxLogin.Image"), System.Drawing.Image)
        Me.PictureBoxLogin.Location = New System.Drawing.Point(159, 9)
        Me.PictureBoxLogin.Name = "PictureBoxLogin"
        Me.PictureBoxLogin.Size = New System.Drawing.Size(700, 128)
        Me.PictureBoxLogin.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxLogin.TabIndex = 36
        Me.PictureBoxLogin.TabStop = False
        '
        'Frm_login
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.PictureBoxLogin)
        Me.Controls.Add(Me.PictureBoxAddress)
        Me.Controls.Add(Me.GroupBox)
        Me.Controls.Add(Me.PictureBox)
        Me.Controls.Add(Me.Btnlogin)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_login"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Program Login"
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        CType(Me.PictureBoxAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxLogin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btnlogin As System.Windows.Forms.Button
    Friend WithEvents PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboUserName As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtPassword As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBoxAddress As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TxtKey As System.Windows.Forms.TextBox
    Friend WithEvents LabelKey As System.Windows.Forms.Label
    Friend WithEvents LabelID As System.Windows.Forms.Label
    Friend WithEvents LabelShowSN As System.Windows.Forms.Label
    Friend WithEvents LabelSN As System.Windows.Forms.Label
    Friend WithEvents LabelShowID As System.Windows.Forms.Label
    Friend WithEvents PictureBoxLogin As System.Windows.Forms.PictureBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_unregister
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_unregister))
        Me.BtnCancel = New System.Windows.Forms.Button
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.LabelShowKey = New System.Windows.Forms.Label
        Me.LabelKey = New System.Windows.Forms.Label
        Me.LabelShowID = New System.Windows.Forms.Label
        Me.LabelID = New System.Windows.Forms.Label
        Me.LabelShowSN = New System.Windows.Forms.Label
        Me.LabelSN = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnCancel
        '
        Me.BtnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCancel.Location = New System.Drawing.Point(340, 482)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(161, 77)
        Me.BtnCancel.TabIndex = 0
        Me.BtnCancel.Text = "ยกเลิกการใช้งานโปรแกรม"
        Me.BtnCancel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.LabelShowKey)
        Me.GroupBox.Controls.Add(Me.LabelKey)
        Me.GroupBox.Controls.Add(Me.LabelShowID)
        Me.GroupBox.Controls.Add(Me.LabelID)
        Me.GroupBox.Controls.Add(Me.LabelShowSN)
        Me.GroupBox.Controls.Add(Me.LabelSN)
        Me.GroupBox.Location = New System.Drawing.Point(32, 12)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(807, 150)
        Me.GroupBox.TabIndex = 1
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "Unregister Infomation"
        '
        'LabelShowKey
        '
        Me.LabelShowKey.AutoSize = True
        Me.LabelShowKey.ForeColor = System.Drawing.Color.Red
        Me.LabelShowKey.Location = New System.Drawing.Point(406, 109)
        Me.LabelShowKey.Name = "LabelShowKey"
        Me.LabelShowKey.Size = New System.Drawing.Size(64, 13)
        Me.LabelShowKey.TabIndex = 35
        Me.LabelShowKey.Text = "Unregis Key"
        '
        'LabelKey
        '
        Me.LabelKey.AutoSize = True
        Me.LabelKey.Location = New System.Drawing.Point(296, 109)
        Me.LabelKey.Name = "LabelKey"
        Me.LabelKey.Size = New System.Drawing.Size(76, 13)
        Me.LabelKey.TabIndex = 34
        Me.LabelKey.Text = "Unregister Key"
        '
        'LabelShowID
        '
        Me.LabelShowID.AutoSize = True
        Me.LabelShowID.ForeColor = System.Drawing.Color.Green
        Me.LabelShowID.Location = New System.Drawing.Point(406, 71)
        Me.LabelShowID.Name = "LabelShowID"
        Me.LabelShowID.Size = New System.Drawing.Size(63, 13)
        Me.LabelShowID.TabIndex = 33
        Me.LabelShowID.Text = "Software ID"
        '
        'LabelID
        '
        Me.LabelID.AutoSize = True
        Me.LabelID.Location = New System.Drawing.Point(296, 71)
        Me.LabelID.Name = "LabelID"
        Me.LabelID.Size = New System.Drawing.Size(63, 13)
        Me.LabelID.TabIndex = 32
        Me.LabelID.Text = "Software ID"
        '
        'LabelShowSN
        '
        Me.LabelShowSN.AutoSize = True
        Me.LabelShowSN.ForeColor = System.Drawing.Color.Blue
        Me.LabelShowSN.Location = New System.Drawing.Point(406, 34)
        Me.LabelShowSN.Name = "LabelShowSN"
        Me.LabelShowSN.Size = New System.Drawing.Size(75, 13)
        Me.LabelShowSN.TabIndex = 31
        Me.LabelShowSN.Text = "Software S/N "
        '
        'LabelSN
        '
        Me.LabelSN.AutoSize = True
        Me.LabelSN.Location = New System.Drawing.Point(296, 34)
        Me.LabelSN.Name = "LabelSN"
        Me.LabelSN.Size = New System.Drawing.Size(75, 13)
        Me.LabelSN.TabIndex = 30
        Me.LabelSN.Text = "Software S/N "
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(32, 180)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(807, 286)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'Frm_unregister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 571)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox)
        Me.Controls.Add(Me.BtnCancel)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_unregister"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ยกเลิกการใช้งานโปรแกรม"
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents LabelShowID As System.Windows.Forms.Label
    Friend WithEvents LabelID As System.Windows.Forms.Label
    Friend WithEvents LabelShowSN As System.Windows.Forms.Label
    Friend WithEvents LabelSN As System.Windows.Forms.Label
    Friend WithEvents LabelShowKey As System.Windows.Forms.Label
    Friend WithEvents LabelKey As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_setlanguage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_setlanguage))
        Me.PictureBoxTH = New System.Windows.Forms.PictureBox()
        Me.PictureBoxEN = New System.Windows.Forms.PictureBox()
        Me.PictureBoxOT = New System.Windows.Forms.PictureBox()
        Me.RadioButtonTH = New System.Windows.Forms.RadioButton()
        Me.RadioButtonEN = New System.Windows.Forms.RadioButton()
        Me.RadioButtonOT = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        CType(Me.PictureBoxTH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBoxTH
        '
        Me.PictureBoxTH.Image = CType(resources.GetObject("PictureBoxTH.Image"), System.Drawing.Image)
        Me.PictureBoxTH.Location = New System.Drawing.Point(12, 12)
        Me.PictureBoxTH.Name = "PictureBoxTH"
        Me.PictureBoxTH.Size = New System.Drawing.Size(256, 256)
        Me.PictureBoxTH.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxTH.TabIndex = 0
        Me.PictureBoxTH.TabStop = False
        '
        'PictureBoxEN
        '
        Me.PictureBoxEN.Image = CType(resources.GetObject("PictureBoxEN.Image"), System.Drawing.Image)
        Me.PictureBoxEN.Location = New System.Drawing.Point(12, 12)
        Me.PictureBoxEN.Name = "PictureBoxEN"
        Me.PictureBoxEN.Size = New System.Drawing.Size(256, 256)
        Me.PictureBoxEN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxEN.TabIndex = 1
        Me.PictureBoxEN.TabStop = False
        '
        'PictureBoxOT
        '
        Me.PictureBoxOT.Image = CType(resources.GetObject("PictureBoxOT.Image"), System.Drawing.Image)
        Me.PictureBoxOT.Location = New System.Drawing.Point(12, 12)
        Me.PictureBoxOT.Name = "PictureBoxOT"
        Me.PictureBoxOT.Size = New System.Drawing.Size(256, 256)
        Me.PictureBoxOT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOT.TabIndex = 2
        Me.PictureBoxOT.TabStop = False
        '
        'RadioButtonTH
        '
        Me.RadioButtonTH.AutoSize = True
        Me.RadioButtonTH.Checked = True
        Me.RadioButtonTH.Location = New System.Drawing.Point(20, 29)
        Me.RadioButtonTH.Name = "RadioButtonTH"
        Me.RadioButtonTH.Size = New System.Drawing.Size(97, 17)
        Me.RadioButtonTH.TabIndex = 3
        Me.RadioButtonTH.TabStop = True
        Me.RadioButtonTH.Text = "Thai Language"
        Me.RadioButtonTH.UseVisualStyleBackColor = True
        '
        'RadioButtonEN
        '
        Me.RadioButtonEN.AutoSize = True
        Me.RadioButtonEN.Location = New System.Drawing.Point(20, 52)
        Me.RadioButtonEN.Name = "RadioButtonEN"
        Me.RadioButtonEN.Size = New System.Drawing.Size(110, 17)
        Me.RadioButtonEN.TabIndex = 4
        Me.RadioButtonEN.Text = "English Language"
        Me.RadioButtonEN.UseVisualStyleBackColor = True
        '
        'RadioButtonOT
        '
        Me.RadioButtonOT.AutoSize = True
        Me.RadioButtonOT.Location = New System.Drawing.Point(20, 76)
        Me.RadioButtonOT.Name = "RadioButtonOT"
        Me.RadioButtonOT.Size = New System.Drawing.Size(102, 17)
        Me.RadioButtonOT.TabIndex = 5
        Me.RadioButtonOT.Text = "Other Language"
        Me.RadioButtonOT.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButtonTH)
        Me.GroupBox1.Controls.Add(Me.RadioButtonOT)
        Me.GroupBox1.Controls.Add(Me.RadioButtonEN)
        Me.GroupBox1.Location = New System.Drawing.Point(292, 82)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(274, 111)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select Language"
        '
        'BtnCancel
        '
        Me.BtnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCancel.Location = New System.Drawing.Point(292, 275)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(274, 55)
        Me.BtnCancel.TabIndex = 18
        Me.BtnCancel.TabStop = False
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnOK.Image = CType(resources.GetObject("BtnOK.Image"), System.Drawing.Image)
        Me.BtnOK.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnOK.Location = New System.Drawing.Point(12, 275)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(274, 55)
        Me.BtnOK.TabIndex = 17
        Me.BtnOK.TabStop = False
        Me.BtnOK.Text = "OK"
        Me.BtnOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'Frm_setlanguage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(579, 338)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBoxOT)
        Me.Controls.Add(Me.PictureBoxEN)
        Me.Controls.Add(Me.PictureBoxTH)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_setlanguage"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Set Language"
        CType(Me.PictureBoxTH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBoxTH As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxEN As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOT As System.Windows.Forms.PictureBox
    Friend WithEvents RadioButtonTH As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonEN As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonOT As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnOK As System.Windows.Forms.Button
End Class

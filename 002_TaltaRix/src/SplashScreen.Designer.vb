<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashScreen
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelTitle = New System.Windows.Forms.Label
        Me.LabelSubtitle = New System.Windows.Forms.Label
        Me.LabelWait = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'LabelTitle
        '
        Me.LabelTitle.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold)
        Me.LabelTitle.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelTitle.Location = New System.Drawing.Point(12, 40)
        Me.LabelTitle.Name = "LabelTitle"
        Me.LabelTitle.Size = New System.Drawing.Size(396, 50)
        Me.LabelTitle.TabIndex = 0
        Me.LabelTitle.Text = "TaltaRix"
        Me.LabelTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelSubtitle
        '
        Me.LabelSubtitle.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelSubtitle.Location = New System.Drawing.Point(12, 95)
        Me.LabelSubtitle.Name = "LabelSubtitle"
        Me.LabelSubtitle.Size = New System.Drawing.Size(396, 30)
        Me.LabelSubtitle.TabIndex = 1
        Me.LabelSubtitle.Text = "ระบบบริหารงานศูนย์บริการซ่อม"
        Me.LabelSubtitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelWait
        '
        Me.LabelWait.Location = New System.Drawing.Point(12, 150)
        Me.LabelWait.Name = "LabelWait"
        Me.LabelWait.Size = New System.Drawing.Size(396, 20)
        Me.LabelWait.TabIndex = 2
        Me.LabelWait.Text = "กำลังเปิดโปรแกรม ..."
        Me.LabelWait.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SplashScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(420, 200)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelWait)
        Me.Controls.Add(Me.LabelSubtitle)
        Me.Controls.Add(Me.LabelTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SplashScreen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelTitle As System.Windows.Forms.Label
    Friend WithEvents LabelSubtitle As System.Windows.Forms.Label
    Friend WithEvents LabelWait As System.Windows.Forms.Label
End Class

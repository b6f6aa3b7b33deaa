<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PmotSelect
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PmotSelect))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdHelp = New FenbeVio.PictureBoxButton()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = Global.FenbeVio.My.Resources.Resources.PS_BacImageOff
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(776, 468)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'cmdHelp
        '
        Me.cmdHelp.BackgroundImage = Global.FenbeVio.My.Resources.Resources.Help_B_Off
        Me.cmdHelp.Location = New System.Drawing.Point(12, 12)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.NoEnabled = False
        Me.cmdHelp.NoEnabledImage = Global.FenbeVio.My.Resources.Resources.Help_B_Not
        Me.cmdHelp.OffImage = Global.FenbeVio.My.Resources.Resources.Help_B_Off
        Me.cmdHelp.OnImage = Global.FenbeVio.My.Resources.Resources.Help_B_On
        Me.cmdHelp.OverImage = Nothing
        Me.cmdHelp.Size = New System.Drawing.Size(61, 12)
        Me.cmdHelp.TabIndex = 1
        Me.cmdHelp.TabStop = False
        '
        'PmotSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(776, 468)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "PmotSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PmotSelect"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdHelp As FenbeVio.PictureBoxButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LanguageSelect
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LanguageSelect))
        Me.PnlJP = New System.Windows.Forms.Panel()
        Me.PnlUS = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'PnlJP
        '
        Me.PnlJP.BackColor = System.Drawing.Color.Transparent
        Me.PnlJP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PnlJP.Location = New System.Drawing.Point(225, 273)
        Me.PnlJP.Name = "PnlJP"
        Me.PnlJP.Size = New System.Drawing.Size(158, 55)
        Me.PnlJP.TabIndex = 0
        '
        'PnlUS
        '
        Me.PnlUS.BackColor = System.Drawing.Color.Transparent
        Me.PnlUS.Location = New System.Drawing.Point(392, 273)
        Me.PnlUS.Name = "PnlUS"
        Me.PnlUS.Size = New System.Drawing.Size(158, 55)
        Me.PnlUS.TabIndex = 1
        '
        'LanguageSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = My.Resources.LS_BacImageOff2
        Me.ClientSize = New System.Drawing.Size(770, 467)
        Me.Controls.Add(Me.PnlUS)
        Me.Controls.Add(Me.PnlJP)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LanguageSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LanguageSelect"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlJP As System.Windows.Forms.Panel
    Friend WithEvents PnlUS As System.Windows.Forms.Panel
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RobotArmMoveButton
    Inherits System.Windows.Forms.UserControl

    'ユーザー コントロールがコンポーネントの一覧をクリーンアップするために
    'dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RobotArmMoveButton))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pnlButton = New System.Windows.Forms.Panel()
        Me.pnlCounter1 = New System.Windows.Forms.Panel()
        Me.plnRuiseki = New System.Windows.Forms.Panel()
        Me.pnlCounter2 = New System.Windows.Forms.Panel()
        Me.pnlButton.SuspendLayout()
        Me.plnRuiseki.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        '
        'pnlButton
        '
        Me.pnlButton.BackColor = System.Drawing.Color.Transparent
        Me.pnlButton.Controls.Add(Me.pnlCounter1)
        Me.pnlButton.Location = New System.Drawing.Point(0, 0)
        Me.pnlButton.Name = "pnlButton"
        Me.pnlButton.Size = New System.Drawing.Size(98, 91)
        Me.pnlButton.TabIndex = 0
        '
        'pnlCounter1
        '
        Me.pnlCounter1.Location = New System.Drawing.Point(12, 71)
        Me.pnlCounter1.Name = "pnlCounter1"
        Me.pnlCounter1.Size = New System.Drawing.Size(50, 13)
        Me.pnlCounter1.TabIndex = 0
        '
        'plnRuiseki
        '
        Me.plnRuiseki.BackColor = System.Drawing.Color.Transparent
        Me.plnRuiseki.Controls.Add(Me.pnlCounter2)
        Me.plnRuiseki.Location = New System.Drawing.Point(0, 98)
        Me.plnRuiseki.Name = "plnRuiseki"
        Me.plnRuiseki.Size = New System.Drawing.Size(98, 37)
        Me.plnRuiseki.TabIndex = 1
        '
        'pnlCounter2
        '
        Me.pnlCounter2.Location = New System.Drawing.Point(12, 17)
        Me.pnlCounter2.Name = "pnlCounter2"
        Me.pnlCounter2.Size = New System.Drawing.Size(50, 13)
        Me.pnlCounter2.TabIndex = 1
        '
        'RobotArmMoveButton
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.plnRuiseki)
        Me.Controls.Add(Me.pnlButton)
        Me.Name = "RobotArmMoveButton"
        Me.Size = New System.Drawing.Size(98, 132)
        Me.pnlButton.ResumeLayout(False)
        Me.plnRuiseki.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents pnlButton As System.Windows.Forms.Panel
    Friend WithEvents pnlCounter1 As System.Windows.Forms.Panel
    Friend WithEvents plnRuiseki As System.Windows.Forms.Panel
    Friend WithEvents pnlCounter2 As System.Windows.Forms.Panel

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RobotArmKeyDirectProguramu
    Inherits System.Windows.Forms.UserControl

    'Control は Dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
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
        Me.pnlButton1 = New System.Windows.Forms.Panel()
        Me.pnlButton2 = New System.Windows.Forms.Panel()
        Me.pnlButton3 = New System.Windows.Forms.Panel()
        Me.pnlButton4 = New System.Windows.Forms.Panel()
        Me.pnlButton5 = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'pnlButton1
        '
        Me.pnlButton1.Location = New System.Drawing.Point(2, 2)
        Me.pnlButton1.Name = "pnlButton1"
        Me.pnlButton1.Size = New System.Drawing.Size(63, 47)
        Me.pnlButton1.TabIndex = 0
        '
        'pnlButton2
        '
        Me.pnlButton2.Location = New System.Drawing.Point(68, 2)
        Me.pnlButton2.Name = "pnlButton2"
        Me.pnlButton2.Size = New System.Drawing.Size(63, 47)
        Me.pnlButton2.TabIndex = 1
        '
        'pnlButton3
        '
        Me.pnlButton3.Location = New System.Drawing.Point(134, 2)
        Me.pnlButton3.Name = "pnlButton3"
        Me.pnlButton3.Size = New System.Drawing.Size(63, 47)
        Me.pnlButton3.TabIndex = 1
        '
        'pnlButton4
        '
        Me.pnlButton4.Location = New System.Drawing.Point(200, 2)
        Me.pnlButton4.Name = "pnlButton4"
        Me.pnlButton4.Size = New System.Drawing.Size(63, 47)
        Me.pnlButton4.TabIndex = 1
        '
        'pnlButton5
        '
        Me.pnlButton5.Location = New System.Drawing.Point(266, 2)
        Me.pnlButton5.Name = "pnlButton5"
        Me.pnlButton5.Size = New System.Drawing.Size(63, 47)
        Me.pnlButton5.TabIndex = 1
        '
        'RobotArmKeyDirectProguramu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlButton5)
        Me.Controls.Add(Me.pnlButton4)
        Me.Controls.Add(Me.pnlButton3)
        Me.Controls.Add(Me.pnlButton2)
        Me.Controls.Add(Me.pnlButton1)
        Me.Name = "RobotArmKeyDirectProguramu"
        Me.Size = New System.Drawing.Size(332, 52)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlButton1 As System.Windows.Forms.Panel
    Friend WithEvents pnlButton2 As System.Windows.Forms.Panel
    Friend WithEvents pnlButton3 As System.Windows.Forms.Panel
    Friend WithEvents pnlButton4 As System.Windows.Forms.Panel
    Friend WithEvents pnlButton5 As System.Windows.Forms.Panel

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button1 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button22 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.cmdCount = New System.Windows.Forms.Button
        Me.txtCount = New System.Windows.Forms.TextBox
        Me.cmbCountSu = New System.Windows.Forms.NumericUpDown
        Me.cmbCountIka = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmdKakutei = New FenbeVio.ImageButton
        Me.RobotArmKeyDirectProguramu1 = New FenbeVio.RobotArmKeyDirectProguramu
        Me.RobotArmMoveButton2 = New FenbeVio.RobotArmMoveButton
        Me.RobotArmMoveButton1 = New FenbeVio.RobotArmMoveButton
        Me.Counter2 = New FenbeVio.Counter
        Me.Counter1 = New FenbeVio.Counter
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbHoukou = New System.Windows.Forms.NumericUpDown
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCountSu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCountIka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHoukou, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(568, 366)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(569, 396)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(486, 42)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "USB Find"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(484, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 12)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Label1"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(486, 71)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "接続USB数"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(566, 338)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 12)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Label2"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(486, 100)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.TabIndex = 9
        Me.Button5.Text = "デバイス変更"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(568, 103)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(120, 19)
        Me.NumericUpDown1.TabIndex = 10
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(486, 129)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 11
        Me.Button6.Text = "指　閉じる"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(568, 129)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 23)
        Me.Button7.TabIndex = 12
        Me.Button7.Text = "指　停止"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(649, 128)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 23)
        Me.Button8.TabIndex = 13
        Me.Button8.Text = "指　開く"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(649, 157)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(75, 23)
        Me.Button9.TabIndex = 16
        Me.Button9.Text = "肘　上"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(568, 158)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(75, 23)
        Me.Button10.TabIndex = 15
        Me.Button10.Text = "肘　停止"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(486, 158)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(75, 23)
        Me.Button11.TabIndex = 14
        Me.Button11.Text = "肘　下"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(649, 186)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(75, 23)
        Me.Button12.TabIndex = 19
        Me.Button12.Text = "ベース　時計"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(568, 187)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(75, 23)
        Me.Button13.TabIndex = 18
        Me.Button13.Text = "ベース　停止"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(486, 187)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(75, 23)
        Me.Button14.TabIndex = 17
        Me.Button14.Text = "ベース　反時計"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(649, 215)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(75, 23)
        Me.Button15.TabIndex = 22
        Me.Button15.Text = "肩　上"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(568, 216)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(75, 23)
        Me.Button16.TabIndex = 21
        Me.Button16.Text = "肩　停止"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(486, 216)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(75, 23)
        Me.Button17.TabIndex = 20
        Me.Button17.Text = "肩　下"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(486, 245)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(75, 23)
        Me.Button18.TabIndex = 25
        Me.Button18.Text = "手首　左回転"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(568, 245)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(75, 23)
        Me.Button19.TabIndex = 24
        Me.Button19.Text = "手首　停止"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(649, 244)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(75, 23)
        Me.Button20.TabIndex = 23
        Me.Button20.Text = "手首　右回転"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(486, 274)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(75, 23)
        Me.Button21.TabIndex = 26
        Me.Button21.Text = "スイッチ状態"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(568, 284)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 12)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Label3"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(566, 308)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 12)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Label4"
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(570, 42)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(75, 23)
        Me.Button22.TabIndex = 29
        Me.Button22.Text = "USB Clear"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(235, 99)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(75, 23)
        Me.Button23.TabIndex = 39
        Me.Button23.Text = "Button23"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'cmdCount
        '
        Me.cmdCount.Location = New System.Drawing.Point(63, 447)
        Me.cmdCount.Name = "cmdCount"
        Me.cmdCount.Size = New System.Drawing.Size(75, 23)
        Me.cmdCount.TabIndex = 40
        Me.cmdCount.Text = "カウンタ表示"
        Me.cmdCount.UseVisualStyleBackColor = True
        '
        'txtCount
        '
        Me.txtCount.Location = New System.Drawing.Point(190, 447)
        Me.txtCount.Name = "txtCount"
        Me.txtCount.Size = New System.Drawing.Size(100, 19)
        Me.txtCount.TabIndex = 41
        Me.txtCount.Text = "1000"
        '
        'cmbCountSu
        '
        Me.cmbCountSu.Location = New System.Drawing.Point(190, 476)
        Me.cmbCountSu.Name = "cmbCountSu"
        Me.cmbCountSu.Size = New System.Drawing.Size(65, 19)
        Me.cmbCountSu.TabIndex = 42
        Me.cmbCountSu.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'cmbCountIka
        '
        Me.cmbCountIka.Location = New System.Drawing.Point(190, 501)
        Me.cmbCountIka.Name = "cmbCountIka"
        Me.cmbCountIka.Size = New System.Drawing.Size(62, 19)
        Me.cmbCountIka.TabIndex = 43
        Me.cmbCountIka.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(155, 478)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "桁数"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(119, 503)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 12)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "小数点以下"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(155, 447)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "数値"
        '
        'cmdKakutei
        '
        Me.cmdKakutei.BackColor = System.Drawing.Color.Transparent
        Me.cmdKakutei.BackgroundImage = Global.FenbeVio.My.Resources.Resources.Button_RAKD_EnterOff
        Me.cmdKakutei.Location = New System.Drawing.Point(93, 100)
        Me.cmdKakutei.Name = "cmdKakutei"
        Me.cmdKakutei.NoEnabled = False
        Me.cmdKakutei.NoEnabledImage = Global.FenbeVio.My.Resources.Resources.Button_RAKD_EnterNot
        Me.cmdKakutei.OffImage = Global.FenbeVio.My.Resources.Resources.Button_RAKD_EnterOff
        Me.cmdKakutei.OnImage = Global.FenbeVio.My.Resources.Resources.Button_RAKD_EnterOn
        Me.cmdKakutei.OverImage = Nothing
        Me.cmdKakutei.Size = New System.Drawing.Size(115, 22)
        Me.cmdKakutei.TabIndex = 38
        '
        'RobotArmKeyDirectProguramu1
        '
        Me.RobotArmKeyDirectProguramu1.BackColor = System.Drawing.Color.Transparent
        Me.RobotArmKeyDirectProguramu1.ListNo = 0
        Me.RobotArmKeyDirectProguramu1.ListSelect = False
        Me.RobotArmKeyDirectProguramu1.Location = New System.Drawing.Point(13, 13)
        Me.RobotArmKeyDirectProguramu1.Name = "RobotArmKeyDirectProguramu1"
        Me.RobotArmKeyDirectProguramu1.Second = "1,1,1,1,1 99900,99900,99900,99900,99900"
        Me.RobotArmKeyDirectProguramu1.Size = New System.Drawing.Size(327, 51)
        Me.RobotArmKeyDirectProguramu1.TabIndex = 37
        Me.RobotArmKeyDirectProguramu1.UpdateFlag = True
        '
        'RobotArmMoveButton2
        '
        Me.RobotArmMoveButton2.BackColor = System.Drawing.SystemColors.Control
        Me.RobotArmMoveButton2.BackgroundImage = CType(resources.GetObject("RobotArmMoveButton2.BackgroundImage"), System.Drawing.Image)
        Me.RobotArmMoveButton2.Location = New System.Drawing.Point(116, 135)
        Me.RobotArmMoveButton2.MoveType = FenbeVio.RobotArmMoveButton.ButtonType.Wrist
        Me.RobotArmMoveButton2.Name = "RobotArmMoveButton2"
        Me.RobotArmMoveButton2.Size = New System.Drawing.Size(98, 132)
        Me.RobotArmMoveButton2.TabIndex = 36
        '
        'RobotArmMoveButton1
        '
        Me.RobotArmMoveButton1.BackColor = System.Drawing.Color.Red
        Me.RobotArmMoveButton1.BackgroundImage = CType(resources.GetObject("RobotArmMoveButton1.BackgroundImage"), System.Drawing.Image)
        Me.RobotArmMoveButton1.Location = New System.Drawing.Point(12, 134)
        Me.RobotArmMoveButton1.MoveType = FenbeVio.RobotArmMoveButton.ButtonType.Gripper
        Me.RobotArmMoveButton1.Name = "RobotArmMoveButton1"
        Me.RobotArmMoveButton1.Size = New System.Drawing.Size(98, 132)
        Me.RobotArmMoveButton1.TabIndex = 35
        '
        'Counter2
        '
        Me.Counter2.BackColor = System.Drawing.Color.Transparent
        Me.Counter2.Location = New System.Drawing.Point(710, 411)
        Me.Counter2.Name = "Counter2"
        Me.Counter2.NumberFontSize = FenbeVio.Counter.NumberSize.P12
        Me.Counter2.Second = 123456
        Me.Counter2.Size = New System.Drawing.Size(45, 13)
        Me.Counter2.TabIndex = 33
        '
        'Counter1
        '
        Me.Counter1.BackColor = System.Drawing.Color.Transparent
        Me.Counter1.Location = New System.Drawing.Point(710, 384)
        Me.Counter1.Name = "Counter1"
        Me.Counter1.NumberFontSize = FenbeVio.Counter.NumberSize.P16
        Me.Counter1.Second = 123456
        Me.Counter1.Size = New System.Drawing.Size(55, 20)
        Me.Counter1.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(262, 505)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "方向"
        '
        'cmbHoukou
        '
        Me.cmbHoukou.Location = New System.Drawing.Point(297, 503)
        Me.cmbHoukou.Name = "cmbHoukou"
        Me.cmbHoukou.Size = New System.Drawing.Size(62, 19)
        Me.cmbHoukou.TabIndex = 47
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 536)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbHoukou)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbCountIka)
        Me.Controls.Add(Me.cmbCountSu)
        Me.Controls.Add(Me.txtCount)
        Me.Controls.Add(Me.cmdCount)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.cmdKakutei)
        Me.Controls.Add(Me.RobotArmKeyDirectProguramu1)
        Me.Controls.Add(Me.RobotArmMoveButton2)
        Me.Controls.Add(Me.RobotArmMoveButton1)
        Me.Controls.Add(Me.Counter2)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Counter1)
        Me.KeyPreview = True
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCountSu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCountIka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHoukou, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Counter1 As FenbeVio.Counter
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Counter2 As FenbeVio.Counter
    Friend WithEvents RobotArmMoveButton1 As FenbeVio.RobotArmMoveButton
    Friend WithEvents RobotArmMoveButton2 As FenbeVio.RobotArmMoveButton
    Friend WithEvents RobotArmKeyDirectProguramu1 As FenbeVio.RobotArmKeyDirectProguramu
    Friend WithEvents cmdKakutei As FenbeVio.ImageButton
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents cmdCount As System.Windows.Forms.Button
    Friend WithEvents txtCount As System.Windows.Forms.TextBox
    Friend WithEvents cmbCountSu As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbCountIka As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbHoukou As System.Windows.Forms.NumericUpDown

End Class

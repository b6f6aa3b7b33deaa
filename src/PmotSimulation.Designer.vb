Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PmotSimulation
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
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PmotSimulation))
      Me.lstList = New ListBox
      Me.OpenFileDialog1 = New OpenFileDialog
      Me.txtTitle = New TextBox
      Me.Button1 = New Button
      Me.Timer1 = New Timer(Me.components)
      Me.ComboBox1 = New ComboBox
      Me.Button4 = New Button
      Me.CheckBox1 = New CheckBox
      Me.CheckBox2 = New CheckBox
      Me.ComboBox2 = New ComboBox
      Me.CheckBox3 = New CheckBox
      Me.Timer2 = New Timer(Me.components)
      Me.SaveFileDialog1 = New SaveFileDialog
      Me.txtWallTitle = New TextBox
      Me.cmdHelp = New PictureBoxButton
      Me.cmdWallLoad = New PictureBoxButton
      Me.cmdWallSave = New PictureBoxButton
      Me.cmdWall = New PictureBoxCheckBox
      Me.cmdFloor = New PictureBoxCheckBox
      Me.cmdRight = New PictureBoxButton
      Me.cmdLeft = New PictureBoxButton
      Me.cmdHaiti = New PictureBoxButton
      Me.cmdStop = New PictureBoxButton
      Me.cmdStart = New PictureBoxButton
      Me.cmdRead = New PictureBoxButton
      Me.cmdClose = New PictureBoxButton
      Me.PmotSimulationArea1 = New PmotSimulationArea
      CType(Me.cmdHelp, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.cmdWallLoad, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.cmdWallSave, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.cmdWall, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.cmdFloor, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.cmdRight, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.cmdLeft, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.cmdHaiti, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.cmdStop, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.cmdStart, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.cmdRead, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.PmotSimulationArea1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'lstList
      '
      Me.lstList.BackColor = System.Drawing.SystemColors.Window
      Me.lstList.BorderStyle = System.Windows.Forms.BorderStyle.None
      Me.lstList.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
      Me.lstList.FormattingEnabled = True
      Me.lstList.ItemHeight = 16
      Me.lstList.Location = New System.Drawing.Point(499, 49)
      Me.lstList.Name = "lstList"
      Me.lstList.ScrollAlwaysVisible = True
      Me.lstList.Size = New System.Drawing.Size(273, 256)
      Me.lstList.TabIndex = 30
      '
      'OpenFileDialog1
      '
      Me.OpenFileDialog1.FileName = "OpenFileDialog1"
      '
      'txtTitle
      '
      Me.txtTitle.BorderStyle = System.Windows.Forms.BorderStyle.None
      Me.txtTitle.Location = New System.Drawing.Point(150, 51)
      Me.txtTitle.Name = "txtTitle"
      Me.txtTitle.Size = New System.Drawing.Size(319, 12)
      Me.txtTitle.TabIndex = 34
      '
      'Button1
      '
      Me.Button1.Location = New System.Drawing.Point(499, 326)
      Me.Button1.Name = "Button1"
      Me.Button1.Size = New System.Drawing.Size(75, 23)
      Me.Button1.TabIndex = 41
      Me.Button1.Text = "開始"
      Me.Button1.UseVisualStyleBackColor = True
      Me.Button1.Visible = False
      '
      'Timer1
      '
      '
      'ComboBox1
      '
      Me.ComboBox1.FormattingEnabled = True
      Me.ComboBox1.Items.AddRange(New Object() {"F0 低速前進", "F4 中速前進", "F8 高速前進", "F1 低速後進", "F5 中速後進", "F9 高速後進", "FC 左旋回", "FD 右旋回", "F2 低速左折", "F6 中速左折", "FA 高速左折", "F3 低速右折", "F7 中速左折", "FB 高速左折", "61 ブザー1", "62 ブザー2", "63 ブザー3", "64 ブザー4"})
      Me.ComboBox1.Location = New System.Drawing.Point(670, 329)
      Me.ComboBox1.Name = "ComboBox1"
      Me.ComboBox1.Size = New System.Drawing.Size(86, 20)
      Me.ComboBox1.TabIndex = 50
      Me.ComboBox1.Visible = False
      '
      'Button4
      '
      Me.Button4.Location = New System.Drawing.Point(580, 326)
      Me.Button4.Name = "Button4"
      Me.Button4.Size = New System.Drawing.Size(75, 23)
      Me.Button4.TabIndex = 51
      Me.Button4.Text = "停止"
      Me.Button4.UseVisualStyleBackColor = True
      Me.Button4.Visible = False
      '
      'CheckBox1
      '
      Me.CheckBox1.AutoSize = True
      Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
      Me.CheckBox1.ForeColor = System.Drawing.Color.White
      Me.CheckBox1.Location = New System.Drawing.Point(535, 516)
      Me.CheckBox1.Name = "CheckBox1"
      Me.CheckBox1.Size = New System.Drawing.Size(76, 16)
      Me.CheckBox1.TabIndex = 58
      Me.CheckBox1.Text = "ガイド表示"
      Me.CheckBox1.UseVisualStyleBackColor = False
      '
      'CheckBox2
      '
      Me.CheckBox2.AutoSize = True
      Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
      Me.CheckBox2.Checked = True
      Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
      Me.CheckBox2.ForeColor = System.Drawing.Color.White
      Me.CheckBox2.Location = New System.Drawing.Point(444, 517)
      Me.CheckBox2.Name = "CheckBox2"
      Me.CheckBox2.Size = New System.Drawing.Size(85, 16)
      Me.CheckBox2.TabIndex = 59
      Me.CheckBox2.Text = "イメージ表示"
      Me.CheckBox2.UseVisualStyleBackColor = False
      '
      'ComboBox2
      '
      Me.ComboBox2.FormattingEnabled = True
      Me.ComboBox2.Items.AddRange(New Object() {"E4 IRL ON", "E6 IRL OFF", "E5 IRR ON", "E7 IRR OFF", "E8 UFL ON", "EA UFL OFF", "E9 UFR ON", "EB UFR OFF", "EC UBL ON", "EE UBL OFF", "ED UBR ON", "EF UBR OFF"})
      Me.ComboBox2.Location = New System.Drawing.Point(670, 355)
      Me.ComboBox2.Name = "ComboBox2"
      Me.ComboBox2.Size = New System.Drawing.Size(86, 20)
      Me.ComboBox2.TabIndex = 60
      Me.ComboBox2.Visible = False
      '
      'CheckBox3
      '
      Me.CheckBox3.AutoSize = True
      Me.CheckBox3.Location = New System.Drawing.Point(568, 357)
      Me.CheckBox3.Name = "CheckBox3"
      Me.CheckBox3.Size = New System.Drawing.Size(87, 16)
      Me.CheckBox3.TabIndex = 61
      Me.CheckBox3.Text = "センサー動作"
      Me.CheckBox3.UseVisualStyleBackColor = True
      Me.CheckBox3.Visible = False
      '
      'Timer2
      '
      '
      'SaveFileDialog1
      '
      '
      'txtWallTitle
      '
      Me.txtWallTitle.BackColor = System.Drawing.Color.Yellow
      Me.txtWallTitle.Location = New System.Drawing.Point(499, 24)
      Me.txtWallTitle.Name = "txtWallTitle"
      Me.txtWallTitle.Size = New System.Drawing.Size(273, 19)
      Me.txtWallTitle.TabIndex = 64
      Me.txtWallTitle.Visible = False
      '
      'cmdHelp
      '
      Me.cmdHelp.BackgroundImage = My.Resources.Help_B_Off
      Me.cmdHelp.Location = New System.Drawing.Point(719, 6)
      Me.cmdHelp.Name = "cmdHelp"
      Me.cmdHelp.NoEnabled = False
      Me.cmdHelp.NoEnabledImage = My.Resources.Help_B_Not
      Me.cmdHelp.OffImage = My.Resources.Help_B_Off
      Me.cmdHelp.OnImage = My.Resources.Help_B_On
      Me.cmdHelp.OverImage = Nothing
      Me.cmdHelp.Size = New System.Drawing.Size(61, 12)
      Me.cmdHelp.TabIndex = 65
      Me.cmdHelp.TabStop = False
      '
      'cmdWallLoad
      '
      Me.cmdWallLoad.BackgroundImage = My.Resources.PMS_B_WallLoad_Off
      Me.cmdWallLoad.Location = New System.Drawing.Point(446, 446)
      Me.cmdWallLoad.Name = "cmdWallLoad"
      Me.cmdWallLoad.NoEnabled = False
      Me.cmdWallLoad.NoEnabledImage = My.Resources.PMS_B_WallLoad_Not
      Me.cmdWallLoad.OffImage = My.Resources.PMS_B_WallLoad_Off
      Me.cmdWallLoad.OnImage = My.Resources.PMS_B_WallLoad_On
      Me.cmdWallLoad.OverImage = Nothing
      Me.cmdWallLoad.Size = New System.Drawing.Size(165, 29)
      Me.cmdWallLoad.TabIndex = 63
      Me.cmdWallLoad.TabStop = False
      '
      'cmdWallSave
      '
      Me.cmdWallSave.BackgroundImage = My.Resources.PMS_B_WallSave_Off
      Me.cmdWallSave.Location = New System.Drawing.Point(615, 446)
      Me.cmdWallSave.Name = "cmdWallSave"
      Me.cmdWallSave.NoEnabled = False
      Me.cmdWallSave.NoEnabledImage = My.Resources.PMS_B_WallSave_Not
      Me.cmdWallSave.OffImage = My.Resources.PMS_B_WallSave_Off
      Me.cmdWallSave.OnImage = My.Resources.PMS_B_WallSave_On
      Me.cmdWallSave.OverImage = Nothing
      Me.cmdWallSave.Size = New System.Drawing.Size(165, 29)
      Me.cmdWallSave.TabIndex = 62
      Me.cmdWallSave.TabStop = False
      '
      'cmdWall
      '
      Me.cmdWall.BackgroundImage = My.Resources.PMS_B_Wall_Off
      Me.cmdWall.Checked = False
      Me.cmdWall.Location = New System.Drawing.Point(79, 411)
      Me.cmdWall.Name = "cmdWall"
      Me.cmdWall.NoEnabledImage = My.Resources.PMS_B_Wall_Not
      Me.cmdWall.OffImage = My.Resources.PMS_B_Wall_Off
      Me.cmdWall.OnImage = My.Resources.PMS_B_Wall_On
      Me.cmdWall.OverImage = Nothing
      Me.cmdWall.Size = New System.Drawing.Size(122, 52)
      Me.cmdWall.TabIndex = 57
      Me.cmdWall.TabStop = False
      '
      'cmdFloor
      '
      Me.cmdFloor.BackgroundImage = My.Resources.PMS_B_Floor_Off
      Me.cmdFloor.Checked = False
      Me.cmdFloor.Location = New System.Drawing.Point(207, 411)
      Me.cmdFloor.Name = "cmdFloor"
      Me.cmdFloor.NoEnabledImage = My.Resources.PMS_B_Floor_Not
      Me.cmdFloor.OffImage = My.Resources.PMS_B_Floor_Off
      Me.cmdFloor.OnImage = My.Resources.PMS_B_Floor_On
      Me.cmdFloor.OverImage = Nothing
      Me.cmdFloor.Size = New System.Drawing.Size(122, 52)
      Me.cmdFloor.TabIndex = 56
      Me.cmdFloor.TabStop = False
      '
      'cmdRight
      '
      Me.cmdRight.BackgroundImage = My.Resources.PMS_B_Right_Off
      Me.cmdRight.Location = New System.Drawing.Point(271, 468)
      Me.cmdRight.Name = "cmdRight"
      Me.cmdRight.NoEnabled = False
      Me.cmdRight.NoEnabledImage = My.Resources.PMS_B_Right_Not
      Me.cmdRight.OffImage = My.Resources.PMS_B_Right_Off
      Me.cmdRight.OnImage = My.Resources.PMS_B_Right_On
      Me.cmdRight.OverImage = Nothing
      Me.cmdRight.Size = New System.Drawing.Size(58, 52)
      Me.cmdRight.TabIndex = 54
      Me.cmdRight.TabStop = False
      '
      'cmdLeft
      '
      Me.cmdLeft.BackgroundImage = My.Resources.PMS_B_Left_Off
      Me.cmdLeft.Location = New System.Drawing.Point(207, 468)
      Me.cmdLeft.Name = "cmdLeft"
      Me.cmdLeft.NoEnabled = False
      Me.cmdLeft.NoEnabledImage = My.Resources.PMS_B_Left_Not
      Me.cmdLeft.OffImage = My.Resources.PMS_B_Left_Off
      Me.cmdLeft.OnImage = My.Resources.PMS_B_Left_On
      Me.cmdLeft.OverImage = Nothing
      Me.cmdLeft.Size = New System.Drawing.Size(58, 52)
      Me.cmdLeft.TabIndex = 53
      Me.cmdLeft.TabStop = False
      '
      'cmdHaiti
      '
      Me.cmdHaiti.BackgroundImage = My.Resources.PMS_B_Haiti_Off
      Me.cmdHaiti.Location = New System.Drawing.Point(79, 468)
      Me.cmdHaiti.Name = "cmdHaiti"
      Me.cmdHaiti.NoEnabled = False
      Me.cmdHaiti.NoEnabledImage = My.Resources.PMS_B_Haiti_Not
      Me.cmdHaiti.OffImage = My.Resources.PMS_B_Haiti_Off
      Me.cmdHaiti.OnImage = My.Resources.PMS_B_Haiti_On
      Me.cmdHaiti.OverImage = Nothing
      Me.cmdHaiti.Size = New System.Drawing.Size(122, 52)
      Me.cmdHaiti.TabIndex = 52
      Me.cmdHaiti.TabStop = False
      '
      'cmdStop
      '
      Me.cmdStop.BackgroundImage = My.Resources.PMS_B_Stop_Off
      Me.cmdStop.Location = New System.Drawing.Point(615, 411)
      Me.cmdStop.Name = "cmdStop"
      Me.cmdStop.NoEnabled = False
      Me.cmdStop.NoEnabledImage = My.Resources.PMS_B_Stop_Not
      Me.cmdStop.OffImage = My.Resources.PMS_B_Stop_Off
      Me.cmdStop.OnImage = My.Resources.PMS_B_Stop_On
      Me.cmdStop.OverImage = Nothing
      Me.cmdStop.Size = New System.Drawing.Size(165, 29)
      Me.cmdStop.TabIndex = 33
      Me.cmdStop.TabStop = False
      '
      'cmdStart
      '
      Me.cmdStart.BackgroundImage = My.Resources.PMS_B_Start_Off
      Me.cmdStart.Location = New System.Drawing.Point(446, 411)
      Me.cmdStart.Name = "cmdStart"
      Me.cmdStart.NoEnabled = False
      Me.cmdStart.NoEnabledImage = My.Resources.PMS_B_Start_Not
      Me.cmdStart.OffImage = My.Resources.PMS_B_Start_Off
      Me.cmdStart.OnImage = My.Resources.PMS_B_Start_On
      Me.cmdStart.OverImage = Nothing
      Me.cmdStart.Size = New System.Drawing.Size(165, 29)
      Me.cmdStart.TabIndex = 32
      Me.cmdStart.TabStop = False
      '
      'cmdRead
      '
      Me.cmdRead.BackgroundImage = My.Resources.PMS_B_Open_Off
      Me.cmdRead.Location = New System.Drawing.Point(446, 481)
      Me.cmdRead.Name = "cmdRead"
      Me.cmdRead.NoEnabled = False
      Me.cmdRead.NoEnabledImage = My.Resources.PMS_B_Open_Not
      Me.cmdRead.OffImage = My.Resources.PMS_B_Open_Off
      Me.cmdRead.OnImage = My.Resources.PMS_B_Open_On
      Me.cmdRead.OverImage = Nothing
      Me.cmdRead.Size = New System.Drawing.Size(165, 29)
      Me.cmdRead.TabIndex = 31
      Me.cmdRead.TabStop = False
      '
      'cmdClose
      '
      Me.cmdClose.BackgroundImage = My.Resources.PMS_B_Close_Off
      Me.cmdClose.Location = New System.Drawing.Point(615, 481)
      Me.cmdClose.Name = "cmdClose"
      Me.cmdClose.NoEnabled = False
      Me.cmdClose.NoEnabledImage = My.Resources.PMS_B_Close_Not
      Me.cmdClose.OffImage = My.Resources.PMS_B_Close_Off
      Me.cmdClose.OnImage = My.Resources.PMS_B_Close_On
      Me.cmdClose.OverImage = Nothing
      Me.cmdClose.Size = New System.Drawing.Size(165, 29)
      Me.cmdClose.TabIndex = 1
      Me.cmdClose.TabStop = False
      '
      'PmotSimulationArea1
      '
      Me.PmotSimulationArea1.BackColor = System.Drawing.Color.Black
      Me.PmotSimulationArea1.CenterPoint = CType(resources.GetObject("PmotSimulationArea1.CenterPoint"), System.Drawing.PointF)
      Me.PmotSimulationArea1.Dirty = False
      Me.PmotSimulationArea1.Floor = False
      Me.PmotSimulationArea1.GridSize = 15
      Me.PmotSimulationArea1.GridSu = New System.Drawing.Point(29, 18)
      Me.PmotSimulationArea1.Haiti = False
      Me.PmotSimulationArea1.Houkou = 0
      Me.PmotSimulationArea1.Location = New System.Drawing.Point(23, 76)
      Me.PmotSimulationArea1.Name = "PmotSimulationArea1"
      Me.PmotSimulationArea1.PmotDeath = PmotSimulationArea._DeathID.Non
      Me.PmotSimulationArea1.PmotGide = False
      Me.PmotSimulationArea1.PmotImg = True
      Me.PmotSimulationArea1.Size = New System.Drawing.Size(465, 300)
      Me.PmotSimulationArea1.TabIndex = 0
      Me.PmotSimulationArea1.TabStop = False
      Me.PmotSimulationArea1.Wall = False
      '
      'PmotSimulation
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.BackgroundImage = My.Resources.PMS_BacImage
      Me.ClientSize = New System.Drawing.Size(792, 545)
      Me.Controls.Add(Me.cmdHelp)
      Me.Controls.Add(Me.txtWallTitle)
      Me.Controls.Add(Me.cmdWallLoad)
      Me.Controls.Add(Me.cmdWallSave)
      Me.Controls.Add(Me.CheckBox3)
      Me.Controls.Add(Me.ComboBox2)
      Me.Controls.Add(Me.CheckBox2)
      Me.Controls.Add(Me.CheckBox1)
      Me.Controls.Add(Me.cmdWall)
      Me.Controls.Add(Me.cmdFloor)
      Me.Controls.Add(Me.cmdRight)
      Me.Controls.Add(Me.cmdLeft)
      Me.Controls.Add(Me.cmdHaiti)
      Me.Controls.Add(Me.Button4)
      Me.Controls.Add(Me.ComboBox1)
      Me.Controls.Add(Me.Button1)
      Me.Controls.Add(Me.txtTitle)
      Me.Controls.Add(Me.cmdStop)
      Me.Controls.Add(Me.cmdStart)
      Me.Controls.Add(Me.cmdRead)
      Me.Controls.Add(Me.lstList)
      Me.Controls.Add(Me.cmdClose)
      Me.Controls.Add(Me.PmotSimulationArea1)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.MaximizeBox = False
      Me.Name = "PmotSimulation"
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "PmotSimulation"
      CType(Me.cmdHelp, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.cmdWallLoad, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.cmdWallSave, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.cmdWall, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.cmdFloor, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.cmdRight, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.cmdLeft, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.cmdHaiti, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.cmdStop, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.cmdStart, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.cmdRead, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.PmotSimulationArea1, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)
      Me.PerformLayout()

  End Sub

    Friend WithEvents PmotSimulationArea1 As PmotSimulationArea
    Friend WithEvents cmdClose As PictureBoxButton
    Friend WithEvents lstList As System.Windows.Forms.ListBox
    Friend WithEvents cmdRead As PictureBoxButton
    Friend WithEvents cmdStart As PictureBoxButton
    Friend WithEvents cmdStop As PictureBoxButton
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents cmdHaiti As PictureBoxButton
    Friend WithEvents cmdLeft As PictureBoxButton
    Friend WithEvents cmdRight As PictureBoxButton
    Friend WithEvents cmdFloor As PictureBoxCheckBox
    Friend WithEvents cmdWall As PictureBoxCheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents cmdWallSave As PictureBoxButton
    Friend WithEvents cmdWallLoad As PictureBoxButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents txtWallTitle As System.Windows.Forms.TextBox
    Friend WithEvents cmdHelp As PictureBoxButton
End Class

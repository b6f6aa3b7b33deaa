<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RobotArmKeyDirect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RobotArmKeyDirect))
        Me.cboUsbIo = New System.Windows.Forms.NumericUpDown
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.cmdNewLoad = New System.Windows.Forms.Button
        Me.cmdAddLoad = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.radLineOverride = New System.Windows.Forms.RadioButton
        Me.radLineEnd = New System.Windows.Forms.RadioButton
        Me.radLineAfter = New System.Windows.Forms.RadioButton
        Me.PnlList = New System.Windows.Forms.Panel
        Me.picPList = New FenbeVio.RobotArmKeyDirectProguramuList
        Me.cmdClear = New FenbeVio.PictureBoxButton
        Me.cmdClose = New FenbeVio.PictureBoxButton
        Me.cmdSaveAs = New FenbeVio.PictureBoxButton
        Me.cmdOriginPosition = New FenbeVio.PictureBoxButton
        Me.cmdStop = New FenbeVio.PictureBoxButton
        Me.cmdTeach = New FenbeVio.PictureBoxButton
        Me.cmdDel = New FenbeVio.PictureBoxButton
        Me.cmdEnter = New FenbeVio.PictureBoxButton
        Me.cmdBase = New FenbeVio.RobotArmMoveButton
        Me.cmdShoulder = New FenbeVio.RobotArmMoveButton
        Me.cmdElbow = New FenbeVio.RobotArmMoveButton
        Me.cmdWrist = New FenbeVio.RobotArmMoveButton
        Me.cmdGripper = New FenbeVio.RobotArmMoveButton
        Me.cmdHelp = New FenbeVio.PictureBoxButton
        Me.cmdReset = New System.Windows.Forms.Button
        CType(Me.cboUsbIo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PnlList.SuspendLayout()
        CType(Me.picPList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdClear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdSaveAs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdOriginPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdTeach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdEnter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboUsbIo
        '
        Me.cboUsbIo.Location = New System.Drawing.Point(625, 344)
        Me.cboUsbIo.Name = "cboUsbIo"
        Me.cboUsbIo.Size = New System.Drawing.Size(39, 19)
        Me.cboUsbIo.TabIndex = 24
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'cmdNewLoad
        '
        Me.cmdNewLoad.Location = New System.Drawing.Point(686, 328)
        Me.cmdNewLoad.Name = "cmdNewLoad"
        Me.cmdNewLoad.Size = New System.Drawing.Size(93, 23)
        Me.cmdNewLoad.TabIndex = 24
        Me.cmdNewLoad.Text = "新規読み込み"
        Me.cmdNewLoad.UseVisualStyleBackColor = True
        Me.cmdNewLoad.Visible = False
        '
        'cmdAddLoad
        '
        Me.cmdAddLoad.Location = New System.Drawing.Point(687, 357)
        Me.cmdAddLoad.Name = "cmdAddLoad"
        Me.cmdAddLoad.Size = New System.Drawing.Size(93, 23)
        Me.cmdAddLoad.TabIndex = 25
        Me.cmdAddLoad.Text = "追加読み込み"
        Me.cmdAddLoad.UseVisualStyleBackColor = True
        Me.cmdAddLoad.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.radLineOverride)
        Me.Panel1.Controls.Add(Me.radLineEnd)
        Me.Panel1.Controls.Add(Me.radLineAfter)
        Me.Panel1.Location = New System.Drawing.Point(665, 454)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(122, 67)
        Me.Panel1.TabIndex = 17
        '
        'radLineOverride
        '
        Me.radLineOverride.AutoSize = True
        Me.radLineOverride.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radLineOverride.ForeColor = System.Drawing.Color.White
        Me.radLineOverride.Location = New System.Drawing.Point(3, 47)
        Me.radLineOverride.Name = "radLineOverride"
        Me.radLineOverride.Size = New System.Drawing.Size(102, 15)
        Me.radLineOverride.TabIndex = 2
        Me.radLineOverride.TabStop = True
        Me.radLineOverride.Text = "選んだ行に上書き"
        Me.radLineOverride.UseVisualStyleBackColor = True
        '
        'radLineEnd
        '
        Me.radLineEnd.AutoSize = True
        Me.radLineEnd.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radLineEnd.ForeColor = System.Drawing.Color.White
        Me.radLineEnd.Location = New System.Drawing.Point(3, 3)
        Me.radLineEnd.Name = "radLineEnd"
        Me.radLineEnd.Size = New System.Drawing.Size(96, 15)
        Me.radLineEnd.TabIndex = 0
        Me.radLineEnd.TabStop = True
        Me.radLineEnd.Text = "最後の行に追加"
        Me.radLineEnd.UseVisualStyleBackColor = True
        '
        'radLineAfter
        '
        Me.radLineAfter.AutoSize = True
        Me.radLineAfter.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radLineAfter.ForeColor = System.Drawing.Color.White
        Me.radLineAfter.Location = New System.Drawing.Point(3, 25)
        Me.radLineAfter.Name = "radLineAfter"
        Me.radLineAfter.Size = New System.Drawing.Size(114, 15)
        Me.radLineAfter.TabIndex = 1
        Me.radLineAfter.TabStop = True
        Me.radLineAfter.Text = "選んだ行の前に挿入"
        Me.radLineAfter.UseVisualStyleBackColor = True
        '
        'PnlList
        '
        Me.PnlList.AutoScroll = True
        Me.PnlList.BackColor = System.Drawing.Color.Transparent
        Me.PnlList.Controls.Add(Me.picPList)
        Me.PnlList.Location = New System.Drawing.Point(388, 57)
        Me.PnlList.Name = "PnlList"
        Me.PnlList.Size = New System.Drawing.Size(384, 250)
        Me.PnlList.TabIndex = 34
        '
        'picPList
        '
        Me.picPList.Insert = 0
        Me.picPList.ListMax = 9
        Me.picPList.Location = New System.Drawing.Point(3, 3)
        Me.picPList.Name = "picPList"
        Me.picPList.Size = New System.Drawing.Size(340, 500)
        Me.picPList.TabIndex = 0
        Me.picPList.TabStop = False
        Me.picPList.ViewSynchronizInsert = False
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.Color.Transparent
        Me.cmdClear.BackgroundImage = My.Resources.RAKD_B_ClearOff
        Me.cmdClear.Location = New System.Drawing.Point(540, 523)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.NoEnabled = False
        Me.cmdClear.NoEnabledImage = My.Resources.RAKD_B_ClearNot
        Me.cmdClear.OffImage = My.Resources.RAKD_B_ClearOff
        Me.cmdClear.OnImage = My.Resources.RAKD_B_ClearOn
        Me.cmdClear.OverImage = Nothing
        Me.cmdClear.Size = New System.Drawing.Size(122, 19)
        Me.cmdClear.TabIndex = 33
        Me.cmdClear.TabStop = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.Transparent
        Me.cmdClose.BackgroundImage = My.Resources.RAKD_B_CloseOff
        Me.cmdClose.Location = New System.Drawing.Point(665, 431)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.NoEnabled = False
        Me.cmdClose.NoEnabledImage = My.Resources.RAKD_B_CloseNot
        Me.cmdClose.OffImage = My.Resources.RAKD_B_CloseOff
        Me.cmdClose.OnImage = My.Resources.RAKD_B_CloseOn
        Me.cmdClose.OverImage = Nothing
        Me.cmdClose.Size = New System.Drawing.Size(122, 19)
        Me.cmdClose.TabIndex = 32
        Me.cmdClose.TabStop = False
        '
        'cmdSaveAs
        '
        Me.cmdSaveAs.BackColor = System.Drawing.Color.Transparent
        Me.cmdSaveAs.BackgroundImage = My.Resources.RAKD_B_SaveOff
        Me.cmdSaveAs.Location = New System.Drawing.Point(665, 408)
        Me.cmdSaveAs.Name = "cmdSaveAs"
        Me.cmdSaveAs.NoEnabled = False
        Me.cmdSaveAs.NoEnabledImage = My.Resources.RAKD_B_SaveNot
        Me.cmdSaveAs.OffImage = My.Resources.RAKD_B_SaveOff
        Me.cmdSaveAs.OnImage = My.Resources.RAKD_B_SaveOn
        Me.cmdSaveAs.OverImage = Nothing
        Me.cmdSaveAs.Size = New System.Drawing.Size(122, 19)
        Me.cmdSaveAs.TabIndex = 31
        Me.cmdSaveAs.TabStop = False
        '
        'cmdOriginPosition
        '
        Me.cmdOriginPosition.BackColor = System.Drawing.Color.Transparent
        Me.cmdOriginPosition.BackgroundImage = My.Resources.RAKD_B_HomePositionOff
        Me.cmdOriginPosition.Location = New System.Drawing.Point(540, 500)
        Me.cmdOriginPosition.Name = "cmdOriginPosition"
        Me.cmdOriginPosition.NoEnabled = False
        Me.cmdOriginPosition.NoEnabledImage = My.Resources.RAKD_B_HomePositionNot
        Me.cmdOriginPosition.OffImage = My.Resources.RAKD_B_HomePositionOff
        Me.cmdOriginPosition.OnImage = My.Resources.RAKD_B_HomePositionOn
        Me.cmdOriginPosition.OverImage = Nothing
        Me.cmdOriginPosition.Size = New System.Drawing.Size(122, 19)
        Me.cmdOriginPosition.TabIndex = 30
        Me.cmdOriginPosition.TabStop = False
        '
        'cmdStop
        '
        Me.cmdStop.BackColor = System.Drawing.Color.Transparent
        Me.cmdStop.BackgroundImage = My.Resources.RAKD_B_StopOff
        Me.cmdStop.Location = New System.Drawing.Point(540, 477)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.NoEnabled = False
        Me.cmdStop.NoEnabledImage = My.Resources.RAKD_B_StopNot
        Me.cmdStop.OffImage = My.Resources.RAKD_B_StopOff
        Me.cmdStop.OnImage = My.Resources.RAKD_B_StopOn
        Me.cmdStop.OverImage = Nothing
        Me.cmdStop.Size = New System.Drawing.Size(122, 19)
        Me.cmdStop.TabIndex = 29
        Me.cmdStop.TabStop = False
        '
        'cmdTeach
        '
        Me.cmdTeach.BackColor = System.Drawing.Color.Transparent
        Me.cmdTeach.BackgroundImage = My.Resources.RAKD_B_ExecuteOff
        Me.cmdTeach.Location = New System.Drawing.Point(540, 454)
        Me.cmdTeach.Name = "cmdTeach"
        Me.cmdTeach.NoEnabled = False
        Me.cmdTeach.NoEnabledImage = My.Resources.RAKD_B_ExecuteNot
        Me.cmdTeach.OffImage = My.Resources.RAKD_B_ExecuteOff
        Me.cmdTeach.OnImage = My.Resources.RAKD_B_ExecuteOn
        Me.cmdTeach.OverImage = Nothing
        Me.cmdTeach.Size = New System.Drawing.Size(122, 19)
        Me.cmdTeach.TabIndex = 28
        Me.cmdTeach.TabStop = False
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.Color.Transparent
        Me.cmdDel.BackgroundImage = My.Resources.RAKD_B_DeleteOff
        Me.cmdDel.Location = New System.Drawing.Point(540, 431)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.NoEnabled = False
        Me.cmdDel.NoEnabledImage = My.Resources.RAKD_B_DeleteNot
        Me.cmdDel.OffImage = My.Resources.RAKD_B_DeleteOff
        Me.cmdDel.OnImage = My.Resources.RAKD_B_DeleteOn
        Me.cmdDel.OverImage = Nothing
        Me.cmdDel.Size = New System.Drawing.Size(122, 19)
        Me.cmdDel.TabIndex = 27
        Me.cmdDel.TabStop = False
        '
        'cmdEnter
        '
        Me.cmdEnter.BackColor = System.Drawing.Color.Transparent
        Me.cmdEnter.BackgroundImage = My.Resources.RAKD_B_EnterOff
        Me.cmdEnter.Location = New System.Drawing.Point(540, 408)
        Me.cmdEnter.Name = "cmdEnter"
        Me.cmdEnter.NoEnabled = False
        Me.cmdEnter.NoEnabledImage = My.Resources.RAKD_B_EnterNot
        Me.cmdEnter.OffImage = My.Resources.RAKD_B_EnterOff
        Me.cmdEnter.OnImage = My.Resources.RAKD_B_EnterOn
        Me.cmdEnter.OverImage = Nothing
        Me.cmdEnter.Size = New System.Drawing.Size(122, 19)
        Me.cmdEnter.TabIndex = 26
        Me.cmdEnter.TabStop = False
        '
        'cmdBase
        '
        Me.cmdBase.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBase.BackgroundImage = CType(resources.GetObject("cmdBase.BackgroundImage"), System.Drawing.Image)
        Me.cmdBase.Location = New System.Drawing.Point(432, 407)
        Me.cmdBase.MoveType = FenbeVio.RobotArmMoveButton.ButtonType.Base
        Me.cmdBase.Name = "cmdBase"
        Me.cmdBase.Size = New System.Drawing.Size(98, 132)
        Me.cmdBase.TabIndex = 22
        '
        'cmdShoulder
        '
        Me.cmdShoulder.BackColor = System.Drawing.SystemColors.Control
        Me.cmdShoulder.BackgroundImage = CType(resources.GetObject("cmdShoulder.BackgroundImage"), System.Drawing.Image)
        Me.cmdShoulder.Location = New System.Drawing.Point(325, 407)
        Me.cmdShoulder.MoveType = FenbeVio.RobotArmMoveButton.ButtonType.Shoulder
        Me.cmdShoulder.Name = "cmdShoulder"
        Me.cmdShoulder.Size = New System.Drawing.Size(98, 132)
        Me.cmdShoulder.TabIndex = 21
        '
        'cmdElbow
        '
        Me.cmdElbow.BackColor = System.Drawing.SystemColors.Control
        Me.cmdElbow.BackgroundImage = CType(resources.GetObject("cmdElbow.BackgroundImage"), System.Drawing.Image)
        Me.cmdElbow.Location = New System.Drawing.Point(220, 407)
        Me.cmdElbow.MoveType = FenbeVio.RobotArmMoveButton.ButtonType.Elbow
        Me.cmdElbow.Name = "cmdElbow"
        Me.cmdElbow.Size = New System.Drawing.Size(98, 132)
        Me.cmdElbow.TabIndex = 20
        '
        'cmdWrist
        '
        Me.cmdWrist.BackColor = System.Drawing.SystemColors.Control
        Me.cmdWrist.BackgroundImage = CType(resources.GetObject("cmdWrist.BackgroundImage"), System.Drawing.Image)
        Me.cmdWrist.Location = New System.Drawing.Point(114, 407)
        Me.cmdWrist.MoveType = FenbeVio.RobotArmMoveButton.ButtonType.Wrist
        Me.cmdWrist.Name = "cmdWrist"
        Me.cmdWrist.Size = New System.Drawing.Size(98, 132)
        Me.cmdWrist.TabIndex = 19
        '
        'cmdGripper
        '
        Me.cmdGripper.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGripper.BackgroundImage = CType(resources.GetObject("cmdGripper.BackgroundImage"), System.Drawing.Image)
        Me.cmdGripper.Location = New System.Drawing.Point(8, 407)
        Me.cmdGripper.MoveType = FenbeVio.RobotArmMoveButton.ButtonType.Gripper
        Me.cmdGripper.Name = "cmdGripper"
        Me.cmdGripper.Size = New System.Drawing.Size(98, 132)
        Me.cmdGripper.TabIndex = 18
        '
        'cmdHelp
        '
        Me.cmdHelp.BackgroundImage = My.Resources.Help_B_Off
        Me.cmdHelp.Location = New System.Drawing.Point(726, 5)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.NoEnabled = False
        Me.cmdHelp.NoEnabledImage = My.Resources.Help_B_Not
        Me.cmdHelp.OffImage = My.Resources.Help_B_Off
        Me.cmdHelp.OnImage = My.Resources.Help_B_On
        Me.cmdHelp.OverImage = Nothing
        Me.cmdHelp.Size = New System.Drawing.Size(61, 12)
        Me.cmdHelp.TabIndex = 66
        Me.cmdHelp.TabStop = False
        '
        'cmdReset
        '
        Me.cmdReset.Location = New System.Drawing.Point(587, 2)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(122, 20)
        Me.cmdReset.TabIndex = 67
        Me.cmdReset.Text = "Port Reset"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'RobotArmKeyDirect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.BacImageRobot
        Me.ClientSize = New System.Drawing.Size(792, 545)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.PnlList)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSaveAs)
        Me.Controls.Add(Me.cmdOriginPosition)
        Me.Controls.Add(Me.cmdStop)
        Me.Controls.Add(Me.cmdTeach)
        Me.Controls.Add(Me.cmdDel)
        Me.Controls.Add(Me.cmdEnter)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdBase)
        Me.Controls.Add(Me.cmdShoulder)
        Me.Controls.Add(Me.cboUsbIo)
        Me.Controls.Add(Me.cmdElbow)
        Me.Controls.Add(Me.cmdAddLoad)
        Me.Controls.Add(Me.cmdWrist)
        Me.Controls.Add(Me.cmdNewLoad)
        Me.Controls.Add(Me.cmdGripper)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "RobotArmKeyDirect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RobotArmKeyDirect"
        CType(Me.cboUsbIo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PnlList.ResumeLayout(False)
        CType(Me.picPList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdClear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdSaveAs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdOriginPosition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdTeach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdEnter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboUsbIo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdNewLoad As System.Windows.Forms.Button
    Friend WithEvents cmdAddLoad As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents radLineOverride As System.Windows.Forms.RadioButton
    Friend WithEvents radLineEnd As System.Windows.Forms.RadioButton
    Friend WithEvents radLineAfter As System.Windows.Forms.RadioButton
    Friend WithEvents cmdGripper As RobotArmMoveButton
    Friend WithEvents cmdWrist As RobotArmMoveButton
    Friend WithEvents cmdElbow As RobotArmMoveButton
    Friend WithEvents cmdShoulder As RobotArmMoveButton
    Friend WithEvents cmdBase As RobotArmMoveButton
    Friend WithEvents cmdEnter As PictureBoxButton
    Friend WithEvents cmdDel As PictureBoxButton
    Friend WithEvents cmdTeach As PictureBoxButton
    Friend WithEvents cmdStop As PictureBoxButton
    Friend WithEvents cmdOriginPosition As PictureBoxButton
    Friend WithEvents cmdSaveAs As PictureBoxButton
    Friend WithEvents cmdClose As PictureBoxButton
    Friend WithEvents cmdClear As PictureBoxButton
    Friend WithEvents PnlList As System.Windows.Forms.Panel
    Friend WithEvents picPList As RobotArmKeyDirectProguramuList
    Friend WithEvents cmdHelp As PictureBoxButton
    Friend WithEvents cmdReset As System.Windows.Forms.Button
End Class

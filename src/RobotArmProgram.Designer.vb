Partial Class RobotArmProgram
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RobotArmProgram))
        Me.pnlList = New System.Windows.Forms.Panel
        Me.picProgramList = New FenbeVio.RobotArmProgramList
        Me.pnlFor = New System.Windows.Forms.Panel
        Me.lblKaisuInfo = New System.Windows.Forms.Label
        Me.numKaisu = New System.Windows.Forms.NumericUpDown
        Me.lblKaisu = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.radLineOverride = New System.Windows.Forms.RadioButton
        Me.radLineEnd = New System.Windows.Forms.RadioButton
        Me.radLineAfter = New System.Windows.Forms.RadioButton
        Me.pnlMove = New System.Windows.Forms.Panel
        Me.lblMoveB = New System.Windows.Forms.Label
        Me.lblMoveS = New System.Windows.Forms.Label
        Me.lblMoveW = New System.Windows.Forms.Label
        Me.lblMoveE = New System.Windows.Forms.Label
        Me.lblMoveG = New System.Windows.Forms.Label
        Me.barBase = New FenbeVio.PictureBoxTrackBar
        Me.numBase = New System.Windows.Forms.NumericUpDown
        Me.barShoulder = New FenbeVio.PictureBoxTrackBar
        Me.numShoulder = New System.Windows.Forms.NumericUpDown
        Me.barElbow = New FenbeVio.PictureBoxTrackBar
        Me.numElbow = New System.Windows.Forms.NumericUpDown
        Me.barWrist = New FenbeVio.PictureBoxTrackBar
        Me.numWrist = New System.Windows.Forms.NumericUpDown
        Me.barGripper = New FenbeVio.PictureBoxTrackBar
        Me.numGripper = New System.Windows.Forms.NumericUpDown
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.radShoulderS = New System.Windows.Forms.RadioButton
        Me.radShoulderL = New System.Windows.Forms.RadioButton
        Me.radShoulderR = New System.Windows.Forms.RadioButton
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.radElbowS = New System.Windows.Forms.RadioButton
        Me.radElbowL = New System.Windows.Forms.RadioButton
        Me.radElbowR = New System.Windows.Forms.RadioButton
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.radWristS = New System.Windows.Forms.RadioButton
        Me.radWristL = New System.Windows.Forms.RadioButton
        Me.radWristR = New System.Windows.Forms.RadioButton
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.radBaseS = New System.Windows.Forms.RadioButton
        Me.radBaseL = New System.Windows.Forms.RadioButton
        Me.radBaseR = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.radGripperS = New System.Windows.Forms.RadioButton
        Me.radGripperL = New System.Windows.Forms.RadioButton
        Me.radGripperR = New System.Windows.Forms.RadioButton
        Me.pnlIf = New System.Windows.Forms.Panel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.radSensorOff = New System.Windows.Forms.RadioButton
        Me.radSensorOn = New System.Windows.Forms.RadioButton
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.radSensor2 = New System.Windows.Forms.RadioButton
        Me.radSensor1 = New System.Windows.Forms.RadioButton
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cboUsbIo = New System.Windows.Forms.NumericUpDown
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.picRAO = New System.Windows.Forms.PictureBox
        Me.chkSelectIf = New System.Windows.Forms.CheckBox
        Me.cmdClear = New FenbeVio.PictureBoxButton
        Me.cmdSave = New FenbeVio.PictureBoxButton
        Me.cmdStop = New FenbeVio.PictureBoxButton
        Me.cmdOpen = New FenbeVio.PictureBoxButton
        Me.cmdRun = New FenbeVio.PictureBoxButton
        Me.cmdNew = New FenbeVio.PictureBoxButton
        Me.cmdImport = New FenbeVio.PictureBoxButton
        Me.cmdDel = New FenbeVio.PictureBoxButton
        Me.cmdEndIf = New FenbeVio.PictureBoxButton
        Me.chkLabel = New FenbeVio.PictureBoxCheckBox
        Me.chkGOTO = New FenbeVio.PictureBoxCheckBox
        Me.chkIF = New FenbeVio.PictureBoxCheckBox
        Me.cmdNext = New FenbeVio.PictureBoxButton
        Me.chkFor = New FenbeVio.PictureBoxCheckBox
        Me.chkMove = New FenbeVio.PictureBoxCheckBox
        Me.cmdEnter = New FenbeVio.PictureBoxButton
        Me.cmdClose = New FenbeVio.PictureBoxButton
        Me.cmdHelp = New FenbeVio.PictureBoxButton
        Me.cmdReset = New System.Windows.Forms.Button
        Me.pnlList.SuspendLayout()
        CType(Me.picProgramList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFor.SuspendLayout()
        CType(Me.numKaisu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnlMove.SuspendLayout()
        CType(Me.barBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barShoulder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numShoulder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barElbow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numElbow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barWrist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numWrist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barGripper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numGripper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlIf.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.cboUsbIo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRAO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdClear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdRun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdEndIf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGOTO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdEnter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlList
        '
        Me.pnlList.AutoScroll = True
        Me.pnlList.BackColor = System.Drawing.Color.Transparent
        Me.pnlList.Controls.Add(Me.picProgramList)
        Me.pnlList.Location = New System.Drawing.Point(3, 26)
        Me.pnlList.Name = "pnlList"
        Me.pnlList.Size = New System.Drawing.Size(794, 368)
        Me.pnlList.TabIndex = 0
        '
        'picProgramList
        '
        Me.picProgramList.BackColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.picProgramList.BackgroundImage = CType(resources.GetObject("picProgramList.BackgroundImage"), System.Drawing.Image)
        Me.picProgramList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picProgramList.Insert = 1
        Me.picProgramList.Location = New System.Drawing.Point(0, 0)
        Me.picProgramList.Name = "picProgramList"
        Me.picProgramList.PageMax = New System.Drawing.Point(1, 1)
        Me.picProgramList.Size = New System.Drawing.Size(394, 305)
        Me.picProgramList.TabIndex = 0
        Me.picProgramList.TabStop = False
        Me.picProgramList.ViewSynchronizInsert = False
        '
        'pnlFor
        '
        Me.pnlFor.BackColor = System.Drawing.Color.Transparent
        Me.pnlFor.Controls.Add(Me.lblKaisuInfo)
        Me.pnlFor.Controls.Add(Me.numKaisu)
        Me.pnlFor.Controls.Add(Me.lblKaisu)
        Me.pnlFor.Controls.Add(Me.PictureBox1)
        Me.pnlFor.Location = New System.Drawing.Point(441, 484)
        Me.pnlFor.Name = "pnlFor"
        Me.pnlFor.Size = New System.Drawing.Size(138, 58)
        Me.pnlFor.TabIndex = 24
        '
        'lblKaisuInfo
        '
        Me.lblKaisuInfo.AutoSize = True
        Me.lblKaisuInfo.ForeColor = System.Drawing.Color.White
        Me.lblKaisuInfo.Location = New System.Drawing.Point(17, 42)
        Me.lblKaisuInfo.Name = "lblKaisuInfo"
        Me.lblKaisuInfo.Size = New System.Drawing.Size(121, 12)
        Me.lblKaisuInfo.TabIndex = 33
        Me.lblKaisuInfo.Text = "0～99までの数字を入力"
        '
        'numKaisu
        '
        Me.numKaisu.BackColor = System.Drawing.Color.DimGray
        Me.numKaisu.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numKaisu.ForeColor = System.Drawing.Color.OrangeRed
        Me.numKaisu.Location = New System.Drawing.Point(69, 8)
        Me.numKaisu.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numKaisu.Name = "numKaisu"
        Me.numKaisu.Size = New System.Drawing.Size(47, 19)
        Me.numKaisu.TabIndex = 32
        Me.numKaisu.Tag = ""
        Me.numKaisu.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblKaisu
        '
        Me.lblKaisu.AutoSize = True
        Me.lblKaisu.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKaisu.ForeColor = System.Drawing.Color.White
        Me.lblKaisu.Location = New System.Drawing.Point(7, 9)
        Me.lblKaisu.Name = "lblKaisu"
        Me.lblKaisu.Size = New System.Drawing.Size(34, 16)
        Me.lblKaisu.TabIndex = 1
        Me.lblKaisu.Text = "For"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.RAP_Line01
        Me.PictureBox1.Location = New System.Drawing.Point(10, 33)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(200, 2)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.radLineOverride)
        Me.Panel1.Controls.Add(Me.radLineEnd)
        Me.Panel1.Controls.Add(Me.radLineAfter)
        Me.Panel1.Location = New System.Drawing.Point(99, 480)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(112, 60)
        Me.Panel1.TabIndex = 18
        '
        'radLineOverride
        '
        Me.radLineOverride.AutoSize = True
        Me.radLineOverride.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radLineOverride.ForeColor = System.Drawing.Color.White
        Me.radLineOverride.Location = New System.Drawing.Point(3, 40)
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
        Me.radLineAfter.Location = New System.Drawing.Point(3, 22)
        Me.radLineAfter.Name = "radLineAfter"
        Me.radLineAfter.Size = New System.Drawing.Size(114, 15)
        Me.radLineAfter.TabIndex = 1
        Me.radLineAfter.TabStop = True
        Me.radLineAfter.Text = "選んだ行の前に挿入"
        Me.radLineAfter.UseVisualStyleBackColor = True
        '
        'pnlMove
        '
        Me.pnlMove.BackColor = System.Drawing.Color.Transparent
        Me.pnlMove.BackgroundImage = My.Resources.Resources.RAP_BacImageMovePanel2
        Me.pnlMove.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlMove.Controls.Add(Me.lblMoveB)
        Me.pnlMove.Controls.Add(Me.lblMoveS)
        Me.pnlMove.Controls.Add(Me.lblMoveW)
        Me.pnlMove.Controls.Add(Me.lblMoveE)
        Me.pnlMove.Controls.Add(Me.lblMoveG)
        Me.pnlMove.Controls.Add(Me.barBase)
        Me.pnlMove.Controls.Add(Me.numBase)
        Me.pnlMove.Controls.Add(Me.barShoulder)
        Me.pnlMove.Controls.Add(Me.numShoulder)
        Me.pnlMove.Controls.Add(Me.barElbow)
        Me.pnlMove.Controls.Add(Me.numElbow)
        Me.pnlMove.Controls.Add(Me.barWrist)
        Me.pnlMove.Controls.Add(Me.numWrist)
        Me.pnlMove.Controls.Add(Me.barGripper)
        Me.pnlMove.Controls.Add(Me.numGripper)
        Me.pnlMove.Controls.Add(Me.Panel6)
        Me.pnlMove.Controls.Add(Me.Panel5)
        Me.pnlMove.Controls.Add(Me.Panel4)
        Me.pnlMove.Controls.Add(Me.Panel3)
        Me.pnlMove.Controls.Add(Me.Panel2)
        Me.pnlMove.Location = New System.Drawing.Point(585, 406)
        Me.pnlMove.Name = "pnlMove"
        Me.pnlMove.Size = New System.Drawing.Size(108, 136)
        Me.pnlMove.TabIndex = 20
        '
        'lblMoveB
        '
        Me.lblMoveB.AutoSize = True
        Me.lblMoveB.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMoveB.ForeColor = System.Drawing.Color.White
        Me.lblMoveB.Location = New System.Drawing.Point(37, 114)
        Me.lblMoveB.Name = "lblMoveB"
        Me.lblMoveB.Size = New System.Drawing.Size(43, 14)
        Me.lblMoveB.TabIndex = 37
        Me.lblMoveB.Text = "ベース"
        Me.lblMoveB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMoveS
        '
        Me.lblMoveS.AutoSize = True
        Me.lblMoveS.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMoveS.ForeColor = System.Drawing.Color.White
        Me.lblMoveS.Location = New System.Drawing.Point(37, 87)
        Me.lblMoveS.Name = "lblMoveS"
        Me.lblMoveS.Size = New System.Drawing.Size(22, 14)
        Me.lblMoveS.TabIndex = 36
        Me.lblMoveS.Text = "肩"
        Me.lblMoveS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMoveW
        '
        Me.lblMoveW.AutoSize = True
        Me.lblMoveW.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMoveW.ForeColor = System.Drawing.Color.White
        Me.lblMoveW.Location = New System.Drawing.Point(37, 33)
        Me.lblMoveW.Name = "lblMoveW"
        Me.lblMoveW.Size = New System.Drawing.Size(37, 14)
        Me.lblMoveW.TabIndex = 35
        Me.lblMoveW.Text = "手首"
        Me.lblMoveW.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMoveE
        '
        Me.lblMoveE.AutoSize = True
        Me.lblMoveE.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMoveE.ForeColor = System.Drawing.Color.White
        Me.lblMoveE.Location = New System.Drawing.Point(37, 60)
        Me.lblMoveE.Name = "lblMoveE"
        Me.lblMoveE.Size = New System.Drawing.Size(22, 14)
        Me.lblMoveE.TabIndex = 34
        Me.lblMoveE.Text = "肘"
        Me.lblMoveE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMoveG
        '
        Me.lblMoveG.AutoSize = True
        Me.lblMoveG.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMoveG.ForeColor = System.Drawing.Color.White
        Me.lblMoveG.Location = New System.Drawing.Point(37, 5)
        Me.lblMoveG.Name = "lblMoveG"
        Me.lblMoveG.Size = New System.Drawing.Size(22, 14)
        Me.lblMoveG.TabIndex = 33
        Me.lblMoveG.Text = "指"
        Me.lblMoveG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'barBase
        '
        Me.barBase.BackColor = System.Drawing.Color.White
        Me.barBase.BarImage = My.Resources.Resources.TrackBar16_01
        Me.barBase.Location = New System.Drawing.Point(296, 115)
        Me.barBase.Max = 998
        Me.barBase.Min = 0
        Me.barBase.Name = "barBase"
        Me.barBase.Size = New System.Drawing.Size(100, 12)
        Me.barBase.TabIndex = 32
        Me.barBase.TabStop = False
        Me.barBase.Tag = "4"
        Me.barBase.Value = 5
        '
        'numBase
        '
        Me.numBase.BackColor = System.Drawing.Color.DimGray
        Me.numBase.DecimalPlaces = 1
        Me.numBase.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numBase.ForeColor = System.Drawing.Color.OrangeRed
        Me.numBase.Increment = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.numBase.Location = New System.Drawing.Point(401, 111)
        Me.numBase.Maximum = New Decimal(New Integer() {998, 0, 0, 65536})
        Me.numBase.Name = "numBase"
        Me.numBase.Size = New System.Drawing.Size(47, 19)
        Me.numBase.TabIndex = 31
        Me.numBase.Tag = "4"
        Me.numBase.Value = New Decimal(New Integer() {998, 0, 0, 65536})
        '
        'barShoulder
        '
        Me.barShoulder.BackColor = System.Drawing.Color.White
        Me.barShoulder.BarImage = My.Resources.Resources.TrackBar16_01
        Me.barShoulder.Location = New System.Drawing.Point(296, 89)
        Me.barShoulder.Max = 998
        Me.barShoulder.Min = 0
        Me.barShoulder.Name = "barShoulder"
        Me.barShoulder.Size = New System.Drawing.Size(100, 12)
        Me.barShoulder.TabIndex = 30
        Me.barShoulder.TabStop = False
        Me.barShoulder.Tag = "3"
        Me.barShoulder.Value = 5
        '
        'numShoulder
        '
        Me.numShoulder.BackColor = System.Drawing.Color.DimGray
        Me.numShoulder.DecimalPlaces = 1
        Me.numShoulder.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numShoulder.ForeColor = System.Drawing.Color.OrangeRed
        Me.numShoulder.Increment = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.numShoulder.Location = New System.Drawing.Point(401, 85)
        Me.numShoulder.Maximum = New Decimal(New Integer() {998, 0, 0, 65536})
        Me.numShoulder.Name = "numShoulder"
        Me.numShoulder.Size = New System.Drawing.Size(47, 19)
        Me.numShoulder.TabIndex = 29
        Me.numShoulder.Tag = "3"
        Me.numShoulder.Value = New Decimal(New Integer() {998, 0, 0, 65536})
        '
        'barElbow
        '
        Me.barElbow.BackColor = System.Drawing.Color.White
        Me.barElbow.BarImage = My.Resources.Resources.TrackBar16_01
        Me.barElbow.Location = New System.Drawing.Point(296, 59)
        Me.barElbow.Max = 998
        Me.barElbow.Min = 0
        Me.barElbow.Name = "barElbow"
        Me.barElbow.Size = New System.Drawing.Size(100, 12)
        Me.barElbow.TabIndex = 28
        Me.barElbow.TabStop = False
        Me.barElbow.Tag = "2"
        Me.barElbow.Value = 5
        '
        'numElbow
        '
        Me.numElbow.BackColor = System.Drawing.Color.DimGray
        Me.numElbow.DecimalPlaces = 1
        Me.numElbow.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numElbow.ForeColor = System.Drawing.Color.OrangeRed
        Me.numElbow.Increment = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.numElbow.Location = New System.Drawing.Point(401, 55)
        Me.numElbow.Maximum = New Decimal(New Integer() {998, 0, 0, 65536})
        Me.numElbow.Name = "numElbow"
        Me.numElbow.Size = New System.Drawing.Size(47, 19)
        Me.numElbow.TabIndex = 27
        Me.numElbow.Tag = "2"
        Me.numElbow.Value = New Decimal(New Integer() {998, 0, 0, 65536})
        '
        'barWrist
        '
        Me.barWrist.BackColor = System.Drawing.Color.White
        Me.barWrist.BarImage = My.Resources.Resources.TrackBar16_01
        Me.barWrist.Location = New System.Drawing.Point(296, 32)
        Me.barWrist.Max = 998
        Me.barWrist.Min = 0
        Me.barWrist.Name = "barWrist"
        Me.barWrist.Size = New System.Drawing.Size(100, 12)
        Me.barWrist.TabIndex = 26
        Me.barWrist.TabStop = False
        Me.barWrist.Tag = "1"
        Me.barWrist.Value = 5
        '
        'numWrist
        '
        Me.numWrist.BackColor = System.Drawing.Color.DimGray
        Me.numWrist.DecimalPlaces = 1
        Me.numWrist.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numWrist.ForeColor = System.Drawing.Color.OrangeRed
        Me.numWrist.Increment = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.numWrist.Location = New System.Drawing.Point(401, 28)
        Me.numWrist.Maximum = New Decimal(New Integer() {998, 0, 0, 65536})
        Me.numWrist.Name = "numWrist"
        Me.numWrist.Size = New System.Drawing.Size(47, 19)
        Me.numWrist.TabIndex = 25
        Me.numWrist.Tag = "1"
        Me.numWrist.Value = New Decimal(New Integer() {998, 0, 0, 65536})
        '
        'barGripper
        '
        Me.barGripper.BackColor = System.Drawing.Color.White
        Me.barGripper.BarImage = My.Resources.Resources.TrackBar16_01
        Me.barGripper.Location = New System.Drawing.Point(296, 6)
        Me.barGripper.Max = 998
        Me.barGripper.Min = 0
        Me.barGripper.Name = "barGripper"
        Me.barGripper.Size = New System.Drawing.Size(100, 12)
        Me.barGripper.TabIndex = 24
        Me.barGripper.TabStop = False
        Me.barGripper.Tag = "0"
        Me.barGripper.Value = 5
        '
        'numGripper
        '
        Me.numGripper.BackColor = System.Drawing.Color.DimGray
        Me.numGripper.DecimalPlaces = 1
        Me.numGripper.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numGripper.ForeColor = System.Drawing.Color.OrangeRed
        Me.numGripper.Increment = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.numGripper.Location = New System.Drawing.Point(401, 2)
        Me.numGripper.Maximum = New Decimal(New Integer() {998, 0, 0, 65536})
        Me.numGripper.Name = "numGripper"
        Me.numGripper.Size = New System.Drawing.Size(47, 19)
        Me.numGripper.TabIndex = 4
        Me.numGripper.Tag = "0"
        Me.numGripper.Value = New Decimal(New Integer() {998, 0, 0, 65536})
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.radShoulderS)
        Me.Panel6.Controls.Add(Me.radShoulderL)
        Me.Panel6.Controls.Add(Me.radShoulderR)
        Me.Panel6.Location = New System.Drawing.Point(90, 82)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(200, 23)
        Me.Panel6.TabIndex = 3
        '
        'radShoulderS
        '
        Me.radShoulderS.AutoSize = True
        Me.radShoulderS.ForeColor = System.Drawing.Color.White
        Me.radShoulderS.Location = New System.Drawing.Point(140, 4)
        Me.radShoulderS.Name = "radShoulderS"
        Me.radShoulderS.Size = New System.Drawing.Size(47, 16)
        Me.radShoulderS.TabIndex = 2
        Me.radShoulderS.TabStop = True
        Me.radShoulderS.Text = "停止"
        Me.radShoulderS.UseVisualStyleBackColor = True
        '
        'radShoulderL
        '
        Me.radShoulderL.AutoSize = True
        Me.radShoulderL.ForeColor = System.Drawing.Color.White
        Me.radShoulderL.Location = New System.Drawing.Point(65, 4)
        Me.radShoulderL.Name = "radShoulderL"
        Me.radShoulderL.Size = New System.Drawing.Size(54, 16)
        Me.radShoulderL.TabIndex = 1
        Me.radShoulderL.TabStop = True
        Me.radShoulderL.Text = "下げる"
        Me.radShoulderL.UseVisualStyleBackColor = True
        '
        'radShoulderR
        '
        Me.radShoulderR.AutoSize = True
        Me.radShoulderR.ForeColor = System.Drawing.Color.White
        Me.radShoulderR.Location = New System.Drawing.Point(0, 5)
        Me.radShoulderR.Name = "radShoulderR"
        Me.radShoulderR.Size = New System.Drawing.Size(54, 16)
        Me.radShoulderR.TabIndex = 0
        Me.radShoulderR.TabStop = True
        Me.radShoulderR.Text = "上げる"
        Me.radShoulderR.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.radElbowS)
        Me.Panel5.Controls.Add(Me.radElbowL)
        Me.Panel5.Controls.Add(Me.radElbowR)
        Me.Panel5.Location = New System.Drawing.Point(90, 55)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(200, 23)
        Me.Panel5.TabIndex = 3
        '
        'radElbowS
        '
        Me.radElbowS.AutoSize = True
        Me.radElbowS.ForeColor = System.Drawing.Color.White
        Me.radElbowS.Location = New System.Drawing.Point(140, 4)
        Me.radElbowS.Name = "radElbowS"
        Me.radElbowS.Size = New System.Drawing.Size(47, 16)
        Me.radElbowS.TabIndex = 2
        Me.radElbowS.TabStop = True
        Me.radElbowS.Text = "停止"
        Me.radElbowS.UseVisualStyleBackColor = True
        '
        'radElbowL
        '
        Me.radElbowL.AutoSize = True
        Me.radElbowL.ForeColor = System.Drawing.Color.White
        Me.radElbowL.Location = New System.Drawing.Point(65, 4)
        Me.radElbowL.Name = "radElbowL"
        Me.radElbowL.Size = New System.Drawing.Size(54, 16)
        Me.radElbowL.TabIndex = 1
        Me.radElbowL.TabStop = True
        Me.radElbowL.Text = "下げる"
        Me.radElbowL.UseVisualStyleBackColor = True
        '
        'radElbowR
        '
        Me.radElbowR.AutoSize = True
        Me.radElbowR.ForeColor = System.Drawing.Color.White
        Me.radElbowR.Location = New System.Drawing.Point(0, 5)
        Me.radElbowR.Name = "radElbowR"
        Me.radElbowR.Size = New System.Drawing.Size(54, 16)
        Me.radElbowR.TabIndex = 0
        Me.radElbowR.TabStop = True
        Me.radElbowR.Text = "上げる"
        Me.radElbowR.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.radWristS)
        Me.Panel4.Controls.Add(Me.radWristL)
        Me.Panel4.Controls.Add(Me.radWristR)
        Me.Panel4.Location = New System.Drawing.Point(90, 27)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(200, 23)
        Me.Panel4.TabIndex = 3
        '
        'radWristS
        '
        Me.radWristS.AutoSize = True
        Me.radWristS.ForeColor = System.Drawing.Color.White
        Me.radWristS.Location = New System.Drawing.Point(140, 4)
        Me.radWristS.Name = "radWristS"
        Me.radWristS.Size = New System.Drawing.Size(47, 16)
        Me.radWristS.TabIndex = 2
        Me.radWristS.TabStop = True
        Me.radWristS.Text = "停止"
        Me.radWristS.UseVisualStyleBackColor = True
        '
        'radWristL
        '
        Me.radWristL.AutoSize = True
        Me.radWristL.ForeColor = System.Drawing.Color.White
        Me.radWristL.Location = New System.Drawing.Point(65, 4)
        Me.radWristL.Name = "radWristL"
        Me.radWristL.Size = New System.Drawing.Size(59, 16)
        Me.radWristL.TabIndex = 1
        Me.radWristL.TabStop = True
        Me.radWristL.Text = "左回転"
        Me.radWristL.UseVisualStyleBackColor = True
        '
        'radWristR
        '
        Me.radWristR.AutoSize = True
        Me.radWristR.ForeColor = System.Drawing.Color.White
        Me.radWristR.Location = New System.Drawing.Point(0, 5)
        Me.radWristR.Name = "radWristR"
        Me.radWristR.Size = New System.Drawing.Size(59, 16)
        Me.radWristR.TabIndex = 0
        Me.radWristR.TabStop = True
        Me.radWristR.Text = "右回転"
        Me.radWristR.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.radBaseS)
        Me.Panel3.Controls.Add(Me.radBaseL)
        Me.Panel3.Controls.Add(Me.radBaseR)
        Me.Panel3.Location = New System.Drawing.Point(90, 110)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(200, 23)
        Me.Panel3.TabIndex = 1
        '
        'radBaseS
        '
        Me.radBaseS.AutoSize = True
        Me.radBaseS.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radBaseS.ForeColor = System.Drawing.Color.White
        Me.radBaseS.Location = New System.Drawing.Point(140, 4)
        Me.radBaseS.Name = "radBaseS"
        Me.radBaseS.Size = New System.Drawing.Size(45, 15)
        Me.radBaseS.TabIndex = 2
        Me.radBaseS.TabStop = True
        Me.radBaseS.Text = "停止"
        Me.radBaseS.UseVisualStyleBackColor = True
        '
        'radBaseL
        '
        Me.radBaseL.AutoSize = True
        Me.radBaseL.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radBaseL.ForeColor = System.Drawing.Color.White
        Me.radBaseL.Location = New System.Drawing.Point(65, 4)
        Me.radBaseL.Name = "radBaseL"
        Me.radBaseL.Size = New System.Drawing.Size(74, 15)
        Me.radBaseL.TabIndex = 1
        Me.radBaseL.TabStop = True
        Me.radBaseL.Text = "反時計回り"
        Me.radBaseL.UseVisualStyleBackColor = True
        '
        'radBaseR
        '
        Me.radBaseR.AutoSize = True
        Me.radBaseR.Font = New System.Drawing.Font("MS UI Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radBaseR.ForeColor = System.Drawing.Color.White
        Me.radBaseR.Location = New System.Drawing.Point(0, 5)
        Me.radBaseR.Name = "radBaseR"
        Me.radBaseR.Size = New System.Drawing.Size(63, 15)
        Me.radBaseR.TabIndex = 0
        Me.radBaseR.TabStop = True
        Me.radBaseR.Text = "時計回り"
        Me.radBaseR.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.radGripperS)
        Me.Panel2.Controls.Add(Me.radGripperL)
        Me.Panel2.Controls.Add(Me.radGripperR)
        Me.Panel2.Location = New System.Drawing.Point(90, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(200, 23)
        Me.Panel2.TabIndex = 0
        '
        'radGripperS
        '
        Me.radGripperS.AutoSize = True
        Me.radGripperS.ForeColor = System.Drawing.Color.White
        Me.radGripperS.Location = New System.Drawing.Point(140, 4)
        Me.radGripperS.Name = "radGripperS"
        Me.radGripperS.Size = New System.Drawing.Size(47, 16)
        Me.radGripperS.TabIndex = 2
        Me.radGripperS.TabStop = True
        Me.radGripperS.Text = "停止"
        Me.radGripperS.UseVisualStyleBackColor = True
        '
        'radGripperL
        '
        Me.radGripperL.AutoSize = True
        Me.radGripperL.ForeColor = System.Drawing.Color.White
        Me.radGripperL.Location = New System.Drawing.Point(65, 4)
        Me.radGripperL.Name = "radGripperL"
        Me.radGripperL.Size = New System.Drawing.Size(53, 16)
        Me.radGripperL.TabIndex = 1
        Me.radGripperL.TabStop = True
        Me.radGripperL.Text = "閉じる"
        Me.radGripperL.UseVisualStyleBackColor = True
        '
        'radGripperR
        '
        Me.radGripperR.AutoSize = True
        Me.radGripperR.ForeColor = System.Drawing.Color.White
        Me.radGripperR.Location = New System.Drawing.Point(0, 5)
        Me.radGripperR.Name = "radGripperR"
        Me.radGripperR.Size = New System.Drawing.Size(41, 16)
        Me.radGripperR.TabIndex = 0
        Me.radGripperR.TabStop = True
        Me.radGripperR.Text = "開く"
        Me.radGripperR.UseVisualStyleBackColor = True
        '
        'pnlIf
        '
        Me.pnlIf.BackColor = System.Drawing.Color.Transparent
        Me.pnlIf.Controls.Add(Me.PictureBox3)
        Me.pnlIf.Controls.Add(Me.Panel8)
        Me.pnlIf.Controls.Add(Me.PictureBox2)
        Me.pnlIf.Controls.Add(Me.Panel7)
        Me.pnlIf.Location = New System.Drawing.Point(441, 407)
        Me.pnlIf.Name = "pnlIf"
        Me.pnlIf.Size = New System.Drawing.Size(138, 74)
        Me.pnlIf.TabIndex = 31
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.RAP_Line01
        Me.PictureBox3.Location = New System.Drawing.Point(16, 66)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(200, 2)
        Me.PictureBox3.TabIndex = 3
        Me.PictureBox3.TabStop = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.radSensorOff)
        Me.Panel8.Controls.Add(Me.radSensorOn)
        Me.Panel8.Location = New System.Drawing.Point(16, 36)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(410, 27)
        Me.Panel8.TabIndex = 2
        '
        'radSensorOff
        '
        Me.radSensorOff.AutoSize = True
        Me.radSensorOff.ForeColor = System.Drawing.Color.White
        Me.radSensorOff.Location = New System.Drawing.Point(111, 3)
        Me.radSensorOff.Name = "radSensorOff"
        Me.radSensorOff.Size = New System.Drawing.Size(45, 16)
        Me.radSensorOff.TabIndex = 1
        Me.radSensorOff.TabStop = True
        Me.radSensorOff.Text = "OFF"
        Me.radSensorOff.UseVisualStyleBackColor = True
        '
        'radSensorOn
        '
        Me.radSensorOn.AutoSize = True
        Me.radSensorOn.ForeColor = System.Drawing.Color.White
        Me.radSensorOn.Location = New System.Drawing.Point(4, 4)
        Me.radSensorOn.Name = "radSensorOn"
        Me.radSensorOn.Size = New System.Drawing.Size(39, 16)
        Me.radSensorOn.TabIndex = 0
        Me.radSensorOn.TabStop = True
        Me.radSensorOn.Text = "ON"
        Me.radSensorOn.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.RAP_Line01
        Me.PictureBox2.Location = New System.Drawing.Point(16, 31)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(200, 2)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.radSensor2)
        Me.Panel7.Controls.Add(Me.radSensor1)
        Me.Panel7.Location = New System.Drawing.Point(16, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(410, 27)
        Me.Panel7.TabIndex = 0
        '
        'radSensor2
        '
        Me.radSensor2.AutoSize = True
        Me.radSensor2.ForeColor = System.Drawing.Color.White
        Me.radSensor2.Location = New System.Drawing.Point(111, 3)
        Me.radSensor2.Name = "radSensor2"
        Me.radSensor2.Size = New System.Drawing.Size(76, 16)
        Me.radSensor2.TabIndex = 1
        Me.radSensor2.TabStop = True
        Me.radSensor2.Text = "SENSOR.2"
        Me.radSensor2.UseVisualStyleBackColor = True
        '
        'radSensor1
        '
        Me.radSensor1.AutoSize = True
        Me.radSensor1.ForeColor = System.Drawing.Color.White
        Me.radSensor1.Location = New System.Drawing.Point(4, 4)
        Me.radSensor1.Name = "radSensor1"
        Me.radSensor1.Size = New System.Drawing.Size(76, 16)
        Me.radSensor1.TabIndex = 0
        Me.radSensor1.TabStop = True
        Me.radSensor1.Text = "SENSOR.1"
        Me.radSensor1.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'cboUsbIo
        '
        Me.cboUsbIo.Location = New System.Drawing.Point(55, 521)
        Me.cboUsbIo.Name = "cboUsbIo"
        Me.cboUsbIo.Size = New System.Drawing.Size(39, 19)
        Me.cboUsbIo.TabIndex = 38
        '
        'picRAO
        '
        Me.picRAO.Image = My.Resources.Resources.RAP_MovePanelRobot
        Me.picRAO.Location = New System.Drawing.Point(468, 470)
        Me.picRAO.Name = "picRAO"
        Me.picRAO.Size = New System.Drawing.Size(214, 64)
        Me.picRAO.TabIndex = 43
        Me.picRAO.TabStop = False
        '
        'chkSelectIf
        '
        Me.chkSelectIf.AutoSize = True
        Me.chkSelectIf.BackColor = System.Drawing.Color.Transparent
        Me.chkSelectIf.ForeColor = System.Drawing.Color.White
        Me.chkSelectIf.Location = New System.Drawing.Point(217, 522)
        Me.chkSelectIf.Name = "chkSelectIf"
        Me.chkSelectIf.Size = New System.Drawing.Size(86, 16)
        Me.chkSelectIf.TabIndex = 44
        Me.chkSelectIf.Text = "IF命令を使う"
        Me.chkSelectIf.UseVisualStyleBackColor = False
        '
        'cmdClear
        '
        Me.cmdClear.BackgroundImage = My.Resources.Resources.RAP_B_ClearOff
        Me.cmdClear.Location = New System.Drawing.Point(699, 507)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.NoEnabled = False
        Me.cmdClear.NoEnabledImage = My.Resources.Resources.RAP_B_ClearNot
        Me.cmdClear.OffImage = My.Resources.Resources.RAP_B_ClearOff
        Me.cmdClear.OnImage = My.Resources.Resources.RAP_B_ClearOn
        Me.cmdClear.OverImage = Nothing
        Me.cmdClear.Size = New System.Drawing.Size(46, 33)
        Me.cmdClear.TabIndex = 37
        Me.cmdClear.TabStop = False
        '
        'cmdSave
        '
        Me.cmdSave.BackgroundImage = My.Resources.Resources.RAP_B_SaveOff
        Me.cmdSave.Location = New System.Drawing.Point(747, 473)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.NoEnabled = False
        Me.cmdSave.NoEnabledImage = My.Resources.Resources.RAP_B_SaveNot
        Me.cmdSave.OffImage = My.Resources.Resources.RAP_B_SaveOff
        Me.cmdSave.OnImage = My.Resources.Resources.RAP_B_SaveOn
        Me.cmdSave.OverImage = Nothing
        Me.cmdSave.Size = New System.Drawing.Size(46, 33)
        Me.cmdSave.TabIndex = 36
        Me.cmdSave.TabStop = False
        '
        'cmdStop
        '
        Me.cmdStop.BackgroundImage = My.Resources.Resources.RAP_B_StopOff
        Me.cmdStop.Location = New System.Drawing.Point(699, 473)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.NoEnabled = False
        Me.cmdStop.NoEnabledImage = My.Resources.Resources.RAP_B_StopNot
        Me.cmdStop.OffImage = My.Resources.Resources.RAP_B_StopOff
        Me.cmdStop.OnImage = My.Resources.Resources.RAP_B_StopOn
        Me.cmdStop.OverImage = Nothing
        Me.cmdStop.Size = New System.Drawing.Size(46, 33)
        Me.cmdStop.TabIndex = 35
        Me.cmdStop.TabStop = False
        '
        'cmdOpen
        '
        Me.cmdOpen.BackgroundImage = My.Resources.Resources.Button_RAP_OpenOff
        Me.cmdOpen.Location = New System.Drawing.Point(747, 439)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.NoEnabled = False
        Me.cmdOpen.NoEnabledImage = My.Resources.Resources.Button_RAP_OpenNot
        Me.cmdOpen.OffImage = My.Resources.Resources.Button_RAP_OpenOff
        Me.cmdOpen.OnImage = My.Resources.Resources.Button_RAP_OpenOn
        Me.cmdOpen.OverImage = Nothing
        Me.cmdOpen.Size = New System.Drawing.Size(46, 33)
        Me.cmdOpen.TabIndex = 34
        Me.cmdOpen.TabStop = False
        '
        'cmdRun
        '
        Me.cmdRun.BackgroundImage = My.Resources.Resources.RAP_B_StartOff
        Me.cmdRun.Location = New System.Drawing.Point(699, 439)
        Me.cmdRun.Name = "cmdRun"
        Me.cmdRun.NoEnabled = False
        Me.cmdRun.NoEnabledImage = My.Resources.Resources.RAP_B_StartNot
        Me.cmdRun.OffImage = My.Resources.Resources.RAP_B_StartOff
        Me.cmdRun.OnImage = My.Resources.Resources.RAP_B_StartOn
        Me.cmdRun.OverImage = Nothing
        Me.cmdRun.Size = New System.Drawing.Size(46, 33)
        Me.cmdRun.TabIndex = 33
        Me.cmdRun.TabStop = False
        '
        'cmdNew
        '
        Me.cmdNew.BackgroundImage = My.Resources.Resources.RAP_B_NewOff
        Me.cmdNew.Location = New System.Drawing.Point(747, 405)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.NoEnabled = False
        Me.cmdNew.NoEnabledImage = My.Resources.Resources.RAP_B_NewNot
        Me.cmdNew.OffImage = My.Resources.Resources.RAP_B_NewOff
        Me.cmdNew.OnImage = My.Resources.Resources.RAP_B_NewOn
        Me.cmdNew.OverImage = Nothing
        Me.cmdNew.Size = New System.Drawing.Size(46, 33)
        Me.cmdNew.TabIndex = 32
        Me.cmdNew.TabStop = False
        '
        'cmdImport
        '
        Me.cmdImport.BackgroundImage = My.Resources.Resources.RAP_B_ImportOff
        Me.cmdImport.Location = New System.Drawing.Point(3, 508)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.NoEnabled = False
        Me.cmdImport.NoEnabledImage = My.Resources.Resources.RAP_B_ImportNot
        Me.cmdImport.OffImage = My.Resources.Resources.RAP_B_ImportOff
        Me.cmdImport.OnImage = My.Resources.Resources.RAP_B_ImportOn
        Me.cmdImport.OverImage = Nothing
        Me.cmdImport.Size = New System.Drawing.Size(46, 32)
        Me.cmdImport.TabIndex = 30
        Me.cmdImport.TabStop = False
        '
        'cmdDel
        '
        Me.cmdDel.BackgroundImage = My.Resources.Resources.RAP_B_DeleteOff
        Me.cmdDel.Location = New System.Drawing.Point(101, 452)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.NoEnabled = False
        Me.cmdDel.NoEnabledImage = My.Resources.Resources.RAP_B_DeleteNot
        Me.cmdDel.OffImage = My.Resources.Resources.RAP_B_DeleteOff
        Me.cmdDel.OnImage = My.Resources.Resources.RAP_B_DeleteOn
        Me.cmdDel.OverImage = Nothing
        Me.cmdDel.Size = New System.Drawing.Size(103, 25)
        Me.cmdDel.TabIndex = 29
        Me.cmdDel.TabStop = False
        '
        'cmdEndIf
        '
        Me.cmdEndIf.BackgroundImage = My.Resources.Resources.RAP_B_EndIfOff
        Me.cmdEndIf.Location = New System.Drawing.Point(52, 440)
        Me.cmdEndIf.Name = "cmdEndIf"
        Me.cmdEndIf.NoEnabled = False
        Me.cmdEndIf.NoEnabledImage = My.Resources.Resources.RAP_B_EndIfNot
        Me.cmdEndIf.OffImage = My.Resources.Resources.RAP_B_EndIfOff
        Me.cmdEndIf.OnImage = My.Resources.Resources.RAP_B_EndIfOn
        Me.cmdEndIf.OverImage = Nothing
        Me.cmdEndIf.Size = New System.Drawing.Size(46, 32)
        Me.cmdEndIf.TabIndex = 28
        Me.cmdEndIf.TabStop = False
        '
        'chkLabel
        '
        Me.chkLabel.BackgroundImage = My.Resources.Resources.RAP_B_LabelOff
        Me.chkLabel.Checked = False
        Me.chkLabel.Location = New System.Drawing.Point(52, 474)
        Me.chkLabel.Name = "chkLabel"
        Me.chkLabel.NoEnabledImage = My.Resources.Resources.RAP_B_LabelNot
        Me.chkLabel.OffImage = My.Resources.Resources.RAP_B_LabelOff
        Me.chkLabel.OnImage = My.Resources.Resources.RAP_B_LabelOn
        Me.chkLabel.OverImage = Nothing
        Me.chkLabel.Size = New System.Drawing.Size(46, 32)
        Me.chkLabel.TabIndex = 27
        Me.chkLabel.TabStop = False
        '
        'chkGOTO
        '
        Me.chkGOTO.BackgroundImage = My.Resources.Resources.RAP_B_GoToOff
        Me.chkGOTO.Checked = False
        Me.chkGOTO.Location = New System.Drawing.Point(3, 474)
        Me.chkGOTO.Name = "chkGOTO"
        Me.chkGOTO.NoEnabledImage = My.Resources.Resources.RAP_B_GoToNot
        Me.chkGOTO.OffImage = My.Resources.Resources.RAP_B_GoToOff
        Me.chkGOTO.OnImage = My.Resources.Resources.RAP_B_GoToOn
        Me.chkGOTO.OverImage = Nothing
        Me.chkGOTO.Size = New System.Drawing.Size(46, 32)
        Me.chkGOTO.TabIndex = 26
        Me.chkGOTO.TabStop = False
        '
        'chkIF
        '
        Me.chkIF.BackgroundImage = My.Resources.Resources.RAP_B_IfOff
        Me.chkIF.Checked = False
        Me.chkIF.Location = New System.Drawing.Point(3, 440)
        Me.chkIF.Name = "chkIF"
        Me.chkIF.NoEnabledImage = My.Resources.Resources.RAP_B_IfNot
        Me.chkIF.OffImage = My.Resources.Resources.RAP_B_IfOff
        Me.chkIF.OnImage = My.Resources.Resources.RAP_B_IfOn
        Me.chkIF.OverImage = Nothing
        Me.chkIF.Size = New System.Drawing.Size(46, 32)
        Me.chkIF.TabIndex = 25
        Me.chkIF.TabStop = False
        '
        'cmdNext
        '
        Me.cmdNext.BackgroundImage = My.Resources.Resources.RAP_B_NextOff
        Me.cmdNext.Location = New System.Drawing.Point(52, 406)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.NoEnabled = False
        Me.cmdNext.NoEnabledImage = My.Resources.Resources.RAP_B_NextNot
        Me.cmdNext.OffImage = My.Resources.Resources.RAP_B_NextOff
        Me.cmdNext.OnImage = My.Resources.Resources.RAP_B_NextOn
        Me.cmdNext.OverImage = Nothing
        Me.cmdNext.Size = New System.Drawing.Size(46, 32)
        Me.cmdNext.TabIndex = 23
        Me.cmdNext.TabStop = False
        '
        'chkFor
        '
        Me.chkFor.BackgroundImage = My.Resources.Resources.RAP_B_ForOff
        Me.chkFor.Checked = False
        Me.chkFor.Location = New System.Drawing.Point(3, 406)
        Me.chkFor.Name = "chkFor"
        Me.chkFor.NoEnabledImage = My.Resources.Resources.RAP_B_ForNot
        Me.chkFor.OffImage = My.Resources.Resources.RAP_B_ForOff
        Me.chkFor.OnImage = My.Resources.Resources.RAP_B_ForOn
        Me.chkFor.OverImage = Nothing
        Me.chkFor.Size = New System.Drawing.Size(46, 32)
        Me.chkFor.TabIndex = 22
        Me.chkFor.TabStop = False
        '
        'chkMove
        '
        Me.chkMove.BackgroundImage = My.Resources.Resources.Button_RAP_MoveOff
        Me.chkMove.Checked = False
        Me.chkMove.Location = New System.Drawing.Point(101, 406)
        Me.chkMove.Name = "chkMove"
        Me.chkMove.NoEnabledImage = My.Resources.Resources.Button_RAP_MoveNot
        Me.chkMove.OffImage = My.Resources.Resources.Button_RAP_MoveOff
        Me.chkMove.OnImage = My.Resources.Resources.Button_RAP_MoveOn
        Me.chkMove.OverImage = Nothing
        Me.chkMove.Size = New System.Drawing.Size(103, 42)
        Me.chkMove.TabIndex = 21
        Me.chkMove.TabStop = False
        Me.chkMove.Tag = ""
        '
        'cmdEnter
        '
        Me.cmdEnter.BackgroundImage = My.Resources.Resources.RAP_B_EnterOff
        Me.cmdEnter.Location = New System.Drawing.Point(699, 405)
        Me.cmdEnter.Name = "cmdEnter"
        Me.cmdEnter.NoEnabled = False
        Me.cmdEnter.NoEnabledImage = My.Resources.Resources.RAP_B_EnterNot
        Me.cmdEnter.OffImage = My.Resources.Resources.RAP_B_EnterOff
        Me.cmdEnter.OnImage = My.Resources.Resources.RAP_B_EnterOn
        Me.cmdEnter.OverImage = Nothing
        Me.cmdEnter.Size = New System.Drawing.Size(46, 33)
        Me.cmdEnter.TabIndex = 4
        Me.cmdEnter.TabStop = False
        '
        'cmdClose
        '
        Me.cmdClose.BackgroundImage = My.Resources.Resources.RAP_B_CloseOff
        Me.cmdClose.Location = New System.Drawing.Point(747, 507)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.NoEnabled = False
        Me.cmdClose.NoEnabledImage = My.Resources.Resources.RAP_B_CloseNot
        Me.cmdClose.OffImage = My.Resources.Resources.RAP_B_CloseOff
        Me.cmdClose.OnImage = My.Resources.Resources.RAP_B_CloseOn
        Me.cmdClose.OverImage = Nothing
        Me.cmdClose.Size = New System.Drawing.Size(46, 33)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.TabStop = False
        '
        'cmdHelp
        '
        Me.cmdHelp.BackgroundImage = My.Resources.Resources.Help_B_Off
        Me.cmdHelp.Location = New System.Drawing.Point(732, 8)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.NoEnabled = False
        Me.cmdHelp.NoEnabledImage = My.Resources.Resources.Help_B_Not
        Me.cmdHelp.OffImage = My.Resources.Resources.Help_B_Off
        Me.cmdHelp.OnImage = My.Resources.Resources.Help_B_On
        Me.cmdHelp.OverImage = Nothing
        Me.cmdHelp.Size = New System.Drawing.Size(61, 12)
        Me.cmdHelp.TabIndex = 66
        Me.cmdHelp.TabStop = False
        '
        'cmdReset
        '
        Me.cmdReset.Location = New System.Drawing.Point(595, 2)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(122, 20)
        Me.cmdReset.TabIndex = 68
        Me.cmdReset.Text = "Port Reset"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'RobotArmProgram
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.RAP_BacImage2
        Me.ClientSize = New System.Drawing.Size(799, 543)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.chkSelectIf)
        Me.Controls.Add(Me.picRAO)
        Me.Controls.Add(Me.pnlFor)
        Me.Controls.Add(Me.pnlIf)
        Me.Controls.Add(Me.pnlMove)
        Me.Controls.Add(Me.cboUsbIo)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdStop)
        Me.Controls.Add(Me.cmdOpen)
        Me.Controls.Add(Me.cmdRun)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdImport)
        Me.Controls.Add(Me.cmdDel)
        Me.Controls.Add(Me.cmdEndIf)
        Me.Controls.Add(Me.chkLabel)
        Me.Controls.Add(Me.chkGOTO)
        Me.Controls.Add(Me.chkIF)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.chkFor)
        Me.Controls.Add(Me.chkMove)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdEnter)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.pnlList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "RobotArmProgram"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RobotArmProgram"
        Me.pnlList.ResumeLayout(False)
        CType(Me.picProgramList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFor.ResumeLayout(False)
        Me.pnlFor.PerformLayout()
        CType(Me.numKaisu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlMove.ResumeLayout(False)
        Me.pnlMove.PerformLayout()
        CType(Me.barBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barShoulder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numShoulder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barElbow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numElbow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barWrist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numWrist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barGripper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numGripper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlIf.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.cboUsbIo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRAO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdClear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdRun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdEndIf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGOTO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdEnter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

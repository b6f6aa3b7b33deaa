Partial Class PmotEasy
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PmotEasy))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.radLineOverride = New System.Windows.Forms.RadioButton
        Me.radLineEnd = New System.Windows.Forms.RadioButton
        Me.radLineAfter = New System.Windows.Forms.RadioButton
        Me.Pnl10Key = New System.Windows.Forms.Panel
        Me.cmdKey0 = New FenbeVio.PictureBoxButton
        Me.cmdKey3 = New FenbeVio.PictureBoxButton
        Me.cmdKey2 = New FenbeVio.PictureBoxButton
        Me.cmdKey1 = New FenbeVio.PictureBoxButton
        Me.cmdKey6 = New FenbeVio.PictureBoxButton
        Me.cmdKey5 = New FenbeVio.PictureBoxButton
        Me.cmdKey4 = New FenbeVio.PictureBoxButton
        Me.cmdKey9 = New FenbeVio.PictureBoxButton
        Me.cmdKey8 = New FenbeVio.PictureBoxButton
        Me.cmdKey7 = New FenbeVio.PictureBoxButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdEnd = New FenbeVio.PictureBoxButton
        Me.cmdEnter = New FenbeVio.PictureBoxButton
        Me.cmdElse = New FenbeVio.PictureBoxButton
        Me.cmdThen = New FenbeVio.PictureBoxButton
        Me.cmdIf = New FenbeVio.PictureBoxButton
        Me.cmdNext = New FenbeVio.PictureBoxButton
        Me.cmdLabel = New FenbeVio.PictureBoxButton
        Me.cmdRR = New FenbeVio.PictureBoxButton
        Me.cmdLR = New FenbeVio.PictureBoxButton
        Me.cmdRT = New FenbeVio.PictureBoxButton
        Me.cmdHI = New FenbeVio.PictureBoxButton
        Me.cmdLow = New FenbeVio.PictureBoxButton
        Me.cmdBuzz = New FenbeVio.PictureBoxButton
        Me.cmdStop = New FenbeVio.PictureBoxButton
        Me.cmdBK = New FenbeVio.PictureBoxButton
        Me.cmdFor = New FenbeVio.PictureBoxButton
        Me.cmdLT = New FenbeVio.PictureBoxButton
        Me.cmdFD = New FenbeVio.PictureBoxButton
        Me.lstList = New System.Windows.Forms.ListBox
        Me.lblRowInfo = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cboUsbIo = New System.Windows.Forms.NumericUpDown
        Me.lblUsbNo = New System.Windows.Forms.Label
        Me.cmdSimulation = New FenbeVio.PictureBoxButton
        Me.cmdSend = New FenbeVio.PictureBoxButton
        Me.cmdClose = New FenbeVio.PictureBoxButton
        Me.cmdSaveAs = New FenbeVio.PictureBoxButton
        Me.cmdSave = New FenbeVio.PictureBoxButton
        Me.cmdOpen = New FenbeVio.PictureBoxButton
        Me.cmdNew = New FenbeVio.PictureBoxButton
        Me.cmdDelete = New FenbeVio.PictureBoxButton
        Me.cmdPaste = New FenbeVio.PictureBoxButton
        Me.cmdCopy = New FenbeVio.PictureBoxButton
        Me.cmdCut = New FenbeVio.PictureBoxButton
        Me.cmdHelp = New FenbeVio.PictureBoxButton
        Me.Panel1.SuspendLayout()
        Me.Pnl10Key.SuspendLayout()
        CType(Me.cmdKey0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdKey3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdKey2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdKey1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdKey6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdKey5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdKey4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdKey9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdKey8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdKey7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.cmdEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdEnter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdElse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdThen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdIf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdRR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdLR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdRT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdHI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdLow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdBuzz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdStop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdBK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdFor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdLT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdFD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboUsbIo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdSimulation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdSend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdSaveAs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdPaste, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdCut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.radLineOverride)
        Me.Panel1.Controls.Add(Me.radLineEnd)
        Me.Panel1.Controls.Add(Me.radLineAfter)
        Me.Panel1.Location = New System.Drawing.Point(449, 243)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(143, 60)
        Me.Panel1.TabIndex = 19
        '
        'radLineOverride
        '
        Me.radLineOverride.AutoSize = True
        Me.radLineOverride.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radLineOverride.ForeColor = System.Drawing.Color.White
        Me.radLineOverride.Location = New System.Drawing.Point(3, 40)
        Me.radLineOverride.Name = "radLineOverride"
        Me.radLineOverride.Size = New System.Drawing.Size(108, 16)
        Me.radLineOverride.TabIndex = 2
        Me.radLineOverride.TabStop = True
        Me.radLineOverride.Text = "選んだ行に上書き"
        Me.radLineOverride.UseVisualStyleBackColor = True
        '
        'radLineEnd
        '
        Me.radLineEnd.AutoSize = True
        Me.radLineEnd.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radLineEnd.ForeColor = System.Drawing.Color.White
        Me.radLineEnd.Location = New System.Drawing.Point(3, 3)
        Me.radLineEnd.Name = "radLineEnd"
        Me.radLineEnd.Size = New System.Drawing.Size(102, 16)
        Me.radLineEnd.TabIndex = 0
        Me.radLineEnd.TabStop = True
        Me.radLineEnd.Text = "最後の行に追加"
        Me.radLineEnd.UseVisualStyleBackColor = True
        '
        'radLineAfter
        '
        Me.radLineAfter.AutoSize = True
        Me.radLineAfter.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.radLineAfter.ForeColor = System.Drawing.Color.White
        Me.radLineAfter.Location = New System.Drawing.Point(3, 22)
        Me.radLineAfter.Name = "radLineAfter"
        Me.radLineAfter.Size = New System.Drawing.Size(121, 16)
        Me.radLineAfter.TabIndex = 1
        Me.radLineAfter.TabStop = True
        Me.radLineAfter.Text = "選んだ行の前に挿入"
        Me.radLineAfter.UseVisualStyleBackColor = True
        '
        'Pnl10Key
        '
        Me.Pnl10Key.BackColor = System.Drawing.Color.Transparent
        Me.Pnl10Key.Controls.Add(Me.cmdKey0)
        Me.Pnl10Key.Controls.Add(Me.cmdKey3)
        Me.Pnl10Key.Controls.Add(Me.cmdKey2)
        Me.Pnl10Key.Controls.Add(Me.cmdKey1)
        Me.Pnl10Key.Controls.Add(Me.cmdKey6)
        Me.Pnl10Key.Controls.Add(Me.cmdKey5)
        Me.Pnl10Key.Controls.Add(Me.cmdKey4)
        Me.Pnl10Key.Controls.Add(Me.cmdKey9)
        Me.Pnl10Key.Controls.Add(Me.cmdKey8)
        Me.Pnl10Key.Controls.Add(Me.cmdKey7)
        Me.Pnl10Key.Location = New System.Drawing.Point(447, 413)
        Me.Pnl10Key.Name = "Pnl10Key"
        Me.Pnl10Key.Size = New System.Drawing.Size(146, 120)
        Me.Pnl10Key.TabIndex = 27
        '
        'cmdKey0
        '
        Me.cmdKey0.BackgroundImage = My.Resources.Resources.PMP_10Key0_Off
        Me.cmdKey0.Location = New System.Drawing.Point(54, 89)
        Me.cmdKey0.Name = "cmdKey0"
        Me.cmdKey0.NoEnabled = False
        Me.cmdKey0.NoEnabledImage = My.Resources.Resources.PMP_10Key0_Not
        Me.cmdKey0.OffImage = My.Resources.Resources.PMP_10Key0_Off
        Me.cmdKey0.OnImage = My.Resources.Resources.PMP_10Key0_On
        Me.cmdKey0.OverImage = Nothing
        Me.cmdKey0.Size = New System.Drawing.Size(38, 27)
        Me.cmdKey0.TabIndex = 9
        Me.cmdKey0.TabStop = False
        '
        'cmdKey3
        '
        Me.cmdKey3.BackgroundImage = My.Resources.Resources.PMP_10Key3_Off
        Me.cmdKey3.Location = New System.Drawing.Point(100, 60)
        Me.cmdKey3.Name = "cmdKey3"
        Me.cmdKey3.NoEnabled = False
        Me.cmdKey3.NoEnabledImage = My.Resources.Resources.PMP_10Key3_Not
        Me.cmdKey3.OffImage = My.Resources.Resources.PMP_10Key3_Off
        Me.cmdKey3.OnImage = My.Resources.Resources.PMP_10Key3_On
        Me.cmdKey3.OverImage = Nothing
        Me.cmdKey3.Size = New System.Drawing.Size(38, 27)
        Me.cmdKey3.TabIndex = 8
        Me.cmdKey3.TabStop = False
        '
        'cmdKey2
        '
        Me.cmdKey2.BackgroundImage = My.Resources.Resources.PMP_10Key2_Off
        Me.cmdKey2.Location = New System.Drawing.Point(54, 60)
        Me.cmdKey2.Name = "cmdKey2"
        Me.cmdKey2.NoEnabled = False
        Me.cmdKey2.NoEnabledImage = My.Resources.Resources.PMP_10Key2_Not
        Me.cmdKey2.OffImage = My.Resources.Resources.PMP_10Key2_Off
        Me.cmdKey2.OnImage = My.Resources.Resources.PMP_10Key2_On
        Me.cmdKey2.OverImage = Nothing
        Me.cmdKey2.Size = New System.Drawing.Size(38, 27)
        Me.cmdKey2.TabIndex = 7
        Me.cmdKey2.TabStop = False
        '
        'cmdKey1
        '
        Me.cmdKey1.BackgroundImage = My.Resources.Resources.PMP_10Key1_Off
        Me.cmdKey1.Location = New System.Drawing.Point(8, 60)
        Me.cmdKey1.Name = "cmdKey1"
        Me.cmdKey1.NoEnabled = False
        Me.cmdKey1.NoEnabledImage = My.Resources.Resources.PMP_10Key1_Not
        Me.cmdKey1.OffImage = My.Resources.Resources.PMP_10Key1_Off
        Me.cmdKey1.OnImage = My.Resources.Resources.PMP_10Key1_On
        Me.cmdKey1.OverImage = Nothing
        Me.cmdKey1.Size = New System.Drawing.Size(38, 27)
        Me.cmdKey1.TabIndex = 6
        Me.cmdKey1.TabStop = False
        '
        'cmdKey6
        '
        Me.cmdKey6.BackgroundImage = My.Resources.Resources.PMP_10Key6_Off
        Me.cmdKey6.Location = New System.Drawing.Point(100, 31)
        Me.cmdKey6.Name = "cmdKey6"
        Me.cmdKey6.NoEnabled = False
        Me.cmdKey6.NoEnabledImage = My.Resources.Resources.PMP_10Key6_Not
        Me.cmdKey6.OffImage = My.Resources.Resources.PMP_10Key6_Off
        Me.cmdKey6.OnImage = My.Resources.Resources.PMP_10Key6_On
        Me.cmdKey6.OverImage = Nothing
        Me.cmdKey6.Size = New System.Drawing.Size(38, 27)
        Me.cmdKey6.TabIndex = 5
        Me.cmdKey6.TabStop = False
        '
        'cmdKey5
        '
        Me.cmdKey5.BackgroundImage = My.Resources.Resources.PMP_10Key5_Off
        Me.cmdKey5.Location = New System.Drawing.Point(54, 31)
        Me.cmdKey5.Name = "cmdKey5"
        Me.cmdKey5.NoEnabled = False
        Me.cmdKey5.NoEnabledImage = My.Resources.Resources.PMP_10Key5_Not
        Me.cmdKey5.OffImage = My.Resources.Resources.PMP_10Key5_Off
        Me.cmdKey5.OnImage = My.Resources.Resources.PMP_10Key5_On
        Me.cmdKey5.OverImage = Nothing
        Me.cmdKey5.Size = New System.Drawing.Size(38, 27)
        Me.cmdKey5.TabIndex = 4
        Me.cmdKey5.TabStop = False
        '
        'cmdKey4
        '
        Me.cmdKey4.BackgroundImage = My.Resources.Resources.PMP_10Key4_Off
        Me.cmdKey4.Location = New System.Drawing.Point(8, 31)
        Me.cmdKey4.Name = "cmdKey4"
        Me.cmdKey4.NoEnabled = False
        Me.cmdKey4.NoEnabledImage = My.Resources.Resources.PMP_10Key4_Not
        Me.cmdKey4.OffImage = My.Resources.Resources.PMP_10Key4_Off
        Me.cmdKey4.OnImage = My.Resources.Resources.PMP_10Key4_On
        Me.cmdKey4.OverImage = Nothing
        Me.cmdKey4.Size = New System.Drawing.Size(38, 27)
        Me.cmdKey4.TabIndex = 3
        Me.cmdKey4.TabStop = False
        '
        'cmdKey9
        '
        Me.cmdKey9.BackgroundImage = My.Resources.Resources.PMP_10Key9_Off
        Me.cmdKey9.Location = New System.Drawing.Point(100, 2)
        Me.cmdKey9.Name = "cmdKey9"
        Me.cmdKey9.NoEnabled = False
        Me.cmdKey9.NoEnabledImage = My.Resources.Resources.PMP_10Key9_Not
        Me.cmdKey9.OffImage = My.Resources.Resources.PMP_10Key9_Off
        Me.cmdKey9.OnImage = My.Resources.Resources.PMP_10Key9_On
        Me.cmdKey9.OverImage = Nothing
        Me.cmdKey9.Size = New System.Drawing.Size(38, 27)
        Me.cmdKey9.TabIndex = 2
        Me.cmdKey9.TabStop = False
        '
        'cmdKey8
        '
        Me.cmdKey8.BackgroundImage = My.Resources.Resources.PMP_10Key8_Off
        Me.cmdKey8.Location = New System.Drawing.Point(54, 2)
        Me.cmdKey8.Name = "cmdKey8"
        Me.cmdKey8.NoEnabled = False
        Me.cmdKey8.NoEnabledImage = My.Resources.Resources.PMP_10Key8_Not
        Me.cmdKey8.OffImage = My.Resources.Resources.PMP_10Key8_Off
        Me.cmdKey8.OnImage = My.Resources.Resources.PMP_10Key8_On
        Me.cmdKey8.OverImage = Nothing
        Me.cmdKey8.Size = New System.Drawing.Size(38, 27)
        Me.cmdKey8.TabIndex = 1
        Me.cmdKey8.TabStop = False
        '
        'cmdKey7
        '
        Me.cmdKey7.BackgroundImage = My.Resources.Resources.PMP_10Key7_Off
        Me.cmdKey7.Location = New System.Drawing.Point(8, 2)
        Me.cmdKey7.Name = "cmdKey7"
        Me.cmdKey7.NoEnabled = False
        Me.cmdKey7.NoEnabledImage = My.Resources.Resources.PMP_10Key7_Not
        Me.cmdKey7.OffImage = My.Resources.Resources.PMP_10Key7_Off
        Me.cmdKey7.OnImage = My.Resources.Resources.PMP_10Key7_On
        Me.cmdKey7.OverImage = Nothing
        Me.cmdKey7.Size = New System.Drawing.Size(38, 27)
        Me.cmdKey7.TabIndex = 0
        Me.cmdKey7.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.cmdEnd)
        Me.Panel2.Controls.Add(Me.cmdEnter)
        Me.Panel2.Controls.Add(Me.cmdElse)
        Me.Panel2.Controls.Add(Me.cmdThen)
        Me.Panel2.Controls.Add(Me.cmdIf)
        Me.Panel2.Controls.Add(Me.cmdNext)
        Me.Panel2.Controls.Add(Me.cmdLabel)
        Me.Panel2.Controls.Add(Me.cmdRR)
        Me.Panel2.Controls.Add(Me.cmdLR)
        Me.Panel2.Controls.Add(Me.cmdRT)
        Me.Panel2.Controls.Add(Me.cmdHI)
        Me.Panel2.Controls.Add(Me.cmdLow)
        Me.Panel2.Controls.Add(Me.cmdBuzz)
        Me.Panel2.Controls.Add(Me.cmdStop)
        Me.Panel2.Controls.Add(Me.cmdBK)
        Me.Panel2.Controls.Add(Me.cmdFor)
        Me.Panel2.Controls.Add(Me.cmdLT)
        Me.Panel2.Controls.Add(Me.cmdFD)
        Me.Panel2.Location = New System.Drawing.Point(12, 405)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(352, 136)
        Me.Panel2.TabIndex = 28
        '
        'cmdEnd
        '
        Me.cmdEnd.BackgroundImage = My.Resources.Resources.PMP_Pro_End_Off
        Me.cmdEnd.Location = New System.Drawing.Point(294, 48)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.NoEnabled = False
        Me.cmdEnd.NoEnabledImage = My.Resources.Resources.PMP_Pro_End_Not
        Me.cmdEnd.OffImage = My.Resources.Resources.PMP_Pro_End_Off
        Me.cmdEnd.OnImage = My.Resources.Resources.PMP_Pro_End_On
        Me.cmdEnd.OverImage = Nothing
        Me.cmdEnd.Size = New System.Drawing.Size(54, 40)
        Me.cmdEnd.TabIndex = 18
        Me.cmdEnd.TabStop = False
        '
        'cmdEnter
        '
        Me.cmdEnter.BackgroundImage = My.Resources.Resources.PMP_Pro_Enter_Off
        Me.cmdEnter.Location = New System.Drawing.Point(294, 92)
        Me.cmdEnter.Name = "cmdEnter"
        Me.cmdEnter.NoEnabled = False
        Me.cmdEnter.NoEnabledImage = My.Resources.Resources.PMP_Pro_Enter_Not
        Me.cmdEnter.OffImage = My.Resources.Resources.PMP_Pro_Enter_Off
        Me.cmdEnter.OnImage = My.Resources.Resources.PMP_Pro_Enter_On
        Me.cmdEnter.OverImage = Nothing
        Me.cmdEnter.Size = New System.Drawing.Size(54, 40)
        Me.cmdEnter.TabIndex = 17
        Me.cmdEnter.TabStop = False
        '
        'cmdElse
        '
        Me.cmdElse.BackgroundImage = My.Resources.Resources.PMP_Pro_Else_Off
        Me.cmdElse.Location = New System.Drawing.Point(236, 92)
        Me.cmdElse.Name = "cmdElse"
        Me.cmdElse.NoEnabled = False
        Me.cmdElse.NoEnabledImage = My.Resources.Resources.PMP_Pro_Else_Not
        Me.cmdElse.OffImage = My.Resources.Resources.PMP_Pro_Else_Off
        Me.cmdElse.OnImage = My.Resources.Resources.PMP_Pro_Else_On
        Me.cmdElse.OverImage = Nothing
        Me.cmdElse.Size = New System.Drawing.Size(54, 40)
        Me.cmdElse.TabIndex = 16
        Me.cmdElse.TabStop = False
        '
        'cmdThen
        '
        Me.cmdThen.BackgroundImage = My.Resources.Resources.PMP_Pro_Then_Off
        Me.cmdThen.Location = New System.Drawing.Point(178, 92)
        Me.cmdThen.Name = "cmdThen"
        Me.cmdThen.NoEnabled = False
        Me.cmdThen.NoEnabledImage = My.Resources.Resources.PMP_Pro_Then_Not
        Me.cmdThen.OffImage = My.Resources.Resources.PMP_Pro_Then_Off
        Me.cmdThen.OnImage = My.Resources.Resources.PMP_Pro_Then_On
        Me.cmdThen.OverImage = Nothing
        Me.cmdThen.Size = New System.Drawing.Size(54, 40)
        Me.cmdThen.TabIndex = 15
        Me.cmdThen.TabStop = False
        '
        'cmdIf
        '
        Me.cmdIf.BackgroundImage = My.Resources.Resources.PMP_Pro_If_Off
        Me.cmdIf.Location = New System.Drawing.Point(120, 92)
        Me.cmdIf.Name = "cmdIf"
        Me.cmdIf.NoEnabled = False
        Me.cmdIf.NoEnabledImage = My.Resources.Resources.PMP_Pro_If_Not
        Me.cmdIf.OffImage = My.Resources.Resources.PMP_Pro_If_Off
        Me.cmdIf.OnImage = My.Resources.Resources.PMP_Pro_If_On
        Me.cmdIf.OverImage = Nothing
        Me.cmdIf.Size = New System.Drawing.Size(54, 40)
        Me.cmdIf.TabIndex = 14
        Me.cmdIf.TabStop = False
        '
        'cmdNext
        '
        Me.cmdNext.BackgroundImage = My.Resources.Resources.PMP_Pro_Next_Off
        Me.cmdNext.Location = New System.Drawing.Point(62, 92)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.NoEnabled = False
        Me.cmdNext.NoEnabledImage = My.Resources.Resources.PMP_Pro_Next_Not
        Me.cmdNext.OffImage = My.Resources.Resources.PMP_Pro_Next_Off
        Me.cmdNext.OnImage = My.Resources.Resources.PMP_Pro_Next_On
        Me.cmdNext.OverImage = Nothing
        Me.cmdNext.Size = New System.Drawing.Size(54, 40)
        Me.cmdNext.TabIndex = 13
        Me.cmdNext.TabStop = False
        '
        'cmdLabel
        '
        Me.cmdLabel.BackgroundImage = My.Resources.Resources.PMP_Pro_Label_Off
        Me.cmdLabel.Location = New System.Drawing.Point(236, 48)
        Me.cmdLabel.Name = "cmdLabel"
        Me.cmdLabel.NoEnabled = False
        Me.cmdLabel.NoEnabledImage = My.Resources.Resources.PMP_Pro_Label_Not
        Me.cmdLabel.OffImage = My.Resources.Resources.PMP_Pro_Label_Off
        Me.cmdLabel.OnImage = My.Resources.Resources.PMP_Pro_Label_On
        Me.cmdLabel.OverImage = Nothing
        Me.cmdLabel.Size = New System.Drawing.Size(54, 40)
        Me.cmdLabel.TabIndex = 11
        Me.cmdLabel.TabStop = False
        '
        'cmdRR
        '
        Me.cmdRR.BackgroundImage = My.Resources.Resources.PMP_Pro_Rr_Off
        Me.cmdRR.Location = New System.Drawing.Point(178, 48)
        Me.cmdRR.Name = "cmdRR"
        Me.cmdRR.NoEnabled = False
        Me.cmdRR.NoEnabledImage = My.Resources.Resources.PMP_Pro_Rr_Not
        Me.cmdRR.OffImage = My.Resources.Resources.PMP_Pro_Rr_Off
        Me.cmdRR.OnImage = My.Resources.Resources.PMP_Pro_Rr_On
        Me.cmdRR.OverImage = Nothing
        Me.cmdRR.Size = New System.Drawing.Size(54, 40)
        Me.cmdRR.TabIndex = 10
        Me.cmdRR.TabStop = False
        '
        'cmdLR
        '
        Me.cmdLR.BackgroundImage = My.Resources.Resources.PMP_Pro_Lr_Off
        Me.cmdLR.Location = New System.Drawing.Point(120, 48)
        Me.cmdLR.Name = "cmdLR"
        Me.cmdLR.NoEnabled = False
        Me.cmdLR.NoEnabledImage = My.Resources.Resources.PMP_Pro_Lr_Not
        Me.cmdLR.OffImage = My.Resources.Resources.PMP_Pro_Lr_Off
        Me.cmdLR.OnImage = My.Resources.Resources.PMP_Pro_Lr_On
        Me.cmdLR.OverImage = Nothing
        Me.cmdLR.Size = New System.Drawing.Size(54, 40)
        Me.cmdLR.TabIndex = 9
        Me.cmdLR.TabStop = False
        '
        'cmdRT
        '
        Me.cmdRT.BackgroundImage = My.Resources.Resources.PMP_Pro_Rt_Off
        Me.cmdRT.Location = New System.Drawing.Point(62, 48)
        Me.cmdRT.Name = "cmdRT"
        Me.cmdRT.NoEnabled = False
        Me.cmdRT.NoEnabledImage = My.Resources.Resources.PMP_Pro_Rt_Not
        Me.cmdRT.OffImage = My.Resources.Resources.PMP_Pro_Rt_Off
        Me.cmdRT.OnImage = My.Resources.Resources.PMP_Pro_Rt_On
        Me.cmdRT.OverImage = Nothing
        Me.cmdRT.Size = New System.Drawing.Size(54, 40)
        Me.cmdRT.TabIndex = 8
        Me.cmdRT.TabStop = False
        '
        'cmdHI
        '
        Me.cmdHI.BackgroundImage = My.Resources.Resources.PMP_Pro_Hi_Off
        Me.cmdHI.Location = New System.Drawing.Point(294, 4)
        Me.cmdHI.Name = "cmdHI"
        Me.cmdHI.NoEnabled = False
        Me.cmdHI.NoEnabledImage = My.Resources.Resources.PMP_Pro_Hi_Not
        Me.cmdHI.OffImage = My.Resources.Resources.PMP_Pro_Hi_Off
        Me.cmdHI.OnImage = My.Resources.Resources.PMP_Pro_Hi_On
        Me.cmdHI.OverImage = Nothing
        Me.cmdHI.Size = New System.Drawing.Size(54, 40)
        Me.cmdHI.TabIndex = 7
        Me.cmdHI.TabStop = False
        '
        'cmdLow
        '
        Me.cmdLow.BackgroundImage = My.Resources.Resources.PMP_Pro_Low_Off
        Me.cmdLow.Location = New System.Drawing.Point(236, 4)
        Me.cmdLow.Name = "cmdLow"
        Me.cmdLow.NoEnabled = False
        Me.cmdLow.NoEnabledImage = My.Resources.Resources.PMP_Pro_Low_Not
        Me.cmdLow.OffImage = My.Resources.Resources.PMP_Pro_Low_Off
        Me.cmdLow.OnImage = My.Resources.Resources.PMP_Pro_Low_On
        Me.cmdLow.OverImage = Nothing
        Me.cmdLow.Size = New System.Drawing.Size(54, 40)
        Me.cmdLow.TabIndex = 6
        Me.cmdLow.TabStop = False
        '
        'cmdBuzz
        '
        Me.cmdBuzz.BackgroundImage = My.Resources.Resources.PMP_Pro_Buzz_Off
        Me.cmdBuzz.Location = New System.Drawing.Point(178, 4)
        Me.cmdBuzz.Name = "cmdBuzz"
        Me.cmdBuzz.NoEnabled = False
        Me.cmdBuzz.NoEnabledImage = My.Resources.Resources.PMP_Pro_Buzz_Not
        Me.cmdBuzz.OffImage = My.Resources.Resources.PMP_Pro_Buzz_Off
        Me.cmdBuzz.OnImage = My.Resources.Resources.PMP_Pro_Buzz_On
        Me.cmdBuzz.OverImage = Nothing
        Me.cmdBuzz.Size = New System.Drawing.Size(54, 40)
        Me.cmdBuzz.TabIndex = 5
        Me.cmdBuzz.TabStop = False
        '
        'cmdStop
        '
        Me.cmdStop.BackgroundImage = My.Resources.Resources.PMP_Pro_Stop_Off
        Me.cmdStop.Location = New System.Drawing.Point(120, 4)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.NoEnabled = False
        Me.cmdStop.NoEnabledImage = My.Resources.Resources.PMP_Pro_Stop_Not
        Me.cmdStop.OffImage = My.Resources.Resources.PMP_Pro_Stop_Off
        Me.cmdStop.OnImage = My.Resources.Resources.PMP_Pro_Stop_On
        Me.cmdStop.OverImage = Nothing
        Me.cmdStop.Size = New System.Drawing.Size(54, 40)
        Me.cmdStop.TabIndex = 4
        Me.cmdStop.TabStop = False
        '
        'cmdBK
        '
        Me.cmdBK.BackgroundImage = My.Resources.Resources.PMP_Pro_Bk_Off
        Me.cmdBK.Location = New System.Drawing.Point(62, 4)
        Me.cmdBK.Name = "cmdBK"
        Me.cmdBK.NoEnabled = False
        Me.cmdBK.NoEnabledImage = My.Resources.Resources.PMP_Pro_Bk_Not
        Me.cmdBK.OffImage = My.Resources.Resources.PMP_Pro_Bk_Off
        Me.cmdBK.OnImage = My.Resources.Resources.PMP_Pro_Bk_On
        Me.cmdBK.OverImage = Nothing
        Me.cmdBK.Size = New System.Drawing.Size(54, 40)
        Me.cmdBK.TabIndex = 3
        Me.cmdBK.TabStop = False
        '
        'cmdFor
        '
        Me.cmdFor.BackgroundImage = My.Resources.Resources.PMP_Pro_For_Off
        Me.cmdFor.Location = New System.Drawing.Point(4, 92)
        Me.cmdFor.Name = "cmdFor"
        Me.cmdFor.NoEnabled = False
        Me.cmdFor.NoEnabledImage = My.Resources.Resources.PMP_Pro_For_Not
        Me.cmdFor.OffImage = My.Resources.Resources.PMP_Pro_For_Off
        Me.cmdFor.OnImage = My.Resources.Resources.PMP_Pro_For_On
        Me.cmdFor.OverImage = Nothing
        Me.cmdFor.Size = New System.Drawing.Size(54, 40)
        Me.cmdFor.TabIndex = 2
        Me.cmdFor.TabStop = False
        '
        'cmdLT
        '
        Me.cmdLT.BackgroundImage = My.Resources.Resources.PMP_Pro_Lt_Off
        Me.cmdLT.Location = New System.Drawing.Point(4, 48)
        Me.cmdLT.Name = "cmdLT"
        Me.cmdLT.NoEnabled = False
        Me.cmdLT.NoEnabledImage = My.Resources.Resources.PMP_Pro_Lt_Not
        Me.cmdLT.OffImage = My.Resources.Resources.PMP_Pro_Lt_Off
        Me.cmdLT.OnImage = My.Resources.Resources.PMP_Pro_Lt_On
        Me.cmdLT.OverImage = Nothing
        Me.cmdLT.Size = New System.Drawing.Size(54, 40)
        Me.cmdLT.TabIndex = 1
        Me.cmdLT.TabStop = False
        '
        'cmdFD
        '
        Me.cmdFD.BackgroundImage = My.Resources.Resources.PMP_Pro_Fd_Off
        Me.cmdFD.Location = New System.Drawing.Point(4, 4)
        Me.cmdFD.Name = "cmdFD"
        Me.cmdFD.NoEnabled = False
        Me.cmdFD.NoEnabledImage = My.Resources.Resources.PMP_Pro_Fd_Not
        Me.cmdFD.OffImage = My.Resources.Resources.PMP_Pro_Fd_Off
        Me.cmdFD.OnImage = My.Resources.Resources.PMP_Pro_Fd_On
        Me.cmdFD.OverImage = Nothing
        Me.cmdFD.Size = New System.Drawing.Size(54, 40)
        Me.cmdFD.TabIndex = 0
        Me.cmdFD.TabStop = False
        '
        'lstList
        '
        Me.lstList.BackColor = System.Drawing.SystemColors.Window
        Me.lstList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstList.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lstList.FormattingEnabled = True
        Me.lstList.ItemHeight = 16
        Me.lstList.Location = New System.Drawing.Point(24, 54)
        Me.lstList.Name = "lstList"
        Me.lstList.ScrollAlwaysVisible = True
        Me.lstList.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstList.Size = New System.Drawing.Size(336, 288)
        Me.lstList.TabIndex = 29
        '
        'lblRowInfo
        '
        Me.lblRowInfo.AutoEllipsis = True
        Me.lblRowInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblRowInfo.Location = New System.Drawing.Point(26, 358)
        Me.lblRowInfo.Name = "lblRowInfo"
        Me.lblRowInfo.Size = New System.Drawing.Size(330, 15)
        Me.lblRowInfo.TabIndex = 30
        '
        'txtTitle
        '
        Me.txtTitle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTitle.Location = New System.Drawing.Point(516, 32)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(256, 12)
        Me.txtTitle.TabIndex = 31
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'cboUsbIo
        '
        Me.cboUsbIo.Location = New System.Drawing.Point(553, 323)
        Me.cboUsbIo.Name = "cboUsbIo"
        Me.cboUsbIo.Size = New System.Drawing.Size(39, 19)
        Me.cboUsbIo.TabIndex = 39
        '
        'lblUsbNo
        '
        Me.lblUsbNo.AutoSize = True
        Me.lblUsbNo.BackColor = System.Drawing.Color.Transparent
        Me.lblUsbNo.Location = New System.Drawing.Point(502, 328)
        Me.lblUsbNo.Name = "lblUsbNo"
        Me.lblUsbNo.Size = New System.Drawing.Size(46, 12)
        Me.lblUsbNo.TabIndex = 40
        Me.lblUsbNo.Text = "USB No"
        '
        'cmdSimulation
        '
        Me.cmdSimulation.BackgroundImage = My.Resources.Resources.PMP_B_Simulation_Off
        Me.cmdSimulation.Location = New System.Drawing.Point(666, 435)
        Me.cmdSimulation.Name = "cmdSimulation"
        Me.cmdSimulation.NoEnabled = False
        Me.cmdSimulation.NoEnabledImage = My.Resources.Resources.PMP_B_Simulation_Not
        Me.cmdSimulation.OffImage = My.Resources.Resources.PMP_B_Simulation_Off
        Me.cmdSimulation.OnImage = My.Resources.Resources.PMP_B_Simulation_On
        Me.cmdSimulation.OverImage = Nothing
        Me.cmdSimulation.Size = New System.Drawing.Size(97, 84)
        Me.cmdSimulation.TabIndex = 26
        Me.cmdSimulation.TabStop = False
        '
        'cmdSend
        '
        Me.cmdSend.BackgroundImage = My.Resources.Resources.PMP_B_Send_Off
        Me.cmdSend.Location = New System.Drawing.Point(620, 268)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.NoEnabled = False
        Me.cmdSend.NoEnabledImage = My.Resources.Resources.PMP_B_Send_Not
        Me.cmdSend.OffImage = My.Resources.Resources.PMP_B_Send_Off
        Me.cmdSend.OnImage = My.Resources.Resources.PMP_B_Send_On
        Me.cmdSend.OverImage = Nothing
        Me.cmdSend.Size = New System.Drawing.Size(143, 40)
        Me.cmdSend.TabIndex = 25
        Me.cmdSend.TabStop = False
        '
        'cmdClose
        '
        Me.cmdClose.BackgroundImage = My.Resources.Resources.PMP_B_Close_Off
        Me.cmdClose.Location = New System.Drawing.Point(620, 231)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.NoEnabled = False
        Me.cmdClose.NoEnabledImage = My.Resources.Resources.PMP_B_Close_Not
        Me.cmdClose.OffImage = My.Resources.Resources.PMP_B_Close_Off
        Me.cmdClose.OnImage = My.Resources.Resources.PMP_B_Close_On
        Me.cmdClose.OverImage = Nothing
        Me.cmdClose.Size = New System.Drawing.Size(143, 30)
        Me.cmdClose.TabIndex = 24
        Me.cmdClose.TabStop = False
        '
        'cmdSaveAs
        '
        Me.cmdSaveAs.BackgroundImage = My.Resources.Resources.PMP_B_SaveAs_Off
        Me.cmdSaveAs.Location = New System.Drawing.Point(620, 194)
        Me.cmdSaveAs.Name = "cmdSaveAs"
        Me.cmdSaveAs.NoEnabled = False
        Me.cmdSaveAs.NoEnabledImage = My.Resources.Resources.PMP_B_SaveAs_Not
        Me.cmdSaveAs.OffImage = My.Resources.Resources.PMP_B_SaveAs_Off
        Me.cmdSaveAs.OnImage = My.Resources.Resources.PMP_B_SaveAs_On
        Me.cmdSaveAs.OverImage = Nothing
        Me.cmdSaveAs.Size = New System.Drawing.Size(143, 30)
        Me.cmdSaveAs.TabIndex = 23
        Me.cmdSaveAs.TabStop = False
        '
        'cmdSave
        '
        Me.cmdSave.BackgroundImage = My.Resources.Resources.PMP_B_Save_Off
        Me.cmdSave.Location = New System.Drawing.Point(620, 158)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.NoEnabled = False
        Me.cmdSave.NoEnabledImage = My.Resources.Resources.PMP_B_Save_Not
        Me.cmdSave.OffImage = My.Resources.Resources.PMP_B_Save_Off
        Me.cmdSave.OnImage = My.Resources.Resources.PMP_B_Save_On
        Me.cmdSave.OverImage = Nothing
        Me.cmdSave.Size = New System.Drawing.Size(143, 30)
        Me.cmdSave.TabIndex = 22
        Me.cmdSave.TabStop = False
        '
        'cmdOpen
        '
        Me.cmdOpen.BackgroundImage = My.Resources.Resources.PMP_B_Open_Off
        Me.cmdOpen.Location = New System.Drawing.Point(620, 123)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.NoEnabled = False
        Me.cmdOpen.NoEnabledImage = My.Resources.Resources.PMP_B_Open_Not
        Me.cmdOpen.OffImage = My.Resources.Resources.PMP_B_Open_Off
        Me.cmdOpen.OnImage = My.Resources.Resources.PMP_B_Open_On
        Me.cmdOpen.OverImage = Nothing
        Me.cmdOpen.Size = New System.Drawing.Size(143, 30)
        Me.cmdOpen.TabIndex = 21
        Me.cmdOpen.TabStop = False
        '
        'cmdNew
        '
        Me.cmdNew.BackgroundImage = My.Resources.Resources.PMP_B_New_Off
        Me.cmdNew.Location = New System.Drawing.Point(620, 86)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.NoEnabled = False
        Me.cmdNew.NoEnabledImage = My.Resources.Resources.PMP_B_New_Not
        Me.cmdNew.OffImage = My.Resources.Resources.PMP_B_New_Off
        Me.cmdNew.OnImage = My.Resources.Resources.PMP_B_New_On
        Me.cmdNew.OverImage = Nothing
        Me.cmdNew.Size = New System.Drawing.Size(143, 30)
        Me.cmdNew.TabIndex = 20
        Me.cmdNew.TabStop = False
        '
        'cmdDelete
        '
        Me.cmdDelete.BackgroundImage = My.Resources.Resources.PMP_B_Delete_Off
        Me.cmdDelete.Location = New System.Drawing.Point(449, 194)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.NoEnabled = False
        Me.cmdDelete.NoEnabledImage = My.Resources.Resources.PMP_B_Delete_Not
        Me.cmdDelete.OffImage = My.Resources.Resources.PMP_B_Delete_Off
        Me.cmdDelete.OnImage = My.Resources.Resources.PMP_B_Delete_On
        Me.cmdDelete.OverImage = Nothing
        Me.cmdDelete.Size = New System.Drawing.Size(143, 30)
        Me.cmdDelete.TabIndex = 3
        Me.cmdDelete.TabStop = False
        '
        'cmdPaste
        '
        Me.cmdPaste.BackgroundImage = My.Resources.Resources.PMP_B_Paste_Off
        Me.cmdPaste.Location = New System.Drawing.Point(449, 158)
        Me.cmdPaste.Name = "cmdPaste"
        Me.cmdPaste.NoEnabled = False
        Me.cmdPaste.NoEnabledImage = My.Resources.Resources.PMP_B_Paste_Not
        Me.cmdPaste.OffImage = My.Resources.Resources.PMP_B_Paste_Off
        Me.cmdPaste.OnImage = My.Resources.Resources.PMP_B_Paste_On
        Me.cmdPaste.OverImage = Nothing
        Me.cmdPaste.Size = New System.Drawing.Size(143, 30)
        Me.cmdPaste.TabIndex = 2
        Me.cmdPaste.TabStop = False
        '
        'cmdCopy
        '
        Me.cmdCopy.BackgroundImage = My.Resources.Resources.PMP_B_Copy_Off
        Me.cmdCopy.Location = New System.Drawing.Point(449, 122)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.NoEnabled = False
        Me.cmdCopy.NoEnabledImage = My.Resources.Resources.PMP_B_Copy_Not
        Me.cmdCopy.OffImage = My.Resources.Resources.PMP_B_Copy_Off
        Me.cmdCopy.OnImage = My.Resources.Resources.PMP_B_Copy_On
        Me.cmdCopy.OverImage = Nothing
        Me.cmdCopy.Size = New System.Drawing.Size(143, 30)
        Me.cmdCopy.TabIndex = 1
        Me.cmdCopy.TabStop = False
        '
        'cmdCut
        '
        Me.cmdCut.BackgroundImage = My.Resources.Resources.PMP_B_Cut_Off
        Me.cmdCut.Location = New System.Drawing.Point(449, 86)
        Me.cmdCut.Name = "cmdCut"
        Me.cmdCut.NoEnabled = False
        Me.cmdCut.NoEnabledImage = My.Resources.Resources.PMP_B_Cut_Not
        Me.cmdCut.OffImage = My.Resources.Resources.PMP_B_Cut_Off
        Me.cmdCut.OnImage = My.Resources.Resources.PMP_B_Cut_On
        Me.cmdCut.OverImage = Nothing
        Me.cmdCut.Size = New System.Drawing.Size(143, 30)
        Me.cmdCut.TabIndex = 0
        Me.cmdCut.TabStop = False
        '
        'cmdHelp
        '
        Me.cmdHelp.BackgroundImage = My.Resources.Resources.Help_B_Off
        Me.cmdHelp.Location = New System.Drawing.Point(719, 3)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.NoEnabled = False
        Me.cmdHelp.NoEnabledImage = My.Resources.Resources.Help_B_Not
        Me.cmdHelp.OffImage = My.Resources.Resources.Help_B_Off
        Me.cmdHelp.OnImage = My.Resources.Resources.Help_B_On
        Me.cmdHelp.OverImage = Nothing
        Me.cmdHelp.Size = New System.Drawing.Size(61, 12)
        Me.cmdHelp.TabIndex = 41
        Me.cmdHelp.TabStop = False
        '
        'PmotEasy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.PMP_BacImage
        Me.ClientSize = New System.Drawing.Size(792, 545)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.lblUsbNo)
        Me.Controls.Add(Me.cboUsbIo)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.lblRowInfo)
        Me.Controls.Add(Me.lstList)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Pnl10Key)
        Me.Controls.Add(Me.cmdSimulation)
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSaveAs)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdOpen)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdPaste)
        Me.Controls.Add(Me.cmdCopy)
        Me.Controls.Add(Me.cmdCut)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "PmotEasy"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PmotEasy"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Pnl10Key.ResumeLayout(False)
        CType(Me.cmdKey0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdKey3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdKey2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdKey1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdKey6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdKey5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdKey4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdKey9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdKey8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdKey7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.cmdEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdEnter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdElse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdThen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdIf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdRR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdLR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdRT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdHI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdLow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdBuzz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdStop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdBK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdFor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdLT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdFD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUsbIo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdSimulation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdSend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdSaveAs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdPaste, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdCut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

' Sets up and drives the form that edits a robot arm program shown in picProgramList. The load
' handler fixes the position and size of the form's controls and switches the title, button images
' and captions to the US resources when MV_LanguageType is set. It also registers the edit
' checkboxes, panels, joint radio buttons, track bars and numeric boxes in indexed arrays, so
' later code can reach the five joints and the edit types by number. After that it resets the
' joint editor, stops each USB board's gripper and clears the modified flag. The Enter button
' reads the insert-position radios and the edit type held in _udtLogical, then routes to
' MoveInsert, ForInsert or the list's add methods. Every method here logs its start and stop, and
' logs any exception before throwing it again.
Partial Public Class RobotArmProgram
    Inherits System.Windows.Forms.Form

    '--------------------------------------------------------------------------------
    ' フォームをロードする時の処理
    '--------------------------------------------------------------------------------
    Private Sub RobotArmProgram_Load( _
                ByVal sender As Object, _
                ByVal e As System.EventArgs _
            )
        ' The Catch block below logs any failure in this setup with the handler's name and then
        ' throws it again, so a load error is not swallowed.
        My.Application.Log.WriteEntry("RobotArmProgram_Load", TraceEventType.Start)
        Dim strCulture As String
        Try
            '自動的にウィンドウサイズを設定する。
            Me.Size = WindowsUtil.GetWinSize(Me.BackgroundImage.Size)
            ' The window size was just taken from the background image, and these fixed pixel
            ' coordinates place each control against it. The joint rows line up across controls:
            ' for the gripper, Panel2 sits at y 1, barGripper at y 6 and numGripper at y 2; for
            ' the base, Panel3 sits at y 110, barBase at y 115 and numBase at y 111.
            pnlList.Location = New Point(3, 26)
            pnlList.Size = New Size(794, 368)
            pnlFor.Location = New Point(210, 487)
            pnlFor.Size = New Size(138, 58)
            lblKaisuInfo.Location = New Point(17, 42)
            numKaisu.Location = New Point(69, 8)
            lblKaisu.Location = New Point(7, 9)
            PictureBox1.Location = New Point(10, 33)
            PictureBox1.Size = New Size(200, 2)
            Panel1.Location = New Point(99, 480)
            Panel1.Size = New Size(112, 60)
            radLineOverride.Location = New Point(3, 40)
            radLineEnd.Location = New Point(3, 3)
            radLineAfter.Location = New Point(3, 22)
            pnlMove.Location = New Point(354, 405)
            pnlMove.Size = New Size(339, 136)
            lblMoveB.Location = New Point(37, 114)
            lblMoveS.Location = New Point(37, 87)
            lblMoveW.Location = New Point(37, 33)
            lblMoveE.Location = New Point(37, 60)
            lblMoveG.Location = New Point(37, 5)
            numBase.Location = New Point(401, 111)
            numShoulder.Location = New Point(401, 85)
            numElbow.Location = New Point(401, 55)
            numWrist.Location = New Point(401, 28)
            numGripper.Location = New Point(401, 2)
            Panel6.Location = New Point(90, 82)
            Panel6.Size = New Size(200, 23)
            radShoulderS.Location = New Point(140, 4)
            radShoulderL.Location = New Point(65, 4)
            radShoulderR.Location = New Point(0, 5)
            Panel5.Location = New Point(90, 55)
            Panel5.Size = New Size(200, 23)
            radElbowS.Location = New Point(140, 4)
            radElbowL.Location = New Point(65, 4)
            radElbowR.Location = New Point(0, 5)
            Panel4.Location = New Point(90, 27)
            Panel4.Size = New Size(200, 23)
            radWristS.Location = New Point(140, 4)
            radWristL.Location = New Point(65, 4)
            radWristR.Location = New Point(0, 5)
            Panel3.Location = New Point(90, 110)
            Panel3.Size = New Size(200, 23)
            radBaseS.Location = New Point(140, 4)
            radBaseL.Location = New Point(65, 4)
            radBaseR.Location = New Point(0, 5)
            Panel2.Location = New Point(90, 1)
            Panel2.Size = New Size(200, 23)
            radGripperS.Location = New Point(140, 4)
            radGripperL.Location = New Point(65, 4)
            radGripperR.Location = New Point(0, 5)
            pnlIf.Location = New Point(210, 409)
            pnlIf.Size = New Size(138, 74)
            PictureBox3.Location = New Point(16, 66)
            PictureBox3.Size = New Size(200, 2)
            Panel8.Location = New Point(16, 36)
            Panel8.Size = New Size(410, 27)
            radSensorOff.Location = New Point(111, 3)
            radSensorOn.Location = New Point(4, 4)
            PictureBox2.Location = New Point(16, 31)
            PictureBox2.Size = New Size(200, 2)
            Panel7.Location = New Point(16, 3)
            Panel7.Size = New Size(410, 27)
            radSensor2.Location = New Point(111, 3)
            radSensor1.Location = New Point(4, 4)
            cboUsbIo.Location = New Point(55, 521)
            picRAO.Location = New Point(468, 470)
            picRAO.Size = New Size(214, 64)
            barBase.Location = New Point(296, 115)
            barBase.Size = New Size(100, 12)
            barShoulder.Location = New Point(296, 89)
            barShoulder.Size = New Size(100, 12)
            barElbow.Location = New Point(296, 59)
            barElbow.Size = New Size(100, 12)
            barWrist.Location = New Point(296, 32)
            barWrist.Size = New Size(100, 12)
            barGripper.Location = New Point(296, 6)
            barGripper.Size = New Size(100, 12)
            cmdClear.Location = New Point(699, 507)
            cmdSave.Location = New Point(747, 473)
            cmdStop.Location = New Point(699, 473)
            cmdOpen.Location = New Point(747, 439)
            cmdRun.Location = New Point(699, 439)
            cmdNew.Location = New Point(747, 405)
            cmdImport.Location = New Point(3, 508)
            cmdDel.Location = New Point(101, 452)
            cmdEndIf.Location = New Point(52, 440)
            chkLabel.Location = New Point(52, 474)
            chkGOTO.Location = New Point(3, 474)
            chkIF.Location = New Point(3, 440)
            cmdNext.Location = New Point(52, 406)
            chkFor.Location = New Point(3, 406)
            chkMove.Location = New Point(101, 406)
            cmdEnter.Location = New Point(699, 405)
            cmdClose.Location = New Point(747, 507)
            chkSelectIf.Location = New Point(217, 522)
            cmdHelp.Location = New Point(732, 8)
            cmdReset.Location = New Point(595, 2)
            cmdReset.Size = New Size(122, 20)
            ' The chosen edit panel opens over the edit area between the two button columns.
            _poiLogicalView = New Point(210, 405)
            _poiLogicalSize = New Size(483, 136)
            ' When MV_LanguageType is True, the title, the three images of each image button (off,
            ' on, disabled) and the radio and label texts all come from the US resources.
            ' Otherwise only the title is set, and the designer's captions and images stay as they
            ' are.
            If My.Settings.MV_LanguageType Then
                Me.Text = My.Resources.WinTitel_RAPUS
                cmdEnter.OffImage = My.Resources.RAP_B_EnterOffUS
                cmdEnter.OnImage = My.Resources.RAP_B_EnterOnUS
                cmdEnter.NoEnabledImage = My.Resources.RAP_B_EnterNotUS
                cmdRun.OffImage = My.Resources.RAP_B_StartOffUS
                cmdRun.OnImage = My.Resources.RAP_B_StartOnUS
                cmdRun.NoEnabledImage = My.Resources.RAP_B_StartNotUS
                cmdStop.OffImage = My.Resources.RAP_B_StopOffUS
                cmdStop.OnImage = My.Resources.RAP_B_StopOnUS
                cmdStop.NoEnabledImage = My.Resources.RAP_B_StopNotUS
                cmdClear.OffImage = My.Resources.RAP_B_ClearOffUS
                cmdClear.OnImage = My.Resources.RAP_B_ClearOnUS
                cmdClear.NoEnabledImage = My.Resources.RAP_B_ClearNotUS
                cmdNew.OffImage = My.Resources.RAP_B_NewOffUS
                cmdNew.OnImage = My.Resources.RAP_B_NewOnUS
                cmdNew.NoEnabledImage = My.Resources.RAP_B_NewNotUS
                cmdOpen.OffImage = My.Resources.Button_RAP_OpenOffUS
                cmdOpen.OnImage = My.Resources.Button_RAP_OpenOnUS
                cmdOpen.NoEnabledImage = My.Resources.Button_RAP_OpenNotUS
                cmdSave.OffImage = My.Resources.RAP_B_SaveOffUS
                cmdSave.OnImage = My.Resources.RAP_B_SaveOnUS
                cmdSave.NoEnabledImage = My.Resources.RAP_B_SaveNotUS
                cmdClose.OffImage = My.Resources.RAP_B_CloseOffUS
                cmdClose.OnImage = My.Resources.RAP_B_CloseOnUS
                cmdClose.NoEnabledImage = My.Resources.RAP_B_CloseNotUS
                cmdDel.OffImage = My.Resources.RAP_B_DeleteOffUS
                cmdDel.OnImage = My.Resources.RAP_B_DeleteOnUS
                cmdDel.NoEnabledImage = My.Resources.RAP_B_DeleteNotUS
                radLineEnd.Text = My.Resources.Mes_rad001US
                radLineAfter.Text = My.Resources.Mes_rad002US
                radLineOverride.Text = My.Resources.Mes_rad003US
                lblMoveG.Text = My.Resources.Mes_RAP_lblGripper
                lblMoveW.Text = My.Resources.Mes_RAP_lblWrist
                lblMoveE.Text = My.Resources.Mes_RAP_lblElbow
                lblMoveS.Text = My.Resources.Mes_RAP_lblShoulder
                lblMoveB.Text = My.Resources.Mes_RAP_lblBase
                ' The five joint labels share one new 8-point regular Font built from lblMoveG's
                ' font family, so all five change together.
                Dim fon As Font
                fon = lblMoveG.Font
                Dim fontNew As New Font(fon.FontFamily.Name, 8, FontStyle.Regular)
                lblMoveG.Font = fontNew
                lblMoveW.Font = fontNew
                lblMoveE.Font = fontNew
                lblMoveS.Font = fontNew
                lblMoveB.Font = fontNew

                radGripperR.Text = My.Resources.Mes_RAP_radGripperRUS
                radGripperL.Text = My.Resources.Mes_RAP_radGripperLUS
                radGripperS.Text = My.Resources.Mes_RAP_radGripperSUS
                radWristR.Text = My.Resources.Mes_RAP_radWristRUS
                radWristL.Text = My.Resources.Mes_RAP_radWristLUS
                radWristS.Text = My.Resources.Mes_RAP_radWristSUS
                radElbowR.Text = My.Resources.Mes_RAP_radElbowRUS
                radElbowL.Text = My.Resources.Mes_RAP_radElbowLUS
                radElbowS.Text = My.Resources.Mes_RAP_radElbowSUS
                radShoulderR.Text = My.Resources.Mes_RAP_radShoulderRUS
                radShoulderL.Text = My.Resources.Mes_RAP_radShoulderLUS
                radShoulderS.Text = My.Resources.Mes_RAP_radShoulderSUS
                radBaseR.Text = My.Resources.Mes_RAP_radBaseRUS
                radBaseL.Text = My.Resources.Mes_RAP_radBaseLUS
                radBaseS.Text = My.Resources.Mes_RAP_radBaseSUS
                ' Only the three base radios take the font of radGripperL; the radios of the other
                ' joints keep their own fonts.
                Dim fontKaisyuN As Font
                fontKaisyuN = radGripperL.Font
                radBaseR.Font = fontKaisyuN
                radBaseL.Font = fontKaisyuN
                radBaseS.Font = fontKaisyuN
                chkSelectIf.Text = My.Resources.Mes_RAP_chkIfUS
                cmdHelp.OffImage = My.Resources.Help_B_OffUS
                cmdHelp.OnImage = My.Resources.Help_B_OnUS
                cmdHelp.NoEnabledImage = My.Resources.Help_B_NotUS
            Else
                ' Only the title is set in this branch; the button images and captions stay as the
                ' designer left them.
                Me.Text = My.Resources.WinTitel_RAP
            End If
            'システムの言語表示
            strCulture = My.Application.UICulture.Name
            ' This test is separate from MV_LanguageType. Any UI culture other than "ja" or
            ' "ja-JP" gives the five numeric boxes an 8-point bold font, and the Japanese cultures
            ' keep the designer font.
            If (strCulture = "ja") Or (strCulture = "ja-JP") Then
            Else
                Dim fon As Font
                fon = numGripper.Font
                Dim fontNew As New Font(fon.FontFamily.Name, 8, FontStyle.Bold)
                numGripper.Font = fontNew
                numWrist.Font = fontNew
                numElbow.Font = fontNew
                numShoulder.Font = fontNew
                numBase.Font = fontNew
            End If

            'ラジオボタン用の配列の初期化
            '配列への登録
            _chkLogical(RAP_ViewLogicalType.RAP_Move) = chkMove
            _chkLogical(RAP_ViewLogicalType.RAP_FOR) = chkFor
            _chkLogical(RAP_ViewLogicalType.RAP_IF) = chkIF
            _chkLogical(RAP_ViewLogicalType.RAP_GOTO) = chkGOTO
            _chkLogical(RAP_ViewLogicalType.RAP_LABEL) = chkLabel
            ' _cmdLogical holds eleven buttons at fixed indexes 0 to 10. _radLine holds the three
            ' insert-position radios, with the after-line option at index 0.
            _cmdLogical(0) = cmdNext
            _cmdLogical(1) = cmdEndIf
            _cmdLogical(2) = cmdImport
            _cmdLogical(3) = cmdDel
            _cmdLogical(4) = cmdEnter
            _cmdLogical(5) = cmdRun
            _cmdLogical(6) = cmdClear
            _cmdLogical(7) = cmdNew
            _cmdLogical(8) = cmdSave
            _cmdLogical(9) = cmdClose
            _cmdLogical(10) = cmdOpen
            _radLine(0) = radLineAfter
            _radLine(1) = radLineEnd
            _radLine(2) = radLineOverride

            '配列への登録
            _plnLogical(RAP_ViewLogicalType.RAP_Move) = pnlMove
            _plnLogical(RAP_ViewLogicalType.RAP_FOR) = pnlFor
            _plnLogical(RAP_ViewLogicalType.RAP_IF) = pnlIf
            ' GOTO and LABEL reuse pnlFor, because, like FOR, they each take a single number from
            ' numKaisu; cmdEnter_Click reads numKaisu.Value for all three.
            _plnLogical(RAP_ViewLogicalType.RAP_GOTO) = pnlFor
            _plnLogical(RAP_ViewLogicalType.RAP_LABEL) = pnlFor
            'SelectIfの可視化
            chkSelectIf.Checked = False
            'リストにStartとEndを置く
            picProgramList.initData()
            ' The list gets its Start and End items first. Then no edit panel is shown, so nothing
            ' can be entered until an edit type is chosen.
            ViewLogicalPanel(RAP_ViewLogicalType.RAP_NON)
            'データ追加ラジオボタンの初期値を設定する。
            radLineEnd.Checked = True
            'キャラクタービュー(ロボットアーム)用ラジオボタン
            '配列への登録(0>グリッパー、1>手首 2>肘 3>肩 4>ベース)
            'L>左 R>右 S>停止
            _radListMove(0, RAP_Logical_Direction.Right) = radGripperR
            ' _radListMove is indexed by joint (0 gripper up to 4 base) and by
            ' RAP_Logical_Direction. MoveInsert walks it with the same joint index it uses for
            ' _nupMove.
            _radListMove(0, RAP_Logical_Direction.Stop_) = radGripperS
            _radListMove(0, RAP_Logical_Direction.Left) = radGripperL
            _radListMove(1, RAP_Logical_Direction.Right) = radWristR
            _radListMove(1, RAP_Logical_Direction.Stop_) = radWristS
            _radListMove(1, RAP_Logical_Direction.Left) = radWristL
            _radListMove(2, RAP_Logical_Direction.Right) = radElbowR
            _radListMove(2, RAP_Logical_Direction.Stop_) = radElbowS
            _radListMove(2, RAP_Logical_Direction.Left) = radElbowL
            _radListMove(3, RAP_Logical_Direction.Right) = radShoulderR
            _radListMove(3, RAP_Logical_Direction.Stop_) = radShoulderS
            _radListMove(3, RAP_Logical_Direction.Left) = radShoulderL
            _radListMove(4, RAP_Logical_Direction.Right) = radBaseR
            _radListMove(4, RAP_Logical_Direction.Stop_) = radBaseS
            _radListMove(4, RAP_Logical_Direction.Left) = radBaseL
            'キャラクタービュー(ロボットアーム)用トラックバーの初期設定
            ReDim _barMove(4)
            '配列への登録(0>グリッパー、1>手首 2>肘 3>肩 4>ベース)
            _barMove(0) = barGripper
            _barMove(1) = barWrist
            _barMove(2) = barElbow
            _barMove(3) = barShoulder
            _barMove(4) = barBase
            '最大・最小値の設定
            barGripper.Min = 0
            barWrist.Min = 0
            barElbow.Min = 0
            barShoulder.Min = 0
            barBase.Min = 0
            ' The track bar maxima differ by joint (gripper 100, wrist 300, elbow and shoulder
            ' 450, base 600), while every numeric box below shares the same 0 to 99 range.
            barGripper.Max = 100
            barWrist.Max = 300
            barElbow.Max = 450
            barShoulder.Max = 450
            barBase.Max = 600
            'キャラクタービュー(ロボットアーム)用数値版の初期設定
            ReDim _nupMove(4)
            '配列への登録(0>グリッパー、1>手首 2>肘 3>肩 4>ベース)
            _nupMove(0) = numGripper
            _nupMove(1) = numWrist
            _nupMove(2) = numElbow
            _nupMove(3) = numShoulder
            _nupMove(4) = numBase
            '最大・最小値の設定
            numGripper.Minimum = 0
            numWrist.Minimum = 0
            numElbow.Minimum = 0
            numShoulder.Minimum = 0
            numBase.Minimum = 0
            ' MoveInsert multiplies a box's value by 1000, so one joint can carry at most 99 ×
            ' 1000 = 99000 in its time slot.
            numGripper.Maximum = 99
            numWrist.Maximum = 99
            numElbow.Maximum = 99
            numShoulder.Maximum = 99
            numBase.Maximum = 99
            'キャラクタービュー(ロボットアーム)関連の初期化
            InitMoveParam()
            ' This is called before the loop below, which runs once for each of the _intUsbMax
            ' boards.
            UsbIoMax()
            Dim i As Integer
            ' With _intUsbMax at 0 the loop does nothing. Each pass points UsbEK.Instance at
            ' device i before setting its gripper to Teisi, so these two lines keep their order;
            ' then the board the selector shows is selected again.
            For i = 0 To _intUsbMax - 1
                UsbEK.Instance.DevsNo = i
                UsbEK.Instance.Gripper = UsbEK.UnitMoveType.Teisi
            Next
            UsbEK.Instance.DevsNo = cboUsbIo.Value
            'リスト表示アイテムのコンテナコントロールを初期化する
            picProgramList.SetRoot(pnlList)
            'リスト表示アイテムの挿入モードを無効にする。
            picProgramList.ViewSynchronizInsert = False
            '修正モード設定
            _bolDirty = False
            'リセットボタンの設定
            cmdReset.Visible = My.Settings.RAP_Reset_Button
            ' The Start and Stop log entries bracket the whole setup, so a Start with no Stop
            ' marks a load that failed partway.
            My.Application.Log.WriteEntry("RobotArmProgram_Load", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":RobotArmProgram_Load")
            ' The exception is thrown again after it is logged, so the form's load fails instead
            ' of going on half set up.
            Throw ex
        End Try
    End Sub

    '--------------------------------------------------------------------------------
    ' キャラクタービュー(ロボットアーム)を初期化する
    '--------------------------------------------------------------------------------
    Private Sub InitMoveParam()
        ' Returns the joint editor to its neutral state: the stop radio is checked and the seconds
        ' are 0 for each of the five joints. It runs at load and after each MOVE that is actually
        ' added.
        My.Application.Log.WriteEntry("InitMoveParam", TraceEventType.Start)
        Try
            'ラジオボタン
            radGripperS.Checked = True
            radWristS.Checked = True
            radElbowS.Checked = True
            radShoulderS.Checked = True
            radBaseS.Checked = True
            '数値版
            Dim i As Integer
            ' The bound comes from _nupMove's length, which is 5 after the ReDim during load.
            For i = 0 To _nupMove.Length - 1
                _nupMove(i).Value = 0
            Next
            My.Application.Log.WriteEntry("InitMoveParam", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":InitMoveParam")
            Throw ex
        End Try
    End Sub

    '--------------------------------------------------------------------------------
    ' 入力ボタンをクリックする時の処理
    '--------------------------------------------------------------------------------
    Private Sub cmdEnter_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs _
            ) Handles cmdEnter.Click
        ' Adds one item of the currently chosen edit type at the chosen position, updates the
        ' modified flag, and then hides the edit panel.
        My.Application.Log.WriteEntry("cmdEnter_Click", TraceEventType.Start)
        Try
            '左クリックした時のみ有効にする。
            If cmdEnter.NowMouseButtons <> System.Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If
            '追加位置の確認
            Dim intInsertType As Integer = 2
            If radLineEnd.Checked = True Then
                intInsertType = 2
            ElseIf radLineAfter.Checked = True Then
                intInsertType = 1
            ElseIf radLineOverride.Checked = True Then
                intInsertType = 0
            End If
            'リスト表示アイテムの挿入モードを有効にする。
            picProgramList.ViewSynchronizInsert = True
            ' _udtLogical is the edit type chosen earlier. RAP_NON matches no case, so in that
            ' state nothing is added.
            Select Case _udtLogical
                'MOVE用
                Case RAP_ViewLogicalType.RAP_Move
                    MoveInsert(intInsertType)
                    'FOR用
                Case RAP_ViewLogicalType.RAP_FOR
                    ForInsert(intInsertType)
                    'IF用
                Case RAP_ViewLogicalType.RAP_IF
                    Dim intSensor As RobotArmProguramItem.RAP_SensorType
                    ' The sensor is Sensor1 only when its radio is checked, and Sensor2 otherwise.
                    ' The status is Off only when radSensorOff is checked, and On otherwise.
                    If radSensor1.Checked = True Then
                        intSensor = RobotArmProguramItem.RAP_SensorType.Sensor1
                    Else
                        intSensor = RobotArmProguramItem.RAP_SensorType.Sensor2
                    End If
                    Dim intStatus As RobotArmProguramItem.RAP_ON_OFF
                    If radSensorOff.Checked = True Then
                        intStatus = RobotArmProguramItem.RAP_ON_OFF.RAP_Off
                    Else
                        intStatus = RobotArmProguramItem.RAP_ON_OFF.RAP_On
                    End If
                    picProgramList.addItemIf(intInsertType, intSensor, intStatus)
                    'GOTO用(回数未使用)
                Case RAP_ViewLogicalType.RAP_GOTO
                    ' GOTO and LABEL both go through addItemOne with numKaisu's value and differ
                    ' only in the view type they pass.
                    picProgramList.addItemOne(intInsertType, RobotArmProguramItem.RAP_ViewType.RAP_GOTO, numKaisu.Value)
                    'LABEL用(ラベル値未使用)
                Case RAP_ViewLogicalType.RAP_LABEL
                    'ラベルの回数が既に登録されているか確認
                    If picProgramList.IsLabelNoRepetition(numKaisu.Value) Then
                        ' When IsLabelNoRepetition reports that the number is already in use, a
                        ' message in the current language is shown and no label is added.
                        MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_RAP_002, My.Resources.Mes_RAP_002US), My.Resources.MesBoxTitle_RAP)
                    Else
                        picProgramList.addItemOne(intInsertType, RobotArmProguramItem.RAP_ViewType.RAP_LABEL, numKaisu.Value)
                    End If
            End Select
            'リスト表示アイテムの挿入モードを無効にする。
            picProgramList.ViewSynchronizInsert = False
            ' Any edit type other than RAP_NON marks the program as modified. This holds even when
            ' MoveInsert added nothing because every time was 0, or when a duplicate label was
            ' refused.
            If _udtLogical <> RAP_ViewLogicalType.RAP_NON Then
                _bolDirty = True  '修正モードに変更する
            End If
            ' A ListMax of 1 after the add clears the flag again, whatever the lines above set it
            ' to.
            If picProgramList.ListMax = 1 Then
                '確認0件の場合、修正モードを解除する。
                _bolDirty = False
            End If
            '処理完了後、パネルを非表示にする。
            ViewLogicalPanel(RAP_ViewLogicalType.RAP_NON)
            ' The panel is hidden on every path that reaches here, including when nothing was
            ' added.
            My.Application.Log.WriteEntry("cmdEnter_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdEnter_Click")
            Throw ex
        End Try
    End Sub
    'キャラクタービュー(ロボットアーム)用MOVEを追加する。
    Private Sub MoveInsert(ByVal intInsertType As Integer)
        ' Builds the five direction codes and five times that addItemMove takes, reading the joint
        ' radios and numeric boxes by joint index (0 gripper up to 4 base).
        My.Application.Log.WriteEntry("MoveInsert", TraceEventType.Start)
        Try
            ' Both arrays have five entries, one for each joint, in the same order as _radListMove
            ' and _nupMove.
            Dim jobs(4) As Integer
            Dim times(4) As Integer
            Dim bolBase As Boolean = False
            Dim intTimeAll As Integer = 0
            Dim i As Integer
            '5つの値を設定する
            For i = 0 To jobs.Length - 1
                ' If none of the three is checked, jobs and times keep 0.
                If _radListMove(i, RAP_Logical_Direction.Stop_).Checked = True Then
                    ' Stop keeps its seconds as milliseconds, so a joint set to stop with a value
                    ' still counts toward intTimeAll.
                    jobs(i) = RAP_Logical_Direction.Stop_
                    times(i) = _nupMove(i).Value * 1000
                ElseIf _radListMove(i, RAP_Logical_Direction.Right).Checked = True Then
                    ' A Right choice with 0 seconds is stored as Stop_, so a direction is never
                    ' recorded with no time.
                    If _nupMove(i).Value = 0 Then
                        jobs(i) = RAP_Logical_Direction.Stop_
                    Else
                        jobs(i) = RAP_Logical_Direction.Right
                        bolBase = True
                    End If
                    times(i) = _nupMove(i).Value * 1000
                ElseIf _radListMove(i, RAP_Logical_Direction.Left).Checked = True Then
                    ' Left with 0 seconds is likewise stored as Stop_.
                    If _nupMove(i).Value = 0 Then
                        jobs(i) = RAP_Logical_Direction.Stop_
                    Else
                        jobs(i) = RAP_Logical_Direction.Left
                        bolBase = True
                    End If
                    times(i) = _nupMove(i).Value * 1000
                End If
                ' Example: gripper Right with 3 and the other joints stop with 0 gives jobs(0) =
                ' Right, times(0) = 3000 and a total of 3000, so the item is added.
                intTimeAll = intTimeAll + times(i)
            Next
            '時間が設定されている場合のみ追加する
            If intTimeAll > 0 Then
                ' The item is added, and the editor reset, only when the total is above zero. With
                ' every value at 0, nothing is added and the radios and boxes keep what the user
                ' set.
                picProgramList.addItemMove(intInsertType, jobs, times)
                InitMoveParam()
            End If
            My.Application.Log.WriteEntry("MoveInsert", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":MoveInsert")
            Throw ex
        End Try
    End Sub

    '--------------------------------------------------------------------------------
    ' FORを追加する。
    '--------------------------------------------------------------------------------
    Private Sub ForInsert(ByVal intInsertType As Integer)
        My.Application.Log.WriteEntry("ForInsert", TraceEventType.Start)
        Try
            ' numKaisu's value is passed straight through as the FOR count; unlike MoveInsert, no
            ' zero check is made here.
            picProgramList.addItemFor(intInsertType, numKaisu.Value)
            My.Application.Log.WriteEntry("ForInsert", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ForInsert")
            Throw ex
        End Try
    End Sub
End Class

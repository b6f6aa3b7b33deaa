' Turns one WinForms control into a press-and-hold jog button for a single robot-arm joint, chosen
' by MoveType. The button also shows how long the current move and the net movement have run.
' Mouse presses on the control or its button panel, and keys passed to SetKeyDown/SetKeyUp, all go
' to MoveDown, MoveUp and MoveStop. These start or stop Timer1 and raise ClickEvent with the
' direction, the elapsed milliseconds and a start/stop flag. Each 200 ms tick runs CountUp, which
' advances the current-move time and the signed running total, then repaints. Shift latches a move
' so that releasing does not stop it, and blnMouseDownStop keeps the release after a stopping
' press from raising a second stop.
Option Explicit On
Option Strict On

Imports System.Windows.Forms

Public Class RobotArmMoveButton

    ''' <summary>
    ''' Background strip holding three equal frames side by side: stopped, moving with flag 1, and
    ''' moving with flag -1. Load sizes the control to one frame width.
    ''' </summary>
    Private _imgBack As Image = My.Resources.RAKD_B_Gripper     '背景ボタン画像
    ''' <summary>
    ''' Digit strip of 13 equal glyph cells drawn by DrawImageFont; the cell index is the digit
    ''' value, and setCount uses index 10 as the decimal separator.
    ''' </summary>
    Private _imgNumbers As Image                                '数字の画像をイメージクラスで作成する
    Private _intCounterWidth As Integer                         '数字の画像をイメージクラスで作成する 幅
    Private _intCounterHeight As Integer                        '数字の画像をイメージクラスで作成する 高さ
    Private _intCounterWidth1 As Integer                        '数字の１個の幅
    ''' <summary>
    ''' setCount uses these two counts to decide where the separator glyph falls.
    ''' </summary>
    Private _intKetasuas As Integer = 2                         '小数点の前の桁数
    Private _intKetaIka As Integer = 1                          '小数点の後の桁数

    Private imgStop As Image                                    '停止時の画像
    Private imgOpen As Image                                    '開くときの画像
    Private imgClose As Image                                   '閉じるときの画像

    Private imgStopMax As Image                                 '停止時の画像
    Private imgOpenMax As Image                                 '開くときの画像
    Private imgCloseMax As Image                                '閉じるときの画像

    ''' <summary>
    ''' blnShift is refreshed from every key event so MoveDown can tell a Shift-latched press.
    ''' blnLeft and blnRight record that the key for direction 1 or -1 is down, so keyboard
    ''' auto-repeat does not restart the move on each repeated KeyDown.
    ''' </summary>
    Private blnShift As Boolean = False                         'SHIFTキー保存用
    Private blnLeft As Boolean = False                          '左キー保存用
    Private blnRight As Boolean = False                         '右キー保存用

    Public Enum ButtonType
        Gripper
        Wrist
        Elbow
        Shoulder
        Base
    End Enum

    ''' <summary>
    ''' Indexed directly by KeyCode, and read only by ShowPressKeys.
    ''' </summary>
    Private blnKeyArray(256) As Boolean                         'キーボードの押下状態を保持する[Shift=true 未押下=false]
    Private udtButtonType As ButtonType = ButtonType.Gripper
    ''' <summary>
    ''' Set by MoveDown, cleared by MoveStop, and sent as the direction in every ClickEvent.
    ''' </summary>
    Private intLRFlag As Integer = 0                            'Flag　1=右 0=停止 -1=左
    ''' <summary>
    ''' Direction of the accumulated total in intMoveTimeMax. It can differ from intLRFlag while an
    ''' opposite move wears the total down, and MoveFlag exposes it.
    ''' </summary>
    Private intLROldFlag As Integer = 0                         'プログレスパネル用 0 = 停止

    ''' <summary>
    ''' Milliseconds of the current move, reset to 0 on each start and advanced by Timer1.Interval
    ''' per tick.
    ''' </summary>
    Private intMoveTime As Integer = 0                          '移動時間
    ''' <summary>
    ''' Size of the net movement without sign; the sign lives in intLROldFlag. It survives MoveStop,
    ''' and only ClearData, SetMoveData or CountUp change it.
    ''' </summary>
    Private intMoveTimeMax As Integer = 0                       '移動時間 停止時 ラインはのこる
    ''' <summary>
    ''' True after a press with Shift held. MoveUp ignores releases while it is set, so only a new
    ''' non-Shift press, Esc, a drag off the button or StopView ends the move.
    ''' </summary>
    Private blnHolding As Boolean = False

    ''' <summary>
    ''' Set when a press or a drag-off has already stopped the move; the next MoveUp clears it and
    ''' returns without stopping again.
    ''' </summary>
    Private blnMouseDownStop As Boolean = False

    Private _udtCounter As CounterView                          'カウンター
    ''' <summary>
    ''' Copy of pnlButton.Bounds taken at Load, used by the drag-off test in pnlButton_MouseMove.
    ''' </summary>
    Private _ButtonRect As Rectangle                            '計算用

    'イベントの宣言
    Public Event ClickEvent As RobotArmMoveButtonEventHandler

    Public Delegate Sub RobotArmMoveButtonEventHandler(ByVal sender As Object, ByVal e As RobotArmMoveButtonEventArgs)
    ' イベントの発生
    Public Sub ActivateButtonRobotMove(ByVal moveType As Integer, ByVal moveTime As Double, ByVal moveStart As Boolean)
        '移動時間と移動する方向を収めたデータを渡す
        Dim e As New RobotArmMoveButtonEventArgs(moveType, moveTime, moveStart)
        ' moveStart is True when MoveDown starts a move and False when MoveStop ends it. moveType
        ' carries intLRFlag, and moveTime carries the milliseconds counted so far.
        RaiseEvent ClickEvent(Me, e)
    End Sub

    Public Property MoveType() As ButtonType
        Get
            MoveType = udtButtonType
        End Get
        Set(ByVal value As ButtonType)
            udtButtonType = value
            ' Swaps in the joint's background and repaints at once, so changing the type at run
            ' time redraws the matching frame.
            ButtonImageSetup(udtButtonType)
            Me.Refresh()
        End Set
    End Property

    Public ReadOnly Property MoveFlag() As Integer
        Get
            ' Returns the direction of the accumulated total, not the direction of the move in
            ' progress.
            Return intLROldFlag
        End Get
    End Property

    Public ReadOnly Property MoveTimeMax() As Integer
        Get
            Return intMoveTimeMax
        End Get
    End Property

    Public Sub SetMoveData(ByVal LRflag As Integer, ByVal MoveCount As Integer, ByVal MoveCountMax As Integer)
        ' Overwrites direction, elapsed time and total, then repaints. It neither starts nor stops
        ' Timer1 and leaves intLROldFlag as it was, so the total panel keeps its previous frame.
        intLRFlag = LRflag
        intMoveTime = MoveCount
        intMoveTimeMax = MoveCountMax
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' True from a MoveDown that starts a move until MoveStop turns the timer off.
    ''' </summary>
    Public Function isTimerEnabled() As Boolean
        '動作中か取得する
        Return Timer1.Enabled
    End Function

    Private Sub ButtonImageSetup(ByVal value As ButtonType)
        Select Case value
            Case ButtonType.Gripper
                ' MV_LanguageType True selects the US-labelled image for each joint. Case Else is
                ' reached only by a value outside the enum and falls back to the gripper image.
                If My.Settings.MV_LanguageType = True Then
                    _imgBack = My.Resources.RAKD_B_GripperUS
                Else
                    _imgBack = My.Resources.RAKD_B_Gripper
                End If
            Case ButtonType.Wrist
                If My.Settings.MV_LanguageType = True Then
                    _imgBack = My.Resources.RAKD_B_WristUS
                Else
                    _imgBack = My.Resources.RAKD_B_Wrist
                End If
            Case ButtonType.Elbow
                If My.Settings.MV_LanguageType = True Then
                    _imgBack = My.Resources.RAKD_B_ElbowUS
                Else
                    _imgBack = My.Resources.RAKD_B_Elbow
                End If
            Case ButtonType.Shoulder
                If My.Settings.MV_LanguageType = True Then
                    _imgBack = My.Resources.RAKD_B_ShoulderUS
                Else
                    _imgBack = My.Resources.RAKD_B_Shoulder
                End If
            Case ButtonType.Base
                If My.Settings.MV_LanguageType = True Then
                    _imgBack = My.Resources.RAKD_B_BaseUS
                Else
                    _imgBack = My.Resources.RAKD_B_Base
                End If
            Case Else
                If My.Settings.MV_LanguageType = True Then
                    _imgBack = My.Resources.RAKD_B_GripperUS
                Else
                    _imgBack = My.Resources.RAKD_B_Gripper
                End If
        End Select
        ' BackgroundImage shows the full strip behind the control; DrawImage then paints the
        ' selected frame over each panel area.
        Me.BackgroundImage = _imgBack
    End Sub


    ''' <summary>
    ''' フォームオープン前の作成！メニューを作成
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ButtonRobotMove_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        My.Application.Log.WriteEntry("Button_Robot_Move_Load", TraceEventType.Start)

        Try

            ''＊画面上の上記コントロールの座標を設定
            pnlButton.Location = New System.Drawing.Point(0, 0)
            ' These fixed positions must match the layout inside each background frame, because
            ' DrawImage copies from the image at each panel's own Top and size.
            pnlButton.Size = New System.Drawing.Size(98, 91)

            plnRuiseki.Location = New System.Drawing.Point(0, 98)
            plnRuiseki.Size = New System.Drawing.Size(98, 37)

            pnlCounter1.Location = New System.Drawing.Point(12, 71)
            pnlCounter1.Size = New System.Drawing.Size(50, 13)

            pnlCounter2.Location = New System.Drawing.Point(12, 17)
            pnlCounter2.Size = New System.Drawing.Size(50, 13)


            ' Chooses the background first, because the control width below is taken from it.
            ButtonImageSetup(Me.udtButtonType)

            '数字画像フォントをイメージに展開する
            _udtCounter = New CounterView(My.Resources.RAKD_Number01, 1)
            _imgNumbers = My.Resources.RAKD_Number01

            '画像の高さと幅を取得する、これは１ピクセル幅であり、１ピクセル幅を拡大し１個の数字を描画する
            _intCounterWidth = _imgNumbers.Width
            _intCounterHeight = _imgNumbers.Height

            '数字フォントの１個の幅を割り出す
            _intCounterWidth1 = CType(Int(_intCounterWidth / 13), Integer)

            'タイマーコントロール
            Timer1.Interval = 200
            ' 200 ms is the step by which both counters grow on every tick and on the immediate
            ' CountUp at start.
            Timer1.Enabled = False

            '自コントロールの大きさ
            Me.Width = CType(_imgBack.Width / 3, Integer)
            ' One frame wide: a 294-pixel background gives a 98-pixel control, matching pnlButton.
            Me.Height = _imgBack.Height

            ' Taken with the panel at the origin, so these bounds also equal the panel's client
            ' rectangle, which the panel-relative MouseMove test depends on.
            _ButtonRect = pnlButton.Bounds

            My.Application.Log.WriteEntry("Button_Robot_Move_Load", TraceEventType.Stop)

        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":Button_Robot_Move_Load")
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' マウスダウンLeft:量を１表示する
    ''' マウスダウンRight:量を－１表示する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RobotArmMoveButton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown

        My.Application.Log.WriteEntry("Button_Robot_Move_MouseDown", TraceEventType.Start)

        Try
            '左クリックの処理
            If e.Button = System.Windows.Forms.MouseButtons.Left Then
                ' Presses outside pnlButton land here. Presses on the panel go to
                ' pnlButton_MouseDown instead, because WinForms sends mouse events to the child
                ' under the cursor.
                MoveDown(1)
            ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
                MoveDown(-1)
            End If

            My.Application.Log.WriteEntry("Button_Robot_Move_MouseDown", TraceEventType.Stop)

        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":Button_Robot_Move_MouseDown")
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Starts a move in direction 1 or -1, or stops one when given 0. To start, it zeroes the
    ''' elapsed time, enables Timer1, counts the first 200 ms at once and raises ClickEvent with
    ''' moveStart True.
    ''' </summary>
    Private Sub MoveDown(ByVal direction As Integer)
        My.Application.Log.WriteEntry("MoveDown", TraceEventType.Start)

        Try
            ' A press stops the move instead of starting one in two cases: Esc (direction = 0), and
            ' any press without Shift while a Shift-started move is held. Both set blnMouseDownStop,
            ' so the next release is swallowed and raises no second stop; Esc sets it only on the
            ' button whose key or button is still held down. A press with Shift latches the move,
            ' so releasing the key or button leaves it running.
            If direction = 0 Then
                blnMouseDownStop = intLRFlag <> 0 And Not blnHolding
                MoveStop()
                Exit Sub
            ElseIf Not blnShift And blnHolding Then
                MoveStop()
                blnMouseDownStop = True
                Exit Sub
            ElseIf blnShift Then
                blnHolding = True
            End If

            ' Direction 0 has already returned above, so only 1 and -1 reach here. A press during
            ' a running, unlatched move restarts it, possibly reversed, with no stop event in
            ' between.
            If direction = 1 Then
                intLRFlag = 1
            ElseIf direction = -1 Then
                intLRFlag = -1
            End If

            'ボタンが押している場合、移動量を最初から増加する
            intMoveTime = 0
            Timer1.Enabled = True
            ' Counting at once makes even a brief click register one step. From rest, intMoveTime
            ' becomes 200, intMoveTimeMax becomes 200, and intLROldFlag takes the new direction.
            CountUp()
            ActivateButtonRobotMove(intLRFlag, intMoveTime, True)

            My.Application.Log.WriteEntry("MoveDown", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":MoveDown")
            Throw ex
        End Try
    End Sub

    Private Sub RobotArmMoveButton_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp

        My.Application.Log.WriteEntry("Button_Robot_Move_MouseUp", TraceEventType.Start)

        Try
            If e.Button = System.Windows.Forms.MouseButtons.Left Then
                MoveUp(1)
            ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
                MoveUp(-1)
            End If

            My.Application.Log.WriteEntry("Button_Robot_Move_MouseUp", TraceEventType.Stop)

        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":Button_Robot_Move_MouseUp")
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Ends a move on release unless it is Shift-latched or its stop was already raised; the
    ''' direction argument is not used.
    ''' </summary>
    Private Sub MoveUp(ByVal direction As Integer)
        My.Application.Log.WriteEntry("MoveUp", TraceEventType.Start)
        Try
            If blnHolding Then
                Exit Sub
            End If
            ' Consumes the flag left by a press or a drag-off that stopped the move, so its
            ' release raises no second stop event.
            If blnMouseDownStop Then
                blnMouseDownStop = False
                Exit Sub
            End If

            MoveStop()

            My.Application.Log.WriteEntry("MoveUp", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":MoveUp")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Disables the timer first so no tick can run between the stop event and the reset. It then
    ''' reports the direction and time still in effect before clearing the direction and the Shift
    ''' latch.
    ''' </summary>
    Private Sub MoveStop()
        My.Application.Log.WriteEntry("MoveStop", TraceEventType.Start)
        Try
            Timer1.Enabled = False

            ' Must come before intLRFlag is zeroed, or handlers would receive direction 0; when no
            ' move runs, the event still fires with 0.
            ActivateButtonRobotMove(intLRFlag, intMoveTime, False)
            intLRFlag = 0
            blnHolding = False
            ' The repaint drops the move counter and shows the stopped frame, while the total
            ' counter keeps its value.
            Me.Refresh()

            My.Application.Log.WriteEntry("MoveStop", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":MoveStop")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' キーダウンのイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ButtonRobotMove_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        My.Application.Log.WriteEntry("Button_Robot_Move_KeyDown", TraceEventType.Start)

        Try

            SetKeyDown(e)

            My.Application.Log.WriteEntry("Button_Robot_Move_KeyDown", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":Button_Robot_Move_KeyDown")
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' キーアップのイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ButtonRobotMove_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        My.Application.Log.WriteEntry("Button_Robot_Move_KeyUp", TraceEventType.Start)

        Try
            SetKeyUp(e)

            My.Application.Log.WriteEntry("Button_Robot_Move_KeyUp", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":Button_Robot_Move_KeyUp")
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' キーダウン押下処理
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub SetKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Handles a key press, whether it came from this control's own KeyDown or from another
        ' caller.
        My.Application.Log.WriteEntry("SetKeyDown", TraceEventType.Start)
        Try
            'キーボードの押下状態を保持する
            blnKeyArray(e.KeyCode) = True

            ' Esc stops the move on every joint type. It runs before blnShift is updated, which
            ' does not affect the stop path.
            If e.KeyCode = Keys.Escape Then 'ESCキー
                MoveDown(0)
            End If

            ' Updated before the joint keys below, so a Shift+key press reaches MoveDown with the
            ' latch condition already known.
            blnShift = e.Shift

            ' Each joint answers only to its own key pair: Gripper Z/A, Wrist X/S, Elbow C/D,
            ' Shoulder V/F, Base B/G. The first key moves with direction 1 and the second with -1.
            Select Case udtButtonType
                Case ButtonType.Gripper
                    ' The guard lets a held key start the move only once; SetKeyUp clears the
                    ' flag.
                    If e.KeyCode = Keys.Z And Not blnLeft Then
                        blnLeft = True
                        MoveDown(1)
                    End If
                    If e.KeyCode = Keys.A And Not blnRight Then
                        blnRight = True
                        MoveDown(-1)
                    End If
                Case ButtonType.Wrist
                    If e.KeyCode = Keys.X And Not blnLeft Then
                        blnLeft = True
                        MoveDown(1)
                    End If
                    If e.KeyCode = Keys.S And Not blnRight Then
                        blnRight = True
                        MoveDown(-1)
                    End If
                Case ButtonType.Elbow
                    If e.KeyCode = Keys.C And Not blnLeft Then
                        blnLeft = True
                        MoveDown(1)
                    End If
                    If e.KeyCode = Keys.D And Not blnRight Then
                        blnRight = True
                        MoveDown(-1)
                    End If
                Case ButtonType.Shoulder
                    If e.KeyCode = Keys.V And Not blnLeft Then
                        blnLeft = True
                        MoveDown(1)
                    End If
                    If e.KeyCode = Keys.F And Not blnRight Then
                        blnRight = True
                        MoveDown(-1)
                    End If
                Case ButtonType.Base
                    If e.KeyCode = Keys.B And Not blnLeft Then
                        blnLeft = True
                        MoveDown(1)
                    End If
                    If e.KeyCode = Keys.G And Not blnRight Then
                        blnRight = True
                        MoveDown(-1)
                    End If
            End Select

            My.Application.Log.WriteEntry("Button_Robot_Move_KeyUp", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":Button_Robot_Move_KeyUp")
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' キーアップ解除処理
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub SetKeyUp(ByVal e As System.Windows.Forms.KeyEventArgs)
        My.Application.Log.WriteEntry("SetKeyUp", TraceEventType.Start)
        Try
            'キーボードの押下状態を保持する
            blnKeyArray(e.KeyCode) = False

            ' Taken from the release event, so letting go of Shift first clears this field. The
            ' latch itself is blnHolding, which stays set.
            blnShift = e.Shift

            ' A release counts only if its press was recorded here, so a joint key released
            ' without a matching press does nothing.
            Select Case udtButtonType
                Case ButtonType.Gripper
                    If e.KeyCode = Keys.Z And blnLeft Then
                        blnLeft = False
                        MoveUp(1)
                    End If
                    If e.KeyCode = Keys.A And blnRight Then
                        blnRight = False
                        MoveUp(-1)
                    End If
                Case ButtonType.Wrist
                    If e.KeyCode = Keys.X And blnLeft Then
                        blnLeft = False
                        MoveUp(1)
                    End If
                    If e.KeyCode = Keys.S And blnRight Then
                        blnRight = False
                        MoveUp(-1)
                    End If
                Case ButtonType.Elbow
                    If e.KeyCode = Keys.C And blnLeft Then
                        blnLeft = False
                        MoveUp(1)
                    End If
                    If e.KeyCode = Keys.D And blnRight Then
                        blnRight = False
                        MoveUp(-1)
                    End If
                Case ButtonType.Shoulder
                    If e.KeyCode = Keys.V And blnLeft Then
                        blnLeft = False
                        MoveUp(1)
                    End If
                    If e.KeyCode = Keys.F And blnRight Then
                        blnRight = False
                        MoveUp(-1)
                    End If
                Case ButtonType.Base
                    If e.KeyCode = Keys.B And blnLeft Then
                        blnLeft = False
                        MoveUp(1)
                    End If
                    If e.KeyCode = Keys.G And blnRight Then
                        blnRight = False
                        MoveUp(-1)
                    End If
            End Select

            My.Application.Log.WriteEntry("SetKeyUp", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":SetKeyUp")
            Throw ex
        End Try

    End Sub

    Private Sub ShowPressKeys()

        Dim key As String = ""
        For i As Integer = 0 To blnKeyArray.Length - 1
            If blnKeyArray(i) Then
                key = key & CType(i, String) & "番目 "
            End If
        Next

        If key.Length > 0 Then
        End If
        If blnShift Then
        End If
    End Sub

    ''' <summary>
    ''' タイマー　１個表示を進める
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Runs every 200 ms while a move is active.
        CountUp()
    End Sub

    ''' <summary>
    ''' Adds one step to the move time and updates the signed total: the same direction as the
    ''' total, or no total yet, adds; the opposite direction subtracts. Example: three ticks with
    ''' flag 1 give 600 with old flag 1. Then ticks with flag -1 give 400 and 200, and at 200 the
    ''' total resets to 0 with old flag 0. The next tick starts a total of 200 with old flag -1.
    ''' </summary>
    Private Sub CountUp()
        intMoveTime = intMoveTime + Timer1.Interval
        If intLROldFlag = 0 Then
            intMoveTimeMax = intMoveTimeMax + Timer1.Interval
            intLROldFlag = intLRFlag
        ElseIf intLROldFlag = intLRFlag Then
            intMoveTimeMax = intMoveTimeMax + Timer1.Interval
        ElseIf intMoveTimeMax <= Timer1.Interval Then
            intLROldFlag = 0
            intMoveTimeMax = 0
        Else
            intMoveTimeMax = intMoveTimeMax - Timer1.Interval
        End If
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Resets both counters and both directions, then repaints. It leaves Timer1 and the Shift
    ''' latch alone, so a running move keeps counting from 0.
    ''' </summary>
    Public Sub ClearData()
        My.Application.Log.WriteEntry("ClearData", TraceEventType.Start)
        Try
            intMoveTimeMax = 0
            intLRFlag = 0
            intLROldFlag = 0
            intMoveTime = 0
            Me.Refresh()
            My.Application.Log.WriteEntry("ClearData", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ClearData")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Paint イベントが発生すると、コントロールが再描画される
    ''' 再描画の例外発生は、時間をおいて実施したほうがいい？電流値とかは、ここで動きはあるが、コントロールを乗せ換えるときは動きがない事を考慮すればします必要はない。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DrawImage(ByVal g As Graphics)
        ' Paints the button panel with the frame for the current direction and the total panel
        ' with the frame for the total's direction. The move time is drawn only while moving; the
        ' total is always drawn.
        My.Application.Log.WriteEntry("ClearData", TraceEventType.Start)
        Try
            '＊ロボットアームのボタン、左と右は１個の画像であり、そこから増加する部分を基本の背景画像としてボタンでは使用し、移動中は動きがあり、移動中の黒色の部分が動く
            Dim intPnlWidth As Integer
            Dim intPnlHeight As Integer
            Dim intPnlTop As Integer
            Dim p1 As System.Drawing.Point
            Dim rect As Rectangle

            '画面の左と右の移動ボタンへ反映する
            '画像のコントロールの大きさ　画像の１個分の幅と高さを求める,３個の画像（停止中、クリックして右方向へ動く、クリックオフの時左に動く）
            intPnlWidth = pnlButton.Width
            intPnlHeight = pnlButton.Height
            intPnlTop = pnlButton.Top

            ' The source column is the panel width times the frame index: flag 0 uses frame 0,
            ' flag 1 frame 1, and flag -1 frame 2. With a 98-wide panel, flag -1 copies from x =
            ' 196, and the source y is the panel's own Top.
            If intLRFlag = -1 Then
                'もともとある画像に連結して表示するため透明色にすると・・・したに溝が表示された。
                rect = (New Rectangle(intPnlWidth * 2, intPnlTop, intPnlWidth, intPnlHeight))
            ElseIf intLRFlag = 1 Then
                rect = (New Rectangle(intPnlWidth * 1, intPnlTop, intPnlWidth, intPnlHeight))
            Else
                rect = (New Rectangle(intPnlWidth * 0, intPnlTop, intPnlWidth, intPnlHeight))
            End If
            g.DrawImage(_imgBack, pnlButton.Bounds, rect, GraphicsUnit.Pixel)

            ' カウンター値を表示
            If intLRFlag <> 0 Then
                ' Right-aligned at the bottom-right corner of pnlCounter1, offset by pnlButton's
                ' position. A counter panel at (12,71) sized 50x13 gives the point (62,84) when
                ' pnlButton sits at the origin.
                p1 = New System.Drawing.Point(pnlButton.Left + pnlCounter1.Bounds.Right, pnlButton.Top + pnlCounter1.Bounds.Bottom)
                _udtCounter.setCount(g, p1, intMoveTime, CounterView.CounterAlign.Right)
            End If


            '現在地を示す           
            intPnlWidth = plnRuiseki.Width
            intPnlHeight = plnRuiseki.Height
            intPnlTop = plnRuiseki.Top

            If intLROldFlag = -1 Then
                'もともとある画像に連結して表示するため透明色にすると・・・したに溝が表示された。
                rect = (New Rectangle(intPnlWidth * 2, intPnlTop, intPnlWidth, intPnlHeight))
            ElseIf intLROldFlag = 1 Then
                rect = (New Rectangle(intPnlWidth * 1, intPnlTop, intPnlWidth, intPnlHeight))
            Else
                rect = (New Rectangle(intPnlWidth * 0, intPnlTop, intPnlWidth, intPnlHeight))
            End If

            g.DrawImage(_imgBack, plnRuiseki.Bounds, rect, GraphicsUnit.Pixel)

            ' カウンター値を表示
            p1 = New System.Drawing.Point(plnRuiseki.Left + pnlCounter2.Bounds.Right, plnRuiseki.Top + pnlCounter2.Bounds.Bottom)
            _udtCounter.setCount(g, p1, intMoveTimeMax, CounterView.CounterAlign.Right)

            My.Application.Log.WriteEntry("ClearData", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ClearData")
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Draws value as digits from right to left, starting with the third character from the end of
    ''' its decimal string, so the last two digits are never drawn. Example: 1234 has length 4, so k
    ''' runs from 1 down to 0. "2" goes in slot 0, the separator in slot 1 and "1" in slot 2, which
    ''' reads 1.2 from left to right. A value under 100 gives a negative start, so nothing is drawn.
    ''' </summary>
    Public Sub setCount(ByVal g As Graphics, ByVal p1 As System.Drawing.Point, ByVal value As Integer)
        My.Application.Log.WriteEntry("setCount", TraceEventType.Start)
        Try

            Dim intLine As Integer
            Dim intChar As Integer

            ' With 2 and 1 digits, intChar starts at 4: three digits plus one separator position.
            intChar = _intKetasuas + _intKetaIka
            If _intKetaIka > 0 Then
                intChar = intChar + 1
            End If

            Dim str1 As String
            str1 = CType(value, String)

            intLine = 0
            For k As Integer = (str1.Length - (4 - _intKetaIka)) To 0 Step -1
                Dim str2 As String
                str2 = str1.Substring(k, 1)
                DrawImageFont(g, p1, intLine, CType(str2, Integer))

                ' True only on the first pass, because intChar starts at _intKetasuas + 2 and
                ' falls on every pass. The separator therefore always follows the first digit
                ' drawn.
                If intChar = _intKetasuas + 2 Then
                    intChar = intChar - 1
                    intLine = intLine + 1
                    DrawImageFont(g, p1, intLine, 10)
                End If

                intChar = intChar - 1
                intLine = intLine + 1
            Next

            My.Application.Log.WriteEntry("setCount", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":setCount")
            Throw ex
        End Try
    End Sub

    'イメージフォントを描画する
    Private Sub DrawImageFont(ByVal g As Graphics, ByVal p1 As System.Drawing.Point, ByVal intLine As Integer, ByVal intIndex As Integer)
        My.Application.Log.WriteEntry("DrawImageFont", TraceEventType.Start)
        Try

            '変数定義
            Dim TempRect As Rectangle
            Dim SrcRect As Rectangle

            ' Slot intLine is placed intLine+1 cell widths left of p1.X, so slot 0 ends exactly at
            ' p1.X and later slots grow leftwards; p1.Y is the top edge.
            TempRect = New Rectangle(p1.X - (_intCounterWidth1 * (intLine + 1)), p1.Y, _intCounterWidth1, _intCounterHeight)
            ' The source cell is picked by index along the strip; with 10-pixel cells, digit 7
            ' copies from x = 70.
            SrcRect = New Rectangle(_intCounterWidth1 * intIndex, 0, _intCounterWidth1, _intCounterHeight)

            g.DrawImage(_imgNumbers, TempRect, SrcRect, GraphicsUnit.Pixel)
            My.Application.Log.WriteEntry("DrawImageFont", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawImageFont")
            Throw ex
        End Try

    End Sub

    Private Sub RobotArmMoveButton_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Redraws everything on each repaint, which the Refresh calls after moves, ticks and
        ' property changes trigger.
        DrawImage(e.Graphics)
    End Sub


    ''' <summary>
    ''' Presses on the button area arrive here instead of at the control's own MouseDown, and follow
    ''' the same path.
    ''' </summary>
    Private Sub pnlButton_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles pnlButton.MouseDown
        '左クリックの処理
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            MoveDown(1)
        ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
            MoveDown(-1)
        End If
    End Sub

    Private Sub pnlButton_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles pnlButton.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            MoveUp(1)
        ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
            MoveUp(-1)
        End If
    End Sub

    ''' <summary>
    ''' Ends any move from outside, clearing even a Shift latch, and raises the stop event even when
    ''' nothing was moving.
    ''' </summary>
    Public Sub StopView()
        'ロボットの向きがおかしくなった場合、本体の画面の動きに合わせた場合
        MoveStop()
    End Sub

    Private Sub pnlButton_MouseLeave(sender As System.Object, e As System.EventArgs) Handles pnlButton.MouseLeave

    End Sub

    Private Sub pnlButton_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles pnlButton.MouseMove
        ' The panel keeps the mouse captured after a press, so moves beyond its edge still arrive
        ' here with coordinates that can fall outside _ButtonRect.
        If Timer1.Enabled = True Then
            'ボタンが押している時に、外にマウスがでた場合
            If Not (_ButtonRect.Contains(e.X, e.Y)) Then
                ' Cleared first so MoveUp does not ignore the release. Dragging off the button
                ' stops even a Shift-held move. The button's own release later is swallowed, so
                ' it raises no second stop.
                blnHolding = False
                MoveUp(1)
                blnMouseDownStop = True
            End If
        End If
    End Sub

End Class

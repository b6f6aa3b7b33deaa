' Lets the user drive five robot-arm joints (gripper, wrist, elbow, shoulder and base) from
' on-screen buttons or keys, record each combination as a row in a program list, replay that list
' forward or backward on a timer, and save or load it as text. Joint buttons raise ClickEvent into
' cmdMove_ClickEvent, which writes the joint's UsbEK property and records a picture index in
' _intRobotType; DrawRobotArm then paints the arm from those indexes and calls UsbDataSend.
' cmdEnter_Click turns the buttons' current settings into a new list row through picPList.
' cmdTeach_Click and cmdOriginPosition_Click set the direction and start Timer1, whose Tick pulls
' the next row through UsbIoStart once every joint's countdown is zero. _bolDirty tracks unsaved
' edits and is checked by both cmdClose_Click and FormClosing.
Imports System.IO
Public Class RobotArmKeyDirect
    Private _udtList() As RobotArmKeyDirectProguramu
    Private _udtMove() As RobotArmMoveButton
    ''' <summary>
    ''' Number of connected boards. A value of 0 makes UsbIoMax scan again, which is how cmdReset
    ''' forces a new detection.
    ''' </summary>
    Private _intUsbMax As Integer = 0
    ''' <summary>
    ''' Text rows read by ViewList and written by FileLoad, indexes 0 to 1000; _intMax is the last
    ''' filled index.
    ''' </summary>
    Private _strData(1000) As String  '1000行迄
    ''' <summary>
    ''' Absolute index of the selected row: ViewList highlights it and FileLoad places file rows
    ''' starting there.
    ''' </summary>
    Private _intInsert As Integer = 0
    ''' <summary>
    ''' Last filled index of _strData; -1 means no rows.
    ''' </summary>
    Private _intMax As Integer = -1
    ''' <summary>
    ''' Index of the entry shown in the first row control; the scroll handlers keep it between 0 and
    ''' _intMax.
    ''' </summary>
    Private _intView As Integer = 0
    ''' <summary>
    ''' False plays the list forward from the first row (cmdTeach_Click); True plays it backward
    ''' from the last row (cmdOriginPosition_Click), and Timer1_Tick then swaps Right and Left for
    ''' every joint.
    ''' </summary>
    Private _blnMoveDirection As Boolean
    ''' <summary>
    ''' Direction of each joint for the row being played: 1, -1, or 0 when that joint stays still.
    ''' </summary>
    Private _intMoveType(4) As Integer
    ''' <summary>
    ''' Remaining drive time per joint, lowered by 200 on each tick; when all five are 0 the row is
    ''' finished and UsbIoStart loads the next one.
    ''' </summary>
    Private _intMoveCount(4) As Integer
    ''' <summary>
    ''' Full drive time per joint for the current row, handed to the buttons by SetMoveData and set
    ''' back to 0 when playback ends.
    ''' </summary>
    Private _intMoveCountMax(4) As Integer
    ''' <summary>
    ''' Index of the row being played. UsbIoStart steps it before reading, so -1 starts a forward
    ''' run at row 0 and ListMax + 1 starts a backward run at row ListMax.
    ''' </summary>
    Private _intRun As Integer = -1
    ''' <summary>
    ''' Three pictures per joint, indexed by that joint's _intRobotType value: 0 the Right picture,
    ''' 1 the Normal picture, 2 the Left picture.
    ''' </summary>
    Private _imgGripper(2) As Image
    Private _imgWrist(2) As Image
    Private _imgElbow(2) As Image
    Private _imgShoulder(2) As Image
    Private _imgBase(2) As Image
    ''' <summary>
    ''' Picture index per joint; 1 means the joint is still. ViewButton counts the 1s to decide
    ''' which buttons may be pressed.
    ''' </summary>
    Private _intRobotType(4) As Integer
    ''' <summary>
    ''' Picture indexes seen by the previous DrawRobotArm call, compared with _intRobotType on each
    ''' draw.
    ''' </summary>
    Private _intOldViewType(4) As Integer
    Private _imgGripperOld As Image = My.Resources.Z_RAKD_GripperNormal
    ''' <summary>
    ''' Set when the list changes through Enter or Delete; cleared by a completed save or by
    ''' deleting the last row. Both close paths ask to save while it is set.
    ''' </summary>
    Private _bolDirty As Boolean = False
    ''' <summary>
    ''' Path given by the last completed save; an empty value makes SaveFileData open the save
    ''' dialog.
    ''' </summary>
    Private _SaveFileName As String
#Region "フォームロード"
    ''' <summary>
    ''' Sizes and places the controls, swaps in English texts and images when the language setting
    ''' is True, fills the joint button table and the picture tables, puts every joint at rest,
    ''' detects the boards and stops each board's gripper. Any exception is logged and rethrown, so
    ''' a failure here stops the form from loading.
    ''' </summary>
    Private Sub RobotArmKeyDirect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        My.Application.Log.WriteEntry("RobotArmKeyDirect_Load", TraceEventType.Start)
        Try
            '*****************
            'フォームサイズ指定
            '*****************
            Me.Size = WindowsUtil.GetWinSize(Me.BackgroundImage.Size)
            'リスト画面の位置を設定
            PnlList.Location = New Point(388, 57)
            PnlList.Size = New Size(384, 250)
            ' The five joint buttons sit in one row at y 407, about 106 pixels apart; the command
            ' buttons below form a column at x 540, 23 pixels apart.
            cmdGripper.Location = New Point(8, 407)
            cmdWrist.Location = New Point(114, 407)
            cmdElbow.Location = New Point(220, 407)
            cmdShoulder.Location = New Point(325, 407)
            cmdBase.Location = New Point(432, 407)
            cmdEnter.Location = New Point(540, 408)
            cmdDel.Location = New Point(540, 431)
            cmdTeach.Location = New Point(540, 454)
            cmdStop.Location = New Point(540, 477)
            cmdOriginPosition.Location = New Point(540, 500)
            cmdClear.Location = New Point(540, 523)
            cmdSaveAs.Location = New Point(665, 408)
            cmdClose.Location = New Point(665, 431)
            Panel1.Location = New Point(665, 454)
            Panel1.Size = New Size(122, 67)
            cmdReset.Location = New Point(587, 2)
            cmdReset.Size = New Size(122, 20)
            cmdHelp.Location = New Point(726, 5)
            cboUsbIo.Location = New Point(625, 344)
            '言語選択
            If My.Settings.MV_LanguageType = True Then
                ' English setup: the title plus Off, On and NoEnabled images for each command
                ' button, and English texts for the three insert-mode radio buttons.
                Me.Text = My.Resources.WinTitel_RAKDUS
                '必要なイメージ
                cmdEnter.OffImage = My.Resources.RAKD_B_EnterOffUS
                cmdEnter.OnImage = My.Resources.RAKD_B_EnterOnUS
                cmdEnter.NoEnabledImage = My.Resources.RAKD_B_EnterNotUS
                cmdDel.OffImage = My.Resources.RAKD_B_DeleteOffUS
                cmdDel.OnImage = My.Resources.RAKD_B_DeleteOnUS
                cmdDel.NoEnabledImage = My.Resources.RAKD_B_DeleteNotUS
                cmdTeach.OffImage = My.Resources.RAKD_B_ExecuteOffUS
                cmdTeach.OnImage = My.Resources.RAKD_B_ExecuteOnUS
                cmdTeach.NoEnabledImage = My.Resources.RAKD_B_ExecuteNotUS
                cmdStop.OffImage = My.Resources.RAKD_B_StopOffUS
                cmdStop.OnImage = My.Resources.RAKD_B_StopOnUS
                cmdStop.NoEnabledImage = My.Resources.RAKD_B_StopNotUS
                cmdOriginPosition.OffImage = My.Resources.RAKD_B_HomePositionOffUS
                cmdOriginPosition.OnImage = My.Resources.RAKD_B_HomePositionOnUS
                cmdOriginPosition.NoEnabledImage = My.Resources.RAKD_B_HomePositionNotUS
                '************************************************
                cmdSaveAs.OffImage = My.Resources.RAKD_B_SaveOffUS     '新規追加
                cmdSaveAs.OnImage = My.Resources.RAKD_B_SaveOnUS     '新規追加
                cmdSaveAs.NoEnabledImage = My.Resources.RAKD_B_SaveNotUS     '新規追加
                '************************************************
                cmdClose.OffImage = My.Resources.RAKD_B_CloseOffUS
                cmdClose.OnImage = My.Resources.RAKD_B_CloseOnUS
                cmdClose.NoEnabledImage = My.Resources.RAKD_B_CloseNotUS
                '名称変更
                radLineEnd.Text = My.Resources.Mes_rad001US
                radLineAfter.Text = My.Resources.Mes_rad002US
                radLineOverride.Text = My.Resources.Mes_rad003US
                '************************************************
                cmdClear.OffImage = My.Resources.RAKD_B_ClearOffUS     '新規追加
                cmdClear.OnImage = My.Resources.RAKD_B_ClearOnUS     '新規追加
                cmdClear.NoEnabledImage = My.Resources.RAKD_B_ClearNotUS     '新規追加
                '************************************************
                cmdHelp.OffImage = My.Resources.Help_B_OffUS
                cmdHelp.OnImage = My.Resources.Help_B_OnUS
                cmdHelp.NoEnabledImage = My.Resources.Help_B_NotUS
            Else
                ' In Japanese mode only the title changes; button images and radio texts stay as
                ' they were.
                Me.Text = My.Resources.WinTitel_RAKD
            End If
            '*****************
            'プログラム用リスト
            '*****************
            picPList.SetRoot(PnlList)
            '*****************
            'プログラム用リスト
            '*****************
            picPList.ListMax = -1
            '*****************
            'アームデーター
            '*****************
            ReDim _udtMove(4)
            ' This order fixes what each index 0 to 4 means in every per-joint array of the form.
            _udtMove(0) = cmdGripper
            _udtMove(1) = cmdWrist
            _udtMove(2) = cmdElbow
            _udtMove(3) = cmdShoulder
            _udtMove(4) = cmdBase
            '*****************
            'アーム画像
            '*****************
            'ハンドの開閉制御イメージ
            _imgGripper(0) = My.Resources.RAKD_GripperRight
            ' Index 1 is the rest picture; 0 and 2 show the two directions, matching the values
            ' Timer1_Tick stores in _intRobotType.
            _imgGripper(1) = My.Resources.RAKD_GripperNormal
            _imgGripper(2) = My.Resources.RAKD_GripperLeft
            '手首の上下制御イメージ
            _imgWrist(0) = My.Resources.RAKD_WristRight
            _imgWrist(1) = My.Resources.RAKD_WristNormal
            _imgWrist(2) = My.Resources.RAKD_WristLeft
            '肘の制御イメージ
            _imgElbow(0) = My.Resources.RAKD_ElbowRight
            _imgElbow(1) = My.Resources.RAKD_ElbowNormal
            _imgElbow(2) = My.Resources.RAKD_ElbowLeft
            '肩の前後制御イメージ
            _imgShoulder(0) = My.Resources.RAKD_ShoulderRight
            _imgShoulder(1) = My.Resources.RAKD_ShoulderNormal
            _imgShoulder(2) = My.Resources.RAKD_ShoulderLeft
            'ベースの上下制御イメージ
            _imgBase(0) = My.Resources.RAKD_BaseRight
            _imgBase(1) = My.Resources.RAKD_BaseNormal
            _imgBase(2) = My.Resources.RAKD_BaseLeft
            ' Every joint starts at picture 1, so ViewButton treats the arm as still and
            ' DrawRobotArm draws the rest pictures.
            For K As Integer = 0 To _intRobotType.Length - 1
                _intRobotType(K) = 1
            Next
            ' -1 never equals a picture index, so the first DrawRobotArm call counts all five
            ' joints as changed.
            For K As Integer = 0 To _intOldViewType.Length - 1
                _intOldViewType(K) = -1
            Next
            '*****************
            '　USBポート取得
            '*****************
            UsbIoMax()
            ' Each connected board is selected in turn and its gripper is set to stop; then the
            ' board the selector shows is selected again.
            For I As Integer = 0 To _intUsbMax - 1
                UsbEK.Instance.DevsNo = I
                UsbEK.Instance.Gripper = UsbEK.UnitMoveType.Teisi
            Next
            UsbEK.Instance.DevsNo = Convert.ToInt32(cboUsbIo.Value)
            '*************************************
            '　初期設定
            '*************************************
            radLineEnd.Checked = True
            ' No file yet, so the first save from the close prompt opens the save dialog.
            _SaveFileName = ""
            _bolDirty = False
            ' The reset button is shown only when the setting enables it.
            cmdReset.Visible = My.Settings.RAKD_Reset_Button
            My.Application.Log.WriteEntry("RobotArmKeyDirect_Load", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":RobotArmKeyDirect_Load")
            Throw
        End Try
    End Sub
#End Region
#Region "決定ボタン処理"
    ''' <summary>
    ''' Stores the joint buttons' current settings as one list row. Each button's MoveFlag and
    ''' MoveTimeMax are copied into five-element arrays and passed to picPList.addItemMove with a
    ''' mode from the radio buttons: 2 append at the end, 1 insert after the selection, 0 overwrite.
    ''' The buttons are then cleared for the next step and the list is marked unsaved.
    ''' </summary>
    Private Sub cmdEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnter.Click
        My.Application.Log.WriteEntry("cmdEnter_Click", TraceEventType.Start)
        Try
            ' VB reads this as (NowMouseButtons = Left) = False, so the handler goes on only for a
            ' left-button click; the other command handlers use the same guard.
            If cmdEnter.NowMouseButtons = Windows.Forms.MouseButtons.Left = False Then Exit Sub
            ' Each button is put into its still state before its values are read.
            For I As Integer = 0 To _udtMove.Length - 1
                _udtMove(I).StopView()  '静止状態をかける
            Next
            Dim intData(4) As Integer
            Dim intDataMax(4) As Integer
            Dim intRun As Integer = 0
            For I As Integer = 0 To _udtMove.Length - 1
                intData(I) = _udtMove(I).MoveFlag
                intDataMax(I) = _udtMove(I).MoveTimeMax
                ' Counts joints whose MoveFlag is 0; five such joints means nothing was set, so no
                ' row is added. Example: only the gripper set gives 4, and the row is added.
                intRun += IIf(intData(I) = 0, 1, 0)
            Next
            If intRun = 5 Then Exit Sub
            ' If no radio button is checked, intType keeps its default 0, the overwrite mode.
            Dim intType As Integer
            If radLineEnd.Checked = True Then
                intType = 2
            ElseIf radLineAfter.Checked = True Then
                ' Inserting is refused once the list's last index reaches 999, which keeps the row
                ' count inside the list's 1000-row limit.
                If picPList.ListMax >= 999 Then
                    MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_RAKD_001, My.Resources.Mes_RAKD_001US), My.Resources.MesBoxTitle_RAKD)
                    Exit Sub
                Else
                    intType = 1
                End If
            ElseIf radLineOverride.Checked = True Then
                intType = 0
            End If
            ' The flag is raised only while addItemMove runs and lowered right after it.
            picPList.ViewSynchronizInsert = True
            picPList.addItemMove(intType, intData, intDataMax)
            picPList.ViewSynchronizInsert = False
            For I As Integer = 0 To _udtMove.Length - 1
                ' Cleared only after the row has been stored, because addItemMove took the values
                ' above.
                _udtMove(I).ClearData()
            Next
            ' Any added row makes the list unsaved.
            _bolDirty = True
            My.Application.Log.WriteEntry("cmdEnter_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdEnter_Click")
            Throw
        End Try

    End Sub
#End Region
#Region "削除ボタン"
    ''' <summary>
    ''' Removes the selected row through picPList.DelItem; an empty list is left alone. Afterwards
    ''' an empty list counts as saved, since there is nothing left to write, and any remaining rows
    ''' count as unsaved.
    ''' </summary>
    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel.Click
        My.Application.Log.WriteEntry("cmdDel_Click", TraceEventType.Start)
        Try
            If cmdDel.NowMouseButtons = Windows.Forms.MouseButtons.Left = False Then Exit Sub
            '****************
            '未設定なら無視
            '****************
            If picPList.ListMax = -1 Then Exit Sub
            For I As Integer = 0 To _udtMove.Length - 1
                _udtMove(I).StopView()  '静止状態をかける
            Next
            picPList.DelItem()
            If picPList.ListMax = -1 Then
                _bolDirty = False
            Else
                _bolDirty = True
            End If
            My.Application.Log.WriteEntry("cmdDel_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdDel_Click")
            Throw
        End Try
    End Sub
#End Region
#Region "実行ボタン"
    ''' <summary>
    ''' Starts forward playback. Buttons are frozen and cleared, the direction set to forward, all
    ''' types and counts zeroed and _intRun set to -1, then Timer1 starts with a 200 ms interval.
    ''' Because every count is 0, the first tick calls UsbIoStart, which moves _intRun to 0 and
    ''' loads row 0. ViewButton then disables everything but Stop while the timer runs.
    ''' </summary>
    Private Sub cmdTeach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTeach.Click
        My.Application.Log.WriteEntry("cmdTeach_Click", TraceEventType.Start)
        Try
            If cmdTeach.NowMouseButtons = Windows.Forms.MouseButtons.Left = False Then Exit Sub
            For I As Integer = 0 To _udtMove.Length - 1
                _udtMove(I).StopView()  '静止状態をかける
            Next
            For I As Integer = 0 To _udtMove.Length - 1
                _udtMove(I).ClearData()
            Next
            _blnMoveDirection = False
            For I As Integer = 0 To _intMoveType.Length - 1
                _intMoveType(I) = 0
                _intMoveCount(I) = 0
            Next
            _intRun = -1
            ' 200 ms matches the 200 taken off every count per tick, so a row's count is spent at
            ' about one count unit per millisecond.
            Timer1.Interval = 200
            Timer1.Enabled = True
            ViewButton()
            My.Application.Log.WriteEntry("cmdTeach_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdTeach_Click")
            Throw
        End Try
    End Sub
#End Region
#Region "原点ボタン処理"
    ''' <summary>
    ''' Starts backward playback toward the starting position. With the direction set to True,
    ''' _intRun is set one past the last row so the first UsbIoStart call lands on row ListMax;
    ''' Timer1_Tick then swaps Right and Left, undoing the rows in reverse order. Example: three
    ''' rows (ListMax 2) give _intRun 3, then rows 2, 1, 0, and -1 ends playback.
    ''' </summary>
    Private Sub cmdOriginPosition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOriginPosition.Click
        My.Application.Log.WriteEntry("cmdOriginPosition_Click", TraceEventType.Start)
        Try
            If cmdOriginPosition.NowMouseButtons = Windows.Forms.MouseButtons.Left = False Then Exit Sub
            For I As Integer = 0 To _udtMove.Length - 1
                _udtMove(I).StopView()  '静止状態をかける
            Next
            For I As Integer = 0 To _udtMove.Length - 1
                _udtMove(I).ClearData()
            Next
            _blnMoveDirection = True
            For I As Integer = 0 To _intMoveType.Length - 1
                _intMoveType(I) = 0
                _intMoveCount(I) = 0
            Next
            _intRun = picPList.ListMax + 1
            Timer1.Interval = 200
            Timer1.Enabled = True
            ViewButton()
            My.Application.Log.WriteEntry("cmdOriginPosition_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdOriginPosition_Click")
            Throw
        End Try
    End Sub
#End Region
#Region " 各選択リスト用のクリックイベント"
    ''' <summary>
    ''' Handles a click on one row control. The control's Tag is its position among the visible
    ''' rows; every other row is deselected and the selection becomes the absolute index _intView +
    ''' Tag. Example: with _intView 10, a click on the row tagged 3 sets _intInsert to 13.
    ''' </summary>
    Private Sub cmdList_ClickEvent(ByVal sender As System.Object, ByVal e As RobotArmKeyDirectProguramuEventArgs)
        My.Application.Log.WriteEntry("cmdList_ClickEvent", TraceEventType.Start)
        Try
            Dim udt As RobotArmKeyDirectProguramu = CType(sender, RobotArmKeyDirectProguramu)
            Dim intTag As Integer = CInt(udt.Tag)
            '****
            '選択されていないリストはすべてfalseに
            '****
            For I As Integer = 0 To _udtList.Length - 1
                If I <> intTag Then
                    _udtList(I).ListSelect = False
                End If
            Next
            '********************************************
            '選択タグに
            '********************************************
            _intInsert = _intView + intTag
            My.Application.Log.WriteEntry("cmdList_ClickEvent", TraceEventType.Stop)
            Exit Sub
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdList_ClickEvent")
            Throw
        End Try
    End Sub
#End Region

#Region " ボタン制御用のクリックイベント"
    ''' <summary>
    ''' Handles press and release from any of the five joint buttons. On press the move type from
    ''' the event is written to that joint's UsbEK property and its picture index becomes type + 1,
    ''' so the type must lie between -1 and 1 to stay inside the three-picture tables; on release
    ''' the joint gets Teisi and picture 1. The arm is then redrawn, which also calls UsbDataSend,
    ''' and the buttons are refreshed.
    ''' </summary>
    Private Sub cmdMove_ClickEvent(ByVal sender As System.Object, ByVal e As RobotArmMoveButtonEventArgs) Handles cmdGripper.ClickEvent, cmdWrist.ClickEvent, cmdElbow.ClickEvent, cmdShoulder.ClickEvent, cmdBase.ClickEvent
        My.Application.Log.WriteEntry("cmdMove_ClickEvent", TraceEventType.Start)
        Try
            Dim udt As RobotArmMoveButton = CType(sender, RobotArmMoveButton)
            Dim intType As Integer = e.moveType
            Dim bolStart As Boolean = e.moveStart
            '******
            'ポート数取得
            '******
            UsbIoMax()
            Select Case udt.MoveType
                Case RobotArmMoveButton.ButtonType.Gripper
                    If bolStart = True Then
                        UsbEK.Instance.Gripper = intType
                        _intRobotType(0) = intType + 1
                    Else
                        UsbEK.Instance.Gripper = UsbEK.UnitMoveType.Teisi
                        _intRobotType(0) = 1
                    End If
                Case RobotArmMoveButton.ButtonType.Wrist
                    If bolStart = True Then
                        UsbEK.Instance.Wrist = intType
                        _intRobotType(1) = intType + 1
                    Else
                        UsbEK.Instance.Wrist = UsbEK.UnitMoveType.Teisi
                        _intRobotType(1) = 1
                    End If
                Case RobotArmMoveButton.ButtonType.Elbow
                    If bolStart = True Then
                        UsbEK.Instance.Elbow = intType
                        _intRobotType(2) = intType + 1
                    Else
                        UsbEK.Instance.Elbow = UsbEK.UnitMoveType.Teisi
                        _intRobotType(2) = 1
                    End If
                Case RobotArmMoveButton.ButtonType.Shoulder
                    If bolStart = True Then
                        UsbEK.Instance.Shoulder = intType
                        _intRobotType(3) = intType + 1
                    Else
                        UsbEK.Instance.Shoulder = UsbEK.UnitMoveType.Teisi
                        _intRobotType(3) = 1
                    End If
                Case RobotArmMoveButton.ButtonType.Base
                    If bolStart = True Then
                        UsbEK.Instance.Base = intType
                        _intRobotType(4) = intType + 1
                    Else
                        UsbEK.Instance.Base = UsbEK.UnitMoveType.Teisi
                        _intRobotType(4) = 1
                    End If
            End Select
            ' CreateGraphics draws outside the Paint cycle so the arm changes at once; Using
            ' disposes the Graphics afterwards.
            Using g As Graphics = Me.CreateGraphics
                DrawRobotArm(g)
            End Using
            ViewButton()
            My.Application.Log.WriteEntry("cmdMove_ClickEvent", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdMove_ClickEvent")
            Throw
        End Try
    End Sub

#End Region
#Region "USB数算出"
    ''' <summary>
    ''' Detects the boards only while none are known: a positive _intUsbMax makes it return at once.
    ''' When Info returns 0, Length gives the board count, and the selector range becomes 0 to count
    ''' - 1. Example: three boards give Maximum 2 and a visible selector; one board or none hides
    ''' it.
    ''' </summary>
    Private Sub UsbIoMax()
        My.Application.Log.WriteEntry("UsbIoMax", TraceEventType.Start)
        Try
            If _intUsbMax > 0 Then Exit Sub
            '*****************
            '　USBポート取得
            '*****************
            Dim intRet As Integer = UsbEK.Instance.Info ''ライブラリを初期化する
            If intRet = 0 Then
                _intUsbMax = UsbEK.Instance.Length  ''接続されているUSB-IO数を取得する
            End If
            If _intUsbMax > 0 Then
                cboUsbIo.Minimum = 0
                ' The selector holds a zero-based board index, so its top value is one less than
                ' the board count.
                cboUsbIo.Maximum = _intUsbMax - 1
                If _intUsbMax = 1 Then
                    cboUsbIo.Visible = False
                Else
                    cboUsbIo.Visible = True
                End If
            Else
                cboUsbIo.Minimum = 0
                cboUsbIo.Maximum = 0
                cboUsbIo.Visible = False
            End If
            My.Application.Log.WriteEntry("UsbIoMax", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":UsbIoMax")
            Throw
        End Try
    End Sub
#End Region
#Region "UsbEKライブラリーで使用するアプリケーションが操作するボードを切替(インデックス No.1)"
    ''' <summary>
    ''' Points UsbEK at the board whose index the selector shows; the joint writes that follow go to
    ''' that board.
    ''' </summary>
    Private Sub cboUsbIo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUsbIo.ValueChanged
        My.Application.Log.WriteEntry("cboUsbIo_ValueChanged", TraceEventType.Start)
        Try
            UsbEK.Instance.DevsNo = Convert.ToInt32(cboUsbIo.Value)
            My.Application.Log.WriteEntry("cboUsbIo_ValueChanged", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cboUsbIo_ValueChanged")
            Throw
        End Try
    End Sub
#End Region
#Region "キーボード"
    ''' <summary>
    ''' Passes every key press to all five joint buttons through SetKeyDown; UsbIoMax runs first so
    ''' a board connected after load is found before the buttons act.
    ''' </summary>
    Private Sub RobotArmKeyDirect_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        My.Application.Log.WriteEntry("RobotArmKeyDirect_KeyDown", TraceEventType.Start)
        Try
            '******
            'ポート数取得
            '******
            UsbIoMax()
            For I As Integer = 0 To _udtMove.Length - 1
                _udtMove(I).SetKeyDown(e)
            Next
            My.Application.Log.WriteEntry("RobotArmKeyDirect_KeyDown", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":RobotArmKeyDirect_KeyDown")
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors KeyDown for key release, passing every key to each button's SetKeyUp.
    ''' </summary>
    Private Sub RobotArmKeyDirect_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        My.Application.Log.WriteEntry("RobotArmKeyDirect_KeyUp", TraceEventType.Start)
        Try
            '******
            'ポート数取得
            '******
            UsbIoMax()
            For I As Integer = 0 To _udtMove.Length - 1
                _udtMove(I).SetKeyUp(e)
            Next
            My.Application.Log.WriteEntry("RobotArmKeyDirect_KeyUp", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":RobotArmKeyDirect_KeyUp")
            Throw
        End Try
    End Sub

#End Region
#Region "リスト表示"
    Private Sub ViewList()
        My.Application.Log.WriteEntry("ViewList", TraceEventType.Start)
        Try
            For I As Integer = 0 To _udtList.Length - 1
                Dim intView As Integer = I + _intView
                _udtList(I).UpdateFlag = False
                If _intMax >= intView Then
                    _udtList(I).Second = _strData(intView)
                    _udtList(I).Visible = True
                Else
                    _udtList(I).Visible = False
                End If
                If _intInsert = intView Then
                    _udtList(I).ListSelect = True
                Else
                    _udtList(I).ListSelect = False
                End If
                _udtList(I).UpdateFlag = True
            Next
            My.Application.Log.WriteEntry("ViewList", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ViewList")
            Throw
        End Try
    End Sub
#End Region
#Region "移動制御ボタン"
    ''' <summary>
    ''' Scrolls up one row; at the top _intView stays 0 and the list is not redrawn.
    ''' </summary>
    Private Sub cmdListUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        My.Application.Log.WriteEntry("cmdListUp_Click", TraceEventType.Start)
        Try
            _intView = _intView - 1
            If _intView < 0 Then
                _intView = 0
                Exit Sub
            End If
            ViewList()
            My.Application.Log.WriteEntry("cmdListUp_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdListUp_Click")
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Scrolls down one row at most until _intView equals _intMax, so the last entry can end up as
    ''' the only visible row; past that limit the view is clamped and not redrawn.
    ''' </summary>
    Private Sub cmdListDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        My.Application.Log.WriteEntry("cmdListDown_Click", TraceEventType.Start)
        Try
            _intView = _intView + 1
            If _intView > _intMax Then
                _intView = _intMax
                Exit Sub
            End If
            ViewList()
            My.Application.Log.WriteEntry("cmdListDown_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdListDown_Click")
            Throw
        End Try
    End Sub
#End Region
#Region "アーム駆動"
    ''' <summary>
    ''' Runs one 200 ms step of playback. When every joint's count is 0, UsbIoStart loads the next
    ''' row or ends playback. Then each joint with a nonzero type loses 200 from its count: at 0 or
    ''' below it gets Teisi and picture 1, otherwise it is driven in its row's direction. The arm is
    ''' redrawn, which calls UsbDataSend after the joint values are set, and each button gets its
    ''' new counts.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        My.Application.Log.WriteEntry("cmdListDown_Click", TraceEventType.Start)
        Try
            Dim intRunMax As Integer = 0
            For I As Integer = 0 To _intMoveCount.Length - 1
                intRunMax += IIf(_intMoveCount(I) = 0, 1, 0)
            Next
            ' Five zero counts mean the current row is finished or none is loaded yet, so the next
            ' row is fetched within this same tick before the countdown below.
            If intRunMax = 5 Then
                ' After the last row UsbIoStart stops the timer and zeroes every type, so the
                ' countdown below skips every joint and only the redraw runs.
                UsbIoStart()
            End If
            '******
            'アーム位置計測
            '******

            If _blnMoveDirection = True Then
                '********************************************
                'ハンド
                '********************************************
                If _intMoveType(0) <> 0 Then
                    ' The count is lowered before the check, so the drive value is written on each
                    ' tick while the count stays above 0, and Teisi on the tick it reaches 0 or
                    ' below.
                    _intMoveCount(0) -= 200
                    If _intMoveCount(0) <= 0 Then
                        UsbEK.Instance.Gripper = UsbEK.UnitMoveType.Teisi
                        _intMoveCount(0) = 0
                        _intRobotType(0) = 1
                    Else
                        ' Backward branch: type 1 drives Right with picture 0, and -1 drives Left
                        ' with picture 2.
                        If _intMoveType(0) = 1 Then
                            UsbEK.Instance.Gripper = UsbEK.UnitMoveType.Right
                            _intRobotType(0) = 0
                        ElseIf _intMoveType(0) = -1 Then
                            UsbEK.Instance.Gripper = UsbEK.UnitMoveType.Left
                            _intRobotType(0) = 2
                        End If
                    End If
                End If
                '********************************************
                '手首
                '********************************************
                If _intMoveType(1) <> 0 Then
                    ' The wrist, elbow, shoulder and base blocks repeat the gripper countdown,
                    ' each on its own index of the per-joint arrays.
                    _intMoveCount(1) -= 200
                    If _intMoveCount(1) <= 0 Then
                        UsbEK.Instance.Wrist = UsbEK.UnitMoveType.Teisi
                        _intMoveCount(1) = 0
                        _intRobotType(1) = 1
                    Else
                        If _intMoveType(1) = 1 Then
                            UsbEK.Instance.Wrist = UsbEK.UnitMoveType.Right
                            _intRobotType(1) = 0
                        ElseIf _intMoveType(1) = -1 Then
                            UsbEK.Instance.Wrist = UsbEK.UnitMoveType.Left
                            _intRobotType(1) = 2
                        End If
                    End If
                End If
                '********************************************
                '肘
                '********************************************
                If _intMoveType(2) <> 0 Then
                    _intMoveCount(2) -= 200
                    If _intMoveCount(2) <= 0 Then
                        UsbEK.Instance.Elbow = UsbEK.UnitMoveType.Teisi
                        _intMoveCount(2) = 0
                        _intRobotType(2) = 1
                    Else
                        If _intMoveType(2) = 1 Then
                            UsbEK.Instance.Elbow = UsbEK.UnitMoveType.Right
                            _intRobotType(2) = 0
                        ElseIf _intMoveType(2) = -1 Then
                            UsbEK.Instance.Elbow = UsbEK.UnitMoveType.Left
                            _intRobotType(2) = 2
                        End If
                    End If
                End If
                '********************************************
                '肩
                '********************************************
                If _intMoveType(3) <> 0 Then
                    _intMoveCount(3) -= 200
                    If _intMoveCount(3) <= 0 Then
                        UsbEK.Instance.Shoulder = UsbEK.UnitMoveType.Teisi
                        _intMoveCount(3) = 0
                        _intRobotType(3) = 1
                    Else
                        If _intMoveType(3) = 1 Then
                            UsbEK.Instance.Shoulder = UsbEK.UnitMoveType.Right
                            _intRobotType(3) = 0
                        ElseIf _intMoveType(3) = -1 Then
                            UsbEK.Instance.Shoulder = UsbEK.UnitMoveType.Left
                            _intRobotType(3) = 2
                        End If
                    End If
                End If
                '********************************************
                '基盤
                '********************************************
                If _intMoveType(4) <> 0 Then
                    ' The base block uses index 4, the last slot of every per-joint array.
                    _intMoveCount(4) -= 200
                    If _intMoveCount(4) <= 0 Then
                        UsbEK.Instance.Base = UsbEK.UnitMoveType.Teisi
                        _intMoveCount(4) = 0
                        _intRobotType(4) = 1
                    Else
                        If _intMoveType(4) = 1 Then
                            UsbEK.Instance.Base = UsbEK.UnitMoveType.Right
                            _intRobotType(4) = 0
                        ElseIf _intMoveType(4) = -1 Then
                            UsbEK.Instance.Base = UsbEK.UnitMoveType.Left
                            _intRobotType(4) = 2
                        End If
                    End If
                End If
            Else
                '********************************************
                'ハンド
                '********************************************
                If _intMoveType(0) <> 0 Then
                    _intMoveCount(0) -= 200
                    If _intMoveCount(0) <= 0 Then
                        UsbEK.Instance.Gripper = UsbEK.UnitMoveType.Teisi
                        _intMoveCount(0) = 0
                        _intRobotType(0) = 1
                    Else
                        ' Forward branch: type 1 drives Left with picture 2 and -1 drives Right
                        ' with picture 0, the opposite of the backward branch, so a backward pass
                        ' reverses what a forward pass did.
                        If _intMoveType(0) = 1 Then
                            UsbEK.Instance.Gripper = UsbEK.UnitMoveType.Left
                            _intRobotType(0) = 2
                        ElseIf _intMoveType(0) = -1 Then
                            UsbEK.Instance.Gripper = UsbEK.UnitMoveType.Right
                            _intRobotType(0) = 0
                        End If
                    End If
                End If
                '********************************************
                '手首
                '********************************************
                If _intMoveType(1) <> 0 Then
                    ' Same countdown for the wrist, with the forward mapping of types to
                    ' directions.
                    _intMoveCount(1) -= 200
                    If _intMoveCount(1) <= 0 Then
                        UsbEK.Instance.Wrist = UsbEK.UnitMoveType.Teisi
                        _intMoveCount(1) = 0
                        _intRobotType(1) = 1
                    Else
                        If _intMoveType(1) = 1 Then
                            UsbEK.Instance.Wrist = UsbEK.UnitMoveType.Left
                            _intRobotType(1) = 2
                        ElseIf _intMoveType(1) = -1 Then
                            UsbEK.Instance.Wrist = UsbEK.UnitMoveType.Right
                            _intRobotType(1) = 0
                        End If
                    End If
                End If
                '********************************************
                '肘
                '********************************************
                If _intMoveType(2) <> 0 Then
                    _intMoveCount(2) -= 200
                    If _intMoveCount(2) <= 0 Then
                        UsbEK.Instance.Elbow = UsbEK.UnitMoveType.Teisi
                        _intMoveCount(2) = 0
                        _intRobotType(2) = 1
                    Else
                        If _intMoveType(2) = 1 Then
                            UsbEK.Instance.Elbow = UsbEK.UnitMoveType.Left
                            _intRobotType(2) = 2
                        ElseIf _intMoveType(2) = -1 Then
                            UsbEK.Instance.Elbow = UsbEK.UnitMoveType.Right
                            _intRobotType(2) = 0
                        End If
                    End If
                End If
                '********************************************
                '肩
                '********************************************
                If _intMoveType(3) <> 0 Then
                    _intMoveCount(3) -= 200
                    If _intMoveCount(3) <= 0 Then
                        UsbEK.Instance.Shoulder = UsbEK.UnitMoveType.Teisi
                        _intMoveCount(3) = 0
                        _intRobotType(3) = 1
                    Else
                        If _intMoveType(3) = 1 Then
                            UsbEK.Instance.Shoulder = UsbEK.UnitMoveType.Left
                            _intRobotType(3) = 2
                        ElseIf _intMoveType(3) = -1 Then
                            UsbEK.Instance.Shoulder = UsbEK.UnitMoveType.Right
                            _intRobotType(3) = 0
                        End If
                    End If
                End If
                '********************************************
                '基盤
                '********************************************
                If _intMoveType(4) <> 0 Then
                    _intMoveCount(4) -= 200
                    If _intMoveCount(4) <= 0 Then
                        UsbEK.Instance.Base = UsbEK.UnitMoveType.Teisi
                        _intMoveCount(4) = 0
                        _intRobotType(4) = 1
                    Else
                        If _intMoveType(4) = 1 Then
                            UsbEK.Instance.Base = UsbEK.UnitMoveType.Left
                            _intRobotType(4) = 2
                        ElseIf _intMoveType(4) = -1 Then
                            UsbEK.Instance.Base = UsbEK.UnitMoveType.Right
                            _intRobotType(4) = 0
                        End If
                    End If
                End If
            End If
            ' The redraw comes after every joint value is set, because DrawRobotArm calls
            ' UsbDataSend.
            Using g As Graphics = Me.CreateGraphics
                DrawRobotArm(g)
            End Using
            For I As Integer = 0 To _udtMove.Length - 1
                ' Each button receives its joint's type, remaining count and full count, so it can
                ' show how far the current row has run.
                _udtMove(I).SetMoveData(_intMoveType(I), _intMoveCount(I), _intMoveCountMax(I))
            Next
            My.Application.Log.WriteEntry("cmdListDown_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdListDown_Click")
            Throw
        End Try
    End Sub

#End Region
#Region "ボタン表示"
    ''' <summary>
    ''' Pushes the current per-joint types and counts to the five buttons, the same update
    ''' Timer1_Tick makes after each step.
    ''' </summary>
    Private Sub DrawRobotArmButton()
        My.Application.Log.WriteEntry("DrawRobotArmButton", TraceEventType.Start)
        Try
            For I As Integer = 0 To _udtMove.Length - 1
                _udtMove(I).SetMoveData(_intMoveType(I), _intMoveCount(I), _intMoveCountMax(I))
            Next
            My.Application.Log.WriteEntry("DrawRobotArmButton", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawRobotArmButton")
            Throw
        End Try
    End Sub
#End Region
#Region "プログラム実行"
    ''' <summary>
    ''' Moves _intRun one row in the playback direction and loads that row's types and counts from
    ''' picPList. Stepping past either end of the list stops playback, zeroes all three per-joint
    ''' arrays and refreshes the buttons.
    ''' </summary>
    Private Sub UsbIoStart()
        My.Application.Log.WriteEntry("UsbIoStart", TraceEventType.Start)
        Try
            If _blnMoveDirection = True Then
                _intRun = _intRun - 1
                ' Backward playback ends below row 0; with an empty list, ListMax + 1 is 0, so the
                ' first call already goes to -1 and stops.
                If _intRun < 0 Then
                    UsbIoStop()
                    For I As Integer = 0 To _intMoveType.Length - 1
                        _intMoveType(I) = 0
                        _intMoveCount(I) = 0
                        _intMoveCountMax(I) = 0
                    Next
                    ViewButton()
                    Exit Sub
                End If
            Else
                _intRun = _intRun + 1
                ' Forward playback ends past ListMax; with an empty list (ListMax -1) the first
                ' call, which moves -1 to 0, already stops.
                If _intRun > picPList.ListMax Then
                    UsbIoStop()
                    For I As Integer = 0 To _intMoveType.Length - 1
                        _intMoveType(I) = 0
                        _intMoveCount(I) = 0
                        _intMoveCountMax(I) = 0
                    Next
                    ViewButton()
                    Exit Sub
                End If
            End If
            _intMoveType = picPList.getMoveType(_intRun)
            _intMoveCount = picPList.getMoveCount(_intRun)
            _intMoveCountMax = picPList.getMoveCount(_intRun)
            '******
            'アーム位置計測
            '******
            For I As Integer = 0 To _intMoveCount.Length - 1
                If _intMoveCount(I) > 0 Then
                    ' Each running joint gets 200 extra because the same tick subtracts 200 right
                    ' after this call. Example: a count of 1000 becomes 1200, then reads 1000,
                    ' 800, 600, 400 and 200 on five driving ticks, and reaches 0 with Teisi on the
                    ' sixth.
                    _intMoveCount(I) += 200
                End If
            Next
            ' Insert follows the row being played while ViewSynchronizInsert is on; UsbIoStop
            ' turns that flag off.
            picPList.ViewSynchronizInsert = True
            picPList.Insert = _intRun
            My.Application.Log.WriteEntry("UsbIoStart", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":UsbIoStart")
            Throw
        End Try
    End Sub
#End Region
#Region "停止ボタン"
    ''' <summary>
    ''' During playback stops the timer through UsbIoStop; otherwise only puts the joint buttons
    ''' into their still state. Either way ViewButton refreshes which controls can be pressed.
    ''' </summary>
    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        If cmdStop.NowMouseButtons = Windows.Forms.MouseButtons.Left = False Then Exit Sub
        If Timer1.Enabled = True Then
            UsbIoStop()
        Else
            For I As Integer = 0 To _udtMove.Length - 1
                _udtMove(I).StopView()  '静止状態をかける
            Next
        End If
        ViewButton()
    End Sub
#End Region
#Region "停止"
    ''' <summary>
    ''' Ends playback. The timer goes off first so no later tick runs, then the buttons are frozen
    ''' and cleared and the list's sync flag lowered. The per-joint arrays are left as they are;
    ''' UsbIoStart zeroes them itself when it runs past the end of the list.
    ''' </summary>
    Private Sub UsbIoStop()
        My.Application.Log.WriteEntry("UsbIoStop", TraceEventType.Start)
        Try
            Timer1.Enabled = False
            For I As Integer = 0 To _udtMove.Length - 1
                _udtMove(I).StopView()  '静止状態をかける
            Next
            For I As Integer = 0 To _udtMove.Length - 1
                _udtMove(I).ClearData()
            Next
            picPList.ViewSynchronizInsert = False
            My.Application.Log.WriteEntry("UsbIoStop", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":UsbIoStop")
            Throw
        End Try
    End Sub
#End Region
#Region "クリアボタン"
    ''' <summary>
    ''' Freezes and clears the five joint buttons; the program list and the unsaved flag are not
    ''' touched.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        My.Application.Log.WriteEntry("cmdClear_Click", TraceEventType.Start)
        Try
            If cmdClear.NowMouseButtons = Windows.Forms.MouseButtons.Left = False Then Exit Sub
            For I As Integer = 0 To _udtMove.Length - 1
                _udtMove(I).StopView()  '静止状態をかける
            Next
            For I As Integer = 0 To _udtMove.Length - 1
                _udtMove(I).ClearData()
            Next
            My.Application.Log.WriteEntry("cmdClear_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdClear_Click")
            Throw
        End Try
    End Sub
#End Region
#Region "保存"
    ''' <summary>
    ''' Freezes and clears the buttons, then saves the list. Passing an empty name always opens the
    ''' save dialog; an empty list shows a message instead.
    ''' </summary>
    Private Sub cmdSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveAs.Click
        My.Application.Log.WriteEntry("cmdSaveAs_Click", TraceEventType.Start)
        Try
            If cmdSaveAs.NowMouseButtons = Windows.Forms.MouseButtons.Left = False Then Exit Sub
            For I As Integer = 0 To _udtMove.Length - 1
                _udtMove(I).StopView()  '静止状態をかける
                _udtMove(I).ClearData()
            Next
            If picPList.ListMax = -1 Then
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_RAKD_002, My.Resources.Mes_RAKD_002US), My.Resources.MesBoxTitle_RAKD)
                Exit Sub
            End If
            SaveFileData("")
            My.Application.Log.WriteEntry("cmdSaveAs_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdSaveAs_Click")
            Throw
        End Try
    End Sub
#Region "ファイル保存"
    ''' <summary>
    ''' Writes each row from picPList.GetData as one line "MOVE " followed by the row, in the system
    ''' default encoding, replacing any existing file. An empty FileName opens the save dialog and
    ''' remembers its folder in EndSelectPas. The chosen name is kept in FileName only when its
    ''' extension equals FileTypeRA_SaveID; otherwise the write still goes to the dialog's path, but
    ''' _SaveFileName becomes empty, so the next save from the close prompt asks again.
    ''' </summary>
    Private Sub SaveFileData(ByVal FileName As String)
        My.Application.Log.WriteEntry("SaveFileData", TraceEventType.Start)
        Try
            Dim strProgramul() As String = picPList.GetData
            ' No data from the list is reported with the same message cmdSaveAs_Click shows for an
            ' empty list.
            If IsNothing(strProgramul) = True Then
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_RAKD_002, My.Resources.Mes_RAKD_002US), My.Resources.MesBoxTitle_RAKD)
                Exit Sub
            End If
            If FileName = "" Then
                SaveFileDialog1.RestoreDirectory = True
                SaveFileDialog1.OverwritePrompt = True
                SaveFileDialog1.InitialDirectory = My.Settings.EndSelectPas
                SaveFileDialog1.Filter = TextUtil.GetMesJP_US(My.Resources.FileTypeRA_Save, My.Resources.FileTypeRA_Save_US)
                '********************************************
                '１番目の「すべてのファイル」が選択されているようにする
                '********************************************
                SaveFileDialog1.FilterIndex = 1
                '********************************************
                'ダイアログを表示する
                '********************************************
                If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                    My.Settings.EndSelectPas = Path.GetDirectoryName(SaveFileDialog1.FileName)
                    If Path.GetExtension(SaveFileDialog1.FileName) = My.Resources.FileTypeRA_SaveID Then
                        FileName = SaveFileDialog1.FileName
                    End If
                Else
                    ' Cancelling the dialog returns before anything is written, so the unsaved
                    ' flag stays set.
                    Exit Sub
                End If
            End If
            Using objWrite As New System.IO.StreamWriter(If(FileName = "", SaveFileDialog1.FileName, FileName), False, System.Text.Encoding.Default)
                '***************************
                '　制御コマンドを書き込む
                '***************************
                For I As Integer = 0 To strProgramul.Length - 1
                    objWrite.Write("MOVE ")
                    objWrite.WriteLine(strProgramul(I))
                Next
                '********************************************
                'Close
                '********************************************
                objWrite.Close()
            End Using
            MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_RAKD_003, My.Resources.Mes_RAKD_003US), My.Resources.MesBoxTitle_RAKD)

            ' Reached only after the write and the message, so any exception earlier leaves
            ' _bolDirty set.
            _bolDirty = False
            _SaveFileName = FileName
            My.Application.Log.WriteEntry("SaveFileData", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":SaveFileData")
            ' Errors here are logged and shown, not rethrown; callers such as cmdClose_Click see
            ' a failed save by the unsaved flag still being set.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
#End Region
#End Region
#Region "ファイルマージ"
    ''' <summary>
    ''' Loads a file with mode 2, the code cmdEnter_Click uses to append at the end.
    ''' </summary>
    Private Sub cmdNewLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewLoad.Click
        FileLoad2(False)
    End Sub

    ''' <summary>
    ''' Loads a file with mode 1, the code cmdEnter_Click uses to insert after the selected row.
    ''' </summary>
    Private Sub cmdAddLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddLoad.Click
        FileLoad2(True)
    End Sub


#Region "ファイル読み込み2"
    ''' <summary>
    ''' Reads a text file chosen by the user into an array of lines and passes it to
    ''' picPList.AddItemFile with mode 1 or 2. The array size comes from FileUtil.getFileCount; a
    ''' count of 0 shows a message and stops. A file with any extension other than ".txt" is passed
    ''' over without a message. The folder is remembered in EndSelectPas whether or not the file is
    ''' used.
    ''' </summary>
    Private Sub FileLoad2(ByVal blnAddType As Boolean)
        My.Application.Log.WriteEntry("FileLoad", TraceEventType.Start)
        Try
            '********************************************
            'ファイルを開くようにする
            '********************************************
            OpenFileDialog1.RestoreDirectory = True
            OpenFileDialog1.CheckFileExists = True
            OpenFileDialog1.InitialDirectory = My.Settings.EndSelectPas
            OpenFileDialog1.Filter = "すべてのファイル(*.*)|*.*|テキストファイル(*.txt)|*.txt"
            ' FilterIndex is one-based, so 2 selects the text-file entry.
            OpenFileDialog1.FilterIndex = 2
            OpenFileDialog1.FileName = ""
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                My.Settings.EndSelectPas = Path.GetDirectoryName(OpenFileDialog1.FileName)
                If Path.GetExtension(OpenFileDialog1.FileName) = ".txt" Then
                    Dim intFileMax As Integer = FileUtil.getFileCount(OpenFileDialog1.FileName)
                    If intFileMax = 0 Then
                        '************************************************
                        '　無操作エラー
                        '************************************************
                        MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_RAP_001, My.Resources.Mes_RAP_001US), My.Resources.MesBoxTitle_RAKD)
                        Exit Sub
                    End If
                    Dim strMove(intFileMax - 1) As String
                    Dim intRead As Integer = 0
                    Dim objRead As New System.IO.StreamReader(OpenFileDialog1.FileName, System.Text.Encoding.Default)
                    Dim buf As String = objRead.ReadLine()
                    Do While (Not buf Is Nothing)
                        ' Lines are stored as read, including any "MOVE" prefix; AddItemFile
                        ' receives them unparsed.
                        strMove(intRead) = buf
                        intRead += 1
                        buf = objRead.ReadLine()
                    Loop
                    objRead.Close()
                    Dim intType As Integer
                    If blnAddType = True Then
                        '追加
                        intType = 1
                    Else
                        '末尾に追加
                        intType = 2
                    End If
                    picPList.AddItemFile(intType, strMove)
                End If
            End If
            My.Application.Log.WriteEntry("FileLoad", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":FileLoad")
            Throw
        End Try
    End Sub
#End Region

#Region "ファイル読み込み1"
    ''' <summary>
    ''' Loads a file straight into _strData. File lines whose first space-separated part is "MOVE"
    ''' and that have at least three parts are stored as "second third" from _intInsert onward. In
    ''' add mode with rows present, the rows from _intInsert to _intMax are set aside first and
    ''' appended after the file rows, skipping empty ones. Example: _intMax 4, _intInsert 2 and two
    ''' MOVE lines put the file rows at 2 and 3, the saved rows at 4 to 6, and _intMax ends at 6.
    ''' Without add mode, rows from _intInsert on are replaced.
    ''' </summary>
    Private Sub FileLoad(ByVal blnAddType As Boolean)
        My.Application.Log.WriteEntry("FileLoad", TraceEventType.Start)
        Try
            '********************************************
            '　追加タイプの時現状の内容を記録
            '********************************************
            Dim strInsert(0) As String
            Dim intReadMax As Integer
            ' intReadMax is the number of rows from the selection to the end minus one, so
            ' strInsert holds exactly those rows.
            If blnAddType = True AndAlso _intMax >= 0 Then
                intReadMax = _intMax - _intInsert
                ReDim strInsert(intReadMax)
                For I As Integer = 0 To intReadMax
                    strInsert(I) = _strData((I + _intInsert))
                Next
            End If
            '********************************************
            'ファイルを開くようにする
            '********************************************
            OpenFileDialog1.RestoreDirectory = True
            OpenFileDialog1.CheckFileExists = True
            OpenFileDialog1.InitialDirectory = My.Settings.EndSelectPas
            OpenFileDialog1.Filter = "すべてのファイル(*.*)|*.*|テキストファイル(*.txt)|*.txt"
            OpenFileDialog1.FilterIndex = 2
            OpenFileDialog1.FileName = ""
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                My.Settings.EndSelectPas = Path.GetDirectoryName(OpenFileDialog1.FileName)
                If Path.GetExtension(OpenFileDialog1.FileName) = ".txt" Then
                    '********************************************
                    '　(上書き)２次元アレグをクリア
                    '********************************************
                    _intMax = _intInsert
                    Dim objRead As New System.IO.StreamReader(OpenFileDialog1.FileName, System.Text.Encoding.Default)
                    Dim buf As String = objRead.ReadLine()
                    Do While (Not buf Is Nothing)
                        ' Splits on single spaces; parts after the third are ignored.
                        Dim strData() As String = Split(buf, " ")
                        If strData(0) = "MOVE" AndAlso strData.Length >= 3 Then
                            _strData(_intMax) = strData(1) & " " & strData(2)
                            _intMax += 1
                        End If
                        buf = objRead.ReadLine()
                    Loop
                    objRead.Close()
                    ' _intMax ends one past the last written row, so it is stepped back to a last
                    ' index; with no MOVE lines it becomes _intInsert - 1.
                    _intMax -= 1
                    For I As Integer = 0 To strInsert.Length - 1
                        ' A Nothing string equals "" in VB, so the single empty slot left when not
                        ' adding appends nothing.
                        If strInsert(I) <> "" Then
                            _intMax += 1
                            _strData(_intMax) = strInsert(I)
                        End If
                    Next
                End If
            End If
            ' Runs even when the dialog was cancelled, redrawing the unchanged rows.
            ViewList()
            My.Application.Log.WriteEntry("FileLoad", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":FileLoad")
            Throw
        End Try
    End Sub
#End Region

#End Region
#Region "終了ボタン"
    ''' <summary>
    ''' Freezes and clears the buttons, asks to save while the list is unsaved, then creates and
    ''' shows a new ModeSelect form held by AppConfig.Instance.FrmModeSelect and closes this one.
    ''' Yes saves to the last saved path, or asks for one; No closes without saving; Cancel, or a
    ''' save that did not complete, keeps the form open.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        My.Application.Log.WriteEntry("cmdClose_Click", TraceEventType.Start)
        Try
            If cmdClose.NowMouseButtons = Windows.Forms.MouseButtons.Left = False Then Exit Sub
            For I As Integer = 0 To _udtMove.Length - 1
                _udtMove(I).StopView()  '静止状態をかける
                _udtMove(I).ClearData()
            Next
            If _bolDirty Then
                Dim screen As Integer
                ' The dialog's result is turned into an Integer and compared with the DialogResult
                ' values below.
                screen = CInt(MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_RAKD_SaveFile01 & vbCrLf & My.Resources.Mes_RAKD_SaveFile02, My.Resources.Mes_RAKD_SaveFile02US), My.Resources.MesBoxTitle_RAKD, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1))
                ' No falls through and closes without saving.
                If screen = DialogResult.Yes Then
                    '保存
                    SaveFileData(_SaveFileName)
                    ' A save that failed or was cancelled leaves the flag set: stay, as Cancel does.
                    If _bolDirty Then Exit Sub
                ElseIf screen = DialogResult.Cancel Then
                    '中止
                    Exit Sub
                End If
                ' Cleared before Me.Close so FormClosing, which checks the same flag, does not ask
                ' a second time.
                _bolDirty = False
            End If
            AppConfig.Instance.FrmModeSelect = New ModeSelect
            AppConfig.Instance.FrmModeSelect.Show()
            Me.Close()
            My.Application.Log.WriteEntry("cmdClose_Click", TraceEventType.Stop)
            Exit Sub

        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdClose_Click")
            Throw
        End Try
    End Sub
#End Region
#Region "アーム表示"
    Private Sub DrawRobotArm2(ByVal intGripper As Integer, ByVal intWrist As Integer, ByVal intElbow As Integer, ByVal intShoulder As Integer, ByVal intBase As Integer)
        My.Application.Log.WriteEntry("DrawRobotArm", TraceEventType.Start)
        Try
            My.Application.Log.WriteEntry("DrawRobotArm", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawRobotArm")
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Paints the same arm as DrawRobotArm with the same positions and drawing order, without the
    ''' change tracking or UsbDataSend, and with start and stop log entries.
    ''' </summary>
    Private Sub Old_DrawRobotArm(ByVal g As System.Drawing.Graphics)
        My.Application.Log.WriteEntry("DrawRobotArm", TraceEventType.Start)
        Try
            Dim rectImageSrc As New Rectangle(7, 38, 376, 351)
            Dim rectImageDest As New Rectangle(383, 323, 139, 65)
            'アーム部分の座標
            ''ハンドの開閉
            Dim pntGripper As New Point(13, 70)
            ''手首
            Dim pntWrist As New Point(64, 55)
            ''肘
            Dim pntElbow As New Point(125, 70)
            ''肩
            Dim pntShoulder As New Point(198, 104)
            ''ベース
            Dim pntBase As New Point(216, 194)
            'アーム描画
            '背景を再描画
            g.DrawImage(Me.BackgroundImage, rectImageSrc, rectImageSrc, GraphicsUnit.Pixel)
            'ベースを描画
            g.DrawImage(Me.BackgroundImage, rectImageDest, rectImageDest, GraphicsUnit.Pixel)

            g.DrawImage(_imgGripper(_intRobotType(0)), pntGripper.X, pntGripper.Y, _
                New Rectangle(0, 0, _imgGripper(_intRobotType(0)).Width, _imgGripper(_intRobotType(0)).Height), _
                GraphicsUnit.Pixel)
            ''手首を描画
            g.DrawImage(_imgWrist(_intRobotType(1)), pntWrist.X, pntWrist.Y, _
                    New Rectangle(0, 0, _imgWrist(_intRobotType(1)).Width, _imgWrist(_intRobotType(1)).Height), _
                    GraphicsUnit.Pixel)
            ''肘を描画
            g.DrawImage(_imgElbow(_intRobotType(2)), pntElbow.X, pntElbow.Y, _
                    New Rectangle(0, 0, _imgElbow(_intRobotType(2)).Width, _imgElbow(_intRobotType(2)).Height), _
                    GraphicsUnit.Pixel)
            ''ベース部分を描画
            g.DrawImage(_imgBase(_intRobotType(4)), pntBase.X, pntBase.Y, _
                    New Rectangle(0, 0, _imgBase(_intRobotType(4)).Width, _imgBase(_intRobotType(4)).Height), _
                    GraphicsUnit.Pixel)
            ''肩を描画
            g.DrawImage(_imgShoulder(_intRobotType(3)), pntShoulder.X, pntShoulder.Y, _
                    New Rectangle(0, 0, _imgShoulder(_intRobotType(3)).Width, _imgShoulder(_intRobotType(3)).Height), _
                    GraphicsUnit.Pixel)
            My.Application.Log.WriteEntry("DrawRobotArm", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawRobotArm")
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Every repaint of the form redraws the arm through DrawRobotArm, which also calls
    ''' UsbDataSend.
    ''' </summary>
    Private Sub RobotArmKeyDirect_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        DrawRobotArm(e.Graphics)
    End Sub
    ''' <summary>
    ''' Repaints the arm area: two rectangles of the background image are drawn back over the old
    ''' pictures, then each joint's picture is drawn unscaled at its fixed point, chosen by that
    ''' joint's _intRobotType index (0, 1 or 2). The base is drawn before the shoulder, so the
    ''' shoulder lies on top. Each call also compares the indexes with the previous call and calls
    ''' UsbDataSend.
    ''' </summary>
    Private Sub DrawRobotArm(ByVal g As System.Drawing.Graphics)
        ''アーム部分の座標
        ''ハンドの開閉
        Dim pntGripper As New Point(13, 70)
        ''手首
        Dim pntWrist As New Point(64, 55)
        ''肘
        Dim pntElbow As New Point(125, 70)
        ''肩
        Dim pntShoulder As New Point(198, 104)
        ''ベース
        Dim pntBase As New Point(216, 194)
        ' Each rectangle serves as both source and destination, so that part of the background is
        ' copied onto itself and earlier joint pictures are wiped.
        Dim rectImageSrc As New Rectangle(7, 38, 376, 351)
        Dim rectImageDest As New Rectangle(383, 323, 139, 65)
        Dim intViewZero As Integer = 0
        Dim intViewOn As Integer = 0
        For K As Integer = 0 To _intOldViewType.Length - 1
            If _intOldViewType(K) <> _intRobotType(K) Then
                intViewZero += 1
            Else
                If _intRobotType(K) = 1 Then
                    intViewOn += 1
                End If
            End If
            ' _intOldViewType is brought up to date for every joint on every call.
            _intOldViewType(K) = _intRobotType(K)
        Next
        ' UsbDataSend runs on every call, including each Paint, after the joint values for this
        ' state are set.
        UsbEK.Instance.UsbDataSend()

        '背景を再描画
        g.DrawImage(Me.BackgroundImage, rectImageSrc, rectImageSrc, GraphicsUnit.Pixel)
        'ベースを描画
        g.DrawImage(Me.BackgroundImage, rectImageDest, rectImageDest, GraphicsUnit.Pixel)

        ' The source rectangle spans the whole picture, so each picture is drawn at full size with
        ' its top-left corner at the joint's point.
        g.DrawImage(_imgGripper(_intRobotType(0)), pntGripper.X, pntGripper.Y, _
            New Rectangle(0, 0, _imgGripper(_intRobotType(0)).Width, _imgGripper(_intRobotType(0)).Height), _
            GraphicsUnit.Pixel)
        ''手首を描画
        g.DrawImage(_imgWrist(_intRobotType(1)), pntWrist.X, pntWrist.Y, _
                New Rectangle(0, 0, _imgWrist(_intRobotType(1)).Width, _imgWrist(_intRobotType(1)).Height), _
                GraphicsUnit.Pixel)
        ''肘を描画
        g.DrawImage(_imgElbow(_intRobotType(2)), pntElbow.X, pntElbow.Y, _
                New Rectangle(0, 0, _imgElbow(_intRobotType(2)).Width, _imgElbow(_intRobotType(2)).Height), _
                GraphicsUnit.Pixel)
        ''ベース部分を描画
        g.DrawImage(_imgBase(_intRobotType(4)), pntBase.X, pntBase.Y, _
                New Rectangle(0, 0, _imgBase(_intRobotType(4)).Width, _imgBase(_intRobotType(4)).Height), _
                GraphicsUnit.Pixel)
        ''肩を描画
        g.DrawImage(_imgShoulder(_intRobotType(3)), pntShoulder.X, pntShoulder.Y, _
                New Rectangle(0, 0, _imgShoulder(_intRobotType(3)).Width, _imgShoulder(_intRobotType(3)).Height), _
                GraphicsUnit.Pixel)
    End Sub
#End Region
#Region "イベントクロージング"
    ''' <summary>
    ''' Asks to save when the window closes while the list is unsaved. A list with no rows closes
    ''' without asking. Cancel, or a Yes whose save did not complete, sets e.Cancel so the form
    ''' stays open; No lets it close.
    ''' </summary>
    Private Sub RobotArmKeyDirect_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        My.Application.Log.WriteEntry("RobotArmKeyDirect_FormClosing", TraceEventType.Start)
        Try
            '********************************************
            ''未設定ならすぐ閉じる
            '********************************************
            If picPList.ListMax = -1 Then Exit Sub
            ' cmdClose_Click clears this flag before calling Me.Close, so the question appears
            ' here only when the window is closed another way.
            If _bolDirty Then
                Dim screen As Integer
                screen = CInt(MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_RAKD_SaveFile01 & vbCrLf & My.Resources.Mes_RAKD_SaveFile02, My.Resources.Mes_RAKD_SaveFile02US), My.Resources.MesBoxTitle_RAKD, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1))
                If screen = DialogResult.Yes Then
                    '保存
                    SaveFileData(_SaveFileName)
                    ' A save that failed or was cancelled leaves the flag set: stay, as Cancel does.
                    If _bolDirty Then
                        e.Cancel = True
                        Exit Sub
                    End If
                ElseIf screen = DialogResult.Cancel Then
                    '中止
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            My.Application.Log.WriteEntry("RobotArmKeyDirect_FormClosing", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":RobotArmKeyDirect_FormClosing")
            Throw
        End Try
    End Sub

#End Region
#Region "実行中ボタン状態処理"
    ''' <summary>
    ''' Sets which controls can be used in three states. While Timer1 runs, Stop is the only one of
    ''' these left enabled. With all five picture indexes at 1, every joint is still and all of them
    ''' are enabled. When a joint is being moved by hand, Delete, Execute, Home, Save and Close are
    ''' disabled, while Enter, Stop, Clear and the three radio buttons stay enabled.
    ''' </summary>
    Private Sub ViewButton()
        My.Application.Log.WriteEntry("ViewButton", TraceEventType.Start)
        Try
            If Timer1.Enabled Then
                cmdEnter.Enabled = False
                cmdDel.Enabled = False
                cmdTeach.Enabled = False
                cmdStop.Enabled = True
                cmdOriginPosition.Enabled = False
                cmdClear.Enabled = False
                cmdSaveAs.Enabled = False
                cmdClose.Enabled = False
                radLineEnd.Enabled = False
                radLineAfter.Enabled = False
                radLineOverride.Enabled = False
            Else
                Dim intOnType As Integer = 0
                For I As Integer = 0 To _intRobotType.Length - 1
                    ' A joint counts as still when its picture index is 1, the value set on
                    ' release and at the end of a countdown.
                    If _intRobotType(I) = 1 Then intOnType += 1
                Next
                If intOnType = 5 Then
                    cmdEnter.Enabled = True
                    cmdDel.Enabled = True
                    cmdTeach.Enabled = True
                    cmdStop.Enabled = True
                    cmdOriginPosition.Enabled = True
                    cmdClear.Enabled = True
                    cmdSaveAs.Enabled = True
                    cmdClose.Enabled = True
                    radLineEnd.Enabled = True
                    radLineAfter.Enabled = True
                    radLineOverride.Enabled = True
                Else
                    cmdEnter.Enabled = True
                    cmdDel.Enabled = False
                    cmdTeach.Enabled = False
                    cmdStop.Enabled = True
                    cmdOriginPosition.Enabled = False
                    cmdClear.Enabled = True
                    cmdSaveAs.Enabled = False
                    cmdClose.Enabled = False
                    radLineEnd.Enabled = True
                    radLineAfter.Enabled = True
                    radLineOverride.Enabled = True
                End If
            End If
            My.Application.Log.WriteEntry("ViewButton", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ViewButton")
            Throw
        End Try
    End Sub
#End Region
#Region "マウス動作"
    Private Sub RobotArmKeyDirect_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

    End Sub
#End Region
#Region "ヘルプボタン"
    ''' <summary>
    ''' Builds a file URL from the startup folder and the help path for the current language, then
    ''' opens it with Help.ShowHelp.
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        Dim strUrl As String = "file://" & Application.StartupPath & TextUtil.GetMesJP_US(My.Resources.FileHelp, My.Resources.FileHelpUS)
        Help.ShowHelp(cmdHelp, strUrl)
    End Sub
#End Region
#Region "リセットボタン"
    ''' <summary>
    ''' Setting the count to 0 gets past UsbIoMax's early return, so the boards are detected again
    ''' and the selector range is rebuilt.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        _intUsbMax = 0
        UsbIoMax()
    End Sub
#End Region
End Class

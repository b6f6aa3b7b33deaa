' Drives the robot-arm program editor's list view and command buttons. It reads the USB device
' count into the device selector, locks or unlocks the editing controls depending on whether
' Timer1 is running, and scrolls the program list by a fixed step while a scroll button is held.
' It loads a clicked list item into the matching editing panel and enables the command buttons to
' suit the list and panel state. Closing asks about unsaved changes through _bolDirty, which
' SaveFileData is expected to clear.
Imports Potrans.usbEK.API

Partial Public Class RobotArmProgram
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Which editing panel is on show; _udtLogical holds this value and ViewButton reads it, with
    ''' RAP_NON meaning no panel is open.
    ''' </summary>
    Enum RAP_ViewLogicalType
        RAP_IF
        RAP_FOR
        RAP_GOTO
        RAP_LABEL
        RAP_Move
        RAP_NON
    End Enum
    ''' <summary>
    ''' A MOVE joint's direction: the column of _radListMove and the stored MoveType.
    ''' </summary>
    Enum RAP_Logical_Direction
        Right = 0
        Stop_ = 1
        Left = 2
    End Enum
    ''' <summary>
    ''' Which list scroll button is held down; Non means none is held, so Timer2_Tick does nothing.
    ''' </summary>
    Enum RAP_UpDownButtonType
        Up
        Down
        Left
        Right
        Non
    End Enum

    ''' <summary>
    ''' Fills the device selector from the USB library once and caches the count in _intUsbMax;
    ''' cmdReset_Click sets the cache to 0 first to force a fresh query.
    ''' </summary>
    Private Sub UsbIoMax()
        My.Application.Log.WriteEntry("UsbIoMax", TraceEventType.Start)
        Try
            ' A count already read is kept, so repeated calls do not query the device again.
            If _intUsbMax > 0 Then Exit Sub

            Dim intResult As Integer = UsbEK.Instance.Info
            ' Only a result of 0 from Info leads to reading Length; any other result leaves the
            ' count at 0 and takes the hidden branch below.
            If intResult = 0 Then
                _intUsbMax = UsbEK.Instance.Length
            End If

            ' The selector holds zero-based device indexes: 3 devices give a range of 0 to 2 and a
            ' visible control. With 1 device the only index is 0, so the control is hidden.
            If _intUsbMax > 0 Then
                cboUsbIo.Minimum = 0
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

            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Only the left mouse button acts; NowMouseButtons is checked so other buttons do nothing.
    ''' </summary>
    Private Sub cmdStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        If cmdStop.NowMouseButtons() = Windows.Forms.MouseButtons.Left Then
            '通信停止
            UsbIoStop()
            '初期状態に戻す
            InitNoRun(True)
            '表示の消去
            ViewLogicalPanel(RAP_ViewLogicalType.RAP_NON)
        End If
    End Sub
    ''' <summary>
    ''' Returns to the mode-select screen, first asking to save if the program has unsaved changes.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        My.Application.Log.WriteEntry("PictureBoxButton1_Click", TraceEventType.Start)

        Try
            If cmdClose.NowMouseButtons() <> Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If

            ' Yes saves and goes on closing, No closes without saving, Cancel, or a save that is
            ' refused or cancelled, returns with the form open and the flag still set.
            If _bolDirty = True Then
                Dim iResult As Integer = _
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_RAKD_SaveFile01 & vbNewLine & My.Resources.Mes_RAKD_SaveFile02, My.Resources.Mes_RAKD_SaveFile01US & vbNewLine & My.Resources.Mes_RAKD_SaveFile02US), My.Resources.MesBoxTitle_RAP, _
                                    MessageBoxButtons.YesNoCancel, _
                                    MessageBoxIcon.Exclamation, _
                                    MessageBoxDefaultButton.Button1)
                If iResult = DialogResult.Yes Then
                    '保存処理
                    SaveFileData("")
                    If _bolDirty = True Then Exit Sub

                ElseIf iResult = DialogResult.Cancel Then
                    'NoClose
                    Exit Sub
                End If
                ' With the flag cleared, RobotArmProgram_FormClosing (if it runs during Me.Close)
                ' finds nothing to ask about, so the user is not prompted twice.
                _bolDirty = False
            End If

            ' The mode-select form is created and shown before this form closes, so the
            ' application keeps an open window throughout.
            AppConfig.Instance.FrmModeSelect = New ModeSelect
            AppConfig.Instance.FrmModeSelect.Show()

            Me.Close()
            My.Application.Log.WriteEntry("PictureBoxButton1_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":PictureBoxButton1_Click")

            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Chooses its branch from Timer1.Enabled alone: while Timer1 runs, every logical button,
    ''' checkbox, line radio and MOVE direction radio is disabled and only Stop stays usable.
    ''' Otherwise all of them are enabled, Stop is disabled and the panel is cleared.
    ''' </summary>
    Private Sub InitNoRun(ByVal value As Boolean)
        My.Application.Log.WriteEntry("InitNoRun", TraceEventType.Start)

        Try
            If True = Me.Timer1.Enabled Then
                ' While running, the MOVE panel is shown so the joint directions and counts stay
                ' on display, even though they cannot be edited.
                ViewLogicalPanel(RAP_ViewLogicalType.RAP_Move)
                '同時操作
                picProgramList.ViewSynchronizInsert = True
                For i As Integer = 0 To _cmdLogical.Length - 1
                    _cmdLogical(i).Enabled = False
                Next
                For i As Integer = 0 To _chkLogical.Length - 1
                    _chkLogical(i).Enabled = False
                Next
                For i As Integer = 0 To _radLine.Length - 1
                    _radLine(i).Enabled = False
                Next
                ' _radListMove is two-dimensional, with joints as rows and directions as columns,
                ' so both dimensions are walked.
                For i As Integer = 0 To _radListMove.GetLength(0) - 1
                    For j As Integer = 0 To _radListMove.GetLength(1) - 1
                        _radListMove(i, j).Enabled = False
                    Next
                Next

                cmdStop.Enabled = True
            Else
                '単体操作
                picProgramList.ViewSynchronizInsert = False
                For i As Integer = 0 To _cmdLogical.Length - 1
                    _cmdLogical(i).Enabled = True
                Next
                For i As Integer = 0 To _chkLogical.Length - 1
                    _chkLogical(i).Enabled = True
                Next
                For i As Integer = 0 To _radLine.Length - 1
                    _radLine(i).Enabled = True
                Next
                For i As Integer = 0 To _radListMove.GetLength(0) - 1
                    For j As Integer = 0 To _radListMove.GetLength(1) - 1
                        _radListMove(i, j).Enabled = True
                    Next
                Next

                cmdStop.Enabled = False
                ViewLogicalPanel(RAP_ViewLogicalType.RAP_NON)
            End If

            My.Application.Log.WriteEntry("InitNoRun", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":InitNoRun")

            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Records which scroll button is pressed, using the control's Name, and starts Timer2 so the
    ''' list keeps scrolling while the button is held. A name not listed here leaves _UpDownButton
    ''' unchanged.
    ''' </summary>
    Private Sub cmdPList_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim jbsTemp As PictureBoxButton
        jbsTemp = sender

        Select Case jbsTemp.Name
            Case "cmdPListUp"
                _UpDownButton = RAP_UpDownButtonType.Up
            Case "cmdPListRight"
                _UpDownButton = RAP_UpDownButtonType.Right
            Case "cmdPListLeft"
                _UpDownButton = RAP_UpDownButtonType.Left
            Case "cmdPListDown"
                _UpDownButton = RAP_UpDownButtonType.Down
        End Select
        Timer2.Enabled = True
    End Sub
    ''' <summary>
    ''' Releasing any scroll button stops the repeat, and Non makes any tick still queued do
    ''' nothing.
    ''' </summary>
    Private Sub cmdPList_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        _UpDownButton = RAP_UpDownButtonType.Non
        Timer2.Enabled = False
    End Sub
    ''' <summary>
    ''' Each tick moves the list one step of _CHANGING_LINE in the held direction, so holding a
    ''' button scrolls steadily.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Select Case _UpDownButton
            Case RAP_UpDownButtonType.Down
                ProguramuListDown()
            Case RAP_UpDownButtonType.Left
                ProguramuListLeft()
            Case RAP_UpDownButtonType.Right
                ProguramuListRight()
            Case RAP_UpDownButtonType.Up
                ProguramuListUp()
        End Select
    End Sub
    ''' <summary>
    ''' Scrolls down one step, clamped so the view never goes past the bottom of picProgramList.
    ''' </summary>
    Private Sub ProguramuListDown()
        My.Application.Log.WriteEntry("****************************", TraceEventType.Transfer)
        Dim point As Point
        Dim sList As Size

        sList = picProgramList.Size
        My.Application.Log.WriteEntry("sList:" & sList.ToString, TraceEventType.Transfer)
        If pnlList.AutoScroll Then
            ' AutoScrollPosition reads back as negative values, so it is negated to get a positive
            ' offset before the arithmetic.
            point = New Point(-pnlList.AutoScrollPosition.X, -pnlList.AutoScrollPosition.Y)
            ' Example: list height 1000, panel height 300, step 50, offset 680. Since 680+50+300 =
            ' 1030 > 1000, the offset clamps to 1000-300 = 700, so the last row sits at the
            ' panel's bottom edge.
            If (point.Y + _CHANGING_LINE.Y + pnlList.Height) <= sList.Height Then
                point.Y = point.Y + _CHANGING_LINE.Y
            Else
                point.Y = sList.Height - pnlList.Height
            End If
            pnlList.AutoScrollPosition = point
        Else
            point = New Point(picProgramList.Location.X, picProgramList.Location.Y)
            ' Location.Y is the negated offset, so the same clamp reads -Y as the offset and never
            ' moves the list below the top.
            If (-point.Y + _CHANGING_LINE.Y + pnlList.Height) <= sList.Height Then
                point.Y = point.Y - _CHANGING_LINE.Y
            Else
                ' For the same numbers with Location.Y = -680, this gives Min(0, 300-1000) = -700.
                ' Min keeps a list shorter than the panel at 0.
                point.Y = Math.Min(0, pnlList.Height - sList.Height)
            End If
            picProgramList.Location = point
        End If
    End Sub
    ''' <summary>
    ''' Scrolls up one step, clamped at the top. Example: offset 30 with step 50 would give -20, so
    ''' it becomes 0.
    ''' </summary>
    Private Sub ProguramuListUp()
        Dim point As Point

        If pnlList.AutoScroll Then
            point = New Point(-pnlList.AutoScrollPosition.X, -pnlList.AutoScrollPosition.Y)
            If (point.Y - _CHANGING_LINE.Y) >= 0 Then
                point.Y = point.Y - _CHANGING_LINE.Y
            Else
                point.Y = 0
            End If
            pnlList.AutoScrollPosition = point
        Else
            point = New Point(picProgramList.Location.X, picProgramList.Location.Y)
            ' Without AutoScroll the list moves by its Location, which stays at or below 0.
            ' Location.Y of -30 plus 50 would be 20, so it is pinned to 0.
            If (point.Y + _CHANGING_LINE.Y) <= 0 Then
                point.Y = point.Y + _CHANGING_LINE.Y
            Else
                point.Y = 0
            End If
            picProgramList.Location = point
        End If
    End Sub
    ''' <summary>
    ''' Horizontal counterpart of ProguramuListUp, clamped at the left edge: an offset of 30 with
    ''' step 50 becomes 0.
    ''' </summary>
    Private Sub ProguramuListLeft()
        Dim point As Point

        If pnlList.AutoScroll Then
            point = New Point(-pnlList.AutoScrollPosition.X, -pnlList.AutoScrollPosition.Y)
            If (point.X - _CHANGING_LINE.X) >= 0 Then
                point.X = point.X - _CHANGING_LINE.X
            Else
                point.X = 0
            End If
            pnlList.AutoScrollPosition = point
        Else
            point = New Point(picProgramList.Location.X, picProgramList.Location.Y)
            If (point.X + _CHANGING_LINE.X) <= 0 Then
                point.X = point.X + _CHANGING_LINE.X
            Else
                point.X = 0
            End If
            picProgramList.Location = point
        End If
    End Sub
    ''' <summary>
    ''' Horizontal counterpart of ProguramuListDown, clamped so the right edge of the list never
    ''' pulls inside the panel.
    ''' </summary>
    Private Sub ProguramuListRight()
        Dim point As Point
        Dim sList As Size

        sList = picProgramList.Size
        My.Application.Log.WriteEntry("sList:" & sList.ToString, TraceEventType.Transfer)
        If pnlList.AutoScroll Then
            point = New Point(-pnlList.AutoScrollPosition.X, -pnlList.AutoScrollPosition.Y)
            If (point.X + _CHANGING_LINE.X + pnlList.Width) <= sList.Width Then
                point.X = point.X + _CHANGING_LINE.X
            Else
                ' Example: width 800, panel 500, step 50, offset 280. Since 280+50+500 = 830 >
                ' 800, the offset becomes 300.
                point.X = sList.Width - pnlList.Width
            End If
            pnlList.AutoScrollPosition = point
        Else
            point = New Point(picProgramList.Location.X, picProgramList.Location.Y)
            ' Likewise -X is the offset here.
            If (-point.X + _CHANGING_LINE.X + pnlList.Width) <= sList.Width Then
                point.X = point.X - _CHANGING_LINE.X
            Else
                point.X = Math.Min(0, pnlList.Width - sList.Width)
            End If
            picProgramList.Location = point
        End If
    End Sub
    ''' <summary>
    ''' Passes the chosen zero-based index to the USB library as the device to use.
    ''' </summary>
    Private Sub cboUsbIo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUsbIo.ValueChanged
        My.Application.Log.WriteEntry("cboUsbIo_ValueChanged", TraceEventType.Start)
        Try
            UsbEK.Instance.DevsNo = cboUsbIo.Value
            My.Application.Log.WriteEntry("cboUsbIo_ValueChanged", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cboUsbIo_ValueChanged")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Closes whatever editing panel is open without applying it. Only the left mouse button acts.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        My.Application.Log.WriteEntry("cmdClear_Click", TraceEventType.Start)
        Try
            If cmdClear.NowMouseButtons() <> Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If

            ViewLogicalPanel(RAP_ViewLogicalType.RAP_NON)
            My.Application.Log.WriteEntry("cmdClear_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdClear_Click")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Loads the clicked list item into its editing panel. FOR, GOTO and LABEL all share numKaisu
    ''' for their number.
    ''' </summary>
    Private Sub picProgramList_ClickEvent(ByVal sender As Object, ByVal e As RobotArmProgramListEventArgs) Handles picProgramList.ClickEvent
        My.Application.Log.WriteEntry("picProgramList_ClickEvent", TraceEventType.Start)
        Try
            Dim jbsTemp As RobotArmProguramItem
            jbsTemp = e.item
            Select Case jbsTemp.ViewType
                Case RobotArmProguramItem.RAP_ViewType.RAP_Move
                    ViewLogicalPanel(RAP_ViewLogicalType.RAP_Move)
                    ' The item's per-joint direction and count arrays are kept in _RunMoveType and
                    ' _RunMoveCount, and the loop assumes _radListMove and _nupMove have at least
                    ' as many joints as these arrays.
                    _RunMoveType = jbsTemp.MoveType
                    _RunMoveCount = jbsTemp.MoveCount
                    For i As Integer = 0 To _RunMoveType.Length - 1
                        ' The stored direction value picks the radio column: a MoveType of 2
                        ' (Left) for joint 1 checks _radListMove(1, 2).
                        Me._radListMove(i, _RunMoveType(i)).Checked = True
                        ' NumericUpDown.Value throws ArgumentOutOfRangeException outside Minimum
                        ' to Maximum, so the converted count must fit this control's range.
                        ' Counts are stored in thousandths of the displayed unit: 2500 shows as
                        ' 2.5.
                        Me._nupMove(i).Value = _RunMoveCount(i) / 1000
                    Next
                Case RobotArmProguramItem.RAP_ViewType.RAP_FOR
                    ViewLogicalPanel(RAP_ViewLogicalType.RAP_FOR)
                    Me.numKaisu.Value = jbsTemp.ForKaisu
                Case RobotArmProguramItem.RAP_ViewType.RAP_IF
                    ViewLogicalPanel(RAP_ViewLogicalType.RAP_IF)
                    ' A SensorType or SensorState that matches neither case leaves those radios as
                    ' they were.
                    If jbsTemp.SensorType = RobotArmProguramItem.RAP_SensorType.Sensor1 Then
                        Me.radSensor1.Checked = True
                        Me.radSensor2.Checked = False
                    ElseIf jbsTemp.SensorType = RobotArmProguramItem.RAP_SensorType.Sensor2 Then
                        Me.radSensor1.Checked = False
                        Me.radSensor2.Checked = True
                    End If
                    If jbsTemp.SensorState = RobotArmProguramItem.RAP_ON_OFF.RAP_Off Then
                        Me.radSensorOn.Checked = False
                        Me.radSensorOff.Checked = True
                    ElseIf jbsTemp.SensorState = RobotArmProguramItem.RAP_ON_OFF.RAP_On Then
                        Me.radSensorOn.Checked = True
                        Me.radSensorOff.Checked = False
                    End If
                Case RobotArmProguramItem.RAP_ViewType.RAP_GOTO
                    ViewLogicalPanel(RAP_ViewLogicalType.RAP_GOTO)
                    Me.numKaisu.Value = jbsTemp.GotoNo
                Case RobotArmProguramItem.RAP_ViewType.RAP_LABEL
                    ViewLogicalPanel(RAP_ViewLogicalType.RAP_LABEL)
                    Me.numKaisu.Value = jbsTemp.LabelNo
                ' Any other item type closes the panel and returns before the stop log entry is
                ' written.
                Case Else
                    ViewLogicalPanel(RAP_ViewLogicalType.RAP_NON)
                    Exit Sub
            End Select

            My.Application.Log.WriteEntry("picProgramList_ClickEvent", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":picProgramList_ClickEvent")
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Sets which command buttons are enabled for the current list and panel state. While Timer1
    ''' runs it changes nothing, so the run-time state set by InitNoRun stays.
    ''' </summary>
    Private Sub ViewButton()
        '２重表記防止チェック
        My.Application.Log.WriteEntry("ViewButton", TraceEventType.Start)
        Try
            If Timer1.Enabled = True Then Exit Sub
            ' A ListMax of 1 with no panel open leaves only Open and Close enabled.
            If picProgramList.ListMax = 1 And _
               _udtLogical = RAP_ViewLogicalType.RAP_NON Then
                Me.cmdNew.Enabled = False
                Me.cmdOpen.Enabled = True
                Me.cmdSave.Enabled = False
                Me.cmdClose.Enabled = True
                Me.cmdEnter.Enabled = False
                Me.cmdRun.Enabled = False
                Me.cmdStop.Enabled = False
                Me.cmdClear.Enabled = False
                Exit Sub
            End If
            ' With no panel open, the file commands and Run are available. With a panel open, only
            ' Enter and Clear are, so an edit has to be entered or cleared before any file
            ' operation or run.
            Select Case _udtLogical
                Case RAP_ViewLogicalType.RAP_NON
                    Me.cmdNew.Enabled = True
                    Me.cmdOpen.Enabled = True
                    Me.cmdSave.Enabled = True
                    Me.cmdClose.Enabled = True
                    Me.cmdEnter.Enabled = False
                    Me.cmdRun.Enabled = True
                    Me.cmdStop.Enabled = False
                    Me.cmdClear.Enabled = False
                Case Else
                    Me.cmdNew.Enabled = False
                    Me.cmdOpen.Enabled = False
                    Me.cmdSave.Enabled = False
                    Me.cmdClose.Enabled = False
                    Me.cmdEnter.Enabled = True
                    Me.cmdRun.Enabled = False
                    Me.cmdStop.Enabled = False
                    Me.cmdClear.Enabled = True
            End Select
            My.Application.Log.WriteEntry("ViewButton", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ViewButton")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Toggling this checkbox closes any open panel.
    ''' </summary>
    Private Sub chkSelectIf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectIf.CheckedChanged
        ViewLogicalPanel(RAP_ViewLogicalType.RAP_NON)
    End Sub

    ''' <summary>
    ''' Opens the help file in the current language. The resource path is appended straight after
    ''' StartupPath, so it must begin with its own path separator.
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        Dim strHelpFile As String
        strHelpFile = "file://" & Application.StartupPath & TextUtil.GetMesJP_US(My.Resources.FileHelp, My.Resources.FileHelpUS)
        Help.ShowHelp(Me.cmdHelp, strHelpFile)
    End Sub

    ''' <summary>
    ''' Does the same as Stop, then clears the cached device count so UsbIoMax queries the USB
    ''' library again and rebuilds the device selector. The zeroing has to come first, or UsbIoMax
    ''' would return at once.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        '通信停止
        UsbIoStop()
        '初期状態に戻す
        Me.InitNoRun(True)
        '表示の消去
        ViewLogicalPanel(RAP_ViewLogicalType.RAP_NON)
        _intUsbMax = 0
        UsbIoMax()
    End Sub

    ''' <summary>
    ''' Close-time check for unsaved changes, matching cmdClose_Click but cancelling the close
    ''' through e.Cancel instead of returning.
    ''' </summary>
    Private Sub RobotArmProgram_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        If _bolDirty = True Then
            ' Cancel, or a save that is refused or cancelled, keeps the form open and leaves
            ' _bolDirty set, so the next close asks again.
            Dim iResult As Integer = _
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_RAKD_SaveFile01 & vbNewLine & My.Resources.Mes_RAKD_SaveFile02, My.Resources.Mes_RAKD_SaveFile01US & vbNewLine & My.Resources.Mes_RAKD_SaveFile02US), My.Resources.MesBoxTitle_RAP, _
                                    MessageBoxButtons.YesNoCancel, _
                                    MessageBoxIcon.Exclamation, _
                                    MessageBoxDefaultButton.Button1)
            If iResult = DialogResult.Yes Then
                '保存処理
                SaveFileData("")
                If _bolDirty = True Then
                    e.Cancel = True
                    Exit Sub
                End If

            ElseIf iResult = DialogResult.Cancel Then
                'NoClose
                e.Cancel = True
                Exit Sub
            End If
            ' Answering No drops the changes: the flag is cleared and the form closes without
            ' saving.
            _bolDirty = False
        End If
    End Sub
End Class

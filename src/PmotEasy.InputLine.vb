' Drives the program-entry screen of the form. It narrows which command and keypad buttons can be
' pressed at each step of entering a command, swaps the keypad between numeric and sensor images,
' writes the entered tokens into the program list, and turns those tokens into a hex command
' string. The tokens sit in _inputData, with _inputDataPoint holding the index of the last one,
' and _intInputType decides whether ViewInputList adds a new row or rewrites the selected one.
' ViewInputListStart leaves one row selected, which ViewInputListInputting later reads through
' SelectedIndices(0). GetInput2Program picks a converter from the first token, and most converters
' call GetNumInputData to turn up to two digit tokens into two hex digits.
Partial Public Class PmotEasy
    Inherits System.Windows.Forms.Form

    '===============================================================
    '      変数
    '===============================================================

    '各種ボタンオブジェクト配列
#Region "Variant|Object"
#End Region

    '入力データ格納配列
    '入力データカウンタ

    'Sensor-Numericalの状態（TRUE=Sensor）

    'リスト入力状況
    '0=待機中 1=INPUTスタート 2=入力中 3=入力終了

    '===============================================================
    '      コマンドリスト表示
    '===============================================================

#Region "Variant|Sub"


    ''' <summary>
    ''' Among the buttons it sets, Enter and key 0 are the only ones left enabled, so the user can
    ''' only type a 0 or confirm the line.
    ''' </summary>
    Private Sub ViewButton10Key0Only()
        _cmdProg(_CmdProgType.PMP_FD).Enabled = False
        _cmdProg(_CmdProgType.PMP_BK).Enabled = False
        _cmdProg(_CmdProgType.PMP_Stop).Enabled = False
        _cmdProg(_CmdProgType.PMP_Buzz).Enabled = False
        _cmdProg(_CmdProgType.PMP_LT).Enabled = False
        _cmdProg(_CmdProgType.PMP_RT).Enabled = False
        _cmdProg(_CmdProgType.PMP_LR).Enabled = False
        _cmdProg(_CmdProgType.PMP_RR).Enabled = False
        _cmdProg(_CmdProgType.PMP_Low).Enabled = False
        _cmdProg(_CmdProgType.PMP_Hi).Enabled = False
        _cmdProg(_CmdProgType.PMP_For).Enabled = False
        _cmdProg(_CmdProgType.PMP_Next).Enabled = False
        _cmdProg(_CmdProgType.PMP_If).Enabled = False
        _cmdProg(_CmdProgType.PMP_Then).Enabled = False
        _cmdProg(_CmdProgType.PMP_Else).Enabled = False
        _cmdProg(_CmdProgType.PMP_Enter).Enabled = True
        _cmdProg(_CmdProgType.PMP_Label).Enabled = False
        _cmdProg(_CmdProgType.PMP_End).Enabled = False

        _cmd10key(0).Enabled = True
        _cmd10key(1).Enabled = False
        _cmd10key(2).Enabled = False
        _cmd10key(3).Enabled = False
        _cmd10key(4).Enabled = False
        _cmd10key(5).Enabled = False
        _cmd10key(6).Enabled = False
        _cmd10key(7).Enabled = False
        _cmd10key(8).Enabled = False
        _cmd10key(9).Enabled = False
    End Sub

    ''' <summary>
    ''' Disables every listed command button, Enter included, and allows only keys 1 to 4, so the
    ''' entry cannot be confirmed until one of those keys is pressed.
    ''' </summary>
    Private Sub ViewButton10Key1to4()
        _cmdProg(_CmdProgType.PMP_FD).Enabled = False
        _cmdProg(_CmdProgType.PMP_BK).Enabled = False
        _cmdProg(_CmdProgType.PMP_Stop).Enabled = False
        _cmdProg(_CmdProgType.PMP_Buzz).Enabled = False
        _cmdProg(_CmdProgType.PMP_LT).Enabled = False
        _cmdProg(_CmdProgType.PMP_RT).Enabled = False
        _cmdProg(_CmdProgType.PMP_LR).Enabled = False
        _cmdProg(_CmdProgType.PMP_RR).Enabled = False
        _cmdProg(_CmdProgType.PMP_Low).Enabled = False
        _cmdProg(_CmdProgType.PMP_Hi).Enabled = False
        _cmdProg(_CmdProgType.PMP_For).Enabled = False
        _cmdProg(_CmdProgType.PMP_Next).Enabled = False
        _cmdProg(_CmdProgType.PMP_If).Enabled = False
        _cmdProg(_CmdProgType.PMP_Then).Enabled = False
        _cmdProg(_CmdProgType.PMP_Else).Enabled = False
        _cmdProg(_CmdProgType.PMP_Enter).Enabled = False
        _cmdProg(_CmdProgType.PMP_Label).Enabled = False
        _cmdProg(_CmdProgType.PMP_End).Enabled = False

        _cmd10key(0).Enabled = False
        _cmd10key(1).Enabled = True
        _cmd10key(2).Enabled = True
        _cmd10key(3).Enabled = True
        _cmd10key(4).Enabled = True
        _cmd10key(5).Enabled = False
        _cmd10key(6).Enabled = False
        _cmd10key(7).Enabled = False
        _cmd10key(8).Enabled = False
        _cmd10key(9).Enabled = False
    End Sub

    ''' <summary>
    ''' Start of an IF condition: the keypad must show sensor images, so they are loaded first when
    ''' _bol10key says the numeric set is showing. Keys 0, 2, 5 and 8 are disabled.
    ''' </summary>
    Private Sub ViewButtonIf()
        _cmdProg(_CmdProgType.PMP_FD).Enabled = False
        _cmdProg(_CmdProgType.PMP_BK).Enabled = False
        _cmdProg(_CmdProgType.PMP_Stop).Enabled = False
        _cmdProg(_CmdProgType.PMP_Buzz).Enabled = False
        _cmdProg(_CmdProgType.PMP_LT).Enabled = False
        _cmdProg(_CmdProgType.PMP_RT).Enabled = False
        _cmdProg(_CmdProgType.PMP_LR).Enabled = False
        _cmdProg(_CmdProgType.PMP_RR).Enabled = False
        _cmdProg(_CmdProgType.PMP_Low).Enabled = False
        _cmdProg(_CmdProgType.PMP_Hi).Enabled = False
        _cmdProg(_CmdProgType.PMP_For).Enabled = False
        _cmdProg(_CmdProgType.PMP_Next).Enabled = False
        _cmdProg(_CmdProgType.PMP_If).Enabled = False
        _cmdProg(_CmdProgType.PMP_Then).Enabled = False
        _cmdProg(_CmdProgType.PMP_Else).Enabled = False
        _cmdProg(_CmdProgType.PMP_Enter).Enabled = False
        _cmdProg(_CmdProgType.PMP_Label).Enabled = False
        _cmdProg(_CmdProgType.PMP_End).Enabled = False

        ' The flag check means the images are reloaded only when the keypad is actually in the
        ' numeric state, not on every IF step.
        If Not _bol10key Then
            Call Replacement10KeySensor()
        End If
        _cmd10key(0).Enabled = False
        _cmd10key(1).Enabled = True
        _cmd10key(2).Enabled = False
        _cmd10key(3).Enabled = True
        _cmd10key(4).Enabled = True
        _cmd10key(5).Enabled = False
        _cmd10key(6).Enabled = True
        _cmd10key(7).Enabled = True
        _cmd10key(8).Enabled = False
        _cmd10key(9).Enabled = True
    End Sub

    ''' <summary>
    ''' After a sensor is chosen, only keys 5 and 8 stay enabled, and every listed command button is
    ''' off.
    ''' </summary>
    Private Sub ViewButtonIfOnOff()
        _cmdProg(_CmdProgType.PMP_FD).Enabled = False
        _cmdProg(_CmdProgType.PMP_BK).Enabled = False
        _cmdProg(_CmdProgType.PMP_Stop).Enabled = False
        _cmdProg(_CmdProgType.PMP_Buzz).Enabled = False
        _cmdProg(_CmdProgType.PMP_LT).Enabled = False
        _cmdProg(_CmdProgType.PMP_RT).Enabled = False
        _cmdProg(_CmdProgType.PMP_LR).Enabled = False
        _cmdProg(_CmdProgType.PMP_RR).Enabled = False
        _cmdProg(_CmdProgType.PMP_Low).Enabled = False
        _cmdProg(_CmdProgType.PMP_Hi).Enabled = False
        _cmdProg(_CmdProgType.PMP_For).Enabled = False
        _cmdProg(_CmdProgType.PMP_Next).Enabled = False
        _cmdProg(_CmdProgType.PMP_If).Enabled = False
        _cmdProg(_CmdProgType.PMP_Then).Enabled = False
        _cmdProg(_CmdProgType.PMP_Else).Enabled = False
        _cmdProg(_CmdProgType.PMP_Enter).Enabled = False
        _cmdProg(_CmdProgType.PMP_Label).Enabled = False
        _cmdProg(_CmdProgType.PMP_End).Enabled = False

        _cmd10key(0).Enabled = False
        _cmd10key(1).Enabled = False
        _cmd10key(2).Enabled = False
        _cmd10key(3).Enabled = False
        _cmd10key(4).Enabled = False
        _cmd10key(5).Enabled = True
        _cmd10key(6).Enabled = False
        _cmd10key(7).Enabled = False
        _cmd10key(8).Enabled = True
        _cmd10key(9).Enabled = False
    End Sub

    ''' <summary>
    ''' Only Then can be pressed here, and every key is disabled.
    ''' </summary>
    Private Sub ViewButtonIfThen()
        _cmdProg(_CmdProgType.PMP_FD).Enabled = False
        _cmdProg(_CmdProgType.PMP_BK).Enabled = False
        _cmdProg(_CmdProgType.PMP_Stop).Enabled = False
        _cmdProg(_CmdProgType.PMP_Buzz).Enabled = False
        _cmdProg(_CmdProgType.PMP_LT).Enabled = False
        _cmdProg(_CmdProgType.PMP_RT).Enabled = False
        _cmdProg(_CmdProgType.PMP_LR).Enabled = False
        _cmdProg(_CmdProgType.PMP_RR).Enabled = False
        _cmdProg(_CmdProgType.PMP_Low).Enabled = False
        _cmdProg(_CmdProgType.PMP_Hi).Enabled = False
        _cmdProg(_CmdProgType.PMP_For).Enabled = False
        _cmdProg(_CmdProgType.PMP_Next).Enabled = False
        _cmdProg(_CmdProgType.PMP_If).Enabled = False
        _cmdProg(_CmdProgType.PMP_Then).Enabled = True
        _cmdProg(_CmdProgType.PMP_Else).Enabled = False
        _cmdProg(_CmdProgType.PMP_Enter).Enabled = False
        _cmdProg(_CmdProgType.PMP_Label).Enabled = False
        _cmdProg(_CmdProgType.PMP_End).Enabled = False

        ' Switches the keypad back to numeric images before the rest of the line is entered, but
        ' only if the sensor set is showing.
        If _bol10key Then
            Call Replacement10KeyNumerical()
        End If
        _cmd10key(0).Enabled = False
        _cmd10key(1).Enabled = False
        _cmd10key(2).Enabled = False
        _cmd10key(3).Enabled = False
        _cmd10key(4).Enabled = False
        _cmd10key(5).Enabled = False
        _cmd10key(6).Enabled = False
        _cmd10key(7).Enabled = False
        _cmd10key(8).Enabled = False
        _cmd10key(9).Enabled = False
    End Sub

    ''' <summary>
    ''' Same command buttons as ViewButtonIfEnterOrElse, plus key 0, so the line can take one more
    ''' 0, be confirmed, or go on with Else.
    ''' </summary>
    Private Sub ViewButtonIf0KeyOrEnterOrElse()
        _cmdProg(_CmdProgType.PMP_FD).Enabled = False
        _cmdProg(_CmdProgType.PMP_BK).Enabled = False
        _cmdProg(_CmdProgType.PMP_Stop).Enabled = False
        _cmdProg(_CmdProgType.PMP_Buzz).Enabled = False
        _cmdProg(_CmdProgType.PMP_LT).Enabled = False
        _cmdProg(_CmdProgType.PMP_RT).Enabled = False
        _cmdProg(_CmdProgType.PMP_LR).Enabled = False
        _cmdProg(_CmdProgType.PMP_RR).Enabled = False
        _cmdProg(_CmdProgType.PMP_Low).Enabled = False
        _cmdProg(_CmdProgType.PMP_Hi).Enabled = False
        _cmdProg(_CmdProgType.PMP_For).Enabled = False
        _cmdProg(_CmdProgType.PMP_Next).Enabled = False
        _cmdProg(_CmdProgType.PMP_If).Enabled = False
        _cmdProg(_CmdProgType.PMP_Then).Enabled = False
        _cmdProg(_CmdProgType.PMP_Else).Enabled = True
        _cmdProg(_CmdProgType.PMP_Enter).Enabled = True
        _cmdProg(_CmdProgType.PMP_Label).Enabled = False
        _cmdProg(_CmdProgType.PMP_End).Enabled = False

        _cmd10key(0).Enabled = True
        _cmd10key(1).Enabled = False
        _cmd10key(2).Enabled = False
        _cmd10key(3).Enabled = False
        _cmd10key(4).Enabled = False
        _cmd10key(5).Enabled = False
        _cmd10key(6).Enabled = False
        _cmd10key(7).Enabled = False
        _cmd10key(8).Enabled = False
        _cmd10key(9).Enabled = False
    End Sub

    ''' <summary>
    ''' Else and Enter are the only listed buttons left enabled, and every key is disabled.
    ''' </summary>
    Private Sub ViewButtonIfEnterOrElse()
        _cmdProg(_CmdProgType.PMP_FD).Enabled = False
        _cmdProg(_CmdProgType.PMP_BK).Enabled = False
        _cmdProg(_CmdProgType.PMP_Stop).Enabled = False
        _cmdProg(_CmdProgType.PMP_Buzz).Enabled = False
        _cmdProg(_CmdProgType.PMP_LT).Enabled = False
        _cmdProg(_CmdProgType.PMP_RT).Enabled = False
        _cmdProg(_CmdProgType.PMP_LR).Enabled = False
        _cmdProg(_CmdProgType.PMP_RR).Enabled = False
        _cmdProg(_CmdProgType.PMP_Low).Enabled = False
        _cmdProg(_CmdProgType.PMP_Hi).Enabled = False
        _cmdProg(_CmdProgType.PMP_For).Enabled = False
        _cmdProg(_CmdProgType.PMP_Next).Enabled = False
        _cmdProg(_CmdProgType.PMP_If).Enabled = False
        _cmdProg(_CmdProgType.PMP_Then).Enabled = False
        _cmdProg(_CmdProgType.PMP_Else).Enabled = True
        _cmdProg(_CmdProgType.PMP_Enter).Enabled = True
        _cmdProg(_CmdProgType.PMP_Label).Enabled = False
        _cmdProg(_CmdProgType.PMP_End).Enabled = False

        _cmd10key(0).Enabled = False
        _cmd10key(1).Enabled = False
        _cmd10key(2).Enabled = False
        _cmd10key(3).Enabled = False
        _cmd10key(4).Enabled = False
        _cmd10key(5).Enabled = False
        _cmd10key(6).Enabled = False
        _cmd10key(7).Enabled = False
        _cmd10key(8).Enabled = False
        _cmd10key(9).Enabled = False
    End Sub

    ''' <summary>
    ''' Keys 1 and 3 to 9 get their numeric off, on and disabled images back. Keys 0 and 2 are not
    ''' touched here or in Replacement10KeySensor, so they show the same images in both modes.
    ''' </summary>
    Private Sub Replacement10KeyNumerical()

        cmdKey1.OffImage = My.Resources.PMP_10Key1_Off
        cmdKey3.OffImage = My.Resources.PMP_10Key3_Off
        cmdKey4.OffImage = My.Resources.PMP_10Key4_Off
        cmdKey5.OffImage = My.Resources.PMP_10Key5_Off
        cmdKey6.OffImage = My.Resources.PMP_10Key6_Off
        cmdKey7.OffImage = My.Resources.PMP_10Key7_Off
        cmdKey8.OffImage = My.Resources.PMP_10Key8_Off
        cmdKey9.OffImage = My.Resources.PMP_10Key9_Off

        cmdKey1.OnImage = My.Resources.PMP_10Key1_On
        cmdKey3.OnImage = My.Resources.PMP_10Key3_On
        cmdKey4.OnImage = My.Resources.PMP_10Key4_On
        cmdKey5.OnImage = My.Resources.PMP_10Key5_On
        cmdKey6.OnImage = My.Resources.PMP_10Key6_On
        cmdKey7.OnImage = My.Resources.PMP_10Key7_On
        cmdKey8.OnImage = My.Resources.PMP_10Key8_On
        cmdKey9.OnImage = My.Resources.PMP_10Key9_On

        cmdKey1.NoEnabledImage = My.Resources.PMP_10Key1_Not
        cmdKey3.NoEnabledImage = My.Resources.PMP_10Key3_Not
        cmdKey4.NoEnabledImage = My.Resources.PMP_10Key4_Not
        cmdKey5.NoEnabledImage = My.Resources.PMP_10Key5_Not
        cmdKey6.NoEnabledImage = My.Resources.PMP_10Key6_Not
        cmdKey7.NoEnabledImage = My.Resources.PMP_10Key7_Not
        cmdKey8.NoEnabledImage = My.Resources.PMP_10Key8_Not
        cmdKey9.NoEnabledImage = My.Resources.PMP_10Key9_Not

        ' ManualUpData is called on every keypad button, not only on the eight whose images
        ' changed.
        Dim cnt As Integer
        For cnt = 0 To _cmd10key.Length - 1
            _cmd10key(cnt).ManualUpData()
        Next

        ' Records that the numeric set is showing, which is what the guards in ViewButtonIf and
        ' ViewButtonIfThen test.
        _bol10key = False

    End Sub

    ''' <summary>
    ''' Mirror of Replacement10KeyNumerical that loads the sensor image set onto the same eight
    ''' keys. Its callers should use the _bol10key guard so the swap happens only on a real change.
    ''' </summary>
    Private Sub Replacement10KeySensor()

        cmdKey1.OffImage = My.Resources.PMP_Sensor1_Off
        cmdKey3.OffImage = My.Resources.PMP_Sensor3_Off
        cmdKey4.OffImage = My.Resources.PMP_Sensor4_Off
        cmdKey5.OffImage = My.Resources.PMP_Sensor5_Off
        cmdKey6.OffImage = My.Resources.PMP_Sensor6_Off
        cmdKey7.OffImage = My.Resources.PMP_Sensor7_Off
        cmdKey8.OffImage = My.Resources.PMP_Sensor8_Off
        cmdKey9.OffImage = My.Resources.PMP_Sensor9_Off

        cmdKey1.OnImage = My.Resources.PMP_Sensor1_On
        cmdKey3.OnImage = My.Resources.PMP_Sensor3_On
        cmdKey4.OnImage = My.Resources.PMP_Sensor4_On
        cmdKey5.OnImage = My.Resources.PMP_Sensor5_On
        cmdKey6.OnImage = My.Resources.PMP_Sensor6_On
        cmdKey7.OnImage = My.Resources.PMP_Sensor7_On
        cmdKey8.OnImage = My.Resources.PMP_Sensor8_On
        cmdKey9.OnImage = My.Resources.PMP_Sensor9_On

        cmdKey1.NoEnabledImage = My.Resources.PMP_Sensor1_Not
        cmdKey3.NoEnabledImage = My.Resources.PMP_Sensor3_Not
        cmdKey4.NoEnabledImage = My.Resources.PMP_Sensor4_Not
        cmdKey5.NoEnabledImage = My.Resources.PMP_Sensor5_Not
        cmdKey6.NoEnabledImage = My.Resources.PMP_Sensor6_Not
        cmdKey7.NoEnabledImage = My.Resources.PMP_Sensor7_Not
        cmdKey8.NoEnabledImage = My.Resources.PMP_Sensor8_Not
        cmdKey9.NoEnabledImage = My.Resources.PMP_Sensor9_Not

        Dim Cnt As Integer
        For Cnt = 0 To _cmd10key.Length - 1
            _cmd10key(Cnt).ManualUpData()
        Next

        ' True here means the sensor set is showing, so ViewButtonIfThen will swap back on its
        ' next call.
        _bol10key = True

    End Sub

    '===============================================================
    '      プログラムリスト画面
    '===============================================================

    Private Sub ViewInputList()
        My.Application.Log.WriteEntry("ViewInputList", TraceEventType.Start)
        Try
            ' The cap applies only when a new line would be added; rewriting the selected row
            ' during Inputting is still allowed at 60 rows. Because the test is >= 60, a 60-row
            ' list is already refused.
            If lstList.Items.Count >= 60 And _intInputType = _CmdInputType.InputStart Then
                '要素が60以上の場合
                '要素60以上で追加または挿入を行うとエラーが発生する
                Call InitInputData()
                ' The input buffer is reset before the message appears, so the refused command is
                ' dropped rather than kept for a retry.
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_ProListMax, My.Resources.Mes_PMP_ProListMaxUS), My.Resources.MesBoxTitle_PMP)
                Exit Sub
            End If

            '入力状態の分岐
            Select Case _intInputType
                ' Waiting and InputEnd leave the list unchanged.
                Case _CmdInputType.Waiting
                    '処理なし
                Case _CmdInputType.InputStart
                    '1=INPUTスタート
                    Call ViewInputListStart()
                Case _CmdInputType.Inputting
                    'INPUT中
                    Call ViewInputListInputting()

                Case _CmdInputType.InputEnd

            End Select

            My.Application.Log.WriteEntry("ViewInputList", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ViewInputList")
            ' The exception is logged under this method's name and then raised again, so callers
            ' still see the failure.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Places the newly started command in the list according to the line-mode radio buttons, keeps
    ''' every row's ID equal to its 1-based position, shows the row's info text, and leaves the
    ''' touched row as the only selection.
    ''' </summary>
    Private Sub ViewInputListStart()
        My.Application.Log.WriteEntry("ViewInputListStart", TraceEventType.Start)
        Try
            Dim intAddSelectedIndex As Integer

            Dim objItem As PmotProgramItem
            Dim intLineType As Integer

            Dim intListCnt As Integer
            Dim objChgItem As PmotProgramItem

            Dim intCnt As Integer

            '選択位置設定
            If lstList.Items.Count = 0 Then
                'リストが空の場合 =0
                intLineType = 0

                '最終行を選択状態にする
                Me.radLineEnd.Checked = True
            Else
                ' The insert and overwrite modes need at least one selected row, because they read
                ' SelectedIndices(0). With no selection that call throws, and the exception is
                ' logged and raised again.
                If Me.radLineAfter.Checked Then
                    '挿入の場合 =1
                    intLineType = 1
                ElseIf Me.radLineOverride.Checked Then
                    '上書きの場合 =2
                    intLineType = 2
                Else
                    '最終行の場合
                    intLineType = 0

                End If
            End If

            '追加処理
            Select Case intLineType
                ' Append: the ID is computed before Add, so it equals the new row's 1-based
                ' position. For example, a 4-row list gets ID 5 at index 4.
                Case 0
                    '末尾の場合 =0

                    '新規データを追加
                    objItem = New PmotProgramItem
                    objItem.ID = lstList.Items.Count + 1
                    objItem.Data = _inputData
                    lstList.Items.Add(objItem)

                    intAddSelectedIndex = lstList.Items.Count - 1

                    Me.lblRowInfo.Text = objItem.ViewInfoData
                ' Insert puts the new item at the selected index and pushes the selected row and
                ' everything after it down one place. For example, with 5 rows and index 2
                ' selected, the new row becomes index 2 with ID 3, and the old rows 2 to 4 move to
                ' indices 3 to 5.
                Case 1
                    '挿入の場合 =1
                    intAddSelectedIndex = lstList.SelectedIndices(0)
                    objItem = New PmotProgramItem
                    objItem.ID = intAddSelectedIndex + 1
                    objItem.Data = _inputData

                    '新規データを追加
                    lstList.Items.Insert(intAddSelectedIndex, objItem)

                    '後続データのコマンド内容を書き換える
                    For intListCnt = intAddSelectedIndex To lstList.Items.Count - 1
                        ' Renumbers from the insert point to the end, so the shifted rows get IDs
                        ' 4 to 6 in the example above and IDs stay equal to position + 1.
                        objChgItem = DirectCast(lstList.Items(intListCnt), PmotProgramItem)
                        objChgItem.ID = intListCnt + 1

                        ' Writing the item back into its slot makes the list show the renumbered
                        ' text for that row.
                        lstList.Items(intListCnt) = objChgItem
                    Next

                    Me.lblRowInfo.Text = objItem.ViewInfoData
                ' Overwrite keeps the row's existing ID and replaces only its data with the
                ' current tokens.
                Case 2
                    '上書きの場合 =2
                    intAddSelectedIndex = lstList.SelectedIndices(0)
                    objItem = DirectCast(lstList.Items(intAddSelectedIndex), PmotProgramItem)
                    objItem.Data = _inputData
                    lstList.Items(intAddSelectedIndex) = objItem

                    Me.lblRowInfo.Text = objItem.ViewInfoData
            End Select

            '選択状態にする
            For intCnt = 0 To lstList.Items.Count - 1
                ' Clears every selection before one row is selected, so that SelectedIndices(0) in
                ' later calls points at the row just added or changed.
                lstList.SetSelected(intCnt, False)
            Next
            Me.lstList.SetSelected(intAddSelectedIndex, True)

            My.Application.Log.WriteEntry("ViewInputListStart", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ViewInputListStart")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' 入力している内容をリストに反映
    ''' </summary>
    Private Sub ViewInputListInputting()
        ' Called on each keystroke while a line is being entered. It pushes the growing token
        ' buffer into the row that ViewInputListStart left selected.
        My.Application.Log.WriteEntry("ViewInputListInputting", TraceEventType.Start)
        Try
            Dim intIndex As Integer
            Dim objItem As PmotProgramItem

            '選択しているアイテムを取得
            intIndex = lstList.SelectedIndices(0)
            objItem = DirectCast(lstList.Items(intIndex), PmotProgramItem)

            ' The whole current buffer replaces the row's data, so the row always shows every
            ' token typed so far and not only the last one.
            objItem.Data = _inputData

            ' Writing the item back is what makes the list redraw the row with the new data.
            lstList.Items(intIndex) = objItem

            Me.lblRowInfo.Text = objItem.ViewInfoData

            My.Application.Log.WriteEntry("ViewInputListInputting", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ViewInputListInputting")
            Throw ex
        End Try
    End Sub

#End Region

    '===============================================================
    '      プログラム変換
    '===============================================================

#Region "Variant|Function"

    '入力内容（コマンドNo）を変換
    Private Function GetInput2Program() As String
        ' Builds the command string from the token buffer. The first token picks a two-character
        ' prefix, and a numeric argument, if entered, is added as two hex digits. For example, FD,
        ' 1, 5 gives "F4" & "0F" = "F40F".
        My.Application.Log.WriteEntry("GetInput2Program", TraceEventType.Start)
        Try
            Dim strReturn As String
            strReturn = ""

            'データがない場合
            If _inputDataPoint < 0 Then Return strReturn

            '入力キーで分岐
            Select Case _inputData(0)
                ' For these direction commands the number starts at token 1. If no digit follows,
                ' only the two-character prefix is returned.
                Case "FD"
                    'PEN ALL UP
                    strReturn = "F4" & GetNumInputData(1)
                Case "BK"
                    'PEN ALL BACK
                    strReturn = "F5" & GetNumInputData(1)
                Case "LT"
                    'PEN ALL LEFT
                    strReturn = "F6" & GetNumInputData(1)
                Case "RT"
                    'PEN ALL RIGHT
                    strReturn = "F7" & GetNumInputData(1)
                Case "LR"
                    'PEN ALL LEFT→RIGHT
                    strReturn = "FC" & GetNumInputData(1)
                Case "RR"
                    'PEN ALL RIGHT→LEFT
                    strReturn = "FD" & GetNumInputData(1)

                ' LOW, HI, BUZZ and IF each have a second token that chooses the prefix, so they
                ' are handled by their own converters.
                Case "LOW"
                    'LOW
                    strReturn = GetLowInputData()
                Case "HI"
                    'HI
                    strReturn = GetHiInputData()

                Case "LABEL"
                    'label
                    strReturn = "10" & GetNumInputData(1)
                Case "NEXT"
                    'NEXT
                    strReturn = "71" & GetNumInputData(1)
                ' END produces a fixed string, and any tokens after it are ignored.
                Case "END"
                    'END
                    strReturn = "AAFF"
                Case "STOP"
                    'STOP
                    strReturn = "00" & GetNumInputData(1)
                Case "FOR"
                    'REPEAT
                    strReturn = "70" & GetNumInputData(1)
                Case "BUZZ"
                    'BUZZ
                    strReturn = GetBuzzInputData()
                Case "IF"
                    'IF
                    strReturn = GetIfInputData()
            End Select

            ' A first token that matches no case leaves the result empty, the same as an empty
            ' buffer.
            Return strReturn
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":GetInput2Program")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' 入力した数値を変換
    ''' </summary>
    ''' <param name="value">配列インデックス</param>
    Private Function GetNumInputData(ByVal value As Integer) As String
        ' Reads at most two tokens starting at value and treats them as decimal digits, then
        ' converts the number to hex, padded to two digits. Tokens after the second are not read.
        ' For example, tokens "1","5" give 15 and then "0F", while "9","9" give 99 and then "63".
        My.Application.Log.WriteEntry("GetNumInputData", TraceEventType.Start)
        Try
            Dim strReturn As String

            strReturn = ""

            '入力データがなければ空
            If value > _inputDataPoint Then Return strReturn

            '数値データのはずだけど
            '正常かどうかのチェック
            If Asc(_inputData(value)) >= Asc("0"c) And _
                Asc(_inputData(value)) <= Asc("9"c) Then

                '先頭
                strReturn = _inputData(value)
            End If

            ' Moves to the possible second digit. If the first token was not a digit, a digit here
            ' is used on its own as the whole number.
            value = value + 1
            '正常かどうかのチェック
            If value <= _inputDataPoint AndAlso (Asc(_inputData(value)) >= Asc("0"c) And _
                Asc(_inputData(value)) <= Asc("9"c)) Then

                ' The concatenation is decimal, so "2" and "0" make "20", which is 20 before the
                ' hex conversion.
                strReturn = strReturn & _inputData(value)
            End If

            ' An empty result means no digit was found, and the empty string is returned so the
            ' caller emits only its prefix.
            If strReturn <> "" Then
                '16進数（文字列）に変換
                strReturn = Hex(CInt(strReturn))

                '1桁の場合は、先頭に0を追加する
                If strReturn.Length = 1 Then
                    ' Hex returns "A" for 10, so padding gives "0A". Keeping two hex digits gives
                    ' the argument a fixed width after the prefix.
                    strReturn = "0" & strReturn
                End If
            End If

            ' The largest possible input, 99, converts to "63", so the result is always two
            ' characters or empty.
            Return strReturn
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":GetNumInputData")
            Throw ex
        End Try
    End Function

    'LOW
    Private Function GetLowInputData() As String
        ' The second token picks one of four prefixes, and the number comes from token 2. For
        ' example, LOW, BK, 2, 0 gives "F1" & "14" = "F114".
        My.Application.Log.WriteEntry("GetLowInputData", TraceEventType.Start)
        Try
            Dim strRet As String

            ' With LOW as the only token, the result is the bare "F0" prefix with no number.
            strRet = "F0"
            ' A second token that is not FD, BK, LT or RT leaves the default "F0", and any digits
            ' after it are dropped.
            If _inputDataPoint >= 1 Then

                '入力キーで分岐
                Select Case _inputData(1)
                    Case "FD"
                        strRet = "F0" & GetNumInputData(2)

                    Case "BK"
                        strRet = "F1" & GetNumInputData(2)

                    Case "LT"
                        strRet = "F2" & GetNumInputData(2)

                    Case "RT"
                        strRet = "F3" & GetNumInputData(2)
                End Select
            End If

            Return strRet
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":GetLowInputData")
            Throw ex
        End Try
    End Function

    'HIGH
    Private Function GetHiInputData() As String
        ' Same pattern as GetLowInputData with a different prefix range. For example, HI, RT, 5
        ' gives "FB" & "05" = "FB05".
        My.Application.Log.WriteEntry("GetHiInputData", TraceEventType.Start)
        Try
            Dim strRet As String

            strRet = "F8"
            ' If HI is the only token, or the second token matches no direction, the bare "F8" is
            ' returned without a number.
            If _inputDataPoint >= 1 Then

                '入力キーで分岐
                Select Case _inputData(1)
                    Case "FD"
                        strRet = "F8" & GetNumInputData(2)

                    Case "BK"
                        strRet = "F9" & GetNumInputData(2)

                    Case "LT"
                        strRet = "FA" & GetNumInputData(2)

                    Case "RT"
                        strRet = "FB" & GetNumInputData(2)

                End Select
            End If

            Return strRet
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":GetHiInputData")
            Throw ex
        End Try
    End Function

    'BUZZ
    Private Function GetBuzzInputData() As String
        ' The second token must be a key from 1 to 4 and selects the prefix, and the number after
        ' it comes from token 2. This matches ViewButton10Key1to4, which allows only those keys.
        My.Application.Log.WriteEntry("GetBuzzInputData", TraceEventType.Start)
        Try
            Dim strRet As String

            strRet = "61"
            If _inputDataPoint >= 1 Then

                '入力キーで分岐
                Select Case _inputData(1)
                    ' For example, BUZZ, 3, 1, 0 reaches the "3" case and gives "63" & "0A" =
                    ' "630A". Here "1" selects the prefix, while the later "1" is the first digit
                    ' of the number.
                    Case "1"
                        strRet = "61" & GetNumInputData(2)

                    Case "2"
                        strRet = "62" & GetNumInputData(2)

                    Case "3"
                        strRet = "63" & GetNumInputData(2)

                    Case "4"
                        strRet = "64" & GetNumInputData(2)

                End Select
            End If

            ' If there is no second token, or it is outside 1 to 4, the result stays "61" with no
            ' number.
            Return strRet
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":GetBuzzInputData")
            Throw ex
        End Try
    End Function

#End Region

End Class

' Turns clicks on the program-entry keypad into the tokens of one program line, then narrows which
' keys stay enabled so that only a valid next token can be entered. cmdProgram_Click appends each
' token to _inputData at the next slot of _inputDataPoint (-1 means the line is empty) and records
' in _intInputType whether the line is starting, continuing or finished. It then calls
' ViewInputList, ViewButton, ViewEditButton and ViewFileButton in that order. ViewButton reads the
' last token, the first token and the current position to choose one ViewButton* helper, and that
' helper sets Enabled on the command buttons in _cmdProg and the digit keys in _cmd10key. Enter
' finishes the line: the handler calls InitInputData, may move the list selection down one row,
' and then redraws the buttons.
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Partial Public Class PmotEasy
    Inherits System.Windows.Forms.Form


#Region "イベントサブ"
    ''' <summary>
    ''' プログラムコマンドキー
    ''' </summary>
    Private Sub cmdProgram_Click( _
            ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            cmdKey9.Click, cmdKey8.Click, cmdKey7.Click, cmdKey6.Click, cmdKey5.Click, cmdKey4.Click, cmdKey3.Click, cmdKey2.Click, cmdKey1.Click, _
            cmdKey0.Click, _
            cmdIf.Click, cmdThen.Click, cmdElse.Click, _
            cmdFor.Click, cmdNext.Click, _
            cmdFD.Click, cmdBK.Click, cmdLT.Click, cmdRT.Click, _
            cmdLR.Click, cmdRR.Click, _
            cmdHI.Click, cmdLow.Click, _
            cmdBuzz.Click, cmdStop.Click, _
            cmdEnter.Click, cmdEnd.Click, _
            cmdLabel.Click


#If DEBUG Then
        ' The Start and Stop trace entries are compiled only into DEBUG builds. The Stop entry is
        ' written only when the Try block runs to its end, so the early Exit Sub paths leave no
        ' Stop entry.
        My.Application.Log.WriteEntry("cmdProgram_Click", TraceEventType.Start)
#End If
        ' One handler serves every keypad button and chooses the action from the control's Name.
        ' If a control is renamed without changing its Case label, Case Else turns that key into a
        ' no-op.
        Try
            ' DirectCast expects every wired control to be a PictureBoxButton. Any other sender
            ' type throws InvalidCastException, which the Catch logs and rethrows.
            Dim cmdObj As PictureBoxButton = DirectCast(sender, PictureBoxButton)
            Dim cmdObjName As String = cmdObj.Name

            ' Only a left-button press acts. Any other button returns before a token is stored, so
            ' nothing is redrawn and _bolDirty is left as it was.
            If cmdObj.NowMouseButtons <> MouseButtons.Left Then
                Exit Sub
            End If

            ' Each Case increments _inputDataPoint first and then writes into that slot, so
            ' _inputDataPoint always indexes the last stored token. _inputData must be large
            ' enough for the longest line that the button gating allows.
            Select Case cmdObjName
                ' 移動
                Case "cmdFD"
                    _inputDataPoint += 1
                    ' FD, BK, LT and RT can open a line or follow LOW/HI, because
                    ' ViewButtonBasicLowHi enables exactly these four. The input type therefore
                    ' depends on position: slot 0 gives InputStart, while LOW followed by FD puts
                    ' FD in slot 1 and gives Inputting.
                    If _inputDataPoint = 0 Then
                        _intInputType = _CmdInputType.InputStart
                    Else
                        _intInputType = _CmdInputType.Inputting
                    End If
                    _inputData(_inputDataPoint) = "FD"
                Case "cmdBK"
                    _inputDataPoint += 1
                    If _inputDataPoint = 0 Then
                        _intInputType = _CmdInputType.InputStart
                    Else
                        _intInputType = _CmdInputType.Inputting
                    End If
                    _inputData(_inputDataPoint) = "BK"
                Case "cmdLT"
                    _inputDataPoint += 1
                    If _inputDataPoint = 0 Then
                        _intInputType = _CmdInputType.InputStart
                    Else
                        _intInputType = _CmdInputType.Inputting
                    End If
                    _inputData(_inputDataPoint) = "LT"
                Case "cmdRT"
                    _inputDataPoint += 1
                    If _inputDataPoint = 0 Then
                        _intInputType = _CmdInputType.InputStart
                    Else
                        _intInputType = _CmdInputType.Inputting
                    End If
                    _inputData(_inputDataPoint) = "RT"
                Case "cmdLR"
                    _inputDataPoint += 1
                    ' Of the helpers in this file, only ViewButtonNon enables LR, RR, LOW, HI and
                    ' the control and sound keys below. They are marked InputStart without
                    ' checking the position.
                    _intInputType = _CmdInputType.InputStart
                    _inputData(_inputDataPoint) = "LR"
                Case "cmdRR"
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.InputStart
                    _inputData(_inputDataPoint) = "RR"
                Case "cmdLow"
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.InputStart
                    _inputData(_inputDataPoint) = "LOW"
                Case "cmdHI"
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.InputStart
                    _inputData(_inputDataPoint) = "HI"
                    ' 制御
                Case "cmdLabel"
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.InputStart
                    _inputData(_inputDataPoint) = "LABEL"
                Case "cmdFor"
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.InputStart
                    _inputData(_inputDataPoint) = "FOR"
                Case "cmdNext"
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.InputStart
                    _inputData(_inputDataPoint) = "NEXT"
                Case "cmdIf"
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.InputStart
                    _inputData(_inputDataPoint) = "IF"
                Case "cmdThen"
                    _inputDataPoint += 1
                    ' THEN and ELSE continue an IF line, so they mark Inputting and not a new
                    ' start.
                    _intInputType = _CmdInputType.Inputting
                    _inputData(_inputDataPoint) = "THEN"
                Case "cmdElse"
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.Inputting
                    _inputData(_inputDataPoint) = "ELSE"
                    ' 完結
                Case "cmdEnter"
                    _inputDataPoint += 1
                    ' ENTER is stored as a token like the others. InputEnd is set only here, and
                    ' the block after the Select reacts to the name "cmdEnter".
                    _intInputType = _CmdInputType.InputEnd
                    _inputData(_inputDataPoint) = "ENTER"
                Case "cmdEnd"
                    _inputDataPoint += 1
                    ' END takes no operand, but it is still recorded as InputStart. ViewButton
                    ' then leaves only Enter enabled for it.
                    _intInputType = _CmdInputType.InputStart
                    _inputData(_inputDataPoint) = "END"
                    ' 音と待ちの処理
                Case "cmdBuzz"
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.InputStart
                    ' The first digit after BUZZ gets its key set from ViewButton10Key1to4. The
                    ' digits after that are handled by the BUZZ branch of ViewButton.
                    _inputData(_inputDataPoint) = "BUZZ"
                Case "cmdStop"
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.InputStart
                    _inputData(_inputDataPoint) = "STOP"
                    ' 番号の処理
                Case "cmdKey0"
                    ' Keys 0 and 2 always insert plain digits, even on an IF line with _bol10key
                    ' set.
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.Inputting
                    _inputData(_inputDataPoint) = "0"
                Case "cmdKey1"
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.Inputting
                    ' On an IF line with _bol10key set, keys 1, 3, 4, 6, 7 and 9 insert the
                    ' condition names UBL, UBR, UFL, UFR, IRL and IRR, and keys 5 and 8 insert OFF
                    ' and ON. The test looks only at the first token and the flag, not at the
                    ' position, so the code that sets _bol10key decides where on an IF line digits
                    ' become names. VB's And evaluates both sides, which does no harm here because
                    ' both sides are plain Booleans.
                    If _inputData(0) = "IF" And _bol10key Then
                        _inputData(_inputDataPoint) = "UBL"
                    Else
                        _inputData(_inputDataPoint) = "1"
                    End If
                Case "cmdKey2"
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.Inputting
                    _inputData(_inputDataPoint) = "2"
                Case "cmdKey3"
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.Inputting
                    If _inputData(0) = "IF" And _bol10key Then
                        _inputData(_inputDataPoint) = "UBR"
                    Else
                        _inputData(_inputDataPoint) = "3"
                    End If
                Case "cmdKey4"
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.Inputting
                    If _inputData(0) = "IF" And _bol10key Then
                        _inputData(_inputDataPoint) = "UFL"
                    Else
                        _inputData(_inputDataPoint) = "4"
                    End If
                Case "cmdKey5"
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.Inputting
                    If _inputData(0) = "IF" And _bol10key Then
                        ' OFF and ON are the tokens that ViewButton passes to ViewButtonIfThen
                        ' when they follow a condition name.
                        _inputData(_inputDataPoint) = "OFF"
                    Else
                        _inputData(_inputDataPoint) = "5"
                    End If
                Case "cmdKey6"
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.Inputting
                    If _inputData(0) = "IF" And _bol10key Then
                        _inputData(_inputDataPoint) = "UFR"
                    Else
                        _inputData(_inputDataPoint) = "6"
                    End If
                Case "cmdKey7"
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.Inputting
                    If _inputData(0) = "IF" And _bol10key Then
                        _inputData(_inputDataPoint) = "IRL"
                    Else
                        _inputData(_inputDataPoint) = "7"
                    End If
                Case "cmdKey8"
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.Inputting
                    If _inputData(0) = "IF" And _bol10key Then
                        _inputData(_inputDataPoint) = "ON"
                    Else
                        _inputData(_inputDataPoint) = "8"
                    End If
                Case "cmdKey9"
                    _inputDataPoint += 1
                    _intInputType = _CmdInputType.Inputting
                    If _inputData(0) = "IF" And _bol10key Then
                        _inputData(_inputDataPoint) = "IRR"
                    Else
                        _inputData(_inputDataPoint) = "9"
                    End If
                Case Else
                    ' An unlisted name returns before ViewInputList, so the list, the button
                    ' states and _bolDirty are all left unchanged.
                    Exit Sub
            End Select

            ' ViewInputList runs while the new token, including a final ENTER, is still in
            ' _inputData, before InitInputData resets the input.
            ViewInputList()

            If cmdObjName = "cmdEnter" Then
                ' InitInputData runs before ViewButton, so the keypad is recomputed from the reset
                ' input. ViewButton sends both an empty line (-1) and a trailing ENTER to
                ' ViewButtonNon.
                InitInputData()
                ' With radLineAfter checked, the selection moves down one row after each finished
                ' line. For example, if row 4 is selected, row 4 is deselected and row 5 is
                ' selected. This needs a selected row, because SelectedIndices(0) fails otherwise,
                ' and it needs a row after it.
                If radLineAfter.Checked Then
                    Dim inputLineStart As Int32
                    inputLineStart = lstList.SelectedIndices(0)
                    lstList.SetSelected(inputLineStart, False)
                    lstList.SetSelected(inputLineStart + 1, True)
                End If
            End If

            ' All three refreshes run for every handled key, so the keypad and the edit and file
            ' buttons always match the token just stored.
            ViewButton()
            ViewEditButton()
            ViewFileButton()

            ' Every handled key marks the program as changed, including a digit that only begins
            ' an operand.
            _bolDirty = True

#If DEBUG Then
            My.Application.Log.WriteEntry("cmdProgram_Click", TraceEventType.Stop)
#End If
        Catch ex As Exception
            ' A failure is logged with the method name and then rethrown, so the caller still sees
            ' it.
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdProgram_Click")
            Throw ex
        End Try

    End Sub
#End Region

#Region "ボタンの意味づけ処理"
    ''' <summary>
    ''' Chooses the next key set from three things: the last token _inputData(_inputDataPoint), the
    ''' first token _inputData(0) that names the line's command, and the position _inputDataPoint.
    ''' The branches are tested in order, so a token caught by an earlier test never reaches a later
    ''' one. Each helper in this file sets every command key and every digit key, so the result does
    ''' not depend on the previous button states.
    ''' </summary>
    Private Sub ViewButton()
#If DEBUG Then
        My.Application.Log.WriteEntry("ViewButton", TraceEventType.Start)
#End If
        Try
            ' -1 means nothing has been entered on this line yet, so every command that can open a
            ' line is offered.
            If _inputDataPoint = -1 Then
                ' 一番最初
                ViewButtonNon()
            Else
                ' After a command that needs a number, or after THEN or ELSE, only digits are
                ' offered. For example, FD as the first token leaves keys 0 to 9 on and everything
                ' else off.
                If _inputData(_inputDataPoint) = "FD" Or _inputData(_inputDataPoint) = "BK" Or _inputData(_inputDataPoint) = "LT" Or _inputData(_inputDataPoint) = "RT" _
                Or _inputData(_inputDataPoint) = "LR" Or _inputData(_inputDataPoint) = "RR" Or _inputData(_inputDataPoint) = "LABEL" Or _inputData(_inputDataPoint) = "STOP" _
                Or _inputData(_inputDataPoint) = "FOR" Or _inputData(_inputDataPoint) = "THEN" Or _inputData(_inputDataPoint) = "ELSE" Then
                    ' 標準的開始後
                    ViewButton10Key()
                ElseIf _inputData(_inputDataPoint) = "LOW" Or _inputData(_inputDataPoint) = "HI" Then
                    ' 標準的開始後
                    ViewButtonBasicLowHi()
                ElseIf _inputData(_inputDataPoint) = "NEXT" Or _inputData(_inputDataPoint) = "END" Then
                    ' Enter意味している
                    ViewButtonEnter()
                ElseIf _inputData(_inputDataPoint) = "BUZZ" Then
                    ' The first operand of BUZZ uses its own digit helper instead of
                    ' ViewButton10Key.
                    ViewButton10Key1to4()
                ElseIf _inputData(_inputDataPoint) = "IF" Then
                    ' 開始後
                    ViewButtonIf()
                ElseIf _inputData(_inputDataPoint) = "IRL" Or _inputData(_inputDataPoint) = "IRR" _
                Or _inputData(_inputDataPoint) = "UFL" Or _inputData(_inputDataPoint) = "UFR" _
                Or _inputData(_inputDataPoint) = "UBL" Or _inputData(_inputDataPoint) = "UBR" Then
                    ' After a condition name, the IF line next takes ON or OFF.
                    ViewButtonIfOnOff()
                ElseIf _inputData(_inputDataPoint) = "ON" Or _inputData(_inputDataPoint) = "OFF" Then
                    ' After ON or OFF, ViewButtonIfThen sets the keys for the part that follows.
                    ViewButtonIfThen()
                ElseIf _inputData(_inputDataPoint) = "THEN" Then
                    ViewButton10Key()
                ElseIf _inputData(_inputDataPoint) = "0" Then
                    ' A 0 always ends a number. On an IF line it can finish either the THEN target
                    ' or the ELSE target. If ELSE already sits in slot 5 or 6, the 0 belongs to
                    ' the ELSE target and only Enter remains. Otherwise it finishes the THEN
                    ' target and Else stays available: IF, IRL, ON, THEN, 1, 0 puts 0 in slot 5
                    ' and calls ViewButtonIfEnterOrElse. These reads require _inputData to have at
                    ' least seven slots.
                    If _inputData(0) = "IF" Then
                        If _inputData(5) = "ELSE" Then
                            ViewButtonEnter()
                        ElseIf _inputData(6) = "ELSE" Then
                            ViewButtonEnter()
                        Else
                            ViewButtonIfEnterOrElse()
                        End If
                    Else
                        ' Outside IF, a 0 closes the operand at once. FD followed by 0 gives Enter
                        ' only, so 0 can be a whole operand or a second digit but never the first
                        ' of two.
                        ViewButtonEnter()
                    End If
                ElseIf _inputData(_inputDataPoint) = "1" Or _inputData(_inputDataPoint) = "2" Or _inputData(_inputDataPoint) = "3" _
                Or _inputData(_inputDataPoint) = "4" Or _inputData(_inputDataPoint) = "5" Or _inputData(_inputDataPoint) = "6" _
                Or _inputData(_inputDataPoint) = "7" Or _inputData(_inputDataPoint) = "8" Or _inputData(_inputDataPoint) = "9" Then
                    ' For these single-operand commands, the operand is at most two digits. Slot 1
                    ' holds the first digit and any later slot ends the line: FD, 3 gives digits
                    ' or Enter, while FD, 3, 5 reaches slot 2 and gives Enter only. A first token
                    ' outside the four groups tested here calls no helper and leaves the buttons
                    ' unchanged.
                    If _inputData(0) = "FD" Or _inputData(0) = "BK" Or _inputData(0) = "LT" Or _inputData(0) = "RT" _
                    Or _inputData(0) = "LR" Or _inputData(0) = "RR" Or _inputData(0) = "LABEL" Or _inputData(0) = "STOP" _
                    Or _inputData(0) = "FOR" Then
                        If _inputDataPoint = 1 Then
                            ' A first label digit of 1 goes to ViewButton10Key0Only. Any other
                            ' first digit goes straight to Enter only, so a second label digit can
                            ' follow only a 1.
                            If _inputData(0) = "LABEL" Then
                                If _inputData(_inputDataPoint) = "1" Then
                                    ViewButton10Key0Only()
                                Else
                                    ViewButtonEnter()
                                End If
                            Else
                                ViewButton10KeyOrEnter()
                            End If
                        Else
                            ViewButtonEnter()
                        End If
                    ElseIf _inputData(0) = "LOW" Or _inputData(0) = "HI" Then
                        ' For LOW and HI the movement takes slot 1, so the digits start at slot 2.
                        ' LOW, FD, 4 gives digits or Enter, and a second digit in slot 3 gives
                        ' Enter only.
                        If _inputDataPoint = 2 Then
                            ViewButton10KeyOrEnter()
                        Else
                            ViewButtonEnter()
                        End If
                    ElseIf _inputData(0) = "BUZZ" Then
                        ' A BUZZ line holds one digit in slot 1 and a value of one or two digits
                        ' in slots 2 and 3. BUZZ, 2 keeps digits only, BUZZ, 2, 5 adds Enter, and
                        ' BUZZ, 2, 5, 1 leaves only Enter.
                        If _inputDataPoint = 2 Then
                            ' 秒数の設定中
                            ViewButton10KeyOrEnter()
                        ElseIf _inputDataPoint = 3 Then
                            ' 秒数の設定後
                            ViewButtonEnter()
                        Else
                            ' 音の設定中
                            ViewButton10Key()
                        End If
                    ElseIf _inputData(0) = "IF" Then
                        ' These checks assume the layout IF, condition, ON/OFF, THEN, then the
                        ' THEN target from slot 4, then ELSE and its target. ELSE in slot 5 means
                        ' a one-digit THEN target, with the ELSE target at slot 6. ELSE in slot 6
                        ' means a two-digit THEN target, with the ELSE target at slot 7. In both
                        ' cases a 1 as the first ELSE-target digit goes to ViewButton10Key0Only,
                        ' and any other digit leaves Enter only.
                        If _inputData(5) = "ELSE" Then
                            If _inputDataPoint = 6 Then
                                If _inputData(_inputDataPoint) = "1" Then
                                    ViewButton10Key0Only()
                                Else
                                    ViewButtonEnter()
                                End If
                            Else
                                ViewButtonEnter()
                            End If
                        ElseIf _inputData(6) = "ELSE" Then
                            If _inputDataPoint = 7 Then
                                If _inputData(_inputDataPoint) = "1" Then
                                    ViewButton10Key0Only()
                                Else
                                    ViewButtonEnter()
                                End If
                            Else
                                ViewButtonEnter()
                            End If
                        Else
                            ' With no ELSE yet, slot 4 is the first THEN-target digit. A 1 there
                            ' also allows a 0. Any other digit, or a digit in a later slot, offers
                            ' Enter or Else.
                            If _inputDataPoint = 4 Then
                                If _inputData(_inputDataPoint) = "1" Then
                                    ViewButtonIf0KeyOrEnterOrElse()
                                Else
                                    ViewButtonIfEnterOrElse()
                                End If
                            Else
                                ViewButtonIfEnterOrElse()
                            End If
                        End If


                    End If
                ElseIf _inputData(_inputDataPoint) = "ENTER" Then
                    ' Enterのプログラムを前の状況に戻すボタンの制御
                    ViewButtonNon()
                Else
                    ' Enterのプログラムを前の状況に戻すボタンの制御
                    ViewButtonEnter()
                End If
            End If
#If DEBUG Then
            My.Application.Log.WriteEntry("ViewButton", TraceEventType.Stop)
#End If
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ViewButton")
            Throw ex
        End Try

    End Sub

#Region "ビュー命令詳細"

    ''' <summary>
    ''' 初めてまたはすべてリセット時のボタン制限
    ''' </summary>
    Private Sub ViewButtonNon()
        ' Resets the keypad for an empty line. Every command that can open a line is on, while
        ' THEN, ELSE and Enter stay off because none of them can come first.
        _cmdProg(_CmdProgType.PMP_FD).Enabled = True      ' 移動
        _cmdProg(_CmdProgType.PMP_BK).Enabled = True      ' 移動
        _cmdProg(_CmdProgType.PMP_Stop).Enabled = True      ' 追加
        _cmdProg(_CmdProgType.PMP_Buzz).Enabled = True      ' 追加
        _cmdProg(_CmdProgType.PMP_LT).Enabled = True      ' 待機
        _cmdProg(_CmdProgType.PMP_RT).Enabled = True      ' 待機
        _cmdProg(_CmdProgType.PMP_LR).Enabled = True      ' 待機
        _cmdProg(_CmdProgType.PMP_RR).Enabled = True      ' 待機
        _cmdProg(_CmdProgType.PMP_Low).Enabled = True     ' 追加
        _cmdProg(_CmdProgType.PMP_Hi).Enabled = True     ' 追加
        _cmdProg(_CmdProgType.PMP_For).Enabled = True     ' 追加
        _cmdProg(_CmdProgType.PMP_Next).Enabled = True      ' 制御の高度
        _cmdProg(_CmdProgType.PMP_If).Enabled = True     ' 制御の高度
        _cmdProg(_CmdProgType.PMP_Then).Enabled = False    ' 制御の高度
        _cmdProg(_CmdProgType.PMP_Else).Enabled = False     ' 制御の高度
        _cmdProg(_CmdProgType.PMP_Enter).Enabled = False
        _cmdProg(_CmdProgType.PMP_Label).Enabled = True     ' End
        _cmdProg(_CmdProgType.PMP_End).Enabled = True     ' End

        ' 数字のアイコン変更
        If _bol10key Then
            Replacement10KeyNumerical()
        End If

        ' 数字を無効にする
        _cmd10key(0).Enabled = False
        ' All ten digit keys are off, so a line can never begin with a number.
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
    ''' 標準的開始後
    ''' </summary>
    Private Sub ViewButtonBasic()
        ' 制御の高度
        _cmdProg(_CmdProgType.PMP_FD).Enabled = False
        ' Sets exactly the same states as ViewButton10Key: every command off and every digit on.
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

        ' 数字を有効にする
        _cmd10key(0).Enabled = True
        _cmd10key(1).Enabled = True
        _cmd10key(2).Enabled = True
        _cmd10key(3).Enabled = True
        _cmd10key(4).Enabled = True
        _cmd10key(5).Enabled = True
        _cmd10key(6).Enabled = True
        _cmd10key(7).Enabled = True
        _cmd10key(8).Enabled = True
        _cmd10key(9).Enabled = True
    End Sub

    ''' <summary>
    ''' After LOW or HI, only the four movements FD, BK, LT and RT are offered, with digits and
    ''' Enter off. The next token is therefore always a movement, and its operand is checked by the
    ''' LOW/HI branch of ViewButton.
    ''' </summary>
    Private Sub ViewButtonBasicLowHi()
        ' 制御の高度
        _cmdProg(_CmdProgType.PMP_FD).Enabled = True
        _cmdProg(_CmdProgType.PMP_BK).Enabled = True
        _cmdProg(_CmdProgType.PMP_Stop).Enabled = False
        _cmdProg(_CmdProgType.PMP_Buzz).Enabled = False
        _cmdProg(_CmdProgType.PMP_LT).Enabled = True
        _cmdProg(_CmdProgType.PMP_RT).Enabled = True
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

        ' 数字を無効にする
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
    ''' Enter（完結を意味する）を押した後
    ''' </summary>
    Private Sub ViewButtonEnter()
        ' 制御の高度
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
        ' Only _cmdProg(_CmdProgType.PMP_Enter) stays on; ViewButton uses this state wherever a line takes no further
        ' operand.
        _cmdProg(_CmdProgType.PMP_Enter).Enabled = True
        _cmdProg(_CmdProgType.PMP_Label).Enabled = False
        _cmdProg(_CmdProgType.PMP_End).Enabled = False

        ' 数字を無効にする
        _cmd10key(0).Enabled = False
        ' Digits are also off, so no further operand can be added before the line is finished.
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
    ''' 数字入力ボタンのみの状態
    ''' </summary>
    Private Sub ViewButton10Key()
        ' 制御の高度
        _cmdProg(_CmdProgType.PMP_FD).Enabled = False
        ' Every command, Enter included, is off, so the current command cannot be finished without
        ' at least one digit.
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

        ' 数字を有効にする
        _cmd10key(0).Enabled = True
        _cmd10key(1).Enabled = True
        _cmd10key(2).Enabled = True
        _cmd10key(3).Enabled = True
        _cmd10key(4).Enabled = True
        _cmd10key(5).Enabled = True
        _cmd10key(6).Enabled = True
        _cmd10key(7).Enabled = True
        _cmd10key(8).Enabled = True
        _cmd10key(9).Enabled = True
    End Sub

    ''' <summary>
    ''' 数字入力ボタンとEnterの状態
    ''' </summary>
    Private Sub ViewButton10KeyOrEnter()
        ' 制御の高度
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
        ' Same as ViewButton10Key plus _cmdProg(_CmdProgType.PMP_Enter), for a number that may take one more digit or
        ' end here.
        _cmdProg(_CmdProgType.PMP_Enter).Enabled = True
        _cmdProg(_CmdProgType.PMP_Label).Enabled = False
        _cmdProg(_CmdProgType.PMP_End).Enabled = False

        ' 数字を有効にする
        _cmd10key(0).Enabled = True
        ' All ten digits are on here, including 0, so a second digit such as the 0 in 30 can be
        ' entered after the first.
        _cmd10key(1).Enabled = True
        _cmd10key(2).Enabled = True
        _cmd10key(3).Enabled = True
        _cmd10key(4).Enabled = True
        _cmd10key(5).Enabled = True
        _cmd10key(6).Enabled = True
        _cmd10key(7).Enabled = True
        _cmd10key(8).Enabled = True
        _cmd10key(9).Enabled = True
    End Sub

#End Region
#End Region

End Class

' Provides a program-editing screen. On load it positions every control, swaps in English text and
' button images when the language setting is True, and fills the button arrays indexed by digit or
' enum. It also resets the editing state, refreshes the button views, and walks each USB board
' before pointing UsbEK.Instance at the board shown in cboUsbIo. Closing checks _bolDirty and
' offers to save before replacing this form with a new PmotSelect. _bolDirty, _SaveFileName and
' the input buffer are state shared between load, close and the save routine.
Option Strict Off
Option Explicit On

Partial Public Class PmotEasy

#Region "フォームデータ"
    Inherits System.Windows.Forms.Form
#End Region

    ''' <summary>　フォームロード時の処理</summary>
    Private Sub PmotEasy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Const METHOD_NAME As String = "PmotEasy_Load"
        ' Start and Stop entries bracket the method; if anything throws, the Stop entry is skipped
        ' and the exception is logged with the method name and rethrown to the caller.
        My.Application.Log.WriteEntry(METHOD_NAME, TraceEventType.Start)

        Dim i As Integer
        Try
            ' The size comes from whatever background image is set at this point, before the
            ' language branch below may replace it with the English one.
            Me.Size = WindowsUtil.GetWinSize(Me.BackgroundImage.Size)

            ' Positions and sizes are assigned in code at every load, so they override whatever
            ' the designer set for these controls.
            Panel1.Location = New System.Drawing.Point(449, 243)
            Panel1.Size = New System.Drawing.Size(143, 60)
            radLineOverride.Location = New System.Drawing.Point(3, 40)
            radLineEnd.Location = New System.Drawing.Point(3, 3)
            radLineAfter.Location = New System.Drawing.Point(3, 22)

            Pnl10Key.Location = New System.Drawing.Point(447, 413)
            Pnl10Key.Size = New System.Drawing.Size(146, 120)
            ' The ten-key forms a 3-column grid with a 46 px column step (x = 8, 54, 100) and a 29
            ' px row step (y = 2, 31, 60, 89). Keys 7-8-9 sit on the top row, and 0 sits alone in
            ' the middle column of the bottom row.
            cmdKey0.Location = New System.Drawing.Point(54, 89)
            cmdKey1.Location = New System.Drawing.Point(8, 60)
            cmdKey2.Location = New System.Drawing.Point(54, 60)
            cmdKey3.Location = New System.Drawing.Point(100, 60)
            cmdKey4.Location = New System.Drawing.Point(8, 31)
            cmdKey5.Location = New System.Drawing.Point(54, 31)
            cmdKey6.Location = New System.Drawing.Point(100, 31)
            cmdKey7.Location = New System.Drawing.Point(8, 2)
            cmdKey8.Location = New System.Drawing.Point(54, 2)
            cmdKey9.Location = New System.Drawing.Point(100, 2)

            Panel2.Location = New System.Drawing.Point(12, 405)
            Panel2.Size = New System.Drawing.Size(352, 136)
            ' The program buttons form a grid of six columns 58 px apart (x = 4, 62, 120, 178,
            ' 236, 294) and three rows 44 px apart (y = 4, 48, 92).
            cmdEnd.Location = New System.Drawing.Point(294, 48)
            cmdEnter.Location = New System.Drawing.Point(294, 92)
            cmdElse.Location = New System.Drawing.Point(236, 92)
            cmdThen.Location = New System.Drawing.Point(178, 92)
            cmdIf.Location = New System.Drawing.Point(120, 92)
            cmdNext.Location = New System.Drawing.Point(62, 92)
            cmdLabel.Location = New System.Drawing.Point(236, 48)
            cmdRR.Location = New System.Drawing.Point(178, 48)
            cmdLR.Location = New System.Drawing.Point(120, 48)
            cmdRT.Location = New System.Drawing.Point(62, 48)

            cmdHI.Location = New System.Drawing.Point(294, 4)
            cmdLow.Location = New System.Drawing.Point(236, 4)
            cmdBuzz.Location = New System.Drawing.Point(178, 4)
            cmdStop.Location = New System.Drawing.Point(120, 4)
            cmdBK.Location = New System.Drawing.Point(62, 4)
            cmdFor.Location = New System.Drawing.Point(4, 92)
            cmdLT.Location = New System.Drawing.Point(4, 48)
            cmdFD.Location = New System.Drawing.Point(4, 4)

            lstList.Location = New System.Drawing.Point(24, 54)
            lstList.Size = New System.Drawing.Size(336, 288)
            lblRowInfo.Location = New System.Drawing.Point(26, 358)
            lblRowInfo.Size = New System.Drawing.Size(330, 15)
            txtTitle.Location = New System.Drawing.Point(516, 32)

            cboUsbIo.Location = New System.Drawing.Point(553, 323)
            lblUsbNo.Location = New System.Drawing.Point(502, 328)
            cmdSimulation.Location = New System.Drawing.Point(666, 435)

            ' The file buttons are stacked in one column at x = 620, roughly 36 px apart, from New
            ' at y = 86 down to Send at y = 268.
            cmdSend.Location = New System.Drawing.Point(620, 268)
            cmdClose.Location = New System.Drawing.Point(620, 231)
            cmdSaveAs.Location = New System.Drawing.Point(620, 194)
            cmdSave.Location = New System.Drawing.Point(620, 158)
            cmdOpen.Location = New System.Drawing.Point(620, 123)
            cmdNew.Location = New System.Drawing.Point(620, 86)

            cmdDelete.Location = New System.Drawing.Point(449, 194)
            cmdPaste.Location = New System.Drawing.Point(449, 158)
            cmdCopy.Location = New System.Drawing.Point(449, 122)
            cmdCut.Location = New System.Drawing.Point(449, 86)

            cmdHelp.Location = New System.Drawing.Point(719, 3)

            ' The Japanese file title is set first and is only overwritten when the English branch
            ' below runs.
            txtTitle.Text = My.Resources.Mes_PMP_FileTitle

            ' In the English branch, each image button gets all three of its images (off, on, not
            ' enabled) replaced together, so its look stays consistent in every state. In the
            ' Japanese branch only the window title changes, and the designer's images and texts
            ' stay.
            If My.Settings.MV_LanguageType = True Then											'表示言語をチェック
                Me.Text = My.Resources.WinTitel_PMPUS											'タイトル名を変更
                '背景画像を英語版にする
                Me.BackgroundImage = My.Resources.PMP_BacImageUS
                txtTitle.Text = My.Resources.Mes_PMP_FileTitleUS
                '停止
                cmdStop.OffImage = My.Resources.PMP_Pro_Stop_OffUS
                cmdStop.OnImage = My.Resources.PMP_Pro_Stop_OnUS
                cmdStop.NoEnabledImage = My.Resources.PMP_Pro_Stop_NotUS

                '		"ブザー"
                cmdBuzz.OffImage = My.Resources.PMP_Pro_Buzz_OffUS
                cmdBuzz.OnImage = My.Resources.PMP_Pro_Buzz_OnUS
                cmdBuzz.NoEnabledImage = My.Resources.PMP_Pro_Buzz_NotUS

                '		"Low"
                cmdLow.OffImage = My.Resources.PMP_Pro_Low_OffUS
                cmdLow.OnImage = My.Resources.PMP_Pro_Low_OnUS
                cmdLow.NoEnabledImage = My.Resources.PMP_Pro_Low_NotUS
                '		"HI"
                cmdHI.OffImage = My.Resources.PMP_Pro_Hi_OffUS
                cmdHI.OnImage = My.Resources.PMP_Pro_Hi_OnUS
                cmdHI.NoEnabledImage = My.Resources.PMP_Pro_Hi_NotUS
                '		"ラベル"
                cmdLabel.OffImage = My.Resources.PMP_Pro_Label_OffUS
                cmdLabel.OnImage = My.Resources.PMP_Pro_Label_OnUS
                cmdLabel.NoEnabledImage = My.Resources.PMP_Pro_Label_NotUS
                '------------------------------
                '右側の新規・開く　など縦のコマンドボタン
                '	"シュミレーション"
                cmdSimulation.OffImage = My.Resources.PMP_B_Simulation_OffUS
                cmdSimulation.OnImage = My.Resources.PMP_B_Simulation_OnUS
                cmdSimulation.NoEnabledImage = My.Resources.PMP_B_Simulation_NotUS
                '	"切り取り"
                cmdCut.OffImage = My.Resources.PMP_B_Cut_OffUS
                cmdCut.OnImage = My.Resources.PMP_B_Cut_OnUS
                cmdCut.NoEnabledImage = My.Resources.PMP_B_Cut_NotUS
                '	"コピー"
                cmdCopy.OffImage = My.Resources.PMP_B_Copy_OffUS
                cmdCopy.OnImage = My.Resources.PMP_B_Copy_OnUS
                cmdCopy.NoEnabledImage = My.Resources.PMP_B_Copy_NotUS
                '	"貼り付け"
                cmdPaste.OffImage = My.Resources.PMP_B_Paste_OffUS
                cmdPaste.OnImage = My.Resources.PMP_B_Paste_OnUS
                cmdPaste.NoEnabledImage = My.Resources.PMP_B_Paste_NotUS
                '	"削除"
                cmdDelete.OffImage = My.Resources.PMP_B_Delete_OffUS
                cmdDelete.OnImage = My.Resources.PMP_B_Delete_OnUS
                cmdDelete.NoEnabledImage = My.Resources.PMP_B_Delete_NotUS
                '	"新規"
                cmdNew.OffImage = My.Resources.PMP_B_New_OffUS
                cmdNew.OnImage = My.Resources.PMP_B_New_OnUS
                cmdNew.NoEnabledImage = My.Resources.PMP_B_New_NotUS
                '	"開く"
                cmdOpen.OffImage = My.Resources.PMP_B_Open_OffUS
                cmdOpen.OnImage = My.Resources.PMP_B_Open_OnUS
                cmdOpen.NoEnabledImage = My.Resources.PMP_B_Open_NotUS
                '	"保存"
                cmdSave.OffImage = My.Resources.PMP_B_Save_OffUS
                cmdSave.OnImage = My.Resources.PMP_B_Save_OnUS
                cmdSave.NoEnabledImage = My.Resources.PMP_B_Save_NotUS
                '	"名前を付けて保存"
                cmdSaveAs.OffImage = My.Resources.PMP_Button_SaveAs_OffUS
                cmdSaveAs.OnImage = My.Resources.PMP_Button_SaveAs_OnUS
                cmdSaveAs.NoEnabledImage = My.Resources.PMP_Button_SaveAs_NotUS
                '	"閉じる"
                cmdClose.OffImage = My.Resources.PMP_B_Close_OffUS
                cmdClose.OnImage = My.Resources.PMP_B_Close_OnUS
                cmdClose.NoEnabledImage = My.Resources.PMP_B_Close_NotUS
                '	"送信"
                cmdSend.OffImage = My.Resources.PMP_B_Send_OffUS
                cmdSend.OnImage = My.Resources.PMP_B_Send_OnUS
                cmdSend.NoEnabledImage = My.Resources.PMP_B_Send_NotUS
                '------------------------------
                '	行頭に追加
                radLineEnd.Text = My.Resources.Mes_rad001US
                '	現在行の後ろに追加
                radLineAfter.Text = My.Resources.Mes_rad002US
                '	現在行に上書き
                radLineOverride.Text = My.Resources.Mes_rad003US

                'ヘルプボタン表示切替
                cmdHelp.OffImage = My.Resources.Help_B_OffUS
                cmdHelp.OnImage = My.Resources.Help_B_OnUS
                cmdHelp.NoEnabledImage = My.Resources.Help_B_NotUS


            Else																			    'Japan選択時
                Me.Text = My.Resources.WinTitel_PMP	'タイトル名を変更
            End If


            ' The array index equals the digit printed on the key, so code can reach a key by
            ' number. All these arrays are filled before the View* calls below run.
            _cmd10key(0) = cmdKey0
            _cmd10key(1) = cmdKey1
            _cmd10key(2) = cmdKey2
            _cmd10key(3) = cmdKey3
            _cmd10key(4) = cmdKey4
            _cmd10key(5) = cmdKey5
            _cmd10key(6) = cmdKey6
            _cmd10key(7) = cmdKey7
            _cmd10key(8) = cmdKey8
            _cmd10key(9) = cmdKey9

            ' The file, edit and program buttons are stored at the slot named by their enum
            ' member, so the enum values serve as indices into these arrays.
            _cmdFile(_CmdFileType.PMP_New) = cmdNew
            _cmdFile(_CmdFileType.PMP_Open) = cmdOpen
            _cmdFile(_CmdFileType.PMP_Save) = cmdSave
            _cmdFile(_CmdFileType.PMP_SaveAs) = cmdSaveAs
            _cmdFile(_CmdFileType.PMP_Close) = cmdClose
            _cmdFile(_CmdFileType.PMP_Send) = cmdSend

            _cmdEdit(_CmdEditType.PMP_Cut) = cmdCut
            _cmdEdit(_CmdEditType.PMP_Copy) = cmdCopy
            _cmdEdit(_CmdEditType.PMP_Paste) = cmdPaste
            _cmdEdit(_CmdEditType.PMP_Delete) = cmdDelete

            _cmdProg(_CmdProgType.PMP_FD) = cmdFD
            _cmdProg(_CmdProgType.PMP_BK) = cmdBK
            _cmdProg(_CmdProgType.PMP_LT) = cmdLT
            _cmdProg(_CmdProgType.PMP_RT) = cmdRT
            _cmdProg(_CmdProgType.PMP_LR) = cmdLR
            _cmdProg(_CmdProgType.PMP_RR) = cmdRR
            _cmdProg(_CmdProgType.PMP_Label) = cmdLabel
            _cmdProg(_CmdProgType.PMP_Next) = cmdNext
            _cmdProg(_CmdProgType.PMP_End) = cmdEnd
            _cmdProg(_CmdProgType.PMP_Stop) = cmdStop
            _cmdProg(_CmdProgType.PMP_For) = cmdFor
            _cmdProg(_CmdProgType.PMP_If) = cmdIf
            _cmdProg(_CmdProgType.PMP_Then) = cmdThen
            _cmdProg(_CmdProgType.PMP_Else) = cmdElse
            _cmdProg(_CmdProgType.PMP_Low) = cmdLow
            _cmdProg(_CmdProgType.PMP_Hi) = cmdHI
            _cmdProg(_CmdProgType.PMP_Enter) = cmdEnter
            _cmdProg(_CmdProgType.PMP_Buzz) = cmdBuzz

            ' Append-at-start is the default insertion mode each time the form opens.
            radLineEnd.Checked = True		 '行頭に追加

            ' With no file name and _bolDirty False, closing right after load skips the save
            ' prompt in cmdClose_Click.
            _SaveFileName = ""
            _bolDirty = False			 'Save不要

            _CopyItemMax = 0			 'コピー対象なし
            _SelectItemMax = 0			 '選択項目なし
            ' -1 means no list row has been recorded yet.
            _oldListRow = -1

            ' This empties the input buffer and puts input back into the waiting state before the
            ' buttons are drawn.
            Call InitInputData()

            Call ViewButton()					'ボタン表示
            Call ViewEditButton()				'ボタン表示
            Call ViewFileButton()				'ボタン表示
            ' UsbIoMax runs before the loop because the loop bound is _intUsbMax. If it is 0, the
            ' loop body never runs.
            Call UsbIoMax()
            ' DevsNo is set before Gripper on each pass, so the Gripper value is applied to every
            ' board from 0 to _intUsbMax - 1 in turn. For example, with 2 boards: DevsNo 0,
            ' Gripper; then DevsNo 1, Gripper. This leaves DevsNo on the last board, which is why
            ' it is reset from cboUsbIo afterwards.
            For i = 0 To _intUsbMax - 1
                UsbEK.Instance.DevsNo = i
                UsbEK.Instance.Gripper = UsbEK.UnitMoveType.Teisi
            Next
            ' Sends go to the board cboUsbIo shows.
            UsbEK.Instance.DevsNo = Convert.ToInt32(cboUsbIo.Value)

            My.Application.Log.WriteEntry(METHOD_NAME, TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":" & METHOD_NAME)
            ' The exception propagates after logging, so a failed load is not swallowed here.
            Throw ex
        End Try
    End Sub

    ''' <summary>　入力バッファのクリア</summary>
    Private Sub InitInputData()

        Dim i As Integer
        ' Every slot is reset to an empty string, and the array length stays as it was.
        For i = 0 To _inputData.Length - 1
            _inputData(i) = ""
        Next
        _inputDataPoint = -1        'データなし
        ' Together with the -1 pointer, this waiting state marks the buffer as holding no pending
        ' input.
        _intInputType = _CmdInputType.Waiting   '入力待ち
    End Sub

    ''' <summary>　画面遷移時の処理</summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Const METHOD_NAME As String = "cmdClose_Click"
        My.Application.Log.WriteEntry(METHOD_NAME, TraceEventType.Start)

        Try
            ' Leaving here happens before the Stop log entry, so non-left clicks produce only a
            ' Start entry.
            If cmdClose.NowMouseButtons <> Windows.Forms.MouseButtons.Left Then Exit Sub    '左クリック以外は認めない

            'データが修正された場合
            If _bolDirty = True Then
                '保存するかどうか確認する
                Select Case MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_SaveFile1 & ControlChars.CrLf & My.Resources.Mes_PMP_SaveFile2 _
                , My.Resources.Mes_PMP_SaveFile1US & ControlChars.CrLf & My.Resources.Mes_PMP_SaveFile2US) _
                , My.Resources.MesBoxTitle_PMP _
                , MessageBoxButtons.YesNoCancel _
                , MessageBoxIcon.Exclamation _
                , MessageBoxDefaultButton.Button1)

                    ' DialogResult.Yes and vbYes share the value 6, as do DialogResult.Cancel and
                    ' vbCancel (2), so the Case labels match the MessageBox result. A No answer
                    ' matches neither label and falls through to the reset below.
                    Case vbYes
                        ' The current _SaveFileName is passed as is. The check below relies on
                        ' SaveFileData leaving _bolDirty False only when the save succeeded.
                        Call SaveFileData(_SaveFileName)
                        ' A save that was cancelled or failed keeps the editor open, as Cancel does.
                        If _bolDirty Then Exit Sub
                    Case vbCancel
                        ' Cancel leaves the form open with _bolDirty still True, so the prompt
                        ' appears again on the next close.
                        Exit Sub
                End Select
                ' This is reached after a saved Yes or after No. When the answer is No, unsaved
                ' changes are dropped.
                _bolDirty = False
            End If

            ' The new PmotSelect is stored in the AppConfig singleton and shown before this form
            ' is closed, so the Stop entry is logged after Close returns.
            AppConfig.Instance().FrmPmotSelect = New PmotSelect
            AppConfig.Instance().FrmPmotSelect.Show()
            Me.Close()
            My.Application.Log.WriteEntry(METHOD_NAME, TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":" & METHOD_NAME)
            ' Errors from the prompt, the save or the form switch are logged with this method's
            ' name and then passed on to the caller.
            Throw ex
        End Try
    End Sub

End Class

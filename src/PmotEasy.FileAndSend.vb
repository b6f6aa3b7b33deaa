' Loads program files into the list, sends the listed program to a USB-attached device one hex
' digit at a time on a timer, and guards opening, switching to simulation and closing against
' unsaved edits. cmdSend_Click checks IF labels and FOR/NEXT pairing, copies every row's SendData
' into _sendDataList plus a terminator row, locks the UI through NotEnabledSendButton and starts
' Timer1. Timer1_Tick then moves the _sendStatus state machine on by one step per tick until the
' rows are done or the device stops answering. The transfer fields (_sendRow, _sendByte,
' _sendData, _sendCount, _sendRowMax) are shared only between those two methods. Open, simulation
' and closing share _bolDirty and _SaveFileName: a successful load or save clears the flag, and
' the closing handler prompts only while it is set.
Option Strict Off
Option Explicit On
Imports System.IO

Partial Public Class PmotEasy
    Inherits System.Windows.Forms.Form

    ' Editボタンタイプ----------------------------------
    Private Enum _CmdEditType As Integer
        PMP_Cut = 0 '       コマンド--切り取り
        PMP_Copy '          コマンド--コピー
        PMP_Paste '         コマンド--貼り付け
        PMP_Delete '        コマンド--削除
    End Enum

    ' File Buttonタイプ---------------------------------
    Private Enum _CmdFileType As Integer
        PMP_New = 0 '       コマンド--新規
        PMP_Open '          コマンド--開く
        PMP_Save '          コマンド--上書き保存
        PMP_SaveAs '        コマンド--名前を付けて保存
        PMP_Close '         コマンド--閉じる
        PMP_Send '          コマンド--転送
    End Enum

    ' 入力タイプ---------------------------------
    Private Enum _CmdInputType As Integer
        ''' <summary>
        ''' PmotEasy_FormClosing compares _intInputType with Waiting: any other state refuses a
        ''' close while there are unsaved edits.
        ''' </summary>
        Waiting = 0 '           待機状態
        InputStart '            入力開始
        Inputting '             入力中
        InputEnd '              入力終了
    End Enum

    ' Programボタンタイプ (_cmdProg の並び)---------------
    Private Enum _CmdProgType As Integer
        PMP_FD = 0
        PMP_BK
        PMP_LT
        PMP_RT
        PMP_LR
        PMP_RR
        PMP_Label
        PMP_Next
        PMP_End
        PMP_Stop
        PMP_For
        PMP_If
        PMP_Then
        PMP_Else
        PMP_Buzz
        PMP_Low
        PMP_Hi
        PMP_Enter
    End Enum

    ' 送信状態 (Timer1_Tick が順に進める)------------------
    Private Enum _SendStatusType As Integer
        ''' <summary>
        ''' Each hex digit passes through all five states in turn and DataOK goes back to NON, so
        ''' NON and its mode command come before every digit, not only at the start of a row.
        ''' </summary>
        NON = 0 '               行の開始: モードを送る
        DataSetup '             次の桁を取り出す
        DataBusy '              Sensor0 = 0 を待って桁+16を送る
        DataSend '              桁を送る
        DataOK '                Sensor0 = 1 を待つ
    End Enum



    ' 送信データ情報

    'USBのMAX数

    '--- FOR --- NEXT 管理用

#Region "カーソル制御　ボタン"

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        My.Application.Log.WriteEntry("cmdOpen_Click", TraceEventType.Start)

        Try

            If cmdOpen.NowMouseButtons <> Windows.Forms.MouseButtons.Left Then Exit Sub

            '   変更してるかのチェック
            If _bolDirty Then
                'ログ保存
                Dim result As Integer
                result = MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_SaveFile1 & vbCrLf & My.Resources.Mes_PMP_SaveFile2, _
                                                              My.Resources.Mes_PMP_SaveFile1US & vbCrLf & My.Resources.Mes_PMP_SaveFile2US), _
                                          My.Resources.MesBoxTitle_PMP, MessageBoxButtons.YesNoCancel, _
                                          MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                ' MsgBoxResult and DialogResult share numeric values, so comparing the MessageBox
                ' result works. Yes saves first, No drops the changes, and Cancel aborts the open,
                ' as does a save that was cancelled or failed (the flag is still set).
                If result = MsgBoxResult.Yes Then
                    SaveFileData(_SaveFileName)
                    If _bolDirty Then Exit Sub
                Else
                    If result = MsgBoxResult.Cancel Then Exit Sub
                End If

            End If

            ' The dialog opens in the last folder picked, and that folder is written back to
            ' settings once a file is accepted. The filter text is picked between the Japanese and
            ' US resource strings.
            OpenFileDialog1.RestoreDirectory = True
            OpenFileDialog1.CheckFileExists = True
            OpenFileDialog1.InitialDirectory = My.MySettings.Default.EndSelectPas
            OpenFileDialog1.Filter = TextUtil.GetMesJP_US(My.Resources.FileTypePM_Open, _
                                                          My.Resources.FileTypePM_Open_US)
            OpenFileDialog1.FilterIndex = 1
            OpenFileDialog1.FileName = ""
            Dim fileName As String = ""
            ' If the dialog is cancelled the list stays as it was, but InitInputData and the View*
            ' refreshes after this block still run.
            If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                My.MySettings.Default.EndSelectPas = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
                'ファイルタイプの判定
                Dim strExt As String
                strExt = System.IO.Path.GetExtension(OpenFileDialog1.FileName)
                ' A file with any other extension loads nothing and shows no message, but the
                ' reset and button refresh below still run.
                If strExt = My.Resources.FileTypePM_OpenID Or _
                                 strExt = My.Resources.FileTypePM_OpenID2 Then
                    '@@@@行数の数え込み
                    Dim intLine As Integer
                    intLine = FileUtil.getFileCount(OpenFileDialog1.FileName)

                    ' A valid file holds six header lines and then at least one program row, so a
                    ' file of six lines or fewer is rejected before it is read.
                    If intLine <= 6 Then
                        MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_RAP_001, My.Resources.Mes_RAP_001US), _
                                        My.Resources.MesBoxTitle_PMP)
                        Exit Sub
                    End If


                    fileName = OpenFileDialog1.FileName

                    ' The buffer is sized from the counted lines, and the loop fills it in file
                    ' order, so index 0 is the first line.
                    Dim strRead(intLine - 1) As String
                    Dim intPoint As Integer = 0
                    ' Encoding.Default is the system ANSI code page, so files are read in that
                    ' encoding.
                    Dim sr As New System.IO.StreamReader(OpenFileDialog1.FileName, _
                                               System.Text.Encoding.Default)

                    Dim strValue1 As String
                    strValue1 = sr.ReadLine()
                    While Not strValue1 Is Nothing
                        strRead(intPoint) = strValue1

                        intPoint += 1
                        strValue1 = sr.ReadLine()
                    End While
                    sr.Close()

                    'ヘッドを読み込み---------------------------------------------
                    Dim strPMODEL As String
                    strPMODEL = strRead(0)
                    '   PROGRAMTYPE P!MOT?
                    If strPMODEL <> "PROGRAMTYPE P!MOT" Then
                        MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_FileLoadErr, _
                                                             My.Resources.Mes_PMP_FileLoadErrUS), _
                                         My.Resources.MesBoxTitle_PMP)
                        Exit Sub
                    End If
                    'PROGRAMMODE EASY
                    strPMODEL = strRead(2)
                    If strPMODEL <> "PROGRAMMODE EASY" Then
                        MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_FileLoadErr, _
                                                             My.Resources.Mes_PMP_FileLoadErrUS), _
                                            My.Resources.MesBoxTitle_PMP)
                        Exit Sub
                    End If


                    '   設定クリア
                    lstList.BeginUpdate()
                    ' Loading replaces the whole list. BeginUpdate and EndUpdate keep the list box
                    ' from redrawing for each added row.
                    lstList.Items.Clear()


                    '読み込み
                    Dim pFileData As PmotProgramItem
                    Dim iCount As Integer
                    For iCount = 6 To (strRead.Length - 1)
                        pFileData = New PmotProgramItem
                        ' IDs start at 1 and follow list position, so the first program row (file
                        ' index 6) gets ID 1.
                        pFileData.ID = lstList.Items.Count + 1
                        pFileData.SetFileData(strRead(iCount))

                        lstList.Items.Add(pFileData)

                        'チェック状態を有効にし, クリック時、2つ目以降は連続選択できるようにする
                        lstList.SetSelected(lstList.Items.Count - 1, True)
                        ' Loading stops at 60 rows, and any further file lines are dropped without
                        ' a message. That limit matches the 60-slot label table in isIFCheck.
                        If lstList.Items.Count >= 60 Then
                            Exit For
                        End If
                    Next
                    lstList.EndUpdate()

                    'クリア
                    Dim iSelect As Integer
                    ' Each row was selected as it was added. This loop clears all of them, and
                    ' then only row 0 is selected again.
                    For iSelect = 0 To lstList.Items.Count - 1
                        lstList.SetSelected(iSelect, False)
                    Next
                    'フォーカス
                    If lstList.Items.Count > 0 Then
                        lstList.SetSelected(0, True)
                    End If

                    'Title取得
                    '   半角スペースで区切る
                    Dim strSpace() As String
                    ' The title line is split on single spaces and token 0 is skipped. A line like
                    ' "T My  Robot" gives tokens T, My, an empty token and Robot.
                    strSpace = Split(strRead(4), " ")
                    '   初期タイトルじゃなかったらタイトルを設定
                    If strSpace.Length >= 2 Then
                        ' If the second token equals the default title text, the file name without
                        ' its extension is shown instead, so a file named robot1 gives robot1.
                        If strSpace(1) = TextUtil.GetMesJP_US(My.Resources.Mes_PMP_FileTitle, _
                                                              My.Resources.Mes_PMP_FileTitleUS) Then
                            'ファイル名取得-2014-06-30 
                            txtTitle.Text = System.IO.Path.GetFileNameWithoutExtension(fileName)
                        Else
                            ' ２個目から
                            txtTitle.Text = strSpace(1)
                            ' Empty tokens from repeated spaces are skipped, so the example above
                            ' becomes "My Robot". Runs of spaces inside a title collapse to one
                            ' space.
                            For iCount = 2 To strSpace.Length - 1
                                If strSpace(iCount) <> "" Then
                                    txtTitle.Text &= " " & strSpace(iCount)
                                End If
                            Next
                        End If


                    Else
                        ' A title line without a space yields a single token, so the default title
                        ' text is shown.
                        txtTitle.Text = TextUtil.GetMesJP_US(My.Resources.Mes_PMP_FileTitle, _
                                                             My.Resources.Mes_PMP_FileTitleUS)
                    End If
                    ' Only a successful load clears the dirty flag and makes the opened path the
                    ' target of later saves.
                    _bolDirty = False
                    _SaveFileName = fileName
                End If
            End If


            '   初期状態の設定
            '   ＭＡＩＮ
            InitInputData()
            '   ボタン
            '   ボタン制御
            ViewButton()
            ViewEditButton()
            ViewFileButton()

            My.Application.Log.WriteEntry("cmdOpen_Click", TraceEventType.Stop)

        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdOpen_Click")
            Throw ex

        End Try

    End Sub

    Private Sub cmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSend.Click
        My.Application.Log.WriteEntry("cmdSend_Click", TraceEventType.Start)
        Try
            If cmdSend.NowMouseButtons <> Windows.Forms.MouseButtons.Left Then Exit Sub


            '---------------------------
            '   スループログラム中 
            If Timer1.Enabled Then
                ' While a transfer runs, the send button shows the stop images, so a click here
                ' aborts it. The timer stops and the UI is unlocked, but no all-high command is
                ' sent on this path, unlike a finished or timed-out transfer.
                Timer1.Enabled = False
                NotEnabledSendButton(False)
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_SendStop, _
                                                     My.Resources.Mes_PMP_SendStopUS), _
                                My.Resources.MesBoxTitle_PMP)

                Exit Sub
            End If

            '-------------------------
            If lstList.Items.Count = 0 Then
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_DataSendErr01, _
                                                     My.Resources.Mes_PMP_DataSendErr01US), _
                                My.Resources.MesBoxTitle_PMP)
                Exit Sub
            End If

            '   IF_Label
            Dim intNamePoint As Integer
            ' isIFCheck returns the index of the first IF row with a missing label, or -1. That
            ' row is selected so the user can see where the error is.
            intNamePoint = isIFCheck()
            If intNamePoint > -1 Then
                '選択行を知らせる

                lstList.SetSelected(intNamePoint, True)
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_IF_LabelErr, _
                                                     My.Resources.Mes_PMP_IF_LabelErrUS), _
                                My.Resources.MesBoxTitle_PMP)
                Exit Sub
            End If

            '   FOR-NEXT対応
            intNamePoint = isFORCheck()
            ' isFORCheck returns either the row of an unclosed FOR or 99 for unequal FOR and NEXT
            ' counts. Both count as errors here, and no row is selected.
            If intNamePoint > -1 Then
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_ForNextErr, _
                                                     My.Resources.Mes_PMP_ForNextErrUS), _
                                My.Resources.MesBoxTitle_PMP)

                Exit Sub
            End If


            '   送信データの間違いを初期化するためにAllHIするする-----------------------
            UsbEK.Instance().UsbDataSendPMOT(_USB_SEND_ALL_HI)

            ' The all-high command above has already gone out before this confirmation, so it is
            ' sent even if the user then cancels.
            Dim result As Integer
            result = MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_DataSend01, _
                                                          My.Resources.Mes_PMP_DataSend01US), _
                                     My.Resources.MesBoxTitle_PMP, MessageBoxButtons.OKCancel, _
                                     MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            If result = MsgBoxResult.Cancel Then
                Exit Sub
            End If

            'Usb最大値の取得
            UsbIoMax()

            ' 初期化
            _sendRow = 0
            ' The row, the digit position within the row, the stall counter and both state fields
            ' all restart, so sending begins at digit 0 of row 0.
            _sendByte = 0
            _sendCount = 0
            _sendStatus = _SendStatusType.NON
            _sendStatusOld = _SendStatusType.NON

            Dim pSelectedData As PmotProgramItem
            Dim I As Integer
            '送信データ編集
            _sendRowMax = lstList.Items.Count

            ' Rows are copied by index and deselected, so that Timer1_Tick can highlight them one
            ' at a time as it sends.
            For I = 0 To _sendRowMax - 1
                pSelectedData = lstList.Items(I)
                '1行ずつ登録
                _sendDataList(I) = pSelectedData.SendData
                'フォーカスをなくす
                lstList.SetSelected(I, False)
            Next
            '送信完了信号
            _sendDataList(_sendRowMax) = "AAAA"

            'データ送信ONにする
            NotEnabledSendButton(True)

            'Timer開始
            Timer1.Interval = 100
            ' With one state per 100 ms tick and five states per digit, a digit takes at least 500
            ' ms and a four-digit row at least 2 s. The terminator row set above is sent after the
            ' last program row.
            Timer1.Enabled = True

            My.Application.Log.WriteEntry("cmdSend_Click", TraceEventType.Stop)


        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdSend_Click")
            Throw ex

        End Try
        
    End Sub


    '   IFの検索
    Private Function isIFCheck() As Integer

        ' Label table: one slot per list row (at most 60), each holding its row index in column 0
        ' and its label number in column 1. Slots start at -1, which never equals a label
        ' number (0-255).
        Dim itemID(59, 1) As Integer
        Dim itemCount As Integer
        itemCount = 0
        '   初期化
        Dim iNo As Integer
        Dim iNo2 As Integer
        For iNo = 0 To itemID.GetLength(0) - 1
            For iNo2 = 0 To itemID.GetLength(1) - 1
                itemID(iNo, iNo2) = -1
            Next
        Next
        Dim pSelectedData As PmotProgramItem
        Dim iCount As Integer
        Dim iCount2 As Integer
        Dim strWork As String
        Dim strID As String
        Dim strLabel As String

        '   IFラベル
        For iCount = 0 To lstList.Items.Count - 1
            ' First pass: a row whose SendData starts with 10 is a label, and its next two hex
            ' digits are the label number. For example, 1005 records label 5 at that row.
            pSelectedData = lstList.Items(iCount)
            strWork = pSelectedData.SendData
            '前1byte取得
            strID = strWork.Substring(0, 2)
            strLabel = strWork.Substring(2, 2)
            If strID = "10" Then
                'ラベル名称の保存
                itemID(itemCount, 0) = iCount
                itemID(itemCount, 1) = Convert.ToInt32(strLabel, 16)
                itemCount += 1
            End If
        Next

        '   If.Thenの検索
        For iCount = 0 To lstList.Items.Count - 1
            ' Second pass: rows starting with E are IF rows. Their third and fourth characters are
            ' two separate one-digit hex label numbers, so E035 needs labels 3 and 5.
            pSelectedData = lstList.Items(iCount)
            strWork = pSelectedData.SendData
            strID = strWork.Substring(0, 1)

            If strID = "E" Then
                '1行目のID
                '2Byte
                Dim intID1 As Integer
                Dim intID2 As Integer
                intID1 = Convert.ToInt32(strWork.Substring(2, 1), 16)
                intID2 = Convert.ToInt32(strWork.Substring(3, 1), 16)

                '最終行のID
                '対象IDの行番号を調べる
                Dim intFoundID As Integer = -1
                For iCount2 = 0 To itemID.GetLength(0) - 1
                    ' Only filled slots can match, because unused slots hold -1. The first
                    ' matching slot wins, so with a duplicate label the earliest row is taken.
                    If itemID(iCount2, 1) = intID1 Then
                        intFoundID = itemID(iCount2, 0)
                        Exit For
                    End If
                Next
                If intFoundID < 0 Then
                    Return iCount
                End If
                ' The second number is looked up only for 0 to 10. Digits B to F (11 to 15) pass
                ' without a label, so E03B needs only label 3.
                If intID2 < 11 Then
                    intFoundID = -1
                    For iCount2 = 0 To itemID.GetLength(0) - 1
                        If itemID(iCount2, 1) = intID2 Then
                            intFoundID = itemID(iCount2, 0)
                            Exit For
                        End If
                    Next
                End If
                ' When the second lookup is skipped, intFoundID still holds the first result, so
                ' this test fails only for a missing second label.
                If intFoundID < 0 Then
                    Return iCount
                End If
            End If
        Next

        ' -1 means every IF row found its labels, and that includes a list with no IF rows at all.
        Return -1

    End Function


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        My.Application.Log.WriteEntry("Timer1_Tick", TraceEventType.Start)

        Try
            '   フォーカスをすすめるよ
            If _sendRow < _sendRowMax Then
                ' The highlight follows _sendRow: the previous row is deselected and the current
                ' one selected. No row is highlighted while the terminator row is being sent.
                If _sendRow > 0 Then
                    lstList.SetSelected(_sendRow - 1, False)
                End If
                lstList.SetSelected(_sendRow, True)
            End If


            '   先頭の列を検索する
            Select Case _sendStatus
                '----------------------------------------------------
                Case _SendStatusType.NON
                    ' The finish test uses greater-than, so the terminator at index _sendRowMax is
                    ' still sent before stopping. Ending drives all lines high and unlocks the UI.
                    If _sendRow > _sendRowMax Then
                        Timer1.Enabled = False
                        '転送終了
                        UsbEK.Instance().UsbDataSendPMOT(_USB_SEND_ALL_HI)
                        NotEnabledSendButton(False)

                        MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_DataSend02, _
                                                             My.Resources.Mes_PMP_DataSend02US), _
                                        My.Resources.MesBoxTitle_PMP)

                        Exit Sub
                    End If
                    '次の行へ
                    _sendStatus = _SendStatusType.DataSetup
                    ' The mode command goes out at the start of every digit, because DataOK
                    ' returns here after each digit and not after each row.
                    UsbEK.Instance().UsbDataSendPMOT(ENUM_USB_AD_TYPE.MODE_PMOT)
                    _sendStatusOld = _SendStatusType.NON

                    '----------------------------------------------------
                Case _SendStatusType.DataSetup
                    Dim strWork As String
                    ' 1バイトのHEX読み込み
                    strWork = _sendDataList(_sendRow).Substring(_sendByte, 1)
                    ' One hex character becomes 0 to 15. In 7003, for example, the third digit
                    ' gives 0 and the fourth gives 3.
                    _sendData = Convert.ToInt32(strWork, 16)
                    '次に移行
                    _sendByte += 1
                    ' After the fourth digit the position wraps to the next row, so every SendData
                    ' is read as exactly four hex digits. With two rows, the digits run 0:0 to 0:3
                    ' and then 1:0 to 1:3.
                    If _sendByte >= 4 Then
                        _sendRow += 1
                        _sendByte = 0
                    End If

                    'BUSY信号を見るよ
                    _sendStatus = _SendStatusType.DataBusy
                    _sendStatusOld = _SendStatusType.DataSetup

                    '----------------------------------------------------
                Case _SendStatusType.DataBusy
                    'ビジー信号をみるヨ
                    If UsbEK.Instance().Sensor0 = 0 Then
                        _sendStatus = _SendStatusType.DataSend
                        ' The digit goes out now with _USB_SEND_STB_HI added, and on the next tick
                        ' in DataSend without it, so each digit is written twice.
                        UsbEK.Instance().UsbDataSendPMOT(_sendData + _USB_SEND_STB_HI)
                    End If
                    _sendStatusOld = _SendStatusType.DataBusy

                    '----------------------------------------------------
                Case _SendStatusType.DataSend
                    'データ送信
                    UsbEK.Instance().UsbDataSendPMOT(_sendData)
                    _sendStatus = _SendStatusType.DataOK
                    _sendStatusOld = _SendStatusType.DataSend

                    '----------------------------------------------------
                Case _SendStatusType.DataOK
                    'ビジー信号をみるヨ
                    If UsbEK.Instance().Sensor0 = 1 Then
                        ' Sensor0 returning to 1 ends this digit's handshake, and the next tick
                        ' starts the next digit from NON.
                        _sendStatus = _SendStatusType.NON
                    End If
                    _sendStatusOld = _SendStatusType.DataOK


            End Select
            'リトライ回数処理
            If _sendStatusOld = _sendStatus Then
                ' The old and new states match only on ticks that stayed in DataBusy or DataOK
                ' while waiting for Sensor0. More than 100 such ticks in a row (about 10 s at 100
                ' ms) abort the transfer with all lines high, and any state change resets the
                ' count.
                _sendCount += 1
                If _sendCount > 100 Then
                    Timer1.Enabled = False
                    '転送終了
                    UsbEK.Instance().UsbDataSendPMOT(_USB_SEND_ALL_HI)
                    NotEnabledSendButton(False)
                    MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_DataSendErr02, _
                                                         My.Resources.Mes_PMP_DataSendErr02US), _
                                    My.Resources.MesBoxTitle_PMP)

                    Exit Sub
                End If
            Else
                _sendCount = 0
            End If


            My.Application.Log.WriteEntry("Timer1_Tick", TraceEventType.Stop)


        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":Timer1_Tick")
            Throw ex

        End Try

    End Sub


    Private Sub UsbIoMax()
        My.Application.Log.WriteEntry("UsbIoMax", TraceEventType.Start)

        Try

            'はじめＩＯを読込
            ' _intUsbMax is updated only when Info returns 0. Otherwise the value from the
            ' previous call is kept.
            If UsbEK.Instance().Info = 0 Then
                _intUsbMax = UsbEK.Instance().Length
            End If

            ' The selector covers device numbers 0 to _intUsbMax - 1, so 3 devices give 0 to 2.
            ' With only one device there is nothing to choose, and the selector is hidden.
            If _intUsbMax > 0 Then
                cboUsbIo.Minimum = 0
                cboUsbIo.Maximum = _intUsbMax - 1
                If _intUsbMax = 1 Then
                    cboUsbIo.Visible = False
                    lblUsbNo.Visible = False
                Else
                    cboUsbIo.Visible = True
                    lblUsbNo.Visible = True
                End If
            Else
                ' With no device reported, the range collapses to 0 to 0 and the selector stays
                ' hidden.
                cboUsbIo.Minimum = 0
                cboUsbIo.Maximum = 0
                cboUsbIo.Visible = False
                lblUsbNo.Visible = False
            End If


            My.Application.Log.WriteEntry("UsbIoMax", TraceEventType.Stop)


        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":UsbIoMax")
            Throw ex

        End Try
    End Sub

    Private Sub cboUsbIo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUsbIo.ValueChanged
        My.Application.Log.WriteEntry("cboUsbIo_ValueChanged", TraceEventType.Start)

        Try

            ' The selected number goes to the shared UsbEK instance at once. NotEnabledSendButton
            ' disables this selector during a transfer, so it cannot change mid-send.
            UsbEK.Instance().DevsNo = Convert.ToInt32(cboUsbIo.Value)


            My.Application.Log.WriteEntry("cboUsbIo_ValueChanged", TraceEventType.Stop)


        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cboUsbIo_ValueChanged")
            Throw ex

        End Try
    End Sub

    Private Sub cmdSimulation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSimulation.Click
        My.Application.Log.WriteEntry("cmdSimulation_Click", TraceEventType.Start)

        Try
            '   オートリピート対応
            If cmdSimulation.NowMouseButtons <> Windows.Forms.MouseButtons.Left Then Exit Sub

            '   変更してるかのチェック
            If _bolDirty Then
                'ログ保存
                '   言語設定
                Dim result As Integer
                result = MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_SaveFile1 & vbCrLf & My.Resources.Mes_PMP_SaveFile2, _
                                                             My.Resources.Mes_PMP_SaveFile1US & vbCrLf & My.Resources.Mes_PMP_SaveFile2US), _
                                         My.Resources.MesBoxTitle_PMP, MessageBoxButtons.YesNoCancel, _
                                         MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                If result = MsgBoxResult.Yes Then
                    SaveFileData(_SaveFileName)
                    ' A save that was cancelled or failed stops here, as Cancel does.
                    If _bolDirty Then Exit Sub
                Else
                    If result = MsgBoxResult.Cancel Then Exit Sub

                End If

            End If

            ' If the user chose No, _SaveFileName keeps its earlier value, so the simulation gets
            ' that path and the unsaved edits are dropped.
            AppConfig.Instance().FrmPmotSimulation = New PmotSimulation()
            AppConfig.Instance().FrmPmotSimulation.Show()
            AppConfig.Instance().FrmPmotSimulation.SetProgramFileName(_SaveFileName)
            _bolDirty = False   ' 保存の確認は済んでいる
            ' With the dirty flag now false, PmotEasy_FormClosing closes without prompting a
            ' second time, while the simulation form stays open.
            Me.Close()  '#Easy-220 20130520

            My.Application.Log.WriteEntry("cmdSimulation_Click", TraceEventType.Stop)


        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdSimulation_Click")
            Throw ex

        End Try
    End Sub
#End Region

#Region "カーソル制御　データ"


    ''' <summary>
    ''' Locks the UI for a transfer (True) or restores it afterwards (False). cmdSend stays enabled
    ''' in both cases; only its images change, to the stop pair while sending and the send pair
    ''' otherwise. MV_LanguageType set to True picks the US images.
    ''' </summary>
    Private Sub NotEnabledSendButton(ByVal bolSending As Boolean)
        My.Application.Log.WriteEntry("NotEnabledSendButton", TraceEventType.Start)

        Try

            If bolSending = True Then
                Dim iCount As Integer
                ' Every file, edit and program button is disabled. cmdSend is enabled again after
                ' these loops, so it ends up enabled whatever these arrays hold.
                For iCount = 0 To _cmdFile.Length - 1
                    _cmdFile(iCount).Enabled = False
                Next

                '   編集ボタン
                For iCount = 0 To _cmdEdit.Length - 1
                    _cmdEdit(iCount).Enabled = False
                Next

                '   プログラムボタン
                For iCount = 0 To _cmdProg.Length - 1
                    _cmdProg(iCount).Enabled = False
                Next


                '   ラジオボタン
                radLineEnd.Enabled = False
                radLineAfter.Enabled = False
                radLineOverride.Enabled = False

                'USB
                cboUsbIo.Enabled = False

                'Title
                txtTitle.Enabled = False

                'Simulation
                cmdSimulation.Enabled = False

                '   送信ボタンだけ有効
                cmdSend.Enabled = True

                If My.MySettings.Default.MV_LanguageType Then
                    cmdSend.OffImage = My.Resources.PMP_B_SendStop_OffUS
                    cmdSend.OnImage = My.Resources.PMP_B_SendStop_OnUS
                Else
                    cmdSend.OffImage = My.Resources.PMP_B_SendStop_Off
                    cmdSend.OnImage = My.Resources.PMP_B_SendStop_On
                End If
            Else

                '   ボタン初期設定
                ViewButtonNon()

                '   編集ボタン
                ViewEditButton()

                '   読込ボタン
                ViewFileButton()

                '   ボタン制御
                cmdNew.Enabled = True
                ' The View* helpers above set their own states first, and then New, Open and Close
                ' are forced on whatever those helpers decided.
                cmdOpen.Enabled = True
                cmdClose.Enabled = True

                'USB
                cboUsbIo.Enabled = True
                'Title
                txtTitle.Enabled = True
                'Simulation
                cmdSimulation.Enabled = True

                '   送信ボタンだけ有効
                cmdSend.Enabled = True

                If My.MySettings.Default.MV_LanguageType Then
                    cmdSend.OffImage = My.Resources.PMP_B_Send_OffUS
                    cmdSend.OnImage = My.Resources.PMP_B_Send_OnUS
                Else
                    cmdSend.OffImage = My.Resources.PMP_B_Send_Off
                    cmdSend.OnImage = My.Resources.PMP_B_Send_On
                End If
            End If


            My.Application.Log.WriteEntry("NotEnabledSendButton", TraceEventType.Stop)

        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":NotEnabledSendButton")
            Throw ex

        End Try
    End Sub

    ''' <summary>
    ''' プログラムエリア　選択している行を取得する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub getSelectListItemNos()
        My.Application.Log.WriteEntry("getSelectListItemNos", TraceEventType.Start)

        Try

            My.Application.Log.WriteEntry("getSelectListItemNos", TraceEventType.Stop)

        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":getSelectListItemNos")
            Throw ex

        End Try
    End Sub

    Private Sub radLine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radLineOverride.CheckedChanged, radLineEnd.CheckedChanged, radLineAfter.CheckedChanged
        ' Which edit buttons are available depends on the chosen line mode, so they are recomputed
        ' whenever any of the three radio buttons changes.
        ViewEditButton()
    End Sub
#End Region

#Region "Force Next"
    ''' <summary>
    '''     For Next の処理state -1-OK -1以外 ERROR行数
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function isFORCheck() As Integer
        ' _ForData and the FOR and NEXT counts are rebuilt from the current list before they are
        ' judged.
        InitForNext()

        Dim I As Integer
        For I = 0 To _ForData.GetLength(0) - 1
            ' For each slot: both row indices above 0 means no error, and a FOR without a NEXT
            ' returns the FOR's row. Anything else returns 99 if the counts differ, which is how a
            ' surplus NEXT is reported through an empty (-1, -1) slot. A FOR at row 0 with a NEXT
            ' passes once the counts agree.
            If _ForData(I, 0) > 0 And _ForData(I, 1) > 0 Then
                'errなし
            ElseIf _ForData(I, 0) > -1 And _ForData(I, 1) = -1 Then
                'ERROR
                Return _ForData(I, 0)
            ElseIf _ForCount <> _NextCount Then
                'ERROR
                Return 99
            End If
        Next

        ' -1 means every FOR has a NEXT and the FOR and NEXT counts are equal.
        Return -1
    End Function

    Private Sub InitForNext()
        My.Application.Log.WriteEntry("InitForNext", TraceEventType.Start)

        Try
            Dim tempID As Integer
            Dim pSelectedData As PmotProgramItem
            Dim strWork As String
            Dim strID As String
            Dim strNo As String

            ' tempID is the next free slot, so slots fill in the order the FOR rows appear.
            tempID = 0
            _ForCount = 0
            _NextCount = 0

            Dim I As Integer
            Dim I2 As Integer
            For I = 0 To _ForData.GetLength(0) - 1
                For I2 = 0 To _ForData.GetLength(1) - 1
                    _ForData(I, I2) = -1
                Next
            Next
            '******************************************
            'FORの挿入
            For I = 0 To lstList.Items.Count - 1
                pSelectedData = lstList.Items(I)
                strWork = pSelectedData.SendData
                '前1byte取得
                strID = strWork.Substring(0, 2)
                strNo = strWork.Substring(2, 2)
                ' A row starting with 70 is a FOR. Its slot gets the row index in column 0 and the
                ' hex count in columns 2 and 3 (7005 gives 5), while column 1 waits for the
                ' matching NEXT.
                If strID = "70" Then
                    'For start
                    _ForData(tempID, 0) = I
                    'For 値保存
                    _ForData(tempID, 2) = Convert.ToInt32(strNo, 16)
                    'Next 値保存
                    _ForData(tempID, 3) = Convert.ToInt32(strNo, 16)

                    tempID += 1
                    _ForCount += 1
                End If
                ' A row starting with 71 is a NEXT. It closes the latest FOR that is still open.
                ' For FOR, FOR, NEXT, NEXT at rows 0 to 3, slot 1 gets row 2 and slot 0 gets row
                ' 3.
                If strID = "71" Then
                    'For Completion
                    'Next 値２つめ以降　カウント
                    _NextCount += 1
                    ' Scanning backwards from tempID - 1 finds the innermost open FOR. A NEXT
                    ' before any FOR runs no iterations and only raises _NextCount.
                    For I2 = tempID - 1 To 0 Step -1
                        If _ForData(I2, 1) = -1 Then
                            _ForData(I2, 1) = I
                            Exit For
                        End If
                    Next
                End If
            Next


            My.Application.Log.WriteEntry("InitForNext", TraceEventType.Stop)

        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":InitForNext")
            Throw ex

        End Try

    End Sub

#End Region

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' The help path is a file URL built from the program folder and the language-specific help
        ' file name from resources, and it is opened with the WinForms help viewer.
        Dim pathName As String = "file://" & Application.StartupPath & TextUtil.GetMesJP_US(My.Resources.FileHelp, _
                                                   My.Resources.FileHelpUS)
        Windows.Forms.Help.ShowHelp(cmdHelp, pathName)


    End Sub

    ''' <summary>
    ''' Runs on every close, including Me.Close from cmdSimulation_Click. A form with no unsaved
    ''' edits closes without any prompt.
    ''' </summary>
    Private Sub PmotEasy_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '   変更してるか
        If _bolDirty Then

            '入力中だった
            If _intInputType <> _CmdInputType.Waiting Then
                ' While an entry is in progress, a form with unsaved edits refuses to close and
                ' does not offer to save.
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_CloseErr, _
                                                     My.Resources.Mes_PMP_CloseErrUS), _
                                 My.Resources.MesBoxTitle_PMP)
                e.Cancel = True
                Exit Sub
            End If

            Dim result As Integer
            ' Choosing No closes the form and discards the edits, Yes saves first, and Cancel
            ' keeps the form open.
            result = MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_SaveFile1 & vbCrLf & My.Resources.Mes_PMP_SaveFile2, _
                                                          My.Resources.Mes_PMP_SaveFile1US & vbCrLf & My.Resources.Mes_PMP_SaveFile2US), _
                                      My.Resources.MesBoxTitle_PMP, MessageBoxButtons.YesNoCancel, _
                                      MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            If result = MsgBoxResult.Yes Then
                'Save
                SaveFileData(_SaveFileName)
                ' A save that was cancelled or failed keeps the form open, as Cancel does.
                If _bolDirty Then e.Cancel = True

            Else
                If result = MsgBoxResult.Cancel Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
    End Sub
End Class

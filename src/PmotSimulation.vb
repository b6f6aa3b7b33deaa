' Loads a step program and a wall layout, then plays the program row by row against
' PmotSimulationArea1 on a 100 ms timer. ReadData fills lstList with PmotProgramItem rows.
' cmdStart_Click checks jump labels and FOR/NEXT pairing, rebuilds the _LabelData and _ForData
' tables, and starts Timer2. Each Timer2 tick either calls StartTimer to fetch the next row or
' repeats the current row's command until _RunCount reaches zero. Button1 and Timer1 send one
' command from ComboBox1 over and over, and can stop when the ComboBox2 sensor test is true. Wall
' layouts go through SaveWallData and ReadWallData, and the area's Dirty flag decides whether
' closing asks to save; ViewButton is called after Timer2 or Dirty changes so the buttons match
' the run state.
Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing

Public Class PmotSimulation

    ''ブザー鳴動カウント
    Private Const _BUZZ1_COUNT As Integer = 8
    ''' <summary>
    ''' Ticks per time unit for buzzer rows whose first character is "6" but whose code is not "61".
    ''' The same value is also the resend period that Timer2_Tick uses for every other row with
    ''' _RunPass set.
    ''' </summary>
    Private Const _BUZZ2_COUNT As Integer = 5
    Private Const _BUZZ3_COUNT As Integer = 5
    Private Const _BUZZ4_COUNT As Integer = 5

    ''画面にわたすデータ
    Private _CenterPoint As PointF
    Private _Houkou As Integer

    'Shift押下
    Private _KeyShift As Boolean
    'Ctrl押下
    Private _KeyCtrl As Boolean

    'RUN命令用
    'Run命令行数
    Private _RowRun As Integer
    'Runの次の命令行数
    Private _RowNext As Integer
    'カウント
    Private _RunCount As Integer
    '通過標示
    Private _RunPass As Boolean
    '現在の命令
    Private _RunComand As String
    'Runの次の命令
    Private _NextComand As String

    ''' <summary>
    ''' One slot per FOR ("70") row, in list order. Column 0 holds the FOR row index, column 1 the
    ''' paired NEXT row index, column 2 the loop count from the hex operand, and column 3 the count
    ''' remaining while running. A value of -1 marks an empty column, and there are 30 slots.
    ''' </summary>
    Private _ForData(29, 3) As Integer
    ''' <summary>
    ''' One slot per "10" row, which is what IF rows jump to. Column 0 holds the row index and
    ''' column 1 the label number read from the row's hex operand. A value of -1 marks an empty
    ''' slot, and StartTimer searches column 1 for an IF target.
    ''' </summary>
    Private _LabelData(29, 1) As Integer

    ''' <summary>
    ''' Path of the last program or wall file read or saved. cmdRead_Click, SetProgramFileName,
    ''' cmdWallLoad_Click and SaveWallData all write it.
    ''' </summary>
    Private _SaveFileName As String
    'データ変更フラグ
    Private _bolDirty As Boolean = False

    ''' <summary>
    ''' Counts of FOR and NEXT rows found by the last InitForNext call. isFORCheck compares them to
    ''' catch a surplus NEXT.
    ''' </summary>
    Private _ForCount As Integer
    Private _NextCount As Integer

    ''' <summary>
    ''' Sizes the window, places every control at fixed coordinates, and swaps in US text and images
    ''' when MV_LanguageType is set. It finishes with the area in its "no start point" state and the
    ''' buttons set for a stopped run.
    ''' </summary>
    Private Sub PmotSimulation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        My.Application.Log.WriteEntry("PmotSimulation_Load", TraceEventType.Start)
        Try
            ' The size comes from the background image as it is at this point, before the US
            ' branch can replace that image.
            Me.Size = WindowsUtil.GetWinSize(Me.BackgroundImage.Size)

            '各コントロールの位置に設定（デザインの設定を使わない）
            lstList.Location = New System.Drawing.Point(499, 49)
            lstList.Size = New System.Drawing.Size(273, 256)
            txtTitle.Location = New System.Drawing.Point(150, 51)
            txtTitle.Size = New System.Drawing.Size(319, 12)

            Button1.Location = New System.Drawing.Point(499, 326)
            Button4.Location = New System.Drawing.Point(580, 326)

            ComboBox1.Location = New System.Drawing.Point(670, 329)
            ComboBox2.Location = New System.Drawing.Point(670, 355)

            CheckBox1.Location = New System.Drawing.Point(535, 516)
            CheckBox2.Location = New System.Drawing.Point(444, 517)
            CheckBox3.Location = New System.Drawing.Point(568, 357)

            cmdWall.Location = New System.Drawing.Point(79, 411)
            cmdFloor.Location = New System.Drawing.Point(207, 411)

            cmdRight.Location = New System.Drawing.Point(271, 468)
            cmdLeft.Location = New System.Drawing.Point(207, 468)
            cmdHaiti.Location = New System.Drawing.Point(79, 468)

            cmdStop.Location = New System.Drawing.Point(615, 411)
            cmdStart.Location = New System.Drawing.Point(446, 411)
            cmdRead.Location = New System.Drawing.Point(446, 481)
            cmdClose.Location = New System.Drawing.Point(615, 481)

            cmdWallSave.Location = New System.Drawing.Point(615, 446)
            cmdWallLoad.Location = New System.Drawing.Point(446, 446)

            PmotSimulationArea1.Location = New System.Drawing.Point(23, 76)

            cmdHelp.Location = New System.Drawing.Point(719, 6)

            txtWallTitle.Text = My.Resources.Mes_PMSWall_FileTitle

            ' The US branch replaces the form title, the wall title, the background, and the off,
            ' on and disabled images of each picture button. The other branch changes only the
            ' form title.
            If My.Settings.MV_LanguageType Then
                '米国モード
                Me.Text = My.Resources.WinTitel_PMSUS

                txtWallTitle.Text = My.Resources.Mes_PMSWall_FileTitleUS

                Me.BackgroundImage = My.Resources.PMS_BacImageUS

                cmdClose.OffImage = My.Resources.PMS_B_Close_OffUS
                cmdClose.OnImage = My.Resources.PMS_B_Close_OnUS
                cmdClose.NoEnabledImage = My.Resources.PMS_B_Close_NotUS

                cmdRead.OffImage = My.Resources.PMS_B_Open_OffUS
                cmdRead.OnImage = My.Resources.PMS_B_Open_OnUS
                cmdRead.NoEnabledImage = My.Resources.PMS_B_Open_NotUS

                cmdStart.OffImage = My.Resources.PMS_B_Start_OffUS
                cmdStart.OnImage = My.Resources.PMS_B_Start_OnUS
                cmdStart.NoEnabledImage = My.Resources.PMS_B_Start_NotUS

                cmdStop.OffImage = My.Resources.PMS_B_Stop_OffUS
                cmdStop.OnImage = My.Resources.PMS_B_Stop_OnUS
                cmdStop.NoEnabledImage = My.Resources.PMS_B_Stop_NotUS

                cmdHaiti.OffImage = My.Resources.PMS_B_Haiti_OffUS
                cmdHaiti.OnImage = My.Resources.PMS_B_Haiti_OnUS
                cmdHaiti.NoEnabledImage = My.Resources.PMS_B_Haiti_NotUS

                cmdLeft.OffImage = My.Resources.PMS_B_Left_OffUS
                cmdLeft.OnImage = My.Resources.PMS_B_Left_OnUS
                cmdLeft.NoEnabledImage = My.Resources.PMS_B_Left_NotUS

                cmdRight.OffImage = My.Resources.PMS_B_Right_OffUS
                cmdRight.OnImage = My.Resources.PMS_B_Right_OnUS
                cmdRight.NoEnabledImage = My.Resources.PMS_B_Right_NotUS

                cmdFloor.OffImage = My.Resources.PMS_B_Floor_OffUS
                cmdFloor.OnImage = My.Resources.PMS_B_Floor_OnUS
                cmdFloor.NoEnabledImage = My.Resources.PMS_B_Floor_NotUS

                cmdWall.OffImage = My.Resources.PMS_B_Wall_OffUS
                cmdWall.OnImage = My.Resources.PMS_B_Wall_OnUS
                cmdWall.NoEnabledImage = My.Resources.PMS_B_Wall_NotUS

                cmdWallLoad.OffImage = My.Resources.PMS_B_WallLoad_OffUS
                cmdWallLoad.OnImage = My.Resources.PMS_B_WallLoad_OnUS
                cmdWallLoad.NoEnabledImage = My.Resources.PMS_B_WallLoad_NotUS

                cmdWallSave.OffImage = My.Resources.PMS_B_WallSave_OffUS
                cmdWallSave.OnImage = My.Resources.PMS_B_WallSave_OnUS
                cmdWallSave.NoEnabledImage = My.Resources.PMS_B_WallSave_NotUS

                CheckBox1.Text = My.Resources.Mes_PMP_CheckBox01US
                CheckBox2.Text = My.Resources.Mes_PMP_CheckBox02US

                cmdHelp.OffImage = My.Resources.Help_B_OffUS
                cmdHelp.OnImage = My.Resources.Help_B_OnUS
                cmdHelp.NoEnabledImage = My.Resources.Help_B_NotUS
            Else
                Me.Text = My.Resources.WinTitel_PMS
            End If


            ' (-1, -1) means no start point has been placed yet. Button1_Click and cmdStart_Click
            ' refuse to run while both coordinates still hold -1.
            Me.PmotSimulationArea1.CenterPoint = New PointF(-1, -1)
            ' KeyPreview lets the form's KeyDown and KeyUp handlers see Shift and Ctrl even when a
            ' child control has focus, which keeps _KeyShift and _KeyCtrl current for the turn
            ' buttons.
            Me.KeyPreview = True
            ' Timer2 is not running yet, so this enables the editing buttons; wall save starts
            ' disabled unless the area is already dirty.
            ViewButton()
            My.Application.Log.WriteEntry("PmotSimulation_Load", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":PmotSimulation_Load")
            Throw ex
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        My.Application.Log.WriteEntry("cmdClose_Click", TraceEventType.Start)
        Try
            ' The picture buttons report which mouse button caused the click, and every handler
            ' here acts only on the left button.
            If cmdClose.NowMouseButtons <> Windows.Forms.MouseButtons.Left Then Exit Sub


            If PmotSimulationArea1.Dirty Then
                Dim intRet As Integer = MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMS_SaveFile1 + vbCrLf + My.Resources.Mes_PMS_SaveFile2, _
                                                                             My.Resources.Mes_PMS_SaveFile1US + vbCrLf + My.Resources.Mes_PMS_SaveFile2US), My.Resources.MesBoxTitle_PMS, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                If intRet = DialogResult.Yes Then
                    'OK(上書き保存)
                    SaveWallData("")
                    ' A save that failed or was cancelled leaves Dirty set and keeps the form open.
                    If PmotSimulationArea1.Dirty Then Exit Sub
                ElseIf intRet = DialogResult.Cancel Then
                    Exit Sub
                End If
                ' Clearing Dirty before Close keeps PmotSimulation_FormClosing from asking the
                ' same question again. If the user answers No, the changes are discarded here.
                Me.PmotSimulationArea1.Dirty = False
            End If

            ' A new selection form is created, stored in AppConfig and shown before this form
            ' closes.
            AppConfig.Instance.FrmPmotSelect = New PmotSelect
            AppConfig.Instance.FrmPmotSelect.Show()

            Me.Close()

            My.Application.Log.WriteEntry("cmdClose_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":cmdClose_Click")
            Throw ex
        End Try
    End Sub

    Private Sub cmdRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRead.Click
        My.Application.Log.WriteEntry("cmdRead_Click", TraceEventType.Start)
        Try
            If cmdRead.NowMouseButtons <> Windows.Forms.MouseButtons.Left Then Exit Sub

            OpenFileDialog1.RestoreDirectory = True
            OpenFileDialog1.CheckFileExists = True
            OpenFileDialog1.InitialDirectory = My.Settings.EndSelectPas
            OpenFileDialog1.Filter = TextUtil.GetMesJP_US(My.Resources.FileTypePM_Open, My.Resources.FileTypePM_Open_US)
            OpenFileDialog1.FilterIndex = 1
            OpenFileDialog1.FileName = ""
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                ' The chosen directory is remembered for the next open or save dialog, even when
                ' the extension check below rejects the file.
                My.Settings.EndSelectPas = Path.GetDirectoryName(OpenFileDialog1.FileName)
                Dim strExt As String = Path.GetExtension(OpenFileDialog1.FileName)
                ' Only the two program extensions from resources are read. Any other choice is
                ' ignored without a message.
                If strExt = My.Resources.FileTypePM_OpenID Or strExt = My.Resources.FileTypePM_OpenID2 Then
                    _SaveFileName = OpenFileDialog1.FileName
                    ReadData(_SaveFileName)
                End If
            End If
            My.Application.Log.WriteEntry("cmdRead_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":cmdRead_Click")
            Throw ex
        End Try
    End Sub

    Private Sub ReadData(ByVal FileName As String)
        My.Application.Log.WriteEntry("ReadData", TraceEventType.Start)
        Try
            Dim intFileCount As Integer = FileUtil.getFileCount(FileName)
            ' Six or fewer lines means no program rows follow the header block.
            If intFileCount <= 6 Then
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_RAP_001, My.Resources.Mes_RAP_001US), My.Resources.MesBoxTitle_PMS)
                Exit Sub
            End If
            ' The array length comes from FileUtil.getFileCount, and the read loop below fills one
            ' element per line returned by ReadLine.
            Dim Data(intFileCount - 1) As String
            Dim Index As Integer = 0
            Dim strmReader As StreamReader = New StreamReader(FileName, System.Text.Encoding.Default)
            Dim strRead As String = strmReader.ReadLine()
            While Not (strRead Is Nothing)
                Data(Index) = strRead
                Index += 1
                strRead = strmReader.ReadLine()
            End While
            strmReader.Close()

            ' These header checks run before lstList is cleared, so a rejected file keeps the
            ' program that is already loaded.
            If Data(0) <> "PROGRAMTYPE P!MOT" Then
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_FileLoadErr, My.Resources.Mes_PMP_FileLoadErrUS), My.Resources.MesBoxTitle_PMS)
                Exit Sub
            End If

            If Data(2) <> "PROGRAMMODE EASY" Then
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_FileLoadErr, My.Resources.Mes_PMP_FileLoadErrUS), My.Resources.MesBoxTitle_PMS)
                Exit Sub
            End If

            ' The old rows are removed only after both header checks pass.
            lstList.Items.Clear()

            Dim i As Integer
            For i = 6 To Data.Length - 1
                Dim pi As New PmotProgramItem
                ' IDs are 1-based positions in the list.
                pi.ID = lstList.Items.Count + 1
                pi.SetFileData(Data(i))
                lstList.Items.Add(pi)
                lstList.SetSelected(lstList.Items.Count - 1, True)
                ' The list stops at 60 rows, and any further lines in the file are dropped.
                If lstList.Items.Count >= 60 Then Exit For
            Next

            Dim s() As String
            ' The title line is split on single spaces, and element 0 is the keyword. If the first
            ' word equals the default title text, the file name is used instead. Otherwise the
            ' words are joined again with single spaces, skipping the empty pieces that repeated
            ' spaces leave, so "PROGRAMTITLE My  Run" gives "My Run".
            s = Split(Data(4), " ")
            If s.Length >= 2 Then
                If s(1) = TextUtil.GetMesJP_US(My.Resources.Mes_PMP_FileTitle, My.Resources.Mes_PMP_FileTitleUS) Then
                    txtTitle.Text = Path.GetFileNameWithoutExtension(FileName)
                Else
                    txtTitle.Text = s(1)
                    For i = 2 To s.Length - 1
                        If s(i) <> "" Then
                            txtTitle.Text &= " " & s(i)
                        End If
                    Next
                End If
            Else
                ' A title line with nothing after the keyword gets the default title.
                txtTitle.Text = TextUtil.GetMesJP_US(My.Resources.Mes_PMP_FileTitle, My.Resources.Mes_PMP_FileTitleUS)
            End If


            My.Application.Log.WriteEntry("ReadData", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":ReadData")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Starts the single-command test loop, which is separate from the program run. The start point
    ''' must already be placed. The death state is cleared first, so the previous crash does not
    ''' stop the first tick.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Me.PmotSimulationArea1.CenterPoint.X = -1 And Me.PmotSimulationArea1.CenterPoint.Y = -1 Then
            MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMS_StartErr01, My.Resources.Mes_PMS_StartErr01US), My.Resources.MesBoxTitle_PMS)
            Exit Sub
        End If
        ' Resetting PmotDeath to Non lets Timer1_Tick run until the next Floor or Wall result.
        PmotSimulationArea1.PmotDeath = PmotSimulationArea._DeathID.Non
        Timer1.Interval = 100
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim strComand As String = ComboBox1.Text
        If strComand = "" Then
            ' An empty ComboBox1 sends "F0". The fixed "99" always takes the next-command slot
            ' that the program run fills from the following row.
            PmotSimulationArea1.MovePmot("F0", "99")
        Else
            PmotSimulationArea1.MovePmot(strComand, "99")
        End If
        If PmotSimulationArea1.PmotDeath = PmotSimulationArea._DeathID.Floor Then
            Timer1.Enabled = False
            MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMS_001, My.Resources.Mes_PMS_001US), My.Resources.MesBoxTitle_PMS)
        End If
        If PmotSimulationArea1.PmotDeath = PmotSimulationArea._DeathID.Wall Then
            Timer1.Enabled = False
            MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMS_002, My.Resources.Mes_PMS_002US), My.Resources.MesBoxTitle_PMS)
        End If

        ' When CheckBox3 is checked, the ComboBox2 text is tested as a sensor command after each
        ' move, and the loop stops as soon as it is true.
        If CheckBox3.Checked Then
            strComand = ComboBox2.Text
            If PmotSimulationArea1.GetSensor(strComand) Then
                Timer1.Enabled = False
                MessageBox.Show(TextUtil.GetMesJP_US("IF文が真です", "IF文が真です"), My.Resources.MesBoxTitle_PMS)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only sets the Haiti flag on the area; this form never reads it back or clears it.
    ''' </summary>
    Private Sub cmdHaiti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHaiti.Click
        If cmdHaiti.NowMouseButtons <> Windows.Forms.MouseButtons.Left Then Exit Sub
        PmotSimulationArea1.Haiti = True
    End Sub

    ''' <summary>
    ''' Checks run in this order: start point placed, list not empty, IF targets present, FOR/NEXT
    ''' paired. Only then are the tables rebuilt and Timer2 started. Any failed check shows a
    ''' message and leaves Timer2 off.
    ''' </summary>
    Private Sub cmdStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        My.Application.Log.WriteEntry("cmdStart_Click", TraceEventType.Start)
        Try
            If cmdStart.NowMouseButtons <> Windows.Forms.MouseButtons.Left Then Exit Sub

            '開始位置確認
            If Me.PmotSimulationArea1.CenterPoint.X = -1 And Me.PmotSimulationArea1.CenterPoint.Y = -1 Then
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMS_StartErr01, My.Resources.Mes_PMS_StartErr01US), My.Resources.MesBoxTitle_PMS)
                Exit Sub
            End If

            If lstList.Items.Count = 0 Then
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMS_003, My.Resources.Mes_PMS_003US), My.Resources.MesBoxTitle_PMS)
                Exit Sub
            End If

            ' The return value is the first IF row with a missing target, or -1. That row is
            ' selected so the user can see it.
            Dim index As Integer = isIFCheck()
            If (index > -1) Then
                lstList.SetSelected(index, True)
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_IF_LabelErr, My.Resources.Mes_PMP_IF_LabelErrUS), My.Resources.MesBoxTitle_PMS)
                Exit Sub
            End If

            ' Any value above -1 is an error, either a FOR row index or 99 for a count mismatch.
            ' Both cases show the same message.
            index = isFORCheck()
            If (index > -1) Then
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMP_ForNextErr, My.Resources.Mes_PMP_ForNextErrUS), My.Resources.MesBoxTitle_PMS)
                Exit Sub
            End If

            ' isFORCheck has already filled _ForData. This call fills it again and resets column
            ' 3, so each run starts every loop fresh.
            InitForNext()

            InitLabel()

            ' _RowNext = 0 together with _RunCount = 0 makes the first Timer2 tick call StartTimer
            ' on row 0.
            _RowRun = -1
            _RowNext = 0
            _RunCount = 0
            _RunPass = False
            ' The death left by the last run is reset here, otherwise the first tick would stop
            ' again at once.
            PmotSimulationArea1.PmotDeath = PmotSimulationArea._DeathID.Non

            Timer2.Interval = 100
            Timer2.Enabled = True

            ' With Timer2 now enabled, ViewButton leaves only Stop available.
            ViewButton()

            My.Application.Log.WriteEntry("cmdStart_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":cmdStart_Click")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Checks IF rows against the label rows without touching _LabelData. It first builds a local
    ''' table the same way InitLabel does. Then, for each row whose data starts with "E", it reads
    ''' the hex digit at position 2 as the true target and the one at position 3 as the false
    ''' target. It returns that row's index when a needed label is missing, otherwise -1.
    ''' </summary>
    Private Function isIFCheck() As Integer
        Dim Lavel(29, 1) As Integer
        Dim ix As Integer = 0
        Dim row As Integer
        For i As Integer = 0 To Lavel.GetLength(0) - 1
            For j As Integer = 0 To Lavel.GetLength(1) - 1
                Lavel(i, j) = -1
            Next
        Next
        For i As Integer = 0 To lstList.Items.Count - 1
            Dim pi As PmotProgramItem = DirectCast(lstList.Items(i), PmotProgramItem)
            Dim s As String = pi.SendData
            ' Every row's SendData is read as at least four characters: two code characters
            ' followed by a two-digit hex operand.
            Dim a As String = s.Substring(0, 2)
            Dim b As String = s.Substring(2, 2)
            If a = "10" Then
                Lavel(ix, 0) = i
                ' The label number is the whole two-digit hex operand, so "1003" defines label 3
                ' and "100A" defines label 10.
                Lavel(ix, 1) = Convert.ToInt32(b, 16)
                ix += 1
            End If
        Next
        For i As Integer = 0 To lstList.Items.Count - 1
            Dim pi As PmotProgramItem = DirectCast(lstList.Items(i), PmotProgramItem)
            Dim s As String = pi.SendData
            Dim a As String = s.Substring(0, 1)
            If a = "E" Then
                Dim b As Integer
                Dim c As Integer
                ' The targets are single hex digits, so each can be 0 to 15.
                b = Convert.ToInt32(s.Substring(2, 1), 16)
                c = Convert.ToInt32(s.Substring(3, 1), 16)

                row = -1
                ' When two label rows share a number, the first one in the list is used.
                For j As Integer = 0 To Lavel.GetLength(0) - 1
                    If Lavel(j, 1) = b Then
                        row = Lavel(j, 0)
                        Exit For
                    End If
                Next
                If row < 0 Then
                    Return i
                End If

                ' A false target of 11 or more needs no label, because StartTimer then just goes
                ' on to the next row. With operand "3B", label 3 must exist, but B (11) is
                ' accepted with no label.
                If c < 11 Then
                    row = -1
                    For j As Integer = 0 To Lavel.GetLength(0) - 1
                        If Lavel(j, 1) = c Then
                            row = Lavel(j, 0)
                            Exit For
                        End If
                    Next
                End If
                If row < 0 Then
                    Return i
                End If
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Returns -1 when FOR and NEXT rows pair up, the FOR row index when a FOR has no NEXT, or 99
    ''' when the two counts differ. It rebuilds _ForData first, so it depends on the current list
    ''' only.
    ''' </summary>
    Private Function isFORCheck() As Integer
        InitForNext()
        For i As Integer = 0 To _ForData.GetLength(0) - 1
            ' A slot passes when both row indexes are above 0.
            If _ForData(i, 0) > 0 And _ForData(i, 1) > 0 Then
                'OK
            Else
                ' A FOR row with no paired NEXT is reported by its own row index.
                If _ForData(i, 0) > -1 And _ForData(i, 1) = -1 Then
                    Return _ForData(i, 0)
                End If

                ' An empty slot (-1, -1) also reaches this test, so a surplus NEXT is caught at
                ' the first empty slot. For example, FOR, NEXT, NEXT fills slot 0, leaves slot 1
                ' empty, and returns 99 because the counts are 1 and 2.
                If _ForCount <> _NextCount Then
                    Return 99
                End If
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Rebuilds _ForData from the list. It clears all 30 slots to -1, gives each FOR row the next
    ''' free slot, and pairs each NEXT with the most recent FOR that has no NEXT yet. With FOR(0)
    ''' FOR(1) NEXT(2) NEXT(3), row 2 pairs with slot 1 and row 3 with slot 0, so nested loops close
    ''' inner first.
    ''' </summary>
    Private Sub InitForNext()
        My.Application.Log.WriteEntry("InitForNext", TraceEventType.Start)
        Try
            Dim ix As Integer = 0
            _ForCount = 0
            _NextCount = 0

            For i As Integer = 0 To _ForData.GetLength(0) - 1
                For j As Integer = 0 To _ForData.GetLength(1) - 1
                    _ForData(i, j) = -1
                Next
            Next


            For i As Integer = 0 To lstList.Items.Count - 1
                Dim pi As PmotProgramItem = DirectCast(lstList.Items(i), PmotProgramItem)
                Dim s As String = pi.SendData
                Dim a As String = s.Substring(0, 2)
                Dim b As String = s.Substring(2, 2)
                If a = "70" Then
                    _ForData(ix, 0) = i
                    ' Columns 2 and 3 both start at the loop count, so "7005" gives 5. A count of
                    ' 0 is turned into 999 later by StartTimer.
                    _ForData(ix, 2) = Convert.ToInt32(b, 16)
                    _ForData(ix, 3) = Convert.ToInt32(b, 16)
                    ix += 1
                    _ForCount += 1
                End If
                ' A NEXT with no open FOR only increases _NextCount, and isFORCheck then reports
                ' the mismatch.
                If a = "71" Then
                    _NextCount += 1
                    'ForとペアのNext行を探す
                    For j As Integer = ix - 1 To 0 Step -1
                        ' The search runs backwards from the newest slot so that the innermost
                        ' open FOR is found first.
                        If _ForData(j, 1) = -1 Then
                            _ForData(j, 1) = i
                            Exit For
                        End If
                    Next
                End If
            Next

            My.Application.Log.WriteEntry("InitForNext", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":InitForNext")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Fills _LabelData with one slot per "10" row, in the same way isIFCheck builds its local
    ''' table. StartTimer uses this table to resolve IF jumps during a run.
    ''' </summary>
    Private Sub InitLabel()
        My.Application.Log.WriteEntry("InitLabel", TraceEventType.Start)
        Try
            Dim ix As Integer = 0

            For i As Integer = 0 To _LabelData.GetLength(0) - 1
                For j As Integer = 0 To _LabelData.GetLength(1) - 1
                    _LabelData(i, j) = -1
                Next
            Next


            For i As Integer = 0 To lstList.Items.Count - 1
                Dim pi As PmotProgramItem = DirectCast(lstList.Items(i), PmotProgramItem)
                Dim s As String = pi.SendData
                Dim a As String = s.Substring(0, 2)
                Dim b As String = s.Substring(2, 2)
                If a = "10" Then
                    _LabelData(ix, 0) = i
                    _LabelData(ix, 1) = Convert.ToInt32(b, 16)
                    ix += 1
                End If
            Next

            My.Application.Log.WriteEntry("InitLabel", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":InitLabel")
            Throw ex
        End Try
    End Sub

    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        My.Application.Log.WriteEntry("cmdStop_Click", TraceEventType.Start)
        Try
            If cmdStop.NowMouseButtons <> Windows.Forms.MouseButtons.Left Then Exit Sub
            ' Stopping keeps _RowNext and _RunCount, but cmdStart_Click resets both, so the next
            ' Start begins again at row 0.
            Timer2.Enabled = False
            ViewButton()
            My.Application.Log.WriteEntry("cmdStop_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":cmdStop_Click")
            Throw ex
        End Try
    End Sub

    Private Sub cmdLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLeft.Click
        My.Application.Log.WriteEntry("cmdLeft_Click", TraceEventType.Start)
        Try
            If cmdLeft.NowMouseButtons <> Windows.Forms.MouseButtons.Left Then Exit Sub
            ' Turns the heading left by 15, by 45 with Shift, by 90 with Ctrl, and by 180 with
            ' both held. The modifier state comes from the key handlers, not from the mouse event.
            If _KeyShift And _KeyCtrl Then
                PmotSimulationArea1.Houkou -= 180
            ElseIf _KeyShift Then
                PmotSimulationArea1.Houkou -= 45
            ElseIf _KeyCtrl Then
                PmotSimulationArea1.Houkou -= 90
            Else
                PmotSimulationArea1.Houkou -= 15
            End If
            My.Application.Log.WriteEntry("cmdLeft_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":cmdLeft_Click")
            Throw ex
        End Try
    End Sub

    Private Sub cmdRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRight.Click
        My.Application.Log.WriteEntry("cmdRight_Click", TraceEventType.Start)
        Try
            If cmdRight.NowMouseButtons <> Windows.Forms.MouseButtons.Left Then Exit Sub
            ' Same steps as cmdLeft_Click, added instead of subtracted.
            If _KeyShift And _KeyCtrl Then
                PmotSimulationArea1.Houkou += 180
            ElseIf _KeyShift Then
                PmotSimulationArea1.Houkou += 45
            ElseIf _KeyCtrl Then
                PmotSimulationArea1.Houkou += 90
            Else
                PmotSimulationArea1.Houkou += 15
            End If
            My.Application.Log.WriteEntry("cmdRight_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":cmdRight_Click")
            Throw ex
        End Try
    End Sub

    Private Sub cmdFloor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFloor.Click
        My.Application.Log.WriteEntry("cmdFloor_Click", TraceEventType.Start)
        Try
            If cmdFloor.NowMouseButtons <> Windows.Forms.MouseButtons.Left Then Exit Sub
            ' Floor and Wall modes exclude each other. Turning one on clears the other on both the
            ' button and the area, while turning one off leaves the other alone.
            Me.PmotSimulationArea1.Floor = cmdFloor.Checked
            If cmdFloor.Checked Then
                cmdWall.Checked = False
                Me.PmotSimulationArea1.Wall = False
            End If
            My.Application.Log.WriteEntry("cmdFloor_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":cmdFloor_Click")
            Throw ex
        End Try
    End Sub

    Private Sub cmdWall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWall.Click
        My.Application.Log.WriteEntry("cmdWall_Click", TraceEventType.Start)
        Try
            If cmdWall.NowMouseButtons <> Windows.Forms.MouseButtons.Left Then Exit Sub
            Me.PmotSimulationArea1.Wall = cmdWall.Checked
            If cmdWall.Checked Then
                cmdFloor.Checked = False
                Me.PmotSimulationArea1.Floor = False
            End If
            My.Application.Log.WriteEntry("cmdWall_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":cmdWall_Click")
            Throw ex
        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Me.PmotSimulationArea1.PmotGide = Me.CheckBox1.Checked
        ' At least one of the two display options stays on. Unchecking the last one checks the
        ' other again, which also raises that box's own handler.
        If Not Me.CheckBox1.Checked And Not Me.CheckBox2.Checked Then
            Me.CheckBox2.Checked = True
            Me.PmotSimulationArea1.PmotImg = Me.CheckBox2.Checked
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Me.PmotSimulationArea1.PmotImg = Me.CheckBox2.Checked
        If Not Me.CheckBox1.Checked And Not Me.CheckBox2.Checked Then
            Me.CheckBox1.Checked = True
            Me.PmotSimulationArea1.PmotGide = Me.CheckBox1.Checked
        End If
    End Sub


    ''' <summary>
    ''' _KeyShift and _KeyCtrl follow whether Shift and Ctrl are held: a press sets its flag, a
    ''' release clears it, and any other key leaves them as its modifiers say.
    ''' </summary>
    Private Sub PmotSimulation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.ShiftKey Then
            _KeyShift = True
        Else
            _KeyShift = e.Shift
        End If
        If e.KeyCode = Windows.Forms.Keys.ControlKey Then
            _KeyCtrl = True
        Else
            _KeyCtrl = e.Control
        End If
    End Sub

    Private Sub PmotSimulation_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Windows.Forms.Keys.ShiftKey Then
            _KeyShift = False
        Else
            _KeyShift = e.Shift
        End If
        If e.KeyCode = Windows.Forms.Keys.ControlKey Then
            _KeyCtrl = False
        Else
            _KeyCtrl = e.Control
        End If
    End Sub


    ''' <summary>
    ''' Stops only the single-command loop, and a program run on Timer2 goes on.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs one program step every 100 ms. With _RunCount at 0 it fetches a row through StartTimer.
    ''' Otherwise it repeats the current command and counts down, and a Floor or Wall death on any
    ''' tick stops the run.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        My.Application.Log.WriteEntry("Timer2_Tick", TraceEventType.Start)
        Try
            ' A count of 0 means the current row is finished, so this tick fetches the next one.
            If _RunCount = 0 Then
                Call StartTimer()
            Else
                If _RunPass Then
                    Dim RunTime As Integer
                    Dim sCode As String = _RunComand.Substring(0, 2)
                    If sCode = "61" Then
                        RunTime = _BUZZ1_COUNT
                    Else
                        RunTime = _BUZZ2_COUNT
                    End If
                    ' Rows with _RunPass set resend only every RunTime ticks. Buzzer "61" with
                    ' operand 2 starts at 16, is sent in StartTimer, and is sent again at count 8:
                    ' once per unit over 16 ticks. IF, label and FOR/NEXT rows reach this point
                    ' with counts 4 to 1, none a multiple of 5, so they only wait.
                    If _RunCount Mod RunTime = 0 Then PmotSimulationArea1.MovePmot(_RunComand, _NextComand)
                Else
                    PmotSimulationArea1.MovePmot(_RunComand, _NextComand)
                End If
                ' The count drops after the work is done, so a move row with operand 2 (count 10)
                ' calls MovePmot once in StartTimer and then on nine more ticks, and the eleventh
                ' tick fetches the next row.
                _RunCount -= 1
            End If

            ' Death is checked on fetch ticks too, so a crash caused by a row's first move stops
            ' the run at once.
            If PmotSimulationArea1.PmotDeath = PmotSimulationArea._DeathID.Floor Then
                Timer2.Enabled = False
                ViewButton()
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMS_001, My.Resources.Mes_PMS_001US), My.Resources.MesBoxTitle_PMS)
            End If
            If PmotSimulationArea1.PmotDeath = PmotSimulationArea._DeathID.Wall Then
                Timer2.Enabled = False
                ViewButton()
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMS_002, My.Resources.Mes_PMS_002US), My.Resources.MesBoxTitle_PMS)
            End If
            My.Application.Log.WriteEntry("Timer2_Tick", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":Timer2_Tick")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the row at _RowNext, selects it in the list, and sets _RunCount and _RunPass by the
    ''' row's first character. It sends the first command for move and buzzer rows, resolves IF and
    ''' FOR/NEXT jumps by changing _RowNext, and stops the run on an end row or on a sound error.
    ''' The count it sets includes the current tick, which the final decrement removes.
    ''' </summary>
    Private Sub StartTimer()
        My.Application.Log.WriteEntry("StartTimer", TraceEventType.Start)
        Try

            ' Going past the last row ends the run with the same message that an end row shows.
            If lstList.Items.Count <= _RowNext Then
                Timer2.Enabled = False
                ViewButton()
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMS_004, My.Resources.Mes_PMS_004US), My.Resources.MesBoxTitle_PMS)
                Exit Sub
            End If

            _RowRun = _RowNext
            lstList.SelectedIndex = _RowRun
            ' 5 ticks is the default and is replaced per row type. A row whose first character
            ' matches no branch keeps 5 with _RunPass False, so Timer2_Tick sends its command on
            ' each of the four following ticks.
            _RunCount = 5
            _RowNext = _RowRun + 1
            _RunPass = False

            Dim pi As PmotProgramItem = DirectCast(lstList.Items(_RowRun), PmotProgramItem)
            _RunComand = pi.SendData
            ' An empty row ends the run like an end row, before any Substring call could fail on
            ' it.
            If _RunComand = "" Then
                Timer2.Enabled = False
                ViewButton()
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMS_004, My.Resources.Mes_PMS_004US), My.Resources.MesBoxTitle_PMS)
                Exit Sub
            End If

            Dim cmd1 As String = _RunComand.Substring(0, 1)
            Dim sCode As String = _RunComand.Substring(0, 2)
            Dim AddTime As String = _RunComand.Substring(2, 2)
            ' When no row follows, or the next row is empty, MovePmot is given "AAFF" as the next
            ' command. It starts with the same "A" that marks an end row here.
            _NextComand = "AAFF"
            If lstList.Items.Count > _RowNext Then
                pi = DirectCast(lstList.Items(_RowNext), PmotProgramItem)
                _NextComand = pi.SendData
                If _NextComand = "" Then _NextComand = "AAFF"
            End If


            ' Move rows run for operand × 5 ticks, with MovePmot on each of them; operand "02"
            ' gives 10 ticks, or 1 second.
            If cmd1 = "F" Then
                _RunCount = Convert.ToInt32(AddTime, 16) * 5
                PmotSimulationArea1.MovePmot(_RunComand, _NextComand)
            ElseIf cmd1 = "6" Then
                'ブザー
                If sCode = "61" Then
                    _RunCount = Convert.ToInt32(AddTime, 16) * _BUZZ1_COUNT
                Else
                    _RunCount = Convert.ToInt32(AddTime, 16) * _BUZZ2_COUNT
                End If
                PmotSimulationArea1.MovePmot(_RunComand, _NextComand)
                ' The first buzzer send happens here, and Timer2_Tick repeats it once per time
                ' unit because _RunPass is set.
                _RunPass = True
            ElseIf cmd1 = "E" Then
                'if文　IR/UF
                _RunCount = 5
                ' Each IF row takes 5 ticks while its jump takes effect through _RowNext. The
                ' sensor is read only once, here on the fetch tick.
                _RunPass = True
                Dim strAddress As String
                ' A true sensor picks the first hex digit of the operand and a false one picks the
                ' second. With operand "3B", true jumps to the row of label 3, while false looks
                ' for label 11 and, finding none, continues with the next row.
                If PmotSimulationArea1.GetSensor(_RunComand) Then
                    strAddress = AddTime.Substring(0, 1)
                Else
                    strAddress = AddTime.Substring(1, 1)
                End If
                Dim intAddress As Integer = Convert.ToInt32(strAddress, 16)
                Dim intRow As Integer = -1
                For i As Integer = 0 To _LabelData.GetLength(0) - 1
                    If _LabelData(i, 1) = intAddress Then
                        intRow = _LabelData(i, 0)
                        Exit For
                    End If
                Next

                ' A jump changes only _RowNext, so the target label row is itself fetched and
                ' waits its 5 ticks before the rows after it run.
                If intRow >= 0 Then
                    _RowNext = intRow
                Else
                    ' Only targets below 11 must have a label. A missing one sounds three blocking
                    ' beeps and stops the run without a message.
                    If intAddress < 11 Then
                        My.Computer.Audio.Play(My.Resources.PMS_PoPi, AudioPlayMode.WaitToComplete)
                        My.Computer.Audio.Play(My.Resources.PMS_PoPi, AudioPlayMode.WaitToComplete)
                        My.Computer.Audio.Play(My.Resources.PMS_PoPi, AudioPlayMode.WaitToComplete)
                        Timer2.Enabled = False
                        ViewButton()
                        Exit Sub
                    End If
                End If
            ElseIf cmd1 = "1" Then
                'ダミー
                _RunCount = 5
                ' Label rows do nothing but wait 5 ticks.
                _RunPass = True
            ElseIf cmd1 = "0" Then
                ' These rows time like move rows: operand × 5 ticks with MovePmot on each tick.
                _RunCount = Convert.ToInt32(AddTime, 16) * 5
                PmotSimulationArea1.MovePmot(_RunComand, _NextComand)
            ElseIf cmd1 = "7" Then
                'FOR NEXT
                _RunCount = 5
                ' FOR and NEXT rows wait 5 ticks each, like IF rows.
                _RunPass = True
                If sCode = "70" Then
                    'FOR
                    Dim ix As Integer = -1
                    For i As Integer = 0 To _ForData.GetLength(0) - 1
                        If _ForData(i, 0) = _RowRun Then
                            ix = i
                            Exit For
                        End If
                    Next
                    If ix >= 0 Then
                        ' Reaching the FOR row resets the remaining count, so a loop entered again
                        ' from above starts over. A loop count of 0 becomes 999.
                        If _ForData(ix, 2) = 0 Then
                            _ForData(ix, 3) = 999
                        Else
                            _ForData(ix, 3) = _ForData(ix, 2)
                        End If
                    End If
                ElseIf sCode = "71" Then
                    'NEXT
                    Dim ix As Integer = -1
                    For i As Integer = 0 To _ForData.GetLength(0) - 1
                        If _ForData(i, 1) = _RowRun Then
                            ix = i
                            Exit For
                        End If
                    Next

                    If ix >= 0 Then
                        ' With a loop count of 0, every NEXT sets the remaining count back to 999
                        ' before decrementing. It never reaches 0, so the body repeats until the
                        ' run stops some other way.
                        If _ForData(ix, 2) = 0 Then
                            _ForData(ix, 3) = 999
                        End If
                        ' NEXT decrements and, while the count is above 0, jumps to the row after
                        ' the FOR, which skips the FOR so its reset does not run again. A count of
                        ' 3 gives NEXT results 2, 1 and 0, so the body runs three times before the
                        ' run falls through.
                        _ForData(ix, 3) -= 1
                        If _ForData(ix, 3) > 0 Then
                            _RowNext = _ForData(ix, 0) + 1
                        End If
                    Else
                        ' A NEXT with no paired FOR sounds three blocking beeps and stops the run.
                        My.Computer.Audio.Play(My.Resources.PMS_PoPi, AudioPlayMode.WaitToComplete)
                        My.Computer.Audio.Play(My.Resources.PMS_PoPi, AudioPlayMode.WaitToComplete)
                        My.Computer.Audio.Play(My.Resources.PMS_PoPi, AudioPlayMode.WaitToComplete)
                        Timer2.Enabled = False
                        ViewButton()
                        Exit Sub
                    End If
                End If
            ElseIf cmd1 = "A" Then
                'END
                Timer2.Enabled = False
                ' An end row stops the run before the decrement below, so _RunCount is left at its
                ' default of 5.
                ViewButton()
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMS_004, My.Resources.Mes_PMS_004US), My.Resources.MesBoxTitle_PMS)

                Exit Sub
            End If

            ' This decrement counts the fetch tick itself as the first tick of the row.
            _RunCount -= 1

            My.Application.Log.WriteEntry("StartTimer", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":StartTimer")
            Throw ex
        End Try
    End Sub

    Public Sub SetProgramFileName(ByVal name As String)
        My.Application.Log.WriteEntry("SetProgramFileName", TraceEventType.Start)
        Try
            ' Opens a program given by another part of the program, with no dialog and no
            ' extension check, through the same ReadData path as cmdRead_Click.
            _SaveFileName = name
            ReadData(_SaveFileName)
            My.Application.Log.WriteEntry("SetProgramFileName", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":SetProgramFileName")
            Throw ex
        End Try
    End Sub

    Private Sub ViewButton()
        My.Application.Log.WriteEntry("ViewButton", TraceEventType.Start)
        Try
            ' Only Timer2 decides the button state; the Timer1 loop leaves every button as it is.
            If Timer2.Enabled Then
                cmdHaiti.Enabled = False
                cmdStart.Enabled = False
                cmdRead.Enabled = False
                cmdClose.Enabled = False
                cmdStop.Enabled = True

                cmdWallLoad.Enabled = False
                cmdWallSave.Enabled = False
            Else
                cmdHaiti.Enabled = True
                cmdStart.Enabled = True
                cmdRead.Enabled = True
                cmdClose.Enabled = True
                cmdStop.Enabled = False

                cmdWallLoad.Enabled = True
                ' Wall save is offered only when the area reports unsaved changes.
                If Me.PmotSimulationArea1.Dirty Then
                    cmdWallSave.Enabled = True
                Else
                    cmdWallSave.Enabled = False
                End If
            End If
            My.Application.Log.WriteEntry("ViewButton", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":ViewButton")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Passing "" makes SaveWallData always show the save dialog, even after an earlier save.
    ''' </summary>
    Private Sub cmdWallSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWallSave.Click
        My.Application.Log.WriteEntry("cmdWallSave_Click", TraceEventType.Start)
        Try
            If cmdWallSave.NowMouseButtons <> Windows.Forms.MouseButtons.Left Then Exit Sub
            'データ保存
            SaveWallData("")
            My.Application.Log.WriteEntry("cmdWallSave_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":cmdWallSave_Click")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Saves the area's walls as a text file: six header lines with mode "PROGRAMMODE WALL", then
    ''' one line per floor row from GetWallInfo. Cancelling the dialog, or any exception, leaves the
    ''' area dirty. cmdClose_Click and PmotSimulation_FormClosing check exactly that to keep the
    ''' form open.
    ''' </summary>
    Private Sub SaveWallData(ByVal FileName As String)
        My.Application.Log.WriteEntry("SaveWallData", TraceEventType.Start)
        Try
            ' An empty name asks the user for one, and the suggested name is the wall title plus
            ' the wall extension.
            If FileName = "" Then
                SaveFileDialog1.RestoreDirectory = True
                SaveFileDialog1.OverwritePrompt = True
                SaveFileDialog1.InitialDirectory = My.Settings.EndSelectPas
                SaveFileDialog1.Filter = TextUtil.GetMesJP_US(My.Resources.FileTypePMWall_Save, My.Resources.FileTypePMWall_Save_US)
                SaveFileDialog1.FilterIndex = 1
                If txtWallTitle.Text <> "" Then SaveFileDialog1.FileName = txtWallTitle.Text + My.Resources.FileTypePMWall_SaveID

                If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                    My.Settings.EndSelectPas = Path.GetDirectoryName(SaveFileDialog1.FileName)
                    Dim strExt As String = Path.GetExtension(SaveFileDialog1.FileName)
                    If strExt = My.Resources.FileTypePMWall_SaveID Then
                        FileName = SaveFileDialog1.FileName
                    End If
                Else
                    Exit Sub
                End If
            End If

            Dim strDefaultTitle As String = TextUtil.GetMesJP_US(My.Resources.Mes_PMSWall_FileTitle, My.Resources.Mes_PMSWall_FileTitleUS)
            ' A title still at its default takes the saved file's base name, so saving as "maze1"
            ' with the wall extension turns the title into "maze1".
            If txtWallTitle.Text = strDefaultTitle Then
                If Path.GetFileNameWithoutExtension(FileName) <> strDefaultTitle Then
                    txtWallTitle.Text = Path.GetFileNameWithoutExtension(FileName)
                End If
            End If

            ' Only the Y of FloorTypeSu is used, as the number of lines GetWallInfo supplies.
            Dim Su As Point = Me.PmotSimulationArea1.FloorTypeSu
            Dim SuY As Integer = Su.Y '行数
            Dim MaxRow As Integer = SuY + 5
            ' Line has SuY + 6 elements: six header lines plus one per row. For SuY = 10, MaxRow
            ' is 15 and 16 lines are written.
            Dim Line(MaxRow) As String
            Line(0) = "PROGRAMTYPE P!MOT"
            Line(1) = ""
            Line(2) = "PROGRAMMODE WALL"
            Line(3) = ""
            Line(4) = "PROGRAMTITLE " + txtWallTitle.Text
            Line(5) = ""
            For i As Integer = 0 To SuY - 1
                Line(6 + i) = PmotSimulationArea1.GetWallInfo(i)
            Next


            ' False makes the writer replace any existing file instead of appending to it.
            Dim strmWriter As StreamWriter = New StreamWriter(FileName, False, System.Text.Encoding.Default)
            For i As Integer = 0 To Line.Length - 1
                strmWriter.WriteLine(Line(i))
            Next
            strmWriter.Close()

            MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMS_005, My.Resources.Mes_PMS_005US), My.Resources.MesBoxTitle_PMP)

            _bolDirty = False
            _SaveFileName = FileName
            ' Clearing Dirty here is what lets the close paths go on after a successful save.
            PmotSimulationArea1.Dirty = False
            ViewButton() 'フォームボタン状態設定
            My.Application.Log.WriteEntry("SaveWallData", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":SaveWallData")
            ' Unlike the other handlers this one does not rethrow, so a failed save shows the
            ' exception text and returns with Dirty still set.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub cmdWallLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWallLoad.Click
        My.Application.Log.WriteEntry("cmdWallLoad_Click", TraceEventType.Start)
        Try
            If cmdWallLoad.NowMouseButtons <> Windows.Forms.MouseButtons.Left Then Exit Sub

            OpenFileDialog1.RestoreDirectory = True
            OpenFileDialog1.CheckFileExists = True
            OpenFileDialog1.InitialDirectory = My.Settings.EndSelectPas
            OpenFileDialog1.Filter = TextUtil.GetMesJP_US(My.Resources.FileTypePMWall_Open, My.Resources.FileTypePMWall_Open_US)
            OpenFileDialog1.FilterIndex = 1
            OpenFileDialog1.FileName = ""
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                My.Settings.EndSelectPas = Path.GetDirectoryName(OpenFileDialog1.FileName)
                Dim strExt As String = Path.GetExtension(OpenFileDialog1.FileName)
                If strExt = My.Resources.FileTypePMWall_OpenID Then
                    _SaveFileName = OpenFileDialog1.FileName
                    ReadWallData(_SaveFileName)
                End If
            End If
            My.Application.Log.WriteEntry("cmdWallLoad_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":cmdWallLoad_Click")
            Throw ex
        End Try
    End Sub

    Private Sub ReadWallData(ByVal FileName As String)
        My.Application.Log.WriteEntry("ReadWallData", TraceEventType.Start)
        Try
            Dim intFileCount As Integer = FileUtil.getFileCount(FileName)
            If intFileCount <= 6 Then
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_RAP_001, My.Resources.Mes_RAP_001US), My.Resources.MesBoxTitle_PMS)
                Exit Sub
            End If
            Dim Data(intFileCount - 1) As String
            Dim Index As Integer = 0
            Dim strmReader As StreamReader = New StreamReader(FileName, System.Text.Encoding.Default)
            Dim strRead As String = strmReader.ReadLine()
            While Not (strRead Is Nothing)
                Data(Index) = strRead
                Index += 1
                strRead = strmReader.ReadLine()
            End While
            strmReader.Close()

            If Data(0) <> "PROGRAMTYPE P!MOT" Then
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMSWall_FileLoadErr, My.Resources.Mes_PMSWall_FileLoadErrUS), My.Resources.MesBoxTitle_PMS)
                Exit Sub
            End If

            If Data(2) <> "PROGRAMMODE WALL" Then
                MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMSWall_FileLoadErr, My.Resources.Mes_PMSWall_FileLoadErrUS), My.Resources.MesBoxTitle_PMS)
                Exit Sub
            End If

            ' The whole array, header lines included, goes to the area.
            Me.PmotSimulationArea1.SetWallInfo(Data)

            Dim s() As String
            s = Split(Data(4), " ")
            If s.Length >= 2 Then
                If s(1) = TextUtil.GetMesJP_US(My.Resources.Mes_PMSWall_FileTitle, My.Resources.Mes_PMSWall_FileTitleUS) Then
                    txtWallTitle.Text = Path.GetFileNameWithoutExtension(FileName)
                Else
                    ' Only the first word after the keyword is taken, so "PROGRAMTITLE Big Maze"
                    ' gives "Big".
                    txtWallTitle.Text = s(1)
                End If
            Else
                txtWallTitle.Text = TextUtil.GetMesJP_US(My.Resources.Mes_PMSWall_FileTitle, My.Resources.Mes_PMSWall_FileTitleUS)
            End If

            ' A freshly loaded layout counts as saved, so closing right after a load does not ask.
            PmotSimulationArea1.Dirty = False
            ViewButton() 'フォームボタン状態設定

            My.Application.Log.WriteEntry("ReadWallData", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.[Error], ":ReadWallData")
            Throw ex
        End Try
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' Builds a file URL from the program folder and the language-specific help path in
        ' resources.
        Dim strPath As String = "file://" + Application.StartupPath + TextUtil.GetMesJP_US(My.Resources.FileHelp, My.Resources.FileHelpUS)
        Help.ShowHelp(cmdHelp, strPath)
    End Sub

    Private Sub PmotSimulationArea1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PmotSimulationArea1.MouseClick
        ' Refreshes the buttons after each click on the area, so the wall save button follows the
        ' area's Dirty flag.
        ViewButton()
    End Sub

    Private Sub PmotSimulation_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Asks the same question as cmdClose_Click. No lets the form close and drops the changes,
        ' and Cancel keeps the form open. When cmdClose_Click has already cleared Dirty, no
        ' question is asked.
        If PmotSimulationArea1.Dirty Then
            Dim intRet As Integer = MessageBox.Show(TextUtil.GetMesJP_US(My.Resources.Mes_PMS_SaveFile1 + vbCrLf + My.Resources.Mes_PMS_SaveFile2, _
                                                                             My.Resources.Mes_PMS_SaveFile1US + vbCrLf + My.Resources.Mes_PMS_SaveFile2US), My.Resources.MesBoxTitle_PMS, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            If intRet = DialogResult.Yes Then
                'OK(上書き保存)
                SaveWallData("")
                ' A save that failed or was cancelled leaves Dirty set and keeps the form open.
                If PmotSimulationArea1.Dirty Then e.Cancel = True
            ElseIf intRet = DialogResult.Cancel Then
                ' Setting e.Cancel stops the close. Nothing has been saved at this point, so the
                ' layout stays dirty.
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

End Class

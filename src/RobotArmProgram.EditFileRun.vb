' Lets the user build a robot-arm step list in picProgramList, save it to and load it from text
' files, and play it back on a timer. The trackbars and numeric fields for the five joints mirror
' each other through a shared Tag index into _barMove and _nupMove. ViewLogicalPanel swaps the
' edit panels, and most commands call it with RAP_NON to go back to the idle view. _bolDirty is
' set by edits and guards New and Open; it is cleared by a successful SaveFileData, by the user
' discarding changes, or when a deletion leaves ListMax at 1 or less. Run checks the list, creates
' a UsbIoAutoRun2 at row 0 and lets Timer1_Tick step it every 200 ms until the returned row
' reaches ListMax.
Imports FenbeVio.TextUtil
Imports FenbeVio.UsbIO
Imports System.IO
Imports System.Text

Partial Public Class RobotArmProgram
    Inherits System.Windows.Forms.Form

#Region "トラックバー"
    ''' <summary>
    ''' The sender's Tag picks the matching numeric field in _nupMove, so each trackbar's Tag must
    ''' hold the same index as its field. The value goes through BarValueHenkan on every move as
    ''' well as on release, so the field follows the bar while it is being dragged.
    ''' </summary>
    Private Sub barMove_MouseMoveUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles barGripper.MouseMove, barGripper.MouseUp, barBase.MouseMove, barBase.MouseUp, barShoulder.MouseMove, barShoulder.MouseUp, barElbow.MouseMove, barElbow.MouseUp, barWrist.MouseMove, barWrist.MouseUp
        Dim ctrPIC As PictureBoxTrackBar = sender
        If IsNothing(ctrPIC) = True Then
            Exit Sub
        End If
        If IsNothing(_nupMove(ctrPIC.Tag)) = True Then
            Exit Sub
        End If
        _nupMove(ctrPIC.Tag).Value = BarValueHenkan(ctrPIC.Value)
    End Sub

    ''' <summary>
    ''' Scales a bar position to a field value in steps of 0.2. The position is halved, rounded by
    ''' Convert.ToInt32 (which rounds a .5 to the even integer), doubled and divided by 10. For
    ''' example, 37 gives 18.5, which rounds to 18, then 36 and 3.6. Likewise, 33 gives 16.5, which
    ''' rounds to 16, so 3.2. Zero returns 0 directly.
    ''' </summary>
    Private Function BarValueHenkan(ByVal dec1 As Decimal) As Decimal
        If dec1 = 0 Then
            BarValueHenkan = 0.0
        Else
            BarValueHenkan = (Convert.ToInt32(dec1 / 2) * 2) / 10
        End If
    End Function

    ''' <summary>
    ''' Writes the field value times 10 back to the trackbar with the same Tag index. Together with
    ''' BarValueHenkan this snaps a dragged bar to even positions: bar 37 sets the field to 3.6, and
    ''' the field then sets the bar to 36. Field values set by code, such as those from Timer1_Tick
    ''' during a run, move the bars through this handler too.
    ''' </summary>
    Private Sub numMove_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numGripper.ValueChanged, numBase.ValueChanged, numShoulder.ValueChanged, numElbow.ValueChanged, numWrist.ValueChanged
        Dim ctrNUP As NumericUpDown = sender
        If IsNothing(ctrNUP) = True Then
            Exit Sub
        End If
        If IsNothing(_barMove(ctrNUP.Tag)) = True Then
            Exit Sub
        End If
        _barMove(ctrNUP.Tag).Value = ctrNUP.Value * 10
    End Sub

#End Region

#Region "動作パネル表示処理"
    '----------------------------------------------------------------------
    '   動作パネル制御
    '----------------------------------------------------------------------
    Private Sub ViewLogicalPanel(ByVal value As RAP_ViewLogicalType)
        ' Resets the selectors in _chkLogical and the panels in _plnLogical, moving each panel to
        ' _poiLogicalViewTaihi, and then shows only the panel for the requested type. RAP_NON is
        ' the idle view: it shows picRAO and exposes chkSelectIf, whose state decides whether the
        ' IF selector and the End-If button can be used. Any other value is used directly as an
        ' index into _chkLogical, so the enum values must match that array's order.
        My.Application.Log.WriteEntry("ViewLogicalPanel", TraceEventType.Start)
        Try
            ' The loop runs to the length of _chkLogical but also indexes _plnLogical, so
            ' _plnLogical must be at least as long.
            For i = 0 To _chkLogical.Length - 1
                _chkLogical(i).Checked = False
                _plnLogical(i).Visible = False
                _plnLogical(i).Enabled = False
                _plnLogical(i).Location = _poiLogicalViewTaihi
            Next
            If value = RAP_ViewLogicalType.RAP_NON Then
                picRAO.Visible = True
                _udtLogical = value
                ViewButton()
                ' A list whose ListMax is 1 is treated as empty here; cmdDel_Click uses the same
                ' threshold for the dirty flag.
                If picProgramList.ListMax = 1 Then
                    cmdImport.Enabled = False
                Else
                    cmdImport.Enabled = True
                End If
                chkSelectIf.Visible = True
                If chkSelectIf.Checked = True Then
                    chkIF.Enabled = True
                    cmdEndIf.Enabled = True
                Else
                    chkIF.Enabled = False
                    cmdEndIf.Enabled = False
                End If
                Exit Sub
            Else
                _chkLogical(value).Checked = True
                chkSelectIf.Visible = False
                _udtLogical = value
                Select Case _udtLogical
                    ' Move is the only type that hides picRAO, and it reloads the move parameters
                    ' each time its panel is shown.
                    Case RAP_ViewLogicalType.RAP_Move
                        pnlMove.Location = _poiLogicalView
                        pnlMove.Size = _poiLogicalSize
                        pnlMove.Enabled = True
                        pnlMove.Visible = True
                        picRAO.Visible = False
                        InitMoveParam()
                    ' FOR, GOTO and LABEL share pnlFor and numKaisu and differ only in their label
                    ' texts and the lowest allowed count: FOR accepts 0, while GOTO and LABEL
                    ' start at 1. When MV_LanguageType is True, the US resource text is used.
                    Case RAP_ViewLogicalType.RAP_FOR
                        pnlFor.Location = _poiLogicalView
                        pnlFor.Size = _poiLogicalSize
                        pnlFor.Enabled = True
                        pnlFor.Visible = True
                        picRAO.Visible = True
                        lblKaisu.Text = My.Resources.Mes_RAP_For01
                        If My.Settings.MV_LanguageType = True Then
                            lblKaisuInfo.Text = My.Resources.Mes_RAP_For02US
                        Else
                            lblKaisuInfo.Text = My.Resources.Mes_RAP_For02
                        End If
                        ' Value is set to 1 before Minimum changes, so the field starts at 1
                        ' whatever it held before, including a 0 left from FOR.
                        numKaisu.Value = 1
                        numKaisu.Minimum = 0
                    Case RAP_ViewLogicalType.RAP_IF
                        pnlIf.Location = _poiLogicalView
                        pnlIf.Size = _poiLogicalSize
                        pnlIf.Enabled = True
                        pnlIf.Visible = True
                        ' IF starts with the first sensor and the off state preselected.
                        radSensor1.Checked = True
                        radSensorOff.Checked = True
                        picRAO.Visible = True
                    Case RAP_ViewLogicalType.RAP_GOTO
                        pnlFor.Location = _poiLogicalView
                        pnlFor.Size = _poiLogicalSize
                        pnlFor.Enabled = True
                        pnlFor.Visible = True
                        picRAO.Visible = True
                        lblKaisu.Text = My.Resources.Mes_RAP_GoTo01
                        If My.Settings.MV_LanguageType = True Then
                            lblKaisuInfo.Text = My.Resources.Mes_RAP_GoTo02US
                        Else
                            lblKaisuInfo.Text = My.Resources.Mes_RAP_GoTo02
                        End If
                        numKaisu.Value = 1
                        numKaisu.Minimum = 1
                    Case RAP_ViewLogicalType.RAP_LABEL
                        pnlFor.Location = _poiLogicalView
                        pnlFor.Size = _poiLogicalSize
                        pnlFor.Enabled = True
                        pnlFor.Visible = True
                        picRAO.Visible = True
                        lblKaisu.Text = My.Resources.Mes_RAP_Label01
                        If My.Settings.MV_LanguageType = True Then
                            lblKaisuInfo.Text = My.Resources.Mes_RAP_Label02US
                        Else
                            lblKaisuInfo.Text = My.Resources.Mes_RAP_Label02
                        End If
                        numKaisu.Value = 1
                        numKaisu.Minimum = 1
                End Select
                ' ViewButton runs only after the new type has been stored in _udtLogical, in both
                ' branches.
                ViewButton()
            End If
            My.Application.Log.WriteEntry("ViewLogicalPanel", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ViewLogicalPanel")
            ' The error is logged with the method name and then rethrown to the event caller.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Maps the clicked selector to its panel type by the control's Name text, so a renamed control
    ''' falls through the Select and its click does nothing. Clicks with buttons other than the left
    ''' one are ignored, as in the other command handlers here.
    ''' </summary>
    Private Sub chkLogical_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMove.Click, chkFor.Click, chkIF.Click, chkGOTO.Click, chkLabel.Click
        My.Application.Log.WriteEntry("chkLogical_Click", TraceEventType.Start)
        Try
            Dim obj As PictureBoxCheckBox = sender
            Dim SetName As String = obj.Name
            If obj.NowMouseButtons <> MouseButtons.Left Then
                Exit Sub
            End If
            Select Case SetName
                Case "chkMove"
                    ViewLogicalPanel(RAP_ViewLogicalType.RAP_Move)
                Case "chkFor"
                    ViewLogicalPanel(RAP_ViewLogicalType.RAP_FOR)
                Case "chkIF"
                    ViewLogicalPanel(RAP_ViewLogicalType.RAP_IF)
                Case "chkGOTO"
                    ViewLogicalPanel(RAP_ViewLogicalType.RAP_GOTO)
                Case "chkLabel"
                    ViewLogicalPanel(RAP_ViewLogicalType.RAP_LABEL)
            End Select
            My.Application.Log.WriteEntry("chkLogical_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":chkLogical_Click")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes the item through picProgramList.DelItem and returns to the idle view. The dirty flag
    ''' is then recomputed from what is left: more than one item marks the program as changed, and a
    ''' ListMax of 1 or less clears the flag, so a list deleted down to empty raises no save prompt.
    ''' </summary>
    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel.Click
        If cmdDel.NowMouseButtons <> MouseButtons.Left Then
            Exit Sub
        End If
        picProgramList.DelItem()
        ViewLogicalPanel(RAP_ViewLogicalType.RAP_NON)
        If picProgramList.ListMax > 1 Then
            _bolDirty = True
        Else
            _bolDirty = False
        End If
    End Sub

    ''' <summary>
    ''' Adds one NEXT item at the place chosen by the line-mode radio buttons and marks the program
    ''' as changed. ViewSynchronizInsert is on only while the item is inserted and the panel is
    ''' reset.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        My.Application.Log.WriteEntry("cmdNext_Click", TraceEventType.Start)
        Try
            If cmdNext.NowMouseButtons <> MouseButtons.Left Then
                Exit Sub
            End If
            picProgramList.ViewSynchronizInsert = True
            ' Insert-mode code passed to addItemOne and AddItemFile: 2 adds at the end, 1 adds
            ' after the current line and 0 overwrites it. If no radio button is checked, the code
            ' stays 2.
            Dim ins As Integer = 2
            If radLineEnd.Checked = True Then
                ins = 2
            ElseIf radLineAfter.Checked = True Then
                ins = 1
            ElseIf radLineOverride.Checked = True Then
                ins = 0
            End If
            picProgramList.addItemOne(ins, RobotArmProguramItem.RAP_ViewType.RAP_NEXT, -1)
            ViewLogicalPanel(RAP_ViewLogicalType.RAP_NON)
            picProgramList.ViewSynchronizInsert = False
            _bolDirty = True
            My.Application.Log.WriteEntry("cmdNext_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdNext_Click")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same flow as cmdNext_Click but adds an ENDIF item. In the idle view this button
    ''' is enabled only while chkSelectIf is checked.
    ''' </summary>
    Private Sub cmdEndIf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEndIf.Click
        My.Application.Log.WriteEntry("cmdEndIf_Click", TraceEventType.Start)
        Try
            If cmdEndIf.NowMouseButtons <> MouseButtons.Left Then
                Exit Sub
            End If
            picProgramList.ViewSynchronizInsert = True
            Dim ins As Integer = 2
            If radLineEnd.Checked = True Then
                ins = 2
            ElseIf radLineAfter.Checked = True Then
                ins = 1
            ElseIf radLineOverride.Checked = True Then
                ins = 0
            End If
            picProgramList.addItemOne(ins, RobotArmProguramItem.RAP_ViewType.RAP_ENDIF, -1)
            ViewLogicalPanel(RAP_ViewLogicalType.RAP_NON)
            picProgramList.ViewSynchronizInsert = False
            _bolDirty = True
            My.Application.Log.WriteEntry("cmdEndIf_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdEndIf_Click")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Merges a program file into the current list using the chosen insert mode, whereas Open
    ''' replaces the list. The panel reset and the ListMax snapshot run before the mouse-button
    ''' check, so even a non-left click returns the form to the idle view.
    ''' </summary>
    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        My.Application.Log.WriteEntry("cmdImport_Click", TraceEventType.Start)
        Try
            ViewLogicalPanel(RAP_ViewLogicalType.RAP_NON)
            Dim bak As Integer = picProgramList.ListMax
            If cmdImport.NowMouseButtons <> MouseButtons.Left Then
                Exit Sub
            End If
            OpenFileDialog1.RestoreDirectory = True
            OpenFileDialog1.CheckFileExists = True
            OpenFileDialog1.InitialDirectory = My.Settings.EndSelectPas
            OpenFileDialog1.Filter = GetMesJP_US(My.Resources.FileTypeRA_Open, My.Resources.FileTypeRA_Open_US)
            ' Uses filter index 2, while Open uses 1; the filter text comes from the resource for
            ' the current language.
            OpenFileDialog1.FilterIndex = 2
            OpenFileDialog1.FileName = ""
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The chosen folder is saved in settings even when the extension check below then
                ' skips the file.
                My.Settings.EndSelectPas = Path.GetDirectoryName(OpenFileDialog1.FileName)
                ' A file whose extension differs from FileTypeRA_OpenID is skipped without a
                ' message.
                If (Path.GetExtension(OpenFileDialog1.FileName) = My.Resources.FileTypeRA_OpenID) Then
                    Dim cnt As Integer
                    ' The count from FileUtil.getFileCount sizes the buffer, so a count of 3 gives
                    ' an array with indexes 0 to 2. A count of 0 stops with a message before the
                    ' array is created.
                    cnt = FileUtil.getFileCount((OpenFileDialog1.FileName))
                    If cnt = 0 Then
                        MessageBox.Show(GetMesJP_US(My.Resources.Mes_RAP_001, My.Resources.Mes_RAP_001US), My.Resources.MesBoxTitle_RAP)
                        Exit Sub
                    End If
                    Dim strFileData(cnt - 1) As String
                    Dim DataCount As Integer = 0
                    ' The file is read with the system default code page, the same encoding
                    ' SaveFileData writes with.
                    Dim stRead As New System.IO.StreamReader(OpenFileDialog1.FileName _
                        , System.Text.Encoding.Default)
                    Dim strTmp As String = stRead.ReadLine()
                    ' ファイルの最後まで読み込み
                    While Not strTmp Is Nothing
                        strFileData(DataCount) = strTmp
                        DataCount = DataCount + 1
                        strTmp = stRead.ReadLine()
                    End While
                    stRead.Close()
                    Dim ins As Integer = 2
                    If radLineEnd.Checked = True Then
                        ins = 2
                    ElseIf radLineAfter.Checked = True Then
                        ins = 1
                    ElseIf radLineOverride.Checked = True Then
                        ins = 0
                    End If
                    picProgramList.AddItemFile(ins, strFileData)
                End If
            End If
            ' A change is detected only by comparing item counts. An import that leaves ListMax
            ' unchanged, or a cancelled dialog, does not set the flag, and a flag that is already
            ' set stays set.
            If _bolDirty = False Then
                If bak <> picProgramList.ListMax Then
                    _bolDirty = True
                End If
            End If
            My.Application.Log.WriteEntry("cmdImport_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdImport_Click")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Clears the list for a new program once any unsaved changes have been settled.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        My.Application.Log.WriteEntry("cmdNew_Click", TraceEventType.Start)
        Try
            If cmdNew.NowMouseButtons <> MouseButtons.Left Then
                Exit Sub
            End If
            ' Yes saves and then discards, No discards, and Cancel, or a save that is refused or
            ' cancelled, keeps the current program untouched.
            If _bolDirty = True Then
                Dim ret As Integer = MessageBox.Show(GetMesJP_US((My.Resources.Mes_RAKD_SaveFile01 & vbNewLine & My.Resources.Mes_RAKD_SaveFile02), My.Resources.Mes_RAKD_SaveFile02US), _
                                My.Resources.MesBoxTitle_RAP, MessageBoxButtons. _
                                YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

                If ret = vbYes Then
                    SaveFileData("")
                    ' SaveFileData clears _bolDirty only when the file was written.
                    If _bolDirty = True Then Exit Sub
                ElseIf ret = vbCancel Then
                    Exit Sub
                End If
                _bolDirty = False
            End If
            ' After initData the view goes back to the top, either through pnlList's scroll
            ' position or by moving the list control itself, depending on AutoScroll.
            picProgramList.initData()
            picProgramList.Refresh()
            If pnlList.AutoScroll Then
                pnlList.AutoScrollPosition = New Point(0, 0)
            Else
                picProgramList.Location = New Point(0, 0)
            End If
            ViewLogicalPanel(RAP_ViewLogicalType.RAP_NON)
            ' The move parameters and the end-of-list insert mode are reset as well, so a new
            ' program starts from the defaults.
            InitMoveParam()
            radLineEnd.Checked = True
            My.Application.Log.WriteEntry("cmdNew_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdNew_Click")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Passes an empty name, so SaveFileData asks for the target through the dialog instead of
    ''' reusing _SaveFileName.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        My.Application.Log.WriteEntry("cmdSaveAs_Click", TraceEventType.Start)
        Try
            If cmdSave.NowMouseButtons <> MouseButtons.Left Then
                Exit Sub
            End If
            SaveFileData("")
            My.Application.Log.WriteEntry("cmdSaveAs_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdSaveAs_Click")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes the text from picProgramList.getData to a file, one array element per line. A list
    ''' with logic errors or no data is refused with a message and _bolDirty is left unchanged,
    ''' which cmdNew_Click and cmdOpen_Click rely on to cancel. Errors are shown in a message box
    ''' and not rethrown, so callers learn of a failure only through the flag.
    ''' </summary>
    Private Sub SaveFileData(ByVal FileName As String)
        My.Application.Log.WriteEntry("SaveFileData", TraceEventType.Start)
        Try
            If picProgramList.IsLogicError Then
                MessageBox.Show(GetMesJP_US(My.Resources.Mes_RAP_003, My.Resources.Mes_RAP_003US), My.Resources.MesBoxTitle_RAP)
                Exit Sub
            End If
            Dim data() As String
            data = picProgramList.getData()
            If IsNothing(data) = True Then
                MessageBox.Show(GetMesJP_US(My.Resources.Mes_RAP_004, My.Resources.Mes_RAP_004US), My.Resources.MesBoxTitle_RAP)
                Exit Sub
            End If
            ' An empty name opens the dialog, and a non-empty name is written directly without
            ' asking.
            If FileName = "" Then
                SaveFileDialog1.RestoreDirectory = True
                SaveFileDialog1.OverwritePrompt = True
                SaveFileDialog1.InitialDirectory = My.Settings.EndSelectPas
                SaveFileDialog1.Filter = GetMesJP_US(My.Resources.FileTypeRA_Save, My.Resources.FileTypeRA_Save_US)
                SaveFileDialog1.FilterIndex = 1
                If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    My.Settings.EndSelectPas = Path.GetDirectoryName(SaveFileDialog1.FileName)
                    ' If the chosen extension differs from FileTypeRA_SaveID, FileName stays
                    ' empty, but the writer below falls back to the dialog's file name, so the
                    ' chosen file is written either way.
                    If (Path.GetExtension(SaveFileDialog1.FileName) = My.Resources.FileTypeRA_SaveID) Then
                        FileName = SaveFileDialog1.FileName
                    End If
                Else
                    Exit Sub
                End If
            End If
            Dim stWrite As StreamWriter
            ' Append is False, so an existing file is replaced. The text is written in the system
            ' default code page.
            stWrite = New StreamWriter(If(FileName = "", SaveFileDialog1.FileName, FileName) _
                                       , False, System.Text.Encoding.Default)
            For i = 0 To data.Length - 1
                stWrite.WriteLine(data(i))
            Next
            stWrite.Close()
            MessageBox.Show(GetMesJP_US(My.Resources.Mes_RAKD_003, My.Resources.Mes_RAKD_003US), My.Resources.MesBoxTitle_RAP)
            ' These lines run only after the writer has closed without error, so a failed write
            ' keeps the program marked as changed.
            _bolDirty = False
            _SaveFileName = If(FileName = "", SaveFileDialog1.FileName, FileName)
            My.Application.Log.WriteEntry("SaveFileData", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":SaveFileData")
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the current list with a program file, after the same unsaved-changes prompt as
    ''' cmdNew_Click.
    ''' </summary>
    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        My.Application.Log.WriteEntry("cmdOpen_Click", TraceEventType.Start)
        Try
            If cmdOpen.NowMouseButtons <> MouseButtons.Left Then
                Exit Sub
            End If
            If _bolDirty = True Then
                Dim ret As Integer = MessageBox.Show(GetMesJP_US((My.Resources.Mes_RAKD_SaveFile01 & vbNewLine & My.Resources.Mes_RAKD_SaveFile02), My.Resources.Mes_RAKD_SaveFile02US), _
                                My.Resources.MesBoxTitle_RAP, MessageBoxButtons. _
                                YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

                If ret = vbYes Then
                    SaveFileData("")
                    If _bolDirty = True Then Exit Sub
                ElseIf ret = vbCancel Then
                    Exit Sub
                End If
                _bolDirty = False
            End If
            ViewLogicalPanel(RAP_ViewLogicalType.RAP_NON)
            OpenFileDialog1.RestoreDirectory = True
            OpenFileDialog1.CheckFileExists = True
            OpenFileDialog1.InitialDirectory = My.Settings.EndSelectPas
            OpenFileDialog1.Filter = GetMesJP_US(My.Resources.FileTypeRA_Open, My.Resources.FileTypeRA_Open_US)
            OpenFileDialog1.FilterIndex = 1
            OpenFileDialog1.FileName = ""
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                My.Settings.EndSelectPas = Path.GetDirectoryName(OpenFileDialog1.FileName)
                If (Path.GetExtension(OpenFileDialog1.FileName) = My.Resources.FileTypeRA_OpenID) Then
                    Dim cnt As Integer
                    cnt = FileUtil.getFileCount((OpenFileDialog1.FileName))
                    If cnt = 0 Then
                        MessageBox.Show(GetMesJP_US(My.Resources.Mes_RAP_001, My.Resources.Mes_RAP_001US), My.Resources.MesBoxTitle_RAP)
                        Exit Sub
                    End If
                    Dim strFileData(cnt - 1) As String
                    Dim DataCount As Integer = 0
                    Dim stRead As New System.IO.StreamReader(OpenFileDialog1.FileName _
                        , System.Text.Encoding.Default)
                    Dim strTmp As String = stRead.ReadLine()
                    ' ファイルの最後まで読み込み
                    While Not strTmp Is Nothing
                        strFileData(DataCount) = strTmp
                        DataCount = DataCount + 1
                        strTmp = stRead.ReadLine()
                    End While
                    stRead.Close()
                    ' The list is cleared only after the whole file has been read, so a read that
                    ' throws leaves the old list in place. The items are then added with insert
                    ' mode 2, at the end.
                    picProgramList.initData()
                    picProgramList.AddItemFile(2, strFileData)
                End If
            End If
            ' Called again after loading so that the Import button's state reflects the new
            ' ListMax.
            ViewLogicalPanel(RAP_ViewLogicalType.RAP_NON)
            My.Application.Log.WriteEntry("cmdOpen_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdOpen_Click")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Starts playback after two checks. A general logic error stops with a message, and a row
    ''' above 0 from IsLogicErrorGoto moves the list cursor to that row before the message. The run
    ''' itself is done by UsbIoAutoRun2 starting at row 0, and Timer1_Tick steps it.
    ''' </summary>
    Private Sub cmdRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRun.Click
        My.Application.Log.WriteEntry("cmdRun_Click", TraceEventType.Start)
        Try
            If cmdRun.NowMouseButtons <> MouseButtons.Left Then
                Exit Sub
            End If
            If picProgramList.IsLogicError Then
                MessageBox.Show(GetMesJP_US(My.Resources.Mes_RAP_003, My.Resources.Mes_RAP_003US), My.Resources.MesBoxTitle_RAP)
                Exit Sub
            End If
            Dim Ptr As Integer = picProgramList.IsLogicErrorGoto()
            ' Only a positive row counts as a GOTO problem, so a result of 0 or less lets the run
            ' go ahead.
            If Ptr > 0 Then
                picProgramList.Insert = Ptr
                MessageBox.Show(GetMesJP_US(My.Resources.Mes_RAP_005, My.Resources.Mes_RAP_005US), My.Resources.MesBoxTitle_RAP)
                Exit Sub
            End If
            _intRunRow2 = 0
            _udtAutoRun2 = New UsbIoAutoRun2(picProgramList, _intRunRow2)
            picProgramList.Insert = _intRunRow2
            ' The timer ticks every 200 ms. InitNoRun is called with False here and with True when
            ' Timer1_Tick ends the run.
            Timer1.Interval = 200
            Timer1.Enabled = True
            InitNoRun(False)
            My.Application.Log.WriteEntry("cmdRun_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":cmdRun_Click")
            Throw ex
        End Try
    End Sub

    '---------------------------------------------
    'タイマーイベント(数字が少ないほど制御間隔が短い)
    '---------------------------------------------
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick passes the current row to _udtAutoRun2.Refresh, stores the row it returns and
        ' moves the list cursor there. For a Move item, the per-joint directions and counts are
        ' copied and shown on the joint fields and radio buttons. _RunMoveType, _RunMoveCount,
        ' _nupMove and the first index of _radListMove must all be indexed by the same joint
        ' number.
        _intRunRow2 = _udtAutoRun2.Refresh(_intRunRow2)
        picProgramList.Insert = _intRunRow2
        If _udtAutoRun2.NowViewType = RobotArmProguramItem.RAP_ViewType.RAP_Move Then
            _RunMoveType = _udtAutoRun2.NowMoveType
            _RunMoveCount = _udtAutoRun2.NowMoveCount
            For i = 0 To _RunMoveType.Length - 1
                If _RunMoveCount(i) > 0 Then
                    ' A count above zero maps to a field value as (count - 200) / 1000. For
                    ' example, 3800 gives 3.6 and 200 or 100 gives 0.
                    _nupMove(i).Value = Math.Max(0, (_RunMoveCount(i) - 200) / 1000)
                    ' _radListMove is indexed first by joint and then by the direction value
                    ' reported for that joint.
                    If _radListMove(i, _RunMoveType(i)).Checked = False Then
                        _radListMove(i, _RunMoveType(i)).Checked = True
                    End If
                Else
                    ' A count of zero or less selects the stop radio button and clears the field.
                    If _radListMove(i, RAP_Logical_Direction.Stop_).Checked = False Then
                        _radListMove(i, RAP_Logical_Direction.Stop_).Checked = True
                    End If
                    _nupMove(i).Value = 0
                End If
            Next
        End If
        ' The run ends once the returned row reaches ListMax. For example, with ListMax 5 a
        ' returned row of 5 stops the timer, drops the runner and calls InitNoRun(True). This
        ' check comes after the display update, so the values of the last Move item are still
        ' shown.
        If picProgramList.ListMax <= _intRunRow2 Then
            Timer1.Enabled = False
            _udtAutoRun2 = Nothing
            InitNoRun(True)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Moves _intRun one row back when _blnMoveDirection is True and one row forward otherwise, and
    ''' calls UsbIoStop at either end. Going back, the step from row 1 to 0 stops. Going forward
    ''' with ListMax 5, the step from 4 to 5 stops.
    ''' </summary>
    Private Sub UsbIoStart()
        My.Application.Log.WriteEntry("UsbIoStart", TraceEventType.Start)
        Try
            If _blnMoveDirection = True Then
                _intRun = _intRun - 1
                If _intRun <= 0 Then
                    UsbIoStop()
                    Exit Sub
                End If
            Else
                _intRun = _intRun + 1
                If _intRun >= picProgramList.ListMax Then
                    UsbIoStop()
                    Exit Sub
                End If
            End If
            My.Application.Log.WriteEntry("UsbIoStart", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":UsbIoStart")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Disables the timer before setting the five units on UsbEK.Instance to UnitMoveType.Teisi, so
    ''' the timer is already off even if one of the assignments throws.
    ''' </summary>
    Private Sub UsbIoStop()
        My.Application.Log.WriteEntry("UsbIoStop", TraceEventType.Start)
        Try
            Timer1.Enabled = False
            UsbEK.Instance.Gripper = UsbEK.UnitMoveType.Teisi
            UsbEK.Instance.Wrist = UsbEK.UnitMoveType.Teisi
            UsbEK.Instance.Elbow = UsbEK.UnitMoveType.Teisi
            UsbEK.Instance.Shoulder = UsbEK.UnitMoveType.Teisi
            UsbEK.Instance.Base = UsbEK.UnitMoveType.Teisi
            My.Application.Log.WriteEntry("UsbIoStop", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":UsbIoStop")
            Throw ex
        End Try
    End Sub

#End Region

End Class

Imports System.Reflection

Public Class PmotEasyTests

    Private ReadOnly _messages As New List(Of String)

    ''' <summary>Runs the action, answering each message box it shows (its text goes to _messages)
    ''' and typing fileName into the file dialog when it shows.</summary>
    Private Sub Answering(ByVal action As Action, Optional ByVal answer As DialogResult = DialogResult.OK, Optional ByVal dialog As FileDialog = Nothing, Optional ByVal fileName As String = "")
        Const ANY As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Visible AndAlso f.GetType().Name = "MessageBoxForm" Then
                                       _messages.Add(CStr(f.GetType().GetField("msgbox_text", ANY).GetValue(f)))
                                       f.DialogResult = answer
                                       Exit Sub
                                   End If
                               Next
                               If dialog IsNot Nothing AndAlso CType(GetType(FileDialog).GetField("form", ANY).GetValue(dialog), Form).Visible Then
                                   CType(GetType(FileDialog).GetField("fileNameComboBox", ANY).GetValue(dialog), ComboBox).Text = fileName
                                   Dim ok As Button = CType(GetType(FileDialog).GetField("openSaveButton", ANY).GetValue(dialog), Button)
                                   ok.BeginInvoke(New Action(AddressOf ok.PerformClick))
                                   dialog = Nothing
                               End If
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Dispose()
        End Try
    End Sub

    ''' <summary>Presses the form's buttons by name; each must be enabled.</summary>
    Private Sub Keys(ByVal form As Form, ByVal ParamArray names As String())
        For Each name As String In names
            Dim c As Control = form.Controls.Find(name, True)(0)
            Assert.True(c.Enabled, name)
            FormDriver.Press(c)
        Next
    End Sub

    Private Function Lines(ByVal easy As PmotEasy) As String
        Dim all As New List(Of String)
        For Each item As PmotProgramItem In easy.lstList.Items
            all.Add(item.ToString() & "=" & item.SendData)
        Next
        Return String.Join(", ", all)
    End Function

    ''' <summary>Selects one line as a click on it does.</summary>
    Private Sub SelectLine(ByVal easy As PmotEasy, ByVal index As Integer)
        easy.lstList.ClearSelected()
        easy.lstList.SetSelected(index, True)
    End Sub

    ''' <summary>Opens PmotEasy from PmotSelect and types eight lines, one of each kind.</summary>
    Private Function TypeProgram() As PmotEasy
        My.Settings.MV_LanguageType = True
        Dim menu As New PmotSelect()
        menu.Show()
        FormDriver.ClickAt(menu.PictureBox1, 200, 200)
        Dim easy As PmotEasy = AppConfig.Instance.FrmPmotEasy
        Keys(easy, "cmdLabel", "cmdKey1", "cmdEnter")
        Keys(easy, "cmdFor", "cmdKey2", "cmdEnter")
        Keys(easy, "cmdLow", "cmdBK", "cmdKey5", "cmdEnter")
        Keys(easy, "cmdRR", "cmdKey3", "cmdEnter")
        Keys(easy, "cmdNext", "cmdEnter")
        Keys(easy, "cmdBuzz", "cmdKey2", "cmdKey4", "cmdEnter")
        Keys(easy, "cmdIf", "cmdKey3", "cmdKey5", "cmdThen", "cmdKey1", "cmdElse", "cmdKey1", "cmdEnter")
        Keys(easy, "cmdEnd", "cmdEnter")
        Return easy
    End Function

    Private Const PROGRAM As String = "01 LABEL 1=1001, 02 FOR 2=7002, 03 BK L 5=F105, 04 RR 3=FD03, 05 NEXT=71FF, " &
        "06 BUZZ2 4=6204, 07 IF UBR OFF THEN 1 ELSE 1=EF11, 08 END=AAFF"

    ''' <summary>Sets the USB-IO stand-in's variables for the action and restores them after.</summary>
    Private Sub WithBoards(ByVal boards As String, ByVal log As String, ByVal action As Action)
        Dim oldBoards As String = Environment.GetEnvironmentVariable("FENBEVIO_USBIO_BOARDS")
        Dim oldLog As String = Environment.GetEnvironmentVariable("FENBEVIO_USBIO_LOG")
        Environment.SetEnvironmentVariable("FENBEVIO_USBIO_BOARDS", boards)
        Environment.SetEnvironmentVariable("FENBEVIO_USBIO_LOG", log)
        Try
            action()
        Finally
            Environment.SetEnvironmentVariable("FENBEVIO_USBIO_BOARDS", oldBoards)
            Environment.SetEnvironmentVariable("FENBEVIO_USBIO_LOG", oldLog)
        End Try
    End Sub

    <Fact>
    Public Sub PmotSelectLeadsToTheEditorAndBack()
        Dim easy As PmotEasy = TypeProgram()
        Assert.Equal(My.Resources.WinTitel_PMPUS, easy.Text)
        Answering(Sub() Keys(easy, "cmdClose"), DialogResult.No)
        Assert.True(easy.IsDisposed)
        Dim menu As PmotSelect = AppConfig.Instance.FrmPmotSelect
        Assert.Equal(My.Resources.WinTitel_PM_SelectUS, menu.Text)
        FormDriver.ClickAt(menu.PictureBox1, 100, 420)
        Assert.True(menu.IsDisposed)
        Assert.True(AppConfig.Instance.FrmRobotSelect.Visible)
        AppConfig.Instance.FrmRobotSelect.Close()
    End Sub

    <Fact>
    Public Sub KeysTypeLinesInTheThreeInsertModes()
        Dim easy As PmotEasy = TypeProgram()
        Assert.Equal(PROGRAM, Lines(easy))
        Assert.Equal("END", easy.lblRowInfo.Text)

        SelectLine(easy, 2)
        FormDriver.Press(easy.radLineAfter)
        Keys(easy, "cmdHI", "cmdRT", "cmdKey9", "cmdKey9", "cmdEnter")
        Keys(easy, "cmdStop", "cmdKey0", "cmdEnter")
        SelectLine(easy, 0)
        FormDriver.Press(easy.radLineOverride)
        Keys(easy, "cmdLabel", "cmdKey1", "cmdKey0", "cmdEnter")
        SelectLine(easy, 1)
        Keys(easy, "cmdLT", "cmdKey1", "cmdKey2", "cmdEnter")
        Assert.Equal("Left turn middle speed (12)", easy.lblRowInfo.Text)
        FormDriver.Press(easy.radLineEnd)
        Keys(easy, "cmdIf", "cmdKey7", "cmdKey8", "cmdThen", "cmdKey1", "cmdKey0", "cmdEnter")
        Keys(easy, "cmdFD", "cmdKey7", "cmdEnter")

        Assert.Equal("01 LABEL 10=100A, 02 LT M 12=F60C, 03 RT H 99=FB63, 04 STOP 0=0000, 05 BK L 5=F105, " &
            "06 RR 3=FD03, 07 NEXT=71FF, 08 BUZZ2 4=6204, 09 IF UBR OFF THEN 1 ELSE 1=EF11, 10 END=AAFF, " &
            "11 IF IRL ON THEN 10=E4AF, 12 FD M 7=F407", Lines(easy))
        SelectLine(easy, 10)
        Assert.Equal("If the left infrared sensor is ON THEN [LABEL10]", easy.lblRowInfo.Text)
        Answering(Sub() easy.Close(), DialogResult.No)
    End Sub

    <Fact>
    Public Sub CutCopyPasteAndDeleteKeepEachLineNumbered()
        Dim easy As PmotEasy = TypeProgram()
        easy.lstList.ClearSelected()
        easy.lstList.SetSelected(0, True)
        easy.lstList.SetSelected(1, True)
        Keys(easy, "cmdCopy")
        SelectLine(easy, 7)
        Keys(easy, "cmdPaste")
        ' Pasted lines are items of their own: the copies and the lines they came from keep their own numbers.
        Assert.Equal(PROGRAM & ", 09 LABEL 1=1001, 10 FOR 2=7002", Lines(easy))
        SelectLine(easy, 2)
        Keys(easy, "cmdCut")
        SelectLine(easy, 0)
        FormDriver.Press(easy.radLineAfter)
        Keys(easy, "cmdPaste")
        Keys(easy, "cmdPaste")
        SelectLine(easy, 3)
        Keys(easy, "cmdDelete")
        Assert.Equal("01 BK L 5=F105, 02 BK L 5=F105, 03 LABEL 1=1001, 04 RR 3=FD03, 05 NEXT=71FF, " &
            "06 BUZZ2 4=6204, 07 IF UBR OFF THEN 1 ELSE 1=EF11, 08 END=AAFF, 09 LABEL 1=1001, 10 FOR 2=7002", Lines(easy))
        Answering(Sub() easy.Close(), DialogResult.No)
    End Sub

    <Fact>
    Public Sub SaveAndOpenGiveBackTheProgram()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "pmot-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim file As String = IO.Path.Combine(folder, "walk.txt")
        Dim oldFolder As String = My.Settings.EndSelectPas
        My.Settings.EndSelectPas = folder
        Dim easy As PmotEasy = TypeProgram()
        Answering(Sub() Keys(easy, "cmdSaveAs"), , easy.SaveFileDialog1, file)
        Assert.Equal("walk", easy.txtTitle.Text)
        SelectLine(easy, 3)
        Keys(easy, "cmdDelete")
        Answering(Sub() Keys(easy, "cmdSave"))
        Assert.Equal(New String() {"PROGRAMTYPE P!MOT", "", "PROGRAMMODE EASY", "", "PROGRAMTITLE walk", "",
            "0010 LABEL 1", "0020 FOR 2", "0030 BK L 5", "0040 NEXT", "0050 BUZZ2 4", "0060 IF UBR OFF THEN 1 ELSE 1", "0070 END"},
            IO.File.ReadAllLines(file))

        Keys(easy, "cmdNew")
        Assert.Equal(0, easy.lstList.Items.Count)
        Answering(Sub() Keys(easy, "cmdOpen"), , easy.OpenFileDialog1, file)
        Assert.Equal("01 LABEL 1=1001, 02 FOR 2=7002, 03 BK L 5=F105, 04 NEXT=71FF, 05 BUZZ2 4=6204, " &
            "06 IF UBR OFF THEN 1 ELSE 1=EF11, 07 END=AAFF", Lines(easy))
        Assert.Equal("walk", easy.txtTitle.Text)
        Assert.Equal(New String() {"Saved.", "Saved."}, _messages.ToArray())
        easy.Close()
        My.Settings.EndSelectPas = oldFolder
        IO.Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub SimulationOpensTheSavedProgramAfterOneQuestion()
        My.Settings.EndSelectPas = IO.Path.GetTempPath()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "pmot-" & Guid.NewGuid().ToString("N") & ".txt")
        Dim easy As PmotEasy = TypeProgram()
        Answering(Sub() Keys(easy, "cmdSaveAs"), , easy.SaveFileDialog1, file)
        Keys(easy, "cmdEnd", "cmdEnter")
        _messages.Clear()
        Answering(Sub() Keys(easy, "cmdSimulation"), DialogResult.No)
        Assert.Equal(1, _messages.Count)
        Assert.True(easy.IsDisposed)
        Dim sim As PmotSimulation = AppConfig.Instance.FrmPmotSimulation
        Assert.Equal(8, sim.lstList.Items.Count)
        sim.Close()
        IO.File.Delete(file)
    End Sub

    ''' <summary>The values the stand-in logged for port 0 of the board.</summary>
    Private Function Writes(ByVal log As String, ByVal board As Integer) As String
        Dim values As New List(Of String)
        For Each line As String In IO.File.ReadAllLines(log)
            Dim f As String() = line.Split(" "c)
            If f(1) = CStr(board) AndAlso f(2) = "0" Then values.Add(f(3))
        Next
        Return String.Join(" ", values)
    End Function

    <Fact>
    Public Sub SendStrobesEachDigitThenTheEndMark()
        Dim log As String = IO.Path.GetTempFileName()
        WithBoards("1", log,
            Sub()
                Dim easy As PmotEasy = TypeProgram()
                IO.File.Delete(log)
                Answering(Sub()
                              Keys(easy, "cmdSend")
                              Dim clock As Stopwatch = Stopwatch.StartNew()
                              Do Until _messages.Contains(My.Resources.Mes_PMP_DataSend02US) OrElse clock.ElapsedMilliseconds > 40000
                                  FormDriver.Wait(100)
                              Loop
                          End Sub)
                Assert.Equal(New String() {My.Resources.Mes_PMP_DataSend01US, My.Resources.Mes_PMP_DataSend02US}, _messages.ToArray())
                Dim expected As String = "255"
                For Each digit As Char In "10017002F105FD0371FF6204EF11AAFFAAAA"
                    Dim n As Integer = Convert.ToInt32(digit.ToString(), 16)
                    expected &= " 192 " & (n + 16) & " " & n
                Next
                Assert.Equal(expected & " 255", Writes(log, 0))
                Assert.True(easy.cmdNew.Enabled)
                Answering(Sub() easy.Close(), DialogResult.No)
            End Sub)
        IO.File.Delete(log)
    End Sub

    <Fact>
    Public Sub StopEndsASendToThePickedBoard()
        Dim log As String = IO.Path.GetTempFileName()
        WithBoards("2", log,
            Sub()
                Dim easy As PmotEasy = TypeProgram()
                Assert.True(easy.cboUsbIo.Visible)
                IO.File.Delete(log)
                ' The board shown at the start, 0, is the one the send goes to.
                Answering(Sub()
                              Keys(easy, "cmdSend")
                              FormDriver.Wait(700)
                              Keys(easy, "cmdSend")
                          End Sub)
                FormDriver.Wait(500)
                Assert.Equal(New String() {My.Resources.Mes_PMP_DataSend01US, My.Resources.Mes_PMP_SendStopUS}, _messages.ToArray())
                Assert.StartsWith("255 192 17 1 192", Writes(log, 0))
                Assert.Equal("", Writes(log, 1))
                Assert.True(easy.cmdNew.Enabled)

                easy.cboUsbIo.Value = 1
                Answering(Sub() Keys(easy, "cmdSend"), DialogResult.Cancel)
                Assert.Equal("255", Writes(log, 1))
                Answering(Sub() easy.Close(), DialogResult.No)
            End Sub)
        IO.File.Delete(log)
    End Sub

End Class

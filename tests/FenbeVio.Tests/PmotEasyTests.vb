''' <summary>
''' Tests drive the PmotEasy editor through its own buttons, as a user would, using FormDriver's
''' clicks and message-box answers. Most tests start from TypeProgram, which opens the editor from
''' PmotSelect and types the eight lines in PROGRAM. Lines renders the list so a whole program can
''' be compared in one assert. The tests also check saving, opening, the hand-off to PmotSimulation,
''' and sending. For sending, UsbBoards sets the board count and log file that the USBIO module
''' reads, and Writes picks that board's port 0 values out of the log. Each test closes the forms it
''' opened so the next test starts with fresh screens.
''' </summary>
Public Class PmotEasyTests

    ''' <summary>Presses the form's buttons by name; each must be enabled.</summary>
    Private Sub Keys(ByVal form As Form, ByVal ParamArray names As String())
        For Each name As String In names
            ' Find searches nested containers too; the first match is used, and a missing name
            ' throws here.
            Dim c As Control = form.Controls.Find(name, True)(0)
            ' Passing the name as the message makes a failure name the button that was disabled.
            Assert.True(c.Enabled, name)
            FormDriver.Press(c)
        Next
    End Sub

    Private Function Lines(ByVal easy As PmotEasy) As String
        Dim all As New List(Of String)
        For Each item As PmotProgramItem In easy.lstList.Items
            ' ToString carries the two-digit line number, so each entry reads like "01 LABEL
            ' 1=1001".
            all.Add(item.ToString() & "=" & item.SendData)
        Next
        Return String.Join(", ", all)
    End Function

    ''' <summary>Selects one line as a click on it does.</summary>
    Private Sub SelectLine(ByVal easy As PmotEasy, ByVal index As Integer)
        ' The list takes more than one selected line, as the copy test shows, so the old selection
        ' is cleared first.
        easy.lstList.ClearSelected()
        easy.lstList.SetSelected(index, True)
    End Sub

    ''' <summary>Opens PmotEasy from PmotSelect and types eight lines, one of each kind.</summary>
    Private Function TypeProgram() As PmotEasy
        Dim menu As PmotSelect = FormDriver.ShowInEnglish(Of PmotSelect)()
        ' A click at (200, 200) on the menu picture opens the editor, which AppConfig then holds.
        FormDriver.ClickAt(menu.PictureBox1, 200, 200)
        Dim easy As PmotEasy = AppConfig.Instance.FrmPmotEasy
        ' Each line is a command key, then its digit keys, then Enter, which adds the line.
        Keys(easy, "cmdLabel", "cmdKey1", "cmdEnter")
        Keys(easy, "cmdFor", "cmdKey2", "cmdEnter")
        ' A speed key goes before the direction; here cmdLow gives the L in "BK L 5".
        Keys(easy, "cmdLow", "cmdBK", "cmdKey5", "cmdEnter")
        Keys(easy, "cmdRR", "cmdKey3", "cmdEnter")
        Keys(easy, "cmdNext", "cmdEnter")
        Keys(easy, "cmdBuzz", "cmdKey2", "cmdKey4", "cmdEnter")
        ' The two digits after cmdIf pick the condition, which shows as "UBR OFF".
        Keys(easy, "cmdIf", "cmdKey3", "cmdKey5", "cmdThen", "cmdKey1", "cmdElse", "cmdKey1", "cmdEnter")
        Keys(easy, "cmdEnd", "cmdEnter")
        Return easy
    End Function

    ''' <summary>
    ''' The last two hex digits of each send code hold the line's number: LABEL 1 is 1001, and in
    ''' the next test LABEL 10 is 100A and RT H 99 is FB63, since 99 is hex 63.
    ''' </summary>
    Private Const PROGRAM As String = "01 LABEL 1=1001, 02 FOR 2=7002, 03 BK L 5=F105, 04 RR 3=FD03, 05 NEXT=71FF, " &
        "06 BUZZ2 4=6204, 07 IF UBR OFF THEN 1 ELSE 1=EF11, 08 END=AAFF"

    <Fact>
    Public Sub PmotSelectLeadsToTheEditorAndBack()
        Dim easy As PmotEasy = TypeProgram()
        Assert.Equal(My.Resources.WinTitel_PMPUS, easy.Text)
        ' Close asks whether to save; No closes the editor without a save.
        FormDriver.Answering(Sub() Keys(easy, "cmdClose"), DialogResult.No)
        Assert.True(easy.IsDisposed)
        Dim menu As PmotSelect = AppConfig.Instance.FrmPmotSelect
        Assert.Equal(My.Resources.WinTitel_PM_SelectUS, menu.Text)
        ' A click at (100, 420) leaves the menu for the robot selection screen.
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

        ' In radLineAfter mode, lines typed with index 2 selected take places 03 and 04 in typing
        ' order, and BK L 5 moves down to 05.
        SelectLine(easy, 2)
        FormDriver.Press(easy.radLineAfter)
        Keys(easy, "cmdHI", "cmdRT", "cmdKey9", "cmdKey9", "cmdEnter")
        Keys(easy, "cmdStop", "cmdKey0", "cmdEnter")
        SelectLine(easy, 0)
        ' In override mode the typed line replaces the selected one, so LABEL 1 becomes LABEL 10.
        FormDriver.Press(easy.radLineOverride)
        Keys(easy, "cmdLabel", "cmdKey1", "cmdKey0", "cmdEnter")
        SelectLine(easy, 1)
        ' With no speed key pressed, the line takes M, as "LT M 12" and later "FD M 7" show.
        Keys(easy, "cmdLT", "cmdKey1", "cmdKey2", "cmdEnter")
        Assert.Equal("Left turn middle speed (12)", easy.lblRowInfo.Text)
        ' In end mode, lines go after END and the numbering goes on at 11 and 12.
        FormDriver.Press(easy.radLineEnd)
        Keys(easy, "cmdIf", "cmdKey7", "cmdKey8", "cmdThen", "cmdKey1", "cmdKey0", "cmdEnter")
        Keys(easy, "cmdFD", "cmdKey7", "cmdEnter")

        Assert.Equal("01 LABEL 10=100A, 02 LT M 12=F60C, 03 RT H 99=FB63, 04 STOP 0=0000, 05 BK L 5=F105, " &
            "06 RR 3=FD03, 07 NEXT=71FF, 08 BUZZ2 4=6204, 09 IF UBR OFF THEN 1 ELSE 1=EF11, 10 END=AAFF, " &
            "11 IF IRL ON THEN 10=E4AF, 12 FD M 7=F407", Lines(easy))
        SelectLine(easy, 10)
        Assert.Equal("If the left infrared sensor is ON THEN [LABEL10]", easy.lblRowInfo.Text)
        ' No discards the changes, so the close asks nothing more.
        FormDriver.Answering(Sub() easy.Close(), DialogResult.No)
    End Sub

    <Fact>
    Public Sub CutCopyPasteAndDeleteKeepEachLineNumbered()
        Dim easy As PmotEasy = TypeProgram()
        easy.lstList.ClearSelected()
        ' Both first lines are selected, and both are copied.
        easy.lstList.SetSelected(0, True)
        easy.lstList.SetSelected(1, True)
        Keys(easy, "cmdCopy")
        SelectLine(easy, 7)
        ' With no mode button pressed, the paste lands after END, as TypeProgram's lines do.
        Keys(easy, "cmdPaste")
        ' Pasted lines are items of their own: the copies and the lines they came from keep their own numbers.
        Assert.Equal(PROGRAM & ", 09 LABEL 1=1001, 10 FOR 2=7002", Lines(easy))
        SelectLine(easy, 2)
        Keys(easy, "cmdCut")
        SelectLine(easy, 0)
        FormDriver.Press(easy.radLineAfter)
        ' Each paste at index 0 in radLineAfter mode puts the cut BK L 5 first, pushing the rest
        ' down.
        Keys(easy, "cmdPaste")
        Keys(easy, "cmdPaste")
        SelectLine(easy, 3)
        ' Index 3 is now FOR 2; removing it renumbers the lines that follow.
        Keys(easy, "cmdDelete")
        Assert.Equal("01 BK L 5=F105, 02 BK L 5=F105, 03 LABEL 1=1001, 04 RR 3=FD03, 05 NEXT=71FF, " &
            "06 BUZZ2 4=6204, 07 IF UBR OFF THEN 1 ELSE 1=EF11, 08 END=AAFF, 09 LABEL 1=1001, 10 FOR 2=7002", Lines(easy))
        FormDriver.Answering(Sub() easy.Close(), DialogResult.No)
    End Sub

    <Fact>
    Public Sub SaveAndOpenGiveBackTheProgram()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "pmot-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim file As String = IO.Path.Combine(folder, "walk.txt")
        Dim easy As PmotEasy = TypeProgram()
        ' Save As takes the title from the file name without its extension, and its box text goes
        ' into messages.
        Dim messages As List(Of String) = FormDriver.Answering(Sub() Keys(easy, "cmdSaveAs"), dialog:=easy.SaveFileDialog1, fileName:=file)
        Assert.Equal("walk", easy.txtTitle.Text)
        SelectLine(easy, 3)
        ' RR 3 is removed before the save, so the file has seven lines, not eight.
        Keys(easy, "cmdDelete")
        ' The file is already known, so Save shows no dialog; its "Saved." box is added to the
        ' same list.
        FormDriver.Answering(Sub() Keys(easy, "cmdSave"), texts:=messages)
        ' Lines are numbered in steps of 10 as four digits and hold only the program text, with no
        ' send codes.
        Assert.Equal(New String() {"PROGRAMTYPE P!MOT", "", "PROGRAMMODE EASY", "", "PROGRAMTITLE walk", "",
            "0010 LABEL 1", "0020 FOR 2", "0030 BK L 5", "0040 NEXT", "0050 BUZZ2 4", "0060 IF UBR OFF THEN 1 ELSE 1", "0070 END"},
            IO.File.ReadAllLines(file))

        ' No box is answered here, because the program was just saved.
        Keys(easy, "cmdNew")
        Assert.Equal(0, easy.lstList.Items.Count)
        FormDriver.Answering(Sub() Keys(easy, "cmdOpen"), dialog:=easy.OpenFileDialog1, fileName:=file, texts:=messages)
        ' The send codes are worked out again from the text read back.
        Assert.Equal("01 LABEL 1=1001, 02 FOR 2=7002, 03 BK L 5=F105, 04 NEXT=71FF, 05 BUZZ2 4=6204, " &
            "06 IF UBR OFF THEN 1 ELSE 1=EF11, 07 END=AAFF", Lines(easy))
        Assert.Equal("walk", easy.txtTitle.Text)
        ' Only the two saves showed a box; the open showed none.
        Assert.Equal(New String() {"Saved.", "Saved."}, messages.ToArray())
        easy.Close()
        IO.Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub SimulationOpensTheSavedProgramAfterOneQuestion()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "pmot-" & Guid.NewGuid().ToString("N") & ".txt")
        Dim easy As PmotEasy = TypeProgram()
        FormDriver.Answering(Sub() Keys(easy, "cmdSaveAs"), dialog:=easy.SaveFileDialog1, fileName:=file)
        ' A line added after the save leaves something unsaved, so Simulation asks one question.
        Keys(easy, "cmdEnd", "cmdEnter")
        Dim messages As List(Of String) = FormDriver.Answering(Sub() Keys(easy, "cmdSimulation"), DialogResult.No)
        Assert.Equal(1, messages.Count)
        Assert.True(easy.IsDisposed)
        Dim sim As PmotSimulation = AppConfig.Instance.FrmPmotSimulation
        ' After the No, the simulation shows the saved 8 lines, not the editor's 9.
        Assert.Equal(8, sim.lstList.Items.Count)
        sim.Close()
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub AFailedSaveKeepsTheProgramInTheEditor()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "pmot-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Dim easy As PmotEasy = TypeProgram()
        FormDriver.Answering(Sub() Keys(easy, "cmdSaveAs"), dialog:=easy.SaveFileDialog1, fileName:=IO.Path.Combine(folder, "walk.txt"))
        ' The saved file's folder is gone, so the next save fails.
        IO.Directory.Delete(folder, True)
        ' The added END gives each button below something to ask about.
        Keys(easy, "cmdEnd", "cmdEnter")
        Dim sim As PmotSimulation = AppConfig.Instance.FrmPmotSimulation
        For Each button As String In New String() {"cmdNew", "cmdSimulation", "cmdClose"}
            ' The loop value is copied into a local that the lambda then uses.
            Dim name As String = button
            ' The save question and the failed save's error.
            Assert.Equal(2, FormDriver.Answering(Sub() Keys(easy, name), DialogResult.Yes).Count)
            Assert.False(easy.IsDisposed, name)
            Assert.Equal(9, easy.lstList.Items.Count)
        Next
        ' The failed save did not replace the simulation screen held by AppConfig.
        Assert.Same(sim, AppConfig.Instance.FrmPmotSimulation)
        ' Closing the form itself also tries the save, fails, and stays open; only No closes it.
        FormDriver.Answering(Sub() easy.Close(), DialogResult.Yes)
        Assert.False(easy.IsDisposed)
        FormDriver.Answering(Sub() easy.Close(), DialogResult.No)
        Assert.True(easy.IsDisposed)
    End Sub

    <Fact>
    Public Sub AnIfToAMissingElseLabelIsNotSent()
        Dim easy As PmotEasy = TypeProgram()
        ' ELSE 2 names a label the program lacks, and the line still gets a send code.
        Keys(easy, "cmdIf", "cmdKey7", "cmdKey8", "cmdThen", "cmdKey1", "cmdElse", "cmdKey2", "cmdEnter")
        Dim line As PmotProgramItem = CType(easy.lstList.Items(8), PmotProgramItem)
        Assert.Equal("IF IRL ON THEN 1 ELSE 2=E412", line.ProgramData & "=" & line.SendData)
        ' The label check stops the send before anything else; its error is the only box shown.
        Dim messages As List(Of String) = FormDriver.Answering(Sub() Keys(easy, "cmdSend"), DialogResult.Cancel)
        Assert.Equal(New String() {My.Resources.Mes_PMP_IF_LabelErrUS}, messages.ToArray())
        FormDriver.Answering(Sub() easy.Close(), DialogResult.No)
    End Sub

    ''' <summary>The values the stand-in logged for port 0 of the board.</summary>
    Private Shared Function Writes(ByVal boards As UsbBoards, ByVal board As Integer) As String
        Dim values As New List(Of String)
        For Each line As String In boards.LogLines()
            ' A log line is "ms board port value", so fields 1, 2 and 3 are the board, the port
            ' and the value.
            Dim f As String() = line.Split(" "c)
            If f(1) = CStr(board) AndAlso f(2) = "0" Then values.Add(f(3))
        Next
        Return String.Join(" ", values)
    End Function

    <Fact>
    Public Sub SendStrobesEachDigitThenTheEndMark()
        Using boards As New UsbBoards(1)
            Dim easy As PmotEasy = TypeProgram()
            ' Clearing the log drops any writes made before the send.
            boards.ClearLog()
            Dim messages As New List(Of String)
            FormDriver.Answering(Sub()
                                     Keys(easy, "cmdSend")
                                     ' WaitUntil keeps messages flowing, so the timer in Answering
                                     ' can answer the boxes, until the end box has been seen, with
                                     ' up to 40 s allowed.
                                     FormDriver.WaitUntil(Function() messages.Contains(My.Resources.Mes_PMP_DataSend02US), 40000)
                                 End Sub, texts:=messages)
            Assert.Equal(New String() {My.Resources.Mes_PMP_DataSend01US, My.Resources.Mes_PMP_DataSend02US}, messages.ToArray())
            Dim expected As String = "255"
            ' The digits are the eight send codes in order, followed by AAAA.
            For Each digit As Char In "10017002F105FD0371FF6204EF11AAFFAAAA"
                Dim n As Integer = Convert.ToInt32(digit.ToString(), 16)
                ' Each hex digit is sent as 192, then n + 16, then n: '1' gives 192 17 1 and 'F'
                ' gives 192 31 15.
                expected &= " 192 " & (n + 16) & " " & n
            Next
            ' The send begins and ends with a 255 write.
            Assert.Equal(expected & " 255", Writes(boards, 0))
            ' cmdNew is enabled again once the send is over.
            Assert.True(easy.cmdNew.Enabled)
            FormDriver.Answering(Sub() easy.Close(), DialogResult.No)
        End Using
    End Sub

    <Fact>
    Public Sub StopEndsASendToThePickedBoard()
        Using boards As New UsbBoards(2)
            Dim easy As PmotEasy = TypeProgram()
            ' With two boards found, the board picker is shown.
            Assert.True(easy.cboUsbIo.Visible)
            boards.ClearLog()
            ' The board shown at the start, 0, is the one the send goes to.
            Dim messages As List(Of String) = FormDriver.Answering(Sub()
                                                                      Keys(easy, "cmdSend")
                                                                      FormDriver.Wait(700)
                                                                      ' A second press of cmdSend while sending stops the
                                                                      ' send.
                                                                      Keys(easy, "cmdSend")
                                                                  End Sub)
            ' This gives the stop time to finish and its box time to be answered.
            FormDriver.Wait(500)
            Assert.Equal(New String() {My.Resources.Mes_PMP_DataSend01US, My.Resources.Mes_PMP_SendStopUS}, messages.ToArray())
            ' Before the stop, board 0 got the opening 255, the first digit's strobes (192 17 1)
            ' and the next 192.
            Assert.StartsWith("255 192 17 1 192", Writes(boards, 0))
            Assert.Equal("", Writes(boards, 1))
            Assert.True(easy.cmdNew.Enabled)

            easy.cboUsbIo.Value = 1
            ' Cancel on the first box ends the send after the opening 255 write to board 1.
            FormDriver.Answering(Sub() Keys(easy, "cmdSend"), DialogResult.Cancel)
            Assert.Equal("255", Writes(boards, 1))
            FormDriver.Answering(Sub() easy.Close(), DialogResult.No)
        End Using
    End Sub

End Class

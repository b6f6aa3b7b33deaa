''' <summary>
''' The robot arm's block-program screen, driven through its own controls. Message boxes are
''' answered by FormDriver.Answering; Save is called with a file name (SaveFileData), and Open and
''' Import hand the list the file's lines as their handlers do after the file dialog.
''' </summary>
Public Class RobotArmProgramTests

    ''' <summary>How often the joint (0 gripper to 4 base) was started with bits 1 Left or 2 Right.</summary>
    Private Shared Function Starts(ByVal usb As UsbBoards, ByVal joint As Integer, ByVal bits As Integer) As Integer
        ' Counts edges, not log lines: the joint's previous state starts at 0, the stopped state,
        ' and a start counts only when the state changes into the wanted bits, so the same value
        ' written again while a joint is held still counts once.
        Dim last As Integer = 0
        Dim count As Integer = 0
        For Each line As String In usb.LogLines()
            Dim f As String() = line.Split(" "c)
            ' Skips any write that is not to the joint's port: the base (joint 4) is on port 1,
            ' and joints 0 to 3 share port 0.
            If CInt(f(2)) <> If(joint = 4, 1, 0) Then Continue For
            ' Takes the joint's two bits from the written value: the base uses bits 0-1 of port 1,
            ' and joint n uses bits 2n and 2n+1 of port 0. For example, 32 for joint 2 gives (32
            ' >> 4) And 3 = 2, which is Right.
            Dim state As Integer = (CInt(f(3)) >> If(joint = 4, 0, 2 * joint)) And 3
            If state = bits And last <> bits Then count += 1
            last = state
        Next
        Return count
    End Function

    ''' <summary>The program as its file lines, joined by ";".</summary>
    Private Shared Function Program(ByVal form As RobotArmProgram) As String
        ' When the list has no data, this gives an empty string, which the tests compare against
        ' after New.
        Dim data As String() = form.picProgramList.getData()
        Return If(data Is Nothing, "", String.Join(";", data))
    End Function

    Private Shared Sub SelectBlock(ByVal form As RobotArmProgram, ByVal row As Integer)
        ' Clicks the middle of the row's on-screen rectangle, with whole-number division. For
        ' example, a ViewRect of (0, 40, 200, 30) is clicked at (100, 55).
        Dim rect As Rectangle = form.picProgramList.getItem(row).ViewRect
        FormDriver.ClickAt(form.picProgramList, rect.X + rect.Width \ 2, rect.Y + rect.Height \ 2)
    End Sub

    ''' <summary>Runs the program with quick ticks; returns the rows the list cursor showed.</summary>
    Private Shared Function Run(ByVal form As RobotArmProgram) As List(Of Integer)
        Dim rows As New List(Of Integer)
        ' Each timer tick adds the list's cursor row, so the returned list traces the path the run
        ' took, jumps and skipped blocks included.
        Dim follow As EventHandler = Sub() rows.Add(form.picProgramList.Insert)
        AddHandler form.Timer1.Tick, follow
        FormDriver.Press(form.cmdRun)
        ' The interval is changed after the press, so the ticks of the run that was just started
        ' come every 20 ms.
        form.Timer1.Interval = 20
        FormDriver.WaitUntil(Function() Not form.Timer1.Enabled)
        ' Removed so that a later Run on the same form does not add rows to this call's list.
        RemoveHandler form.Timer1.Tick, follow
        Assert.False(form.Timer1.Enabled)
        Return rows
    End Function

    <Fact>
    Public Sub NewUserBuildsSavesOpensImportsAndRunsAProgram()
        Using usb As New UsbBoards(1)
            Dim form As RobotArmProgram = FormDriver.ShowInEnglish(Of RobotArmProgram)()
            Dim saved As String = Path.GetTempFileName()
            Try
                ' A MOVE: gripper Left for 0.2 s typed in the box.
                FormDriver.Press(form.chkMove)
                ' Ticking MOVE shows the move panel at this fixed place and size.
                Assert.Equal(New Rectangle(210, 405, 483, 136), form.pnlMove.Bounds)
                form.radGripperL.Checked = True
                ' 0.2 s is stored as 200 ms in the first time field, and Left is stored as
                ' direction 1 in the first (gripper) field, as the built line shows.
                form.numGripper.Value = 0.2D
                FormDriver.Press(form.cmdEnter)
                ' FOR 2 leaves the cursor on its NEXT; inserting there puts a MOVE inside: wrist
                ' Right for 0.4 s set on the slider.
                FormDriver.Press(form.chkFor)
                ' The repeat count becomes the number in "FOR 2".
                form.numKaisu.Value = 2
                FormDriver.Press(form.cmdEnter)
                form.radLineAfter.Checked = True
                FormDriver.Press(form.chkMove)
                form.radWristR.Checked = True
                ' A click near the slider's left end sets 0.4 s. Wrist Right is then written as -1
                ' in the second field with 400 ms.
                FormDriver.ClickAt(form.barWrist, 1, 5)
                Assert.Equal(0.4D, form.numWrist.Value)
                FormDriver.Press(form.cmdEnter)
                ' IF sensor 1 ON, once "use IF" is ticked, holding elbow Left for 0.2 s.
                Assert.False(form.chkIF.Enabled)
                form.chkSelectIf.Checked = True
                Assert.True(form.chkIF.Enabled)
                form.radLineEnd.Checked = True
                FormDriver.Press(form.chkIF)
                ' Sensor ON is written as "IF 0,1".
                form.radSensorOn.Checked = True
                FormDriver.Press(form.cmdEnter)
                form.radLineAfter.Checked = True
                FormDriver.Press(form.chkMove)
                form.radElbowL.Checked = True
                form.numElbow.Value = 0.2D
                FormDriver.Press(form.cmdEnter)
                form.radLineEnd.Checked = True
                FormDriver.Press(form.chkLabel)
                FormDriver.Press(form.cmdEnter)
                ' Field order is gripper, wrist, elbow, shoulder, base. Left is 1 and Right is -1,
                ' and times are in ms.
                Dim built As String = "MOVE 1,0,0,0,0 200,0,0,0,0;FOR 2;MOVE 0,-1,0,0,0 0,400,0,0,0;NEXT;IF 0,1;MOVE 0,0,1,0,0 0,0,200,0,0;ENDIF;LABEL 1"
                Assert.Equal(built, Program(form))

                ' Answering returns the boxes that were shown. Saving a balanced program shows
                ' exactly one.
                Assert.Equal(1, FormDriver.Answering(Sub() FormDriver.SaveFileData(form, saved)).Count)
                Assert.Equal(built.Split(";"c), File.ReadAllLines(saved))
                ' Right after a save, New asks nothing (no boxes) and empties the list.
                Assert.Equal(0, FormDriver.Answering(Sub() FormDriver.Press(form.cmdNew), DialogResult.Cancel).Count)
                Assert.Equal("", Program(form))
                form.picProgramList.initData()
                ' Mode 2 puts the file's lines after the blocks already there, as the next assert
                ' shows.
                form.picProgramList.AddItemFile(2, File.ReadAllLines(saved))
                Assert.Equal(built, Program(form))
                ' A direct-control file: base Left for 0.4 s.
                form.picProgramList.AddItemFile(2, New String() {"MOVE 0,0,0,0,1 0,0,0,0,400"})
                Assert.Equal(built & ";MOVE 0,0,0,0,1 0,0,0,0,400", Program(form))

                For Each sensor As Integer In New Integer() {1, 0}
                    ' The pin string starts with the sensor's state: "10" has sensor 1 on and "00"
                    ' has it off.
                    usb.SetPins(sensor & "0")
                    usb.ClearLog()
                    Dim rows As List(Of Integer) = Run(form)
                    ' Expected starts: gripper Left once, wrist Right twice from FOR 2, elbow Left
                    ' once only when the sensor is on, and base Left once.
                    Assert.Equal(New Integer() {1, 2, sensor, 1}, New Integer() {Starts(usb, 0, 1), Starts(usb, 1, 2), Starts(usb, 2, 1), Starts(usb, 4, 1)})
                    ' Counting from 1, row 6 is the MOVE inside the IF, so the cursor reaches it
                    ' only when the sensor is on. Row 3 is the MOVE inside the FOR.
                    Assert.Equal(sensor = 1, rows.Contains(6))
                    Assert.Contains(3, rows)
                    ' The run ends with the cursor on the last row, the end marker (see the last
                    ' test).
                    Assert.Equal(form.picProgramList.ListMax, rows(rows.Count - 1))
                Next
                ' Run is enabled again after the program ends.
                Assert.True(form.cmdRun.Enabled)
            Finally
                form.Dispose()
                File.Delete(saved)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub YesToSavingKeepsTheProgramWhenTheSaveIsRefused()
        Dim form As RobotArmProgram = FormDriver.ShowInEnglish(Of RobotArmProgram)()
        ' Deleting the new temp file leaves a name that does not exist yet, so a file there proves
        ' the save wrote it.
        Dim target As String = Path.GetTempFileName()
        File.Delete(target)
        Dim other As String = target & ".txt"
        ' A valid program on disk; Open must not load it while the save is refused.
        File.WriteAllLines(other, New String() {"MOVE 1,0,0,0,0 200,0,0,0,0"})
        Try
            ' A lone NEXT after FOR and its NEXT: the program does not balance, so Save is refused.
            FormDriver.Press(form.chkFor)
            FormDriver.Press(form.cmdEnter)
            FormDriver.Press(form.cmdNext)
            Dim built As String = "FOR 1;NEXT;NEXT"
            ' Yes, then the refusal: New, Open, Close and the window's close keep the program.
            Assert.Equal(2, FormDriver.Answering(Sub() FormDriver.Press(form.cmdNew), DialogResult.Yes).Count)
            Assert.Equal(built, Program(form))
            ' Because the save was refused, Open goes no further and the program on screen stays.
            FormDriver.Answering(Sub() FormDriver.Press(form.cmdOpen), DialogResult.Yes, form.OpenFileDialog1, other)
            Assert.Equal(built, Program(form))
            FormDriver.Answering(Sub() FormDriver.Press(form.cmdClose), DialogResult.Yes)
            Assert.False(form.IsDisposed)
            FormDriver.Answering(Sub() form.Close(), DialogResult.Yes)
            Assert.False(form.IsDisposed)
            ' Without the lone NEXT the save is written and New goes on.
            SelectBlock(form, 3)
            FormDriver.Press(form.cmdDel)
            ' Once the program balances, Yes writes it to the chosen file and New then empties the
            ' list.
            FormDriver.Answering(Sub() FormDriver.Press(form.cmdNew), DialogResult.Yes, form.SaveFileDialog1, target)
            Assert.Equal({"FOR 1", "NEXT"}, File.ReadAllLines(target))
            Assert.Equal("", Program(form))
        Finally
            form.Dispose()
            File.Delete(other)
            File.Delete(target)
        End Try
    End Sub

    <Fact>
    Public Sub BlocksAreInsertedSelectedOverwrittenDeletedAndALabelNumberTakenOnce()
        Dim form As RobotArmProgram = FormDriver.ShowInEnglish(Of RobotArmProgram)()
        Try
            FormDriver.Press(form.chkFor)
            FormDriver.Press(form.cmdEnter)
            FormDriver.Press(form.chkGOTO)
            FormDriver.Press(form.cmdEnter)
            FormDriver.Press(form.chkLabel)
            FormDriver.Press(form.cmdEnter)
            FormDriver.Press(form.chkLabel)
            ' A second LABEL 1 shows one box and is not added, so each label number is used once.
            Assert.Equal(1, FormDriver.Answering(Sub() FormDriver.Press(form.cmdEnter)).Count)
            form.chkSelectIf.Checked = True
            ' NEXT and ENDIF are added straight from their buttons, even without a matching FOR or
            ' IF.
            FormDriver.Press(form.cmdNext)
            FormDriver.Press(form.cmdEndIf)
            Assert.Equal("FOR 1;NEXT;GOTO 1;LABEL 1;NEXT;ENDIF", Program(form))

            ' The selected GOTO shows its number in its panel; overwrite it with GOTO 2.
            SelectBlock(form, 3)
            Assert.True(form.pnlFor.Visible)
            Assert.Equal(1D, form.numKaisu.Value)
            form.numKaisu.Value = 2
            ' Override replaces the selected block, so GOTO 1 becomes GOTO 2 in place.
            form.radLineOverride.Checked = True
            FormDriver.Press(form.cmdEnter)
            ' Insert a MOVE before the selected LABEL, then select it to see its values.
            form.radLineAfter.Checked = True
            SelectBlock(form, 4)
            FormDriver.Press(form.chkMove)
            form.radBaseL.Checked = True
            ' 1 s is stored as 1000 ms in the fifth (base) field, with Left as 1.
            form.numBase.Value = 1
            FormDriver.Press(form.cmdEnter)
            ' Row 4 is now the new MOVE. Selecting it loads its direction and time back into the
            ' panel.
            SelectBlock(form, 4)
            Assert.True(form.radBaseL.Checked)
            Assert.Equal(1D, form.numBase.Value)
            FormDriver.Press(form.cmdClear)
            Assert.False(form.pnlMove.Visible)
            ' Delete the lone NEXT.
            SelectBlock(form, 6)
            FormDriver.Press(form.cmdDel)
            Assert.Equal("FOR 1;NEXT;GOTO 2;MOVE 0,0,0,0,1 0,0,0,0,1000;LABEL 1;ENDIF", Program(form))
        Finally
            form.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SaveIsRefusedForAnEmptyOrUnbalancedProgramAndWritesAnyNameChosen()
        Dim form As RobotArmProgram = FormDriver.ShowInEnglish(Of RobotArmProgram)()
        Dim target As String = Path.GetTempFileName()
        File.Delete(target)
        Try
            ' Four programs are refused: an empty one, a FOR without NEXT, an IF without ENDIF,
            ' and an ENDIF without IF. Each shows one box and writes no file.
            For Each lines As String() In New String()() {New String() {}, New String() {"FOR 2", "MOVE 1,0,0,0,0 200,0,0,0,0"}, New String() {"IF 0,1"}, New String() {"MOVE 1,0,0,0,0 200,0,0,0,0", "ENDIF"}}
                form.picProgramList.initData()
                form.picProgramList.AddItemFile(2, lines)
                Assert.Equal(1, FormDriver.Answering(Sub() FormDriver.SaveFileData(form, target)).Count)
                Assert.False(File.Exists(target))
            Next
            ' A name chosen in the dialog is written, whatever its extension.
            form.picProgramList.initData()
            form.picProgramList.AddItemFile(2, New String() {"MOVE 1,0,0,0,0 200,0,0,0,0"})
            ' The target name has no extension, and the file is written under that exact name.
            FormDriver.Answering(Sub() FormDriver.Press(form.cmdSave), dialog:=form.SaveFileDialog1, fileName:=target)
            Assert.Equal({"MOVE 1,0,0,0,0 200,0,0,0,0"}, File.ReadAllLines(target))
        Finally
            form.Dispose()
            File.Delete(target)
        End Try
    End Sub

    <Fact>
    Public Sub GotoJumpsToItsLabelAndAMissingLabelStopsTheRun()
        Using usb As New UsbBoards(1)
            Dim form As RobotArmProgram = FormDriver.ShowInEnglish(Of RobotArmProgram)()
            Try
                ' GOTO 1 jumps over the shoulder Right MOVE (field 4, -1) straight to LABEL 1.
                form.picProgramList.AddItemFile(2, New String() {"GOTO 1", "MOVE 0,0,0,-1,0 0,0,0,200,0", "LABEL 1", "MOVE 1,0,0,0,0 200,0,0,0,0"})
                usb.ClearLog()
                Run(form)
                ' The shoulder never starts, and the gripper after the label starts once.
                Assert.Equal(New Integer() {0, 1}, New Integer() {Starts(usb, 3, 2), Starts(usb, 0, 1)})
                form.picProgramList.AddItemFile(2, New String() {"GOTO 2"})
                ' GOTO 2 has no LABEL 2. Run shows one box and the timer is left off.
                Assert.Equal(1, FormDriver.Answering(Sub() FormDriver.Press(form.cmdRun)).Count)
                Assert.False(form.Timer1.Enabled)
                ' A MOVE in odd tenths runs out and the program goes on.
                form.picProgramList.initData()
                ' 300 ms is not a whole number of 200 ms counts. The gripper Right move still
                ' ends, and the shoulder Right move after it runs.
                form.picProgramList.AddItemFile(2, New String() {"MOVE -1,0,0,0,0 300,0,0,0,0", "MOVE 0,0,0,-1,0 0,0,0,200,0"})
                usb.ClearLog()
                Run(form)
                Assert.Equal(New Integer() {1, 1}, New Integer() {Starts(usb, 0, 2), Starts(usb, 3, 2)})
            Finally
                form.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TheBoardPickedAndPortResetDriveTheChosenBoard()
        Using usb As New UsbBoards(2)
            ' This setting shows the port-reset button on the screen.
            My.Settings.RAP_Reset_Button = True
            Dim form As RobotArmProgram = FormDriver.ShowInEnglish(Of RobotArmProgram)()
            Try
                Assert.True(form.cboUsbIo.Visible)
                Assert.True(form.cmdReset.Visible)
                ' The first board is driven until another is picked.
                Assert.Equal(0, UsbEK.Instance.DevsNo)
                form.cboUsbIo.Value = 1
                usb.ClearLog()
                form.cmdReset.PerformClick()
                ' After the reset, every logged write goes to board 1, the one picked.
                Assert.All(usb.LogLines(), Sub(line) Assert.Equal("1", line.Split(" "c)(1)))
                Assert.NotEmpty(usb.LogLines())
                ' With only one board left, the reset probes again and hides the board selector.
                usb.SetBoards(1)
                form.cmdReset.PerformClick()
                Assert.False(form.cboUsbIo.Visible)
            Finally
                ' Puts back the picked board and the setting so that later tests start from board
                ' 0 and no reset button.
                form.cboUsbIo.Value = 0
                My.Settings.RAP_Reset_Button = False
                form.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ModeSelectOpensTheScreenAndClosingAChangedProgramAsksToSave()
        Dim mode As New ModeSelect()
        mode.Show()
        ' This point of the mode screen's picture opens the program screen.
        FormDriver.ClickAt(mode.PictureBox1, 500, 200)
        Dim form As RobotArmProgram = AppConfig.Instance.FrmRobotArmProgram
        Assert.True(form.Visible)
        FormDriver.Press(form.chkFor)
        FormDriver.Press(form.cmdEnter)
        ' The window's own close asks too; Cancel keeps the screen.
        Assert.Equal(1, FormDriver.Answering(Sub() form.Close(), DialogResult.Cancel).Count)
        Assert.False(form.IsDisposed)
        ' No closes the screen without saving and shows the mode screen again.
        Assert.Equal(1, FormDriver.Answering(Sub() FormDriver.Press(form.cmdClose), DialogResult.No).Count)
        Assert.True(form.IsDisposed)
        Assert.True(AppConfig.Instance.FrmModeSelect.Visible)
        AppConfig.Instance.FrmModeSelect.Close()
    End Sub

    <Fact>
    Public Sub LinesMissingTheirValuesAreSkippedAndTheBlocksAfterTheCursorKept()
        Dim form As RobotArmProgram = FormDriver.ShowInEnglish(Of RobotArmProgram)()
        Try
            form.picProgramList.AddItemFile(2, New String() {"LABEL 1"})
            ' With the cursor on row 1, mode 1 puts the loaded lines there, before LABEL 1.
            form.picProgramList.Insert = 1
            ' Lines missing their times or numbers (MOVE with one field, a bare FOR, IF, GOTO or
            ' LABEL) are skipped, and only the full MOVE is kept.
            form.picProgramList.AddItemFile(1, New String() {"MOVE 1,0,0,0,0", "FOR", "IF", "GOTO", "LABEL", "MOVE 1,0,0,0,0 200,0,0,0,0"})
            Assert.Equal("MOVE 1,0,0,0,0 200,0,0,0,0;LABEL 1", Program(form))
            ' The row at ListMax is the end marker, so the loaded blocks never come after it.
            Assert.Equal(RobotArmProguramItem.RAP_ViewType.RAP_End, form.picProgramList.getItem(form.picProgramList.ListMax).ViewType)
        Finally
            form.Dispose()
        End Try
    End Sub

End Class

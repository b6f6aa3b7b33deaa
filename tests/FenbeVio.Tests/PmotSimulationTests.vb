''' <summary>
''' Tests drive the PmotSimulation screen and its PmotSimulationArea with FormDriver. They cover
''' loading program files built by WriteProgram, placing and turning the robot, drawing walls and
''' floor on a field of 15-pixel cells, saving and loading wall files, and running a program with
''' the screen's Timer2 sped up. Cells are read back through GetWallInfo as comma-separated codes.
''' The tests show 0 for a cell cleared by a right click, 1 on the ring of edge cells, 2 for a wall
''' and 3 for floor. Each test marks the area clean or saves it before closing, so no question is
''' left open.
''' </summary>
Public Class PmotSimulationTests

    ''' <summary>The program file: a FOR with a BUZZ, then forward half a cell at a time while the IF holds.</summary>
    Private Function WriteProgram(ByVal ifRow As String) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), "pmotsim_" & Guid.NewGuid().ToString("N") & ".txt")
        ' The program file follows the editor's save format, with six header lines and numbered
        ' lines. IF at 0060 sends THEN 1 back to LABEL 1 and ELSE 2 on to LABEL 2 and END.
        IO.File.WriteAllLines(file, New String() {"PROGRAMTYPE P!MOT", "", "PROGRAMMODE EASY", "", "PROGRAMTITLE sample", "",
            "0010 FOR 2", "0020 BUZZ1 1", "0030 NEXT", "0040 LABEL 1", "0050 FD M 1", "0060 " & ifRow, "0070 LABEL 2", "0080 END"})
        Return file
    End Function

    ''' <summary>Drags over the cells (field column, row) with the button held, then lets go on the last one.</summary>
    Private Shared Sub Drag(ByVal area As PmotSimulationArea, ByVal button As MouseButtons, ByVal ParamArray cells As Point())
        For Each c As Point In cells
            ' Each move has the button held and lands on a cell's centre, at column × 15 + 7:
            ' column 24 is x 367.
            FormDriver.Raise(area, "OnMouseMove", New MouseEventArgs(button, 0, c.X * 15 + 7, c.Y * 15 + 7, 0))
        Next
        Dim last As Point = cells(cells.Length - 1)
        ' The last cell also gets the full down, up and click sequence, so a single-cell drag
        ' works as a click.
        FormDriver.ClickAt(area, last.X * 15 + 7, last.Y * 15 + 7, button)
    End Sub

    Private Shared Function Cell(ByVal area As PmotSimulationArea, ByVal column As Integer, ByVal row As Integer) As String
        ' Row strings hold one code per column.
        Return Split(area.GetWallInfo(row), ",")(column)
    End Function

    <Fact>
    Public Sub OpensAProgramPlacesAndTurnsTheRobot()
        Dim sim As PmotSimulation = FormDriver.ShowInEnglish(Of PmotSimulation)()
        ' 465 × 300 pixels is 31 columns by 20 rows of 15-pixel cells, which is why column 30 and
        ' row 19 are the last ones.
        Assert.Equal(New Size(465, 300), sim.PmotSimulationArea1.Size)
        FormDriver.Answering(Sub() FormDriver.Press(sim.cmdRead), dialog:=sim.OpenFileDialog1, fileName:=WriteProgram("IF UFL ON THEN 1 ELSE 2"))
        Assert.Equal(8, sim.lstList.Items.Count)
        Assert.Equal("sample", sim.txtTitle.Text)
        ' Index 5 is the IF line, 0060.
        Assert.Equal("E812", DirectCast(sim.lstList.Items(5), PmotProgramItem).SendData)

        Dim area As PmotSimulationArea = sim.PmotSimulationArea1
        FormDriver.Press(sim.cmdHaiti)
        Assert.True(area.Haiti)
        ' In placing mode a click sets the robot and ends the mode; pixel (90, 90) reads as (500,
        ' 500) in CenterPoint.
        FormDriver.ClickAt(area, 90, 90)
        Assert.False(area.Haiti)
        Assert.Equal(New PointF(500, 500), area.CenterPoint)

        FormDriver.Press(sim.cmdRight)
        ' Each turn without a modifier is 15; the sum goes 15, −30, 60, 45 through the presses
        ' below.
        Assert.Equal(15.0, area.Houkou)
        ' Held Shift turns 45, held Ctrl 90; once let go, a turn is 15 again.
        FormDriver.Raise(sim, "OnKeyDown", New KeyEventArgs(Keys.ShiftKey Or Keys.Shift))
        FormDriver.Press(sim.cmdLeft)
        Assert.Equal(-30.0, area.Houkou)
        FormDriver.Raise(sim, "OnKeyUp", New KeyEventArgs(Keys.ShiftKey))
        FormDriver.Raise(sim, "OnKeyDown", New KeyEventArgs(Keys.ControlKey Or Keys.Control))
        FormDriver.Press(sim.cmdRight)
        Assert.Equal(60.0, area.Houkou)
        FormDriver.Raise(sim, "OnKeyUp", New KeyEventArgs(Keys.ControlKey))
        FormDriver.Press(sim.cmdLeft)
        Assert.Equal(45.0, area.Houkou)

        FormDriver.Press(sim.cmdClose)
        Assert.True(sim.IsDisposed)
        ' Closing the simulation returns to the selection screen, which the test then closes.
        Assert.True(AppConfig.Instance.FrmPmotSelect.Visible)
        AppConfig.Instance.FrmPmotSelect.Close()
    End Sub

    <Fact>
    Public Sub DrawnWallsSaveAndLoadBack()
        Dim sim As PmotSimulation = FormDriver.ShowInEnglish(Of PmotSimulation)()
        Dim area As PmotSimulationArea = sim.PmotSimulationArea1
        FormDriver.Press(sim.cmdWall)
        ' Wall Save stays disabled until something is drawn.
        Assert.False(sim.cmdWallSave.Enabled)
        Drag(area, MouseButtons.Left, New Point(24, 5), New Point(25, 5))
        ' A drag past the field's right and bottom edge; a single click draws its cell.
        FormDriver.Raise(area, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, area.Width, area.Height, 0))
        FormDriver.ClickAt(area, 3 * 15 + 7, 2 * 15 + 7)
        Assert.True(area.Dirty)
        Assert.True(sim.cmdWallSave.Enabled)

        Dim file As String = Path.Combine(Path.GetTempPath(), "pmotwall_" & Guid.NewGuid().ToString("N") & ".txt")
        Dim messages As List(Of String) = FormDriver.Answering(Sub() FormDriver.Press(sim.cmdWallSave), dialog:=sim.SaveFileDialog1, fileName:=file)
        Assert.Equal({My.Resources.Mes_PMS_005US}, messages)
        ' Wall files carry a header like program files, with their mode on the third line.
        Assert.Equal("PROGRAMMODE WALL", IO.File.ReadAllLines(file)(2))
        ' A successful save makes the area clean again, so Wall Save is disabled.
        Assert.False(sim.cmdWallSave.Enabled)

        ' A right click clears the wall at (25, 5) back to 0.
        FormDriver.ClickAt(area, 25 * 15 + 7, 5 * 15 + 7, MouseButtons.Right)
        FormDriver.Press(sim.cmdFloor)
        Drag(area, MouseButtons.Left, New Point(10, 10))
        Assert.Equal("0", Cell(area, 25, 5))
        Assert.Equal("3", Cell(area, 10, 10))

        FormDriver.Answering(Sub() FormDriver.Press(sim.cmdWallLoad), dialog:=sim.OpenFileDialog1, fileName:=file)
        ' Loading restores the saved cells: the cleared wall comes back, the floor drawn after the
        ' save is gone, and the ring still reads 1.
        Assert.Equal("2", Cell(area, 24, 5))
        Assert.Equal("2", Cell(area, 25, 5))
        Assert.Equal("2", Cell(area, 3, 2))
        Assert.Equal("0", Cell(area, 10, 10))
        Assert.Equal("1", Cell(area, 30, 19))
        Assert.False(area.Dirty)
        sim.Close()
    End Sub

    <Fact>
    Public Sub DragsOverTheRingLeaveItAFall()
        Dim sim As PmotSimulation = FormDriver.ShowInEnglish(Of PmotSimulation)()
        Dim area As PmotSimulationArea = sim.PmotSimulationArea1
        FormDriver.Press(sim.cmdWall)
        ' Only (29, 18) lies inside the ring; the two ring cells stay 1 under a wall drag.
        Drag(area, MouseButtons.Left, New Point(29, 18), New Point(30, 18), New Point(30, 19))
        FormDriver.Press(sim.cmdFloor)
        ' A right drag over ring cells does not clear them to 0 either.
        Drag(area, MouseButtons.Right, New Point(0, 3), New Point(0, 4))
        Drag(area, MouseButtons.Left, New Point(1, 1), New Point(0, 0))
        Assert.Equal("2", Cell(area, 29, 18))
        Assert.Equal("3", Cell(area, 1, 1))
        Assert.Equal("1", Cell(area, 30, 18))
        Assert.Equal("1", Cell(area, 30, 19))
        Assert.Equal("1", Cell(area, 0, 3))
        Assert.Equal("1", Cell(area, 0, 4))
        Assert.Equal("1", Cell(area, 0, 0))
        ' Marking the area clean lets Close go through without a question.
        area.Dirty = False
        sim.Close()
    End Sub

    <Fact>
    Public Sub AFailedWallSaveKeepsTheScreenOpen()
        Dim sim As PmotSimulation = FormDriver.ShowInEnglish(Of PmotSimulation)()
        Dim area As PmotSimulationArea = sim.PmotSimulationArea1
        FormDriver.Press(sim.cmdWall)
        FormDriver.ClickAt(area, 5 * 15 + 7, 5 * 15 + 7)
        ' Yes to saving, then a name the wall save does not take: the save fails.
        Dim badName As String = Path.Combine(Path.GetTempPath(), "pmotwall_" & Guid.NewGuid().ToString("N") & ".png")
        Dim messages As List(Of String) = FormDriver.Answering(Sub() FormDriver.Press(sim.cmdClose), DialogResult.Yes, sim.SaveFileDialog1, badName)
        ' The two boxes are the save question and the failed save's error.
        Assert.Equal(2, messages.Count)
        Assert.False(sim.IsDisposed)
        Assert.True(area.Dirty)
        ' Closing the form by itself takes the same path and also stays open.
        FormDriver.Answering(Sub() sim.Close(), DialogResult.Yes, sim.SaveFileDialog1, badName)
        Assert.False(sim.IsDisposed)
        Assert.True(area.Dirty)

        Dim file As String = Path.Combine(Path.GetTempPath(), "pmotwall_" & Guid.NewGuid().ToString("N") & ".txt")
        FormDriver.Answering(Sub() FormDriver.Press(sim.cmdClose), DialogResult.Yes, sim.SaveFileDialog1, file)
        ' Row 5 sits at file index 11, after the six header lines, and column 5 holds the wall
        ' drawn at (5, 5).
        Assert.Equal("2", Split(IO.File.ReadAllLines(file)(11), ",")(5))
        Assert.True(sim.IsDisposed)
        ' The successful close returned to the selection screen, which is closed here.
        AppConfig.Instance.FrmPmotSelect.Close()
    End Sub

    ''' <summary>
    ''' Starts the program and lets the screen's own timer run it, faster, until it stops; returns the
    ''' texts of the message boxes it showed.
    ''' </summary>
    Private Shared Function Run(ByVal sim As PmotSimulation) As List(Of String)
        Return FormDriver.Answering(Sub()
                                        FormDriver.Press(sim.cmdStart)
                                        ' Pressing Start turns on Timer2, which steps the program;
                                        ' a 5 ms interval makes the run quicker.
                                        Assert.True(sim.Timer2.Enabled)
                                        sim.Timer2.Interval = 5
                                        ' Timer2 turns off when the program ends or the robot is
                                        ' stopped.
                                        FormDriver.WaitUntil(Function() Not sim.Timer2.Enabled)
                                        ' This gives the end box time to show, so that Answering
                                        ' collects its text.
                                        FormDriver.Wait(200)
                                    End Sub)
    End Function

    <Fact>
    Public Sub RunMovesTheRobotUntilTheWallOrTheSensorStopsIt()
        Dim sim As PmotSimulation = FormDriver.ShowInEnglish(Of PmotSimulation)()
        Dim area As PmotSimulationArea = sim.PmotSimulationArea1
        ' The floor sensor stays on the floor, so the robot goes on east into a wall at column 11.
        sim.SetProgramFileName(WriteProgram("IF UFL ON THEN 1 ELSE 2"))
        FormDriver.Press(sim.cmdHaiti)
        FormDriver.ClickAt(area, 90, 90)
        FormDriver.Press(sim.cmdWall)
        ' The wall at column 11 spans rows 4 to 8, across row 6, where the robot was placed.
        Drag(area, MouseButtons.Left, New Point(11, 4), New Point(11, 5), New Point(11, 6), New Point(11, 7), New Point(11, 8))
        Dim messages As List(Of String) = Run(sim)
        Assert.Equal({My.Resources.Mes_PMS_002US}, messages)
        Assert.Equal(PmotSimulationArea._DeathID.Wall, area.PmotDeath)
        ' The robot went straight east: X stopped before the wall and Y stayed at 500.
        Assert.InRange(area.CenterPoint.X, 900.0F, 1000.0F)
        Assert.Equal(500.0F, area.CenterPoint.Y)
        Assert.True(sim.cmdStart.Enabled)

        ' The infrared sensor sees the wall ahead: the program ends before the robot hits it.
        sim.SetProgramFileName(WriteProgram("IF IRL OFF THEN 1 ELSE 2"))
        FormDriver.Press(sim.cmdHaiti)
        ' Placing the robot again resets it at (500, 500) before the second run.
        FormDriver.ClickAt(area, 90, 90)
        messages = Run(sim)
        Assert.Equal({My.Resources.Mes_PMS_004US}, messages)
        Assert.Equal(PmotSimulationArea._DeathID.Non, area.PmotDeath)
        ' With no crash, the robot stops short of where the first run ended.
        Assert.InRange(area.CenterPoint.X, 800.0F, 925.0F)
        ' It sees a wall at the field's edge too, where its ray reaches past the field.
        FormDriver.ClickAt(area, 29 * 15 + 7, 9 * 15 + 7)
        FormDriver.Press(sim.cmdHaiti)
        ' Pixel (425, 151) is column 28, row 10, just inside the ring.
        FormDriver.ClickAt(area, 425, 151)
        Assert.True(area.GetSensor("E4"))
        ' Without this, the wall drawn above would make Close ask to save.
        area.Dirty = False
        sim.Close()
    End Sub

End Class

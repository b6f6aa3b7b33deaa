''' <summary>
''' The direct-control screen driven through its own controls against the USB-IO stand-in.
''' </summary>
Public Class RobotArmKeyDirectTests

    Private _boards As UsbBoards

    ''' <summary>Opens the screen with the given number of boards, logging the board writes.</summary>
    Private Function Open(Optional ByVal boards As Integer = 1) As RobotArmKeyDirect
        _boards = New UsbBoards(boards)
        Dim form As RobotArmKeyDirect = FormDriver.ShowInEnglish(Of RobotArmKeyDirect)()
        FormDriver.Wait(50)
        _boards.ClearLog()
        Return form
    End Function

    Private Sub Done(ByVal form As RobotArmKeyDirect)
        form.Dispose()
        _boards.Dispose()
    End Sub

    ''' <summary>Holds a mouse button on a joint button for the given time.</summary>
    Private Shared Sub Hold(ByVal joint As RobotArmMoveButton, ByVal button As MouseButtons, ByVal milliseconds As Integer)
        Dim args As New MouseEventArgs(button, 1, 10, 10, 0)
        FormDriver.Raise(joint, "OnMouseDown", args)
        FormDriver.Wait(milliseconds)
        FormDriver.Raise(joint, "OnMouseUp", args)
    End Sub

    ''' <summary>Holds a key (with its modifiers) on the form for the given time.</summary>
    Private Shared Sub HoldKey(ByVal form As Form, ByVal key As Keys, ByVal milliseconds As Integer)
        FormDriver.Raise(form, "OnKeyDown", New KeyEventArgs(key))
        FormDriver.Wait(milliseconds)
        FormDriver.Raise(form, "OnKeyUp", New KeyEventArgs(key))
    End Sub

    ''' <summary>Presses a joint button briefly (one 200 ms count) and records it with Enter.</summary>
    Private Shared Sub Record(ByVal form As RobotArmKeyDirect, ByVal joint As RobotArmMoveButton, ByVal button As MouseButtons)
        FormDriver.Press(joint, button)
        FormDriver.Press(form.cmdEnter)
    End Sub

    Private Shared Function Rows(ByVal form As RobotArmKeyDirect) As String
        Dim data As String() = form.picPList.GetData()
        If data Is Nothing Then Return ""
        Return String.Join("|", data)
    End Function

    ''' <summary>The log's port-0 and port-1 writes as (ms, motor bits of both ports).</summary>
    Private Function Writes() As List(Of Integer())
        Dim out As New List(Of Integer())
        Dim port0 As Integer = 0
        For Each line As String In _boards.LogLines()
            Dim f As String() = line.Split(" "c)
            If f(2) = "0" Then port0 = CInt(f(3)) Else out.Add(New Integer() {CInt(f(0)), port0 + (CInt(f(3)) And 3) * 256})
        Next
        Return out
    End Function

    ''' <summary>Each change of the motor bits: (bits, ms they were held).</summary>
    Private Function Moves() As List(Of Integer())
        Dim out As New List(Of Integer())
        Dim w As List(Of Integer()) = Writes()
        For i As Integer = 1 To w.Count - 1
            If w(i)(1) <> w(i - 1)(1) AndAlso w(i - 1)(1) <> 0 Then
                Dim start As Integer = i - 1
                Do While start > 0 AndAlso w(start - 1)(1) = w(i - 1)(1)
                    start -= 1
                Loop
                ' Joints of one row are set one after the other: skip the passing states.
                If w(i)(0) - w(start)(0) >= 50 Then out.Add(New Integer() {w(i - 1)(1), w(i)(0) - w(start)(0)})
            End If
        Next
        Return out
    End Function

    <Fact>
    Public Sub JointsMoveWhileHeldByMouseOrKey()
        Dim form As RobotArmKeyDirect = Open()
        Try
            Hold(form.cmdGripper, MouseButtons.Left, 500)
            Hold(form.cmdElbow, MouseButtons.Right, 300)
            HoldKey(form, Keys.B, 300)
            HoldKey(form, Keys.G Or Keys.Shift, 10)
            FormDriver.Wait(300)
            Assert.True(form.cmdBase.isTimerEnabled())
            HoldKey(form, Keys.Escape, 10)
            Assert.False(form.cmdBase.isTimerEnabled())

            ' Gripper Left (bit 0), elbow Right (bit 5), base Left then Right (port 1 bits 0, 1).
            Dim m As List(Of Integer()) = Moves()
            Assert.Equal(New Integer() {1, 32, 256, 512}, m.ConvertAll(Function(x) x(0)).ToArray())
            Assert.InRange(form.cmdGripper.MoveTimeMax, 600, 800)
            Assert.Equal(1, form.cmdGripper.MoveFlag)
            Assert.Equal(-1, form.cmdElbow.MoveFlag)
            ' After Esc, a joint again stops on its own release.
            Hold(form.cmdGripper, MouseButtons.Left, 10)
            Assert.False(form.cmdGripper.isTimerEnabled())
            FormDriver.Press(form.cmdClear)
            Assert.Equal(0, form.cmdGripper.MoveTimeMax + form.cmdElbow.MoveTimeMax + form.cmdBase.MoveTimeMax)
        Finally
            Done(form)
        End Try
    End Sub

    <Fact>
    Public Sub EnterRecordsInTheThreeModesAndDeleteRemovesTheSelectedRow()
        Dim form As RobotArmKeyDirect = Open()
        Try
            ' One Enter click stops each joint once and records one row.
            Dim stops As Integer = 0
            FormDriver.Press(form.cmdGripper)
            AddHandler form.cmdGripper.ClickEvent, Sub(s, e) stops += 1
            FormDriver.Press(form.cmdEnter)
            Assert.Equal(1, stops)
            Assert.Equal("1,0,0,0,0 200,0,0,0,0", Rows(form))
            Assert.Equal(0, form.cmdGripper.MoveTimeMax)

            form.radLineAfter.Checked = True
            FormDriver.ClickAt(form.picPList, 10, 10)
            Record(form, form.cmdWrist, MouseButtons.Right)
            form.radLineOverride.Checked = True
            FormDriver.ClickAt(form.picPList, 10, 60)
            Record(form, form.cmdBase, MouseButtons.Left)
            Assert.Equal("0,-1,0,0,0 0,200,0,0,0|0,0,0,0,1 0,0,0,0,200", Rows(form))

            FormDriver.ClickAt(form.picPList, 10, 10)
            FormDriver.Press(form.cmdDel)
            Assert.Equal("0,0,0,0,1 0,0,0,0,200", Rows(form))

            ' A sixth row makes the list a second page high; the resize keeps the rows.
            form.radLineEnd.Checked = True
            For i As Integer = 1 To 5
                Record(form, form.cmdGripper, MouseButtons.Left)
            Next
            Assert.Equal(500, form.picPList.Height)
            Assert.Equal(5, form.picPList.ListMax)
            Assert.Equal("0,0,0,0,1 0,0,0,0,200", form.picPList.GetData()(0))
        Finally
            Done(form)
        End Try
    End Sub

    <Fact>
    Public Sub ExecutePlaysTheRowsAndHomePlaysThemBackInverted()
        Dim form As RobotArmKeyDirect = Open()
        Try
            FormDriver.Press(form.cmdGripper)
            Record(form, form.cmdGripper, MouseButtons.Left)
            FormDriver.Press(form.cmdElbow, MouseButtons.Right)
            Record(form, form.cmdBase, MouseButtons.Left)
            _boards.ClearLog()

            FormDriver.Press(form.cmdTeach)
            FormDriver.WaitUntil(Function() Not form.Timer1.Enabled)
            Assert.Equal(1, form.picPList.Insert)
            FormDriver.Press(form.cmdOriginPosition)
            FormDriver.WaitUntil(Function() Not form.Timer1.Enabled)
            Assert.Equal(0, form.picPList.Insert)

            ' Gripper Left 400 ms; elbow Right with base Left 200 ms; then elbow Left with base
            ' Right 200 ms; gripper Right 400 ms.
            Dim m As List(Of Integer()) = Moves()
            Assert.Equal(New Integer() {1, 32 + 256, 16 + 512, 2}, m.ConvertAll(Function(x) x(0)).ToArray())
            Dim times As Integer() = {400, 200, 200, 400}
            For i As Integer = 0 To 3
                Assert.InRange(m(i)(1), times(i) - 100, times(i) + 100)
            Next
        Finally
            Done(form)
        End Try
    End Sub

    <Fact>
    Public Sub SaveWritesTheRowsAsMoveLinesAndCloseThenAsksNothing()
        Dim form As RobotArmKeyDirect = Open()
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".dat")
        Try
            ' Boxes are answered Cancel, as closing them does: a question on Close would keep the screen.
            FormDriver.Answering(Sub()
                                     Record(form, form.cmdGripper, MouseButtons.Left)
                                     Record(form, form.cmdShoulder, MouseButtons.Right)
                                     FormDriver.Answering(Sub() FormDriver.Press(form.cmdSaveAs), dialog:=form.SaveFileDialog1, fileName:=file)
                                     Assert.Equal(New String() {"MOVE 1,0,0,0,0 200,0,0,0,0", "MOVE 0,0,0,-1,0 0,0,0,200,0"}, IO.File.ReadAllLines(file))

                                     FormDriver.Press(form.cmdClose)
                                     Assert.True(form.IsDisposed)
                                     Assert.True(AppConfig.Instance.FrmModeSelect.Visible)
                                     AppConfig.Instance.FrmModeSelect.Close()
                                 End Sub, DialogResult.Cancel)
        Finally
            IO.File.Delete(file)
            Done(form)
        End Try
    End Sub

    <Fact>
    Public Sub AFailedSaveOnCloseKeepsTheScreenAndItsRows()
        Dim form As RobotArmKeyDirect = Open()
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        Try
            FormDriver.Answering(Sub() Record(form, form.cmdGripper, MouseButtons.Left), DialogResult.Cancel)
            ' Yes to saving, a place where no file can be made, and the error box: the screen stays.
            FormDriver.Answering(Sub() FormDriver.Press(form.cmdClose), DialogResult.Yes, form.SaveFileDialog1, "/proc/arm.txt")
            Assert.False(form.IsDisposed)
            FormDriver.Answering(Sub() form.Close(), DialogResult.Yes, form.SaveFileDialog1, "/proc/arm.txt")
            Assert.False(form.IsDisposed)
            Assert.Equal("1,0,0,0,0 200,0,0,0,0", Rows(form))

            ' A save that works still closes.
            FormDriver.Answering(Sub() FormDriver.Press(form.cmdClose), DialogResult.Yes, form.SaveFileDialog1, file)
            Assert.True(form.IsDisposed)
            Assert.Equal(New String() {"MOVE 1,0,0,0,0 200,0,0,0,0"}, IO.File.ReadAllLines(file))
            AppConfig.Instance.FrmModeSelect.Close()
        Finally
            IO.File.Delete(file)
            Done(form)
        End Try
    End Sub

    <Fact>
    Public Sub RowsLoadedFromAFileGetRoomInTheList()
        Dim form As RobotArmKeyDirect = Open()
        Try
            ' Six rows are more than a page of the list: it grows to two pages, as Enter does.
            Dim lines(5) As String
            For i As Integer = 0 To 5
                lines(i) = "MOVE 1,0,0,0,0 200,0,0,0,0"
            Next
            form.picPList.AddItemFile(2, lines)
            Assert.Equal(5, form.picPList.ListMax)
            Assert.Equal(500, form.picPList.Height)
        Finally
            Done(form)
        End Try
    End Sub

    <Fact>
    Public Sub TheShownBoardIsTheDrivenOneAndPortResetProbesAgain()
        My.Settings.RAKD_Reset_Button = True
        Dim form As RobotArmKeyDirect = Open(2)
        Try
            Assert.True(form.cboUsbIo.Visible)
            Assert.True(form.cmdReset.Visible)
            Assert.True(form.cboUsbIo.Bottom <= form.cmdSaveAs.Top)
            FormDriver.Press(form.cmdGripper)
            form.cboUsbIo.Value = 1
            FormDriver.Press(form.cmdGripper)
            Dim boards As String() = Array.ConvertAll(_boards.LogLines(), Function(l) l.Split(" "c)(1))
            Assert.Equal("0", boards(0))
            Assert.Equal("1", boards(boards.Length - 1))

            _boards.SetBoards(1)
            form.cmdReset.PerformClick()
            Assert.False(form.cboUsbIo.Visible)
        Finally
            My.Settings.RAKD_Reset_Button = False
            Done(form)
        End Try
    End Sub

End Class

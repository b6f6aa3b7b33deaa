''' <summary>
''' xUnit tests that run each form inside a UsbBoards instance, created with a board count and, in
''' the last case, the string "10", and then check the write strings it records or what the forms
''' show.
''' </summary>
Public Class UsbIoTests

    <Fact>
    Public Sub StartUpStopsTheGripperOfEveryBoard()
        Using boards As New UsbBoards(2)
            Dim language As New LanguageSelect()
            language.Show()
            ' With two boards, the expected list holds two writes per board, in board order 0 then
            ' 1, and nothing more.
            Assert.Equal(New String() {"0 0 0", "0 1 12", "1 0 0", "1 1 12"}, boards.Writes().ToArray())
            language.Close()
        End Using
    End Sub

    <Fact>
    Public Sub WithoutBoardsNothingIsWrittenAndTheSelectorStaysHidden()
        Using boards As New UsbBoards(0)
            Dim language As New LanguageSelect()
            language.Show()
            language.Close()
            ' The key-direct form is opened only after LanguageSelect has been shown and closed
            ' under zero boards.
            Dim keyDirect As New RobotArmKeyDirect()
            keyDirect.Show()
            Assert.False(keyDirect.cboUsbIo.Visible)
            keyDirect.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub TestFormDrivesTheSelectedBoardAndReadsItsSensors()
        Using boards As New UsbBoards(2, "10")
            Dim test As New Form1()
            test.Show()
            Assert.Contains("2", test.Label2.Text)
            ' Selecting 1 here makes every write expected at the next assertion begin with "1".
            test.NumericUpDown1.Value = 1
            test.Button5.PerformClick()
            test.Button6.PerformClick()
            test.Button14.PerformClick()
            ' Three clicks yield four writes, so at least one of these buttons writes more than
            ' once.
            Assert.Equal(New String() {"1 0 1", "1 1 12", "1 0 1", "1 1 13"}, boards.Writes().ToArray())
            test.Button7.PerformClick()
            test.Button13.PerformClick()
            test.Button21.PerformClick()
            ' Label3 ends with the first character of "10", and Label4 ends with the second.
            Assert.EndsWith("1", test.Label3.Text)
            Assert.EndsWith("0", test.Label4.Text)
            test.Close()
        End Using
    End Sub

End Class

''' <summary>
''' Checks that clicking points on the start screens' pictures opens the right next screen, found
''' through AppConfig.Instance. On the robot screen, (100, 400) disposes it and shows the language
''' screen, and (500, 100) shows the Pmot selection, which at the same point gives way to its
''' simulation. On the mode screen, (100, 100) opens direct control and (100, 400) goes back to
''' robot selection. The JP panel clears MV_LanguageType and titles the robot screen from the non-US
''' resource. Each test closes what it opened.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub RobotSelectChoicesOpenTheirScreens()
        My.Settings.MV_LanguageType = True
        Dim robot As New RobotSelect()
        robot.Show()
        Assert.Equal(My.Resources.WinTitelRobotSelectUS, robot.Text)
        Assert.Equal(New Size(776, 468), robot.ClientSize)

        FormDriver.ClickAt(robot.PictureBox1, 100, 400)
        Assert.True(robot.IsDisposed)
        Dim language As LanguageSelect = AppConfig.Instance.FrmLanguageSelect
        Assert.True(language.Visible)
        language.Close()

        robot = New RobotSelect()
        robot.Show()
        FormDriver.ClickAt(robot.PictureBox1, 500, 100)
        Assert.True(AppConfig.Instance.FrmPmotSelect.Visible)
        FormDriver.ClickAt(AppConfig.Instance.FrmPmotSelect.PictureBox1, 500, 100)
        Assert.True(AppConfig.Instance.FrmPmotSelect.IsDisposed)
        Assert.True(AppConfig.Instance.FrmPmotSimulation.Visible)
        AppConfig.Instance.FrmPmotSimulation.Close()
    End Sub

    <Fact>
    Public Sub ModeSelectChoicesOpenTheirScreens()
        Dim mode As New ModeSelect()
        mode.Show()
        Assert.Equal(New Size(776, 468), mode.ClientSize)
        FormDriver.ClickAt(mode.PictureBox1, 100, 100)
        Assert.True(AppConfig.Instance.FrmRobotArmKeyDirect.Visible)
        AppConfig.Instance.FrmRobotArmKeyDirect.Dispose()

        mode = New ModeSelect()
        mode.Show()
        FormDriver.ClickAt(mode.PictureBox1, 100, 400)
        Assert.True(mode.IsDisposed)
        Assert.True(AppConfig.Instance.FrmRobotSelect.Visible)
        AppConfig.Instance.FrmRobotSelect.Close()
    End Sub

    <Fact>
    Public Sub LanguagePanelsSetTheLanguage()
        Dim language As New LanguageSelect()
        language.Show()
        Assert.Equal(language.BackgroundImage.Size, language.ClientSize)
        FormDriver.Press(language.PnlJP)
        Assert.False(My.Settings.MV_LanguageType)
        Assert.Equal(My.Resources.WinTitelRobotSelect, AppConfig.Instance.FrmRobotSelect.Text)
        AppConfig.Instance.FrmRobotSelect.Close()
    End Sub

End Class

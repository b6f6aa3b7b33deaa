''' <summary>
''' PMOT menu: LEFT opens the program editor (PmotEasy), RIGHT the simulation (PmotSimulation),
''' BACK returns to RobotSelect and QUIT ends the program. A choice lights while the mouse is over it
''' and acts on a click.
''' </summary>
Partial Public Class PmotSelect

    ''' <summary>ボタン名称: indexes _rec and _inRec.</summary>
    Private Enum _ButtonNameViewType
        ''' <summary>
        ''' LEFT and RIGHT must keep the values 0 and 1, because _recView has only those two slots
        ''' and MouseMove draws a view strip for every index up to RIGHT.
        ''' </summary>
        LEFT
        RIGHT
        BACK
        QUIT
    End Enum

    ''' <summary>Values index _img: Image_Off must stay 0 and Image_On 1.</summary>
    Private Enum _ButtonViewType
        Image_Off
        Image_On
    End Enum

    ''' <summary>
    ''' Slot 0 holds the whole menu picture unlit and slot 1 holds it lit. Lighting a choice copies
    ''' its rectangle from the lit picture onto the screen.
    ''' </summary>
    Private _img(1) As Image
    ''' <summary>Hit rectangle of each choice in PictureBox1's 776 x 468 pixels.</summary>
    Private _rec(3) As Rectangle
    ''' <summary>View strip repainted with LEFT and RIGHT.</summary>
    Private _recView(1) As Rectangle
    ''' <summary>
    ''' Records whether each choice is currently drawn lit. Every slot starts at Image_Off, which
    ''' matches the unlit background, and PictureBox1_Click reads it to find the clicked choice.
    ''' </summary>
    Private _inRec(3) As _ButtonViewType

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf PmotSelect_Load
    End Sub

    Private Sub PmotSelect_Load(ByVal sender As Object, ByVal e As EventArgs)
        My.Application.Log.WriteEntry("PmotSelect_Load", TraceEventType.Start)
        Try
            ' A true setting selects the US resources. Only that branch replaces the help button
            ' images, so the other language keeps the images set on the control.
            If My.Settings.MV_LanguageType Then
                Me.Text = My.Resources.WinTitel_PM_SelectUS
                _img(_ButtonViewType.Image_Off) = My.Resources.PS_BacImageOffUS
                _img(_ButtonViewType.Image_On) = My.Resources.PS_BacImageOnUS
                cmdHelp.OffImage = My.Resources.Help_B_OffUS
                cmdHelp.OnImage = My.Resources.Help_B_OnUS
                cmdHelp.NoEnabledImage = My.Resources.Help_B_NotUS
            Else
                Me.Text = My.Resources.WinTitel_PM_Select
                _img(_ButtonViewType.Image_Off) = My.Resources.PS_BacImageOff
                _img(_ButtonViewType.Image_On) = My.Resources.PS_BacImageOn
            End If
            PictureBox1.BackgroundImage = _img(_ButtonViewType.Image_Off)
            ' The client area takes the unlit image's size, so the hit rectangles, given in image
            ' pixels, line up with the picture.
            Me.ClientSize = _img(_ButtonViewType.Image_Off).Size

            ' Each view strip starts where its choice ends, at 60 + 280 = 340, and has the same
            ' width.
            _rec(_ButtonNameViewType.LEFT) = New Rectangle(40, 60, 330, 280)
            _recView(_ButtonNameViewType.LEFT) = New Rectangle(40, 340, 330, 30)
            _rec(_ButtonNameViewType.RIGHT) = New Rectangle(406, 60, 330, 280)
            _recView(_ButtonNameViewType.RIGHT) = New Rectangle(406, 340, 330, 30)
            _rec(_ButtonNameViewType.BACK) = New Rectangle(40, 395, 200, 50)
            _rec(_ButtonNameViewType.QUIT) = New Rectangle(536, 395, 200, 50)
            My.Application.Log.WriteEntry("PmotSelect_Load", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":PmotSelect_Load")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Lights the choice under the mouse and puts out the others.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' A choice is redrawn only when its state differs from _inRec, so moving within one choice
        ' draws nothing. Drawing goes straight to the screen, and BackgroundImage stays the unlit
        ' picture.
        Using g As Graphics = PictureBox1.CreateGraphics()
            For i As Integer = 0 To _rec.Length - 1
                Dim wButtonImage As _ButtonViewType = _ButtonViewType.Image_Off
                ' For example, the point (100, 200) lies inside LEFT's 40..370 by 60..340 area, so
                ' LEFT lights and the other three are put out.
                If _rec(i).Contains(e.Location) Then wButtonImage = _ButtonViewType.Image_On
                If _inRec(i) <> wButtonImage Then
                    _inRec(i) = wButtonImage
                    ' The same rectangle serves as source and destination, so the lit pixels land
                    ' exactly over their unlit counterparts.
                    g.DrawImage(_img(wButtonImage), _rec(i), _rec(i), GraphicsUnit.Pixel)
                    If i <= _ButtonNameViewType.RIGHT Then
                        g.DrawImage(_img(wButtonImage), _recView(i), _recView(i), GraphicsUnit.Pixel)
                    End If
                End If
            Next
        End Using
    End Sub

    ''' <summary>
    ''' マウスポインターが在る状態でボタンを押したとき発生します。
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        My.Application.Log.WriteEntry("PictureBox1_Click", TraceEventType.Start)
        Try
            ' IndexOf returns -1 when nothing is lit, which matches no case, so a click outside
            ' every choice does nothing. The four rectangles do not overlap, so at most one choice
            ' is lit.
            Select Case Array.IndexOf(_inRec, _ButtonViewType.Image_On)
                Case _ButtonNameViewType.LEFT
                    ' The new form is kept in AppConfig.Instance and shown before this form
                    ' closes.
                    AppConfig.Instance.FrmPmotEasy = New PmotEasy()
                    AppConfig.Instance.FrmPmotEasy.Show()
                    Me.Close()
                Case _ButtonNameViewType.RIGHT
                    AppConfig.Instance.FrmPmotSimulation = New PmotSimulation()
                    AppConfig.Instance.FrmPmotSimulation.Show()
                    Me.Close()
                Case _ButtonNameViewType.BACK
                    AppConfig.Instance.FrmRobotSelect = New RobotSelect()
                    AppConfig.Instance.FrmRobotSelect.Show()
                    Me.Close()
                Case _ButtonNameViewType.QUIT
                    ' QUIT ends the application without closing this form first.
                    Application.Exit()
            End Select
            My.Application.Log.WriteEntry("PictureBox1_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":PictureBox1_Click")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' ヘルプクリック
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' The help file name comes from the resource for the current language and is appended
        ' directly to the startup folder.
        Dim wHelpURL As String = "file://" & System.Windows.Forms.Application.StartupPath & _
            TextUtil.GetMesJP_US(My.Resources.FileHelp, My.Resources.FileHelpUS)
        Help.ShowHelp(Me.cmdHelp, wHelpURL)
    End Sub

End Class

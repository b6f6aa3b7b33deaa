''' <summary>
''' Draws a PictureBox as a two-state check box: the on image while Checked is True and the off
''' image otherwise, replaced by the disabled image while Enabled is False. A non-right click
''' toggles Checked and redraws, reading the button from NowMouseButtons, which MouseDown and
''' MouseUp keep current. Setting Checked from code, resizing and Enabled changes also redraw, and
''' the control stays sized to the off image.
''' </summary>
Public Class PictureBoxCheckBox
    Inherits System.Windows.Forms.PictureBox

    Private _imgOn As Image = My.Resources.Button_No_Image
    Private _imgOff As Image = My.Resources.Button_No_Image
    Private _imgOver As Image
    Private _imgNoEnabled As Image

    Private intImgWidth As Integer
    Private intImgHeight As Integer
    Private Enum ButtonInfo
        Load
        MouseDown
        MouseUp
        Resize
        MouseEnter
        MouseLeave
        NoEnabled
        Checked
        Click
    End Enum

    Private _bolChecked As Boolean = False
    Private _NowMouseButtons As MouseButtons = MouseButtons.None


    Public Property OnImage() As Image
        Get
            Return _imgOn
        End Get
        Set(ByVal value As Image)
            _imgOn = value
        End Set
    End Property
    Public Property OffImage() As Image
        Get
            Return _imgOff
        End Get
        Set(ByVal value As Image)
            _imgOff = value
            ImageResize()
        End Set
    End Property
    Public Property OverImage() As Image
        Get
            Return _imgOver
        End Get
        Set(ByVal value As Image)
            _imgOver = value
        End Set
    End Property
    Public Property NoEnabledImage() As Image
        Get
            Return _imgNoEnabled
        End Get
        Set(ByVal value As Image)
            _imgNoEnabled = value
        End Set
    End Property

    '選擇狀態
    Public Property Checked() As Boolean
        Get
            Return _bolChecked
        End Get
        Set(ByVal value As Boolean)
            _bolChecked = value
            ' Redraws without running the Click handler, so code can set the state without
            ' toggling it.
            DrawImageButton(ButtonInfo.Click)
        End Set
    End Property
    '滑鼠按下的按鈕
    Public ReadOnly Property NowMouseButtons() As MouseButtons
        Get
            Return _NowMouseButtons
        End Get
    End Property

#Region "ImageButtonEvent"
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)

        ImageResize()
        MyBase.OnResize(e)
    End Sub
    Private Sub ImageResize()
        My.Application.Log.WriteEntry("ImageResize", Diagnostics.TraceEventType.Start)

        Try
            DrawImageButton(ButtonInfo.Resize)
            ' Example: with a 20x20 off image, any resize snaps the control back to 20x20.
            Me.Height = _imgOff.Height
            Me.Width = _imgOff.Width

            My.Application.Log.WriteEntry("ImageResize", Diagnostics.TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ImageResize")
            Throw ex
        End Try
    End Sub

    '紀錄滑鼠按下的按鈕
    Private Sub PictureBoxCheckBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        _NowMouseButtons = e.Button
    End Sub
    '紀錄滑鼠按下的按鈕
    Private Sub PictureBoxCheckBox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        _NowMouseButtons = e.Button
    End Sub

    Private Sub PictureBoxCheckBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        ' Click follows MouseDown, so this holds the button of the press; a right click leaves
        ' Checked unchanged.
        If _NowMouseButtons = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        ' Example: Checked False plus a left click gives True and the on image; a second left
        ' click returns False and the off image.
        _bolChecked = Not _bolChecked
        DrawImageButton(ButtonInfo.Click)
    End Sub

    Private Sub PictureBoxCheckBox_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged

        DrawImageButton(ButtonInfo.NoEnabled)
    End Sub

    ''' <summary>
    ''' Ignores its state argument: the picture comes from Checked and Enabled alone, so every
    ''' caller gets the same result.
    ''' </summary>
    Private Sub DrawImageButton(ByVal value As ButtonInfo)
        My.Application.Log.WriteEntry("DrawImageButton", Diagnostics.TraceEventType.Start)

        Try
            If _bolChecked Then
                Me.BackgroundImage = _imgOn
            Else
                Me.BackgroundImage = _imgOff
            End If

            ' The disabled image overrides both checked states; with none set, a disabled box
            ' still shows on or off.
            If Me.Enabled = False And Not IsNothing(_imgNoEnabled) Then
                Me.BackgroundImage = _imgNoEnabled
            End If

            My.Application.Log.WriteEntry("DrawImageButton", Diagnostics.TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawImageButton")
            Throw ex
        End Try
    End Sub
#End Region


End Class

''' <summary>
''' Draws a PictureBox as a button by swapping its BackgroundImage among off, on, hover and disabled
''' images, and keeps the control sized to the off image. Resize, EnabledChanged and mouse events
''' each pass a state to DrawImageButton, which picks the image and then substitutes the disabled
''' image while the inherited Enabled is False and one is set. MouseDown and MouseUp record the
''' button in NowMouseButtons, and right presses leave the picture unchanged. ManualUpData lets a
''' caller force a redraw after changing images.
''' </summary>
Public Class PictureBoxButton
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
    End Enum

    Private _blnNoEnabled As Boolean = False
    ''' <summary>
    ''' Latest button from MouseDown or MouseUp, starting at None; it is set before the right-button
    ''' check so right presses are recorded too.
    ''' </summary>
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
            ' OffImage drives the control's size; the other image setters only store the image,
            ' which takes effect at the next redraw.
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


    Public Property NoEnabled() As Boolean
        Get
            Return _blnNoEnabled
        End Get
        Set(ByVal value As Boolean)
            _blnNoEnabled = value
        End Set
    End Property


    Public ReadOnly Property NowMouseButtons() As MouseButtons
        Get
            Return _NowMouseButtons
        End Get
    End Property


    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)

        ' Snaps the size before MyBase.OnResize raises Resize, so subscribers see the final size;
        ' changing Height or Width inside can re-enter this override once more.
        ImageResize()
        MyBase.OnResize(e)
    End Sub
    Private Sub ImageResize()
        My.Application.Log.WriteEntry("ImageResize", Diagnostics.TraceEventType.Start)

        Try
            DrawImageButton(ButtonInfo.Resize)
            Me.Height = _imgOff.Height
            Me.Width = _imgOff.Width

            My.Application.Log.WriteEntry("ImageResize", Diagnostics.TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ImageResize")
            Throw ex
        End Try
    End Sub

    Private Sub PictureBoxButton_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged

        DrawImageButton(ButtonInfo.NoEnabled)
    End Sub
    Private Sub PictureBoxButton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        _NowMouseButtons = e.Button
        ' Right presses keep the current picture, and the matching check in MouseUp means a right
        ' click never shows the on image.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        DrawImageButton(ButtonInfo.MouseDown)
    End Sub
    Private Sub PictureBoxButton_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter

        DrawImageButton(ButtonInfo.MouseEnter)
    End Sub
    Private Sub PictureBoxButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave

        DrawImageButton(ButtonInfo.MouseLeave)
    End Sub
    Private Sub PictureBoxButton_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        _NowMouseButtons = e.Button
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        DrawImageButton(ButtonInfo.MouseUp)
    End Sub
    Private Sub DrawImageButton(ByVal value As ButtonInfo)
        My.Application.Log.WriteEntry("DrawImageButton", Diagnostics.TraceEventType.Start)

        Try
            Select Case value
                Case ButtonInfo.Load
                    Me.BackgroundImage = _imgOff
                Case ButtonInfo.MouseDown
                    Me.BackgroundImage = _imgOn
                Case ButtonInfo.MouseEnter
                    ' Without a hover image, entering shows the off image, so the look does not
                    ' change.
                    If IsNothing(_imgOver) Then
                        Me.BackgroundImage = _imgOff
                    Else
                        Me.BackgroundImage = _imgOver
                    End If
                Case ButtonInfo.MouseLeave
                    Me.BackgroundImage = _imgOff
                Case ButtonInfo.MouseUp
                    Me.BackgroundImage = _imgOff
                Case ButtonInfo.Resize
                    Me.BackgroundImage = _imgOff
                Case ButtonInfo.NoEnabled
                    Me.BackgroundImage = _imgOff
            End Select
            ' Applied after the state switch so a disabled control shows the disabled image in
            ' every state; without one it keeps the state's picture.
            If Me.Enabled = False And Not IsNothing(_imgNoEnabled) Then
                Me.BackgroundImage = _imgNoEnabled
            End If

            My.Application.Log.WriteEntry("DrawImageButton", Diagnostics.TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawImageButton")
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Redraws as at load, showing the off image or the disabled one, for example after OnImage or
    ''' NoEnabledImage is assigned, since those setters do not redraw.
    ''' </summary>
    Public Sub ManualUpData()
        DrawImageButton(ButtonInfo.Load)
    End Sub
End Class

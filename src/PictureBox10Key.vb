''' <summary>
''' Draws a PictureBox as a button from one of two image sets, the plain set or the set suffixed 1,
''' chosen by ViewType. Resize, EnabledChanged and mouse events all go to DrawImageButton, which
''' hands off to DrawImageButton1 when ViewType is True. Each picks an image for the state and then
''' shows that set's disabled image while the inherited Enabled is False. The control's size always
''' follows OffImage from the plain set, even when the second set is shown, and right presses are
''' drawn like any other press.
''' </summary>
Public Class PictureBox10Key
    Inherits System.Windows.Forms.PictureBox

    ''' <summary>
    ''' On and off images start as the placeholder resource; hover and disabled images start as
    ''' Nothing and fall back as the drawing methods show.
    ''' </summary>
    Private _imgOn As Image = My.Resources.Button_No_Image
    Private _imgOff As Image = My.Resources.Button_No_Image
    Private _imgOver As Image
    Private _imgNoEnabled As Image

    ''' <summary>
    ''' Second image set, used only while ViewType is True.
    ''' </summary>
    Private _imgOn1 As Image = My.Resources.Button_No_Image
    Private _imgOff1 As Image = My.Resources.Button_No_Image
    Private _imgOver1 As Image
    Private _imgNoEnabled1 As Image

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
    Private _bolViewType As Boolean = False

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

            ' Only the plain OffImage resizes the control; OffImage1 is stored without redrawing
            ' or resizing.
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

    Public Property OnImage1() As Image
        Get
            Return _imgOn1
        End Get
        Set(ByVal value As Image)
            _imgOn1 = value
        End Set
    End Property
    Public Property OffImage1() As Image
        Get
            Return _imgOff1
        End Get
        Set(ByVal value As Image)
            ' Stored only; it appears at the next redraw while ViewType is True.
            _imgOff1 = value
        End Set
    End Property
    Public Property OverImage1() As Image
        Get
            Return _imgOver1
        End Get
        Set(ByVal value As Image)
            _imgOver1 = value
        End Set
    End Property
    Public Property NoEnabledImage1() As Image
        Get
            Return _imgNoEnabled1
        End Get
        Set(ByVal value As Image)
            _imgNoEnabled1 = value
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

    Public Property ViewType() As Boolean
        Get
            Return _bolViewType
        End Get
        Set(ByVal value As Boolean)
            ' Stores the choice without redrawing; the switched set appears at the next resize,
            ' Enabled change or mouse event.
            _bolViewType = value

        End Set
    End Property
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)

        ' Snaps the size before MyBase.OnResize raises Resize, so subscribers see the control
        ' already matching the off image.
        ImageResize()
        MyBase.OnResize(e)
    End Sub
    Private Sub ImageResize()
        My.Application.Log.WriteEntry("ImageResize", Diagnostics.TraceEventType.Start)

        Try
            DrawImageButton(ButtonInfo.Resize)
            ' Always the plain off image's size: with ViewType True and an OffImage1 of another
            ' size, the shown image and the control's size can differ.
            Me.Height = _imgOff.Height
            Me.Width = _imgOff.Width

            My.Application.Log.WriteEntry("ImageResize", Diagnostics.TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ImageResize")
            Throw ex
        End Try
    End Sub

    Private Sub PictureBox10Key_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged

        ' Shows the active set's disabled image when Enabled becomes False, and its off image when
        ' Enabled becomes True.
        DrawImageButton(ButtonInfo.NoEnabled)
    End Sub
    Private Sub PictureBox10Key_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        DrawImageButton(ButtonInfo.MouseDown)
    End Sub
    Private Sub PictureBox10Key_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter

        DrawImageButton(ButtonInfo.MouseEnter)
    End Sub
    Private Sub PictureBox10Key_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave

        DrawImageButton(ButtonInfo.MouseLeave)
    End Sub
    Private Sub PictureBox10Key_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp

        DrawImageButton(ButtonInfo.MouseUp)
    End Sub
    Private Sub DrawImageButton(ByVal value As ButtonInfo)
        My.Application.Log.WriteEntry("DrawImageButton", Diagnostics.TraceEventType.Start)

        Try
            ' ViewType True delegates the whole state to DrawImageButton1 and returns, so only
            ' that set's images are used.
            If _bolViewType = True Then
                DrawImageButton1(value)
                Exit Sub
            End If

            Select Case value
                Case ButtonInfo.Load
                    Me.BackgroundImage = _imgOff
                Case ButtonInfo.MouseDown
                    Me.BackgroundImage = _imgOn
                Case ButtonInfo.MouseEnter
                    ' With no hover image, hovering shows the off image, so entering leaves the
                    ' look unchanged.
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

            ' Checked after the state switch so a disabled control shows the disabled image
            ' whatever the state; with no disabled image it keeps the state's picture.
            If Me.Enabled = False And Not IsNothing(_imgNoEnabled) Then
                Me.BackgroundImage = _imgNoEnabled
            End If

            My.Application.Log.WriteEntry("DrawImageButton", Diagnostics.TraceEventType.Stop)
        Catch ex As Exception
            ' Logged with the method name and rethrown to the caller.
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawImageButton")
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors DrawImageButton for the second set: hover falls back to OffImage1 and the disabled
    ''' override uses NoEnabledImage1, so a change to state handling must be made in both methods.
    ''' </summary>
    Private Sub DrawImageButton1(ByVal value As ButtonInfo)
        My.Application.Log.WriteEntry("DrawImageButton1", Diagnostics.TraceEventType.Start)

        Try

            Select Case value
                Case ButtonInfo.Load
                    Me.BackgroundImage = _imgOff1
                Case ButtonInfo.MouseDown
                    Me.BackgroundImage = _imgOn1
                Case ButtonInfo.MouseEnter
                    If IsNothing(_imgOver1) Then
                        Me.BackgroundImage = _imgOff1
                    Else
                        Me.BackgroundImage = _imgOver1
                    End If
                Case ButtonInfo.MouseLeave
                    Me.BackgroundImage = _imgOff1
                Case ButtonInfo.MouseUp
                    Me.BackgroundImage = _imgOff1
                Case ButtonInfo.Resize
                    Me.BackgroundImage = _imgOff1
                Case ButtonInfo.NoEnabled
                    Me.BackgroundImage = _imgOff1
            End Select

            If Me.Enabled = False And Not IsNothing(_imgNoEnabled1) Then
                Me.BackgroundImage = _imgNoEnabled1
            End If

            My.Application.Log.WriteEntry("DrawImageButton1", Diagnostics.TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawImageButton1")
            Throw ex
        End Try
    End Sub
End Class

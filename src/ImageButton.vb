''' <summary>
''' Draws a clickable button on a UserControl by swapping its BackgroundImage among off, on
''' (pressed), hover and disabled images, and keeps the control sized to the off image. Every
''' handler passes a state to DrawImageButton, which picks the image and then lets the disabled
''' image replace it when the NoEnabled flag is set and a disabled image exists. Assigning OffImage
''' or resizing the control runs ImageResize, which redraws and snaps Height and Width back to the
''' off image. The mouse press and release handlers record the button in NowMouseButtons before any
''' early exit, and right presses never change the picture.
''' </summary>
Public Class ImageButton
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The on and off images start as a shared placeholder resource so sizing and drawing have an
    ''' image from the start; the hover and disabled images start as Nothing and are optional.
    ''' </summary>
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

    ''' <summary>
    ''' Disabled flag of this control, separate from the inherited Enabled property; it changes the
    ''' picture and blocks the mouse handlers only when a disabled image is also set.
    ''' </summary>
    Private _blnNoEnabled As Boolean = False
    Private _NowMouseButtons As MouseButtons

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

            ' Setting the off image resizes the control to it, so OffImage decides the control's
            ' size; assigning OnImage or OverImage alone does not redraw.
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
            ' Redraws at once: the disabled image when the flag is True and one is set, otherwise
            ' the off image, so setting False restores the off image.
            DrawImageButton(ButtonInfo.NoEnabled)
        End Set
    End Property
    ''' <summary>
    ''' Holds the button from the latest MouseDown or MouseUp, recorded even when the press is
    ''' ignored, so a caller can tell a right click apart.
    ''' </summary>
    Public ReadOnly Property NowMouseButtons() As MouseButtons
        Get
            Return _NowMouseButtons
        End Get
    End Property
    Private Sub ImageButton_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        My.Application.Log.WriteEntry("ImageButton_Load", Diagnostics.TraceEventType.Start)

        Try
            DrawImageButton(ButtonInfo.Load)
            ' Transparent BackColor lets the parent show through transparent parts of the images.
            Me.BackColor = Color.Transparent
            _NowMouseButtons = MouseButtons.None

            My.Application.Log.WriteEntry("ImageButton_Load", Diagnostics.TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ImageButton_Load")
            Throw ex
        End Try

    End Sub
    Private Sub ImageButton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        My.Application.Log.WriteEntry("ImageButton_MouseDown", Diagnostics.TraceEventType.Start)
        Try
            ' Stored before the early exits so NowMouseButtons reflects every press, including
            ' right and disabled ones.
            _NowMouseButtons = e.Button
            ' While disabled with a disabled image, presses leave the picture alone; with no
            ' disabled image the button reacts normally. Early exits skip the Stop log entry.
            If _blnNoEnabled = True And Not IsNothing(_imgNoEnabled) Then
                Exit Sub
            End If
            ' Right presses do not show the on image, and the matching check in MouseUp keeps
            ' right releases from redrawing too.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Exit Sub
            End If
            DrawImageButton(ButtonInfo.MouseDown)
            My.Application.Log.WriteEntry("ImageButton_MouseDown", Diagnostics.TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ImageButton_MouseDown")
            Throw ex
        End Try
    End Sub
    Private Sub ImageButton_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        My.Application.Log.WriteEntry("ImageButton_MouseUp", Diagnostics.TraceEventType.Start)

        Try
            _NowMouseButtons = e.Button
            If _blnNoEnabled = True And Not IsNothing(_imgNoEnabled) Then
                Exit Sub
            End If
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Exit Sub
            End If
            DrawImageButton(ButtonInfo.MouseUp)
            My.Application.Log.WriteEntry("ImageButton_MouseUp", Diagnostics.TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ImageButton_MouseUp")
            Throw ex
        End Try

    End Sub

    Private Sub ImageButton_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ImageResize()
    End Sub

    Private Sub ImageResize()
        My.Application.Log.WriteEntry("ImageUpdata", Diagnostics.TraceEventType.Start)

        Try
            DrawImageButton(ButtonInfo.Resize)
            ' Example: with an 80x30 off image, setting Width to 200 raises Resize and this line
            ' sets Width back to 80. Changing Height or Width here can raise Resize and re-enter
            ' this method, which then finds the size already matching.
            Me.Height = _imgOff.Height
            Me.Width = _imgOff.Width

            My.Application.Log.WriteEntry("ImageUpdata", Diagnostics.TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ImageUpdata")
            Throw ex
        End Try
    End Sub
    Private Sub ImageButton_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        My.Application.Log.WriteEntry("ImageButton_MouseEnter", Diagnostics.TraceEventType.Start)

        Try
            If _blnNoEnabled = True And Not IsNothing(_imgNoEnabled) Then
                Exit Sub
            End If
            ' DrawImageButton assigns _imgOver with no fallback, so without a hover image enter
            ' and leave are ignored and the current picture stays.
            If IsNothing(_imgOver) Then
                Exit Sub
            End If
            DrawImageButton(ButtonInfo.MouseEnter)
            My.Application.Log.WriteEntry("ImageButton_MouseEnter", Diagnostics.TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ImageButton_MouseEnter")
            Throw ex
        End Try
    End Sub
    Private Sub ImageButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        My.Application.Log.WriteEntry("ImageButton_MouseLeave", Diagnostics.TraceEventType.Start)
        Try
            If _blnNoEnabled = True And Not IsNothing(_imgNoEnabled) Then
                Exit Sub
            End If
            If IsNothing(_imgOver) Then
                Exit Sub
            End If
            DrawImageButton(ButtonInfo.MouseLeave)
            My.Application.Log.WriteEntry("ImageButton_MouseLeave", Diagnostics.TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ImageButton_MouseLeave")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Two steps: the Select Case picks the image for the state, then the disabled check replaces
    ''' it, so the disabled image wins for every state, including the Resize redraw.
    ''' </summary>
    Private Sub DrawImageButton(ByVal value As ButtonInfo)
        Select Case value
            Case ButtonInfo.Load
                Me.BackgroundImage = _imgOff
            Case ButtonInfo.MouseDown
                Me.BackgroundImage = _imgOn
            Case ButtonInfo.MouseEnter
                Me.BackgroundImage = _imgOver
            Case ButtonInfo.MouseLeave
                Me.BackgroundImage = _imgOff
            Case ButtonInfo.MouseUp
                Me.BackgroundImage = _imgOff
            Case ButtonInfo.Resize
                Me.BackgroundImage = _imgOff
            Case ButtonInfo.NoEnabled
                Me.BackgroundImage = _imgOff
        End Select
        If _blnNoEnabled = True And Not IsNothing(_imgNoEnabled) Then
            Me.BackgroundImage = _imgNoEnabled
        End If
    End Sub

End Class

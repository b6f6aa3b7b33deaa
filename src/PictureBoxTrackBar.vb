''' <summary>
''' Acts as a horizontal slider drawn as a partly revealed image: only the left _intPoint pixels of
''' BarImage are painted, stretched to the control's height. Two states are kept in step. The Value
''' setter turns a value into the fill width _intPoint. Mouse presses, drags and releases set
''' _intPoint from the cursor, and setValue turns it back into _intValue. Each change calls Refresh,
''' whose Paint handler redraws through DrawBar.
''' </summary>
Public Class PictureBoxTrackBar
    Inherits PictureBox

    Private _imgBar As Image = My.Resources.TrackBar16_01
    Private intImgWidth As Integer
    Private intImgHeight As Integer

    Private _intMin As Integer = 0
    Private _intMax As Integer = 10
    Private _intValue As Integer = 5
    ''' <summary>
    ''' Width in pixels of the painted part of the bar; setValue derives _intValue from it.
    ''' </summary>
    Private _intPoint As Integer = 0


    Public Property BarImage() As Image
        Get
            Return _imgBar
        End Get
        Set(ByVal Value As Image)
            _imgBar = Value
        End Set
    End Property


    Public Property Min() As Integer
        Get
            Return _intMin
        End Get
        Set(ByVal Value As Integer)
            ' A Min that is not below Max is ignored, which keeps Min under Max; the fill and
            ' Value are not recomputed here.
            If _intMax > Value Then _intMin = Value
            Refresh()
        End Set
    End Property

    Public Property Max() As Integer
        Get
            Return _intMax
        End Get
        Set(ByVal Value As Integer)
            If _intMin < Value Then _intMax = Value
            Refresh()
        End Set
    End Property

    Public Property Value() As Integer
        Get
            Return _intValue
        End Get
        Set(ByVal Value As Integer)
            ' Min resets Value to Min and the fill to zero.
            If Value = _intMin Then
                _intPoint = 0
                _intValue = _intMin
            ElseIf _intMin <= Value And _intMax >= Value Then
                _intValue = Value
                ' Example: Width 200, Min 0, Max 10, Value 3 gives 200 * 3 / 10 = 60 pixels.
                _intPoint = CInt(Width * (Value - _intMin) / (_intMax - _intMin))
            ElseIf _intMax < Value Then
                _intPoint = Width
                _intValue = _intMax
            Else
                _intPoint = 0
                _intValue = _intMin
            End If
            Refresh()
        End Set
    End Property

    Private Sub setValue()
        ' Inverse of the Value setter's mapping. Example: point 100, Width 200, Min 0, Max 10
        ' gives 5. CInt rounds to the nearest whole number.
        _intValue = _intMin + CInt((_intMax - _intMin) * _intPoint / Width)
    End Sub

    Private Sub PictureBoxTrackBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        _blnMouseDown = True
        _intPoint = e.X
        setValue()
        Refresh()
    End Sub
    Private _blnMouseDown As Boolean = False
    Private Sub PictureBoxTrackBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' While dragging, positions left or right of the control are ignored, so the fill stays
        ' where it was.
        If _blnMouseDown And e.X >= 0 And e.X <= Width Then
            _intPoint = e.X
            setValue()
            Refresh()
        End If
    End Sub

    Private Sub PictureBoxTrackBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        _blnMouseDown = False
        ' Clamping the release point to 0..Width keeps the final value within Min and Max.
        If e.X > Width Then
            _intPoint = Width
        ElseIf e.X < 0 Then
            _intPoint = 0
        Else
            _intPoint = e.X
        End If
        setValue()
        Refresh()
    End Sub

    Private Sub PictureBoxTrackBar_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        DrawBar(e.Graphics)
    End Sub

    Private Enum ButtonInfo As Integer
        Load = 0
        MouseDown = 1
        MouseUp = 2
        Resize = 3
        MouseEnter = 4
        MouseLeave = 5
        NoEnabled = 6
    End Enum

    Private Sub DrawBar(ByVal g As Graphics)
        g.Clear(BackColor)
        ' The source strip is as wide as the destination, so the image is cut rather than squeezed
        ' horizontally and is only stretched to the control's height.
        g.DrawImage(_imgBar, New Rectangle(0, 0, _intPoint, Height), New Rectangle(0, 0, _intPoint, _imgBar.Height), GraphicsUnit.Pixel)
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Shows a time given in milliseconds as seconds with one decimal, right-aligned, in number glyphs
''' drawn through CounterView.
''' </summary>
Public Class Counter
    Inherits UserControl

    ''' <summary>
    ''' Picks the glyph bitmap in OnPaint. Only P16 switches to Numbers16Kuro; any other value keeps
    ''' Numbers12Kuro.
    ''' </summary>
    Public Enum NumberSize As Integer
        P12
        P16
    End Enum

    Private _NumberFontSize As NumberSize = NumberSize.P12
    Private _intSecond As Integer

    Public Property NumberFontSize() As NumberSize
        Get
            Return _NumberFontSize
        End Get
        Set(ByVal value As NumberSize)
            _NumberFontSize = value
            ' The setters only store the value and invalidate. OnPaint rereads both fields on each
            ' repaint, so a change shows on the next paint.
            Invalidate()
        End Set
    End Property

    ''' <summary>Milliseconds.</summary>
    Public Property Second() As Integer
        Get
            Return _intSecond
        End Get
        Set(ByVal value As Integer)
            _intSecond = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim img As Image = My.Resources.Numbers12Kuro
        If _NumberFontSize = NumberSize.P16 Then img = My.Resources.Numbers16Kuro
        ' A new CounterView is built on every paint, so switching NumberFontSize needs no other
        ' state change.
        Dim view As New CounterView(img, 1)
        view.ZeroView = True
        view.setCount(e.Graphics, New Point(Width, Height), _intSecond, CounterView.CounterAlign.Right)
    End Sub

End Class

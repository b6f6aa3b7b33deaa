' Draws an integer as a row of glyphs cut from one number-strip image, whose width is split into
' 13 equal cells: cell n holds digit n and cell 10 the decimal point. setCount turns the value
' into a string, places the decimal point by _intKetaIka, drops trailing digits, aligns the row on
' a point and hands each cell to DrawImageFont. A separate infinity image, when set and enabled,
' replaces a value that renders as a lone 0.
Imports System.Drawing

Public Class CounterView


    Private _imgNumber As Image
    Private _intCounterWidth As Integer
    Private _intCounterHeight As Integer
    ''' <summary>
    ''' Width of one glyph cell; zero when no strip image was given.
    ''' </summary>
    Private _intCounterWidth1 As Integer

#Region "10/16 追加"
    ''' <summary>
    ''' Count of fractional digits shown. The value is read as thousandths, so 3 minus this count
    ''' trailing digits are dropped; setCount expects it to be at most 3.
    ''' </summary>
    Private _intKetaIka As Integer = 1
#End Region
    ''' <summary>
    ''' When set, a value of 0 is drawn instead of skipped: it shows as 0.0 with one fractional
    ''' digit, or 0 with none.
    ''' </summary>
    Private _ZeroView As Boolean

#Region "10/21 追加"
    Private _imgInfinity As Image
#End Region
    Private _InfinityView As Boolean

#Region "プロパティ設定"
    Public Property ZeroView() As Boolean
        Get
            Return _ZeroView
        End Get
        Set(ByVal value As Boolean)
            _ZeroView = value
        End Set
    End Property
    
    Public Property InfinityImage() As Image
        Get
            Return _imgInfinity
        End Get
        Set(ByVal value As Image)
            _imgInfinity = value
        End Set
    End Property
    
    Public Property InfinityView() As Boolean
        Get
            Return _InfinityView
        End Get
        Set(ByVal value As Boolean)
            _InfinityView = value
        End Set
    End Property
#End Region

#Region "コンストラクタ"
    Public Sub New(ByVal img As Image, ByVal ketaIka As Integer)
        Dim sTrace As String = "New"
        My.Application.Log.WriteEntry(sTrace, TraceEventType.Start)
        Try
            _imgNumber = img
            _intKetaIka = ketaIka
            _ZeroView = False
            _InfinityView = False

            If IsNothing(_imgNumber) = False Then
                _intCounterWidth = _imgNumber.Width
                _intCounterHeight = _imgNumber.Height
                ' Int truncates: a 263 px wide strip gives 20 px cells and leaves the last 3 px
                ' unused.
                _intCounterWidth1 = Int(_intCounterWidth / 13)
            End If

            My.Application.Log.WriteEntry(sTrace, TraceEventType.Stop)

        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":" & sTrace)
            Throw ex
        End Try
    End Sub
#End Region

#Region "表示位置列挙体"
    Public Enum CounterAlign As Integer
        Left
        Center
        Right
    End Enum
#End Region

#Region "メソッドsetCount"
    ''' <summary>
    ''' The Y of ViewPoint is the bottom edge of the glyphs. Left puts the first glyph's left edge on
    ''' ViewPoint, Right puts the last glyph's right edge there, and Center centers the string on it.
    ''' </summary>
    Public Sub setCount(ByVal g As Graphics, ByVal ViewPoint As Point, ByVal value As Integer, ByVal ViewAlign As CounterAlign)

        Dim sTrace As String = "setCount"
        My.Application.Log.WriteEntry(sTrace, TraceEventType.Start)

        Try

            Dim NumberStrings As String
            NumberStrings = CStr(value)

            '0表示
            If (_ZeroView = True) And (NumberStrings = "0") Then
                NumberStrings = "0000"
            End If

            Dim CounterCount As Integer
            ' Glyphs left after the trailing trim, before any decimal point is added. With
            ' _intKetaIka 1, 12345 gives 5 - 2 = 3; with 0, 500 gives 0, so nothing is drawn.
            CounterCount = NumberStrings.Length - (3 - _intKetaIka)
            If CounterCount <= 0 Then Return

#Region "桁数 - 2= 小数 0移動が無限表示になる為　任意に設定"
            ' Values below one are padded to three fractional digits behind a leading "0.". With
            ' one decimal digit, 500 becomes "0.500" and is then trimmed to "0.5"; with two, 50
            ' becomes "0.050" and then "0.05".
            If (CounterCount - _intKetaIka) <= 0 Then
                CounterCount = _intKetaIka + 2
                NumberStrings = "0." & NumberStrings.PadLeft(3, "0"c)
            Else
                ' Splits off the last three digits as the fraction, so 12345 becomes 12.345 and
                ' the count grows by one for the point; the trim below then keeps 12.3. With no
                ' fractional digits no point is inserted, and 12345 trims to 12.
                If _intKetaIka > 0 Then
                    Dim strBun1 As String
                    Dim strBun2 As String
                    strBun1 = NumberStrings.Substring(NumberStrings.Length - 3)
                    strBun2 = NumberStrings.Substring(0, NumberStrings.Length - 3)

                    CounterCount = CounterCount + 1
                    NumberStrings = strBun2 & "." & strBun1
                End If
            End If

            '0.001 桁数合わせ 3桁までの数なら消す
            NumberStrings = NumberStrings.Substring(0, NumberStrings.Length - (3 - _intKetaIka))

#End Region

#Region "サイズ計算(ImageFont使用)"
            Dim lngWidthBase As Integer
            ' Half the row width, used only by Center; with 20 px cells and four glyphs it is 40,
            ' so the row spans -40 to 40 around ViewPoint.
            lngWidthBase = CounterCount * _intCounterWidth1 / 2
#End Region

            Dim LengthRoup As Integer
            Dim ViewX As Integer

#Region "無限表示"
            ' Applies when the trimmed string is exactly 0, such as value 0 with ZeroView and no
            ' fractional digits; the image then replaces the digits entirely.
            If (_InfinityView = True) AndAlso (Not (IsNothing(_imgInfinity)) And (NumberStrings = "0")) Then
                lngWidthBase = _imgInfinity.Width

                Select Case ViewAlign
                    Case CounterAlign.Center
                        ViewX = -CInt(_imgInfinity.Width / 2)
                    Case CounterAlign.Left
                        ViewX = 0
                    Case CounterAlign.Right
                        ViewX = -_imgInfinity.Width
                    Case Else
                        ViewX = -_imgInfinity.Width
                End Select

                ' Like the digits, the image sits above ViewPoint.
                Dim rectFrame As New Rectangle(ViewX, -_imgInfinity.Height, _imgInfinity.Width, _imgInfinity.Height)
                rectFrame.Offset(ViewPoint.X, ViewPoint.Y)
                DrawImageFont(g, rectFrame, 0, True)
                Return
            End If
#End Region

#Region "for文"
            ' Runs from the last glyph to the first; each glyph's x depends only on its position,
            ' so the order does not change the result.
            For LengthRoup = CounterCount To 1 Step -1

                Select Case ViewAlign
                    Case CounterAlign.Center
                        ViewX = _intCounterWidth1 * (LengthRoup - 1) - lngWidthBase
                    Case CounterAlign.Left
                        ViewX = (_intCounterWidth1 * (LengthRoup - 1))
                    Case CounterAlign.Right
                        ' Right puts glyph n of 4 at -w*(5-n): with 20 px cells the first starts
                        ' at -80 and the last at -20.
                        ViewX = (-_intCounterWidth1) * (CounterCount - LengthRoup + 1)
                    Case Else
                        ViewX = (-_intCounterWidth1) * (CounterCount - LengthRoup + 1)
                End Select

                Dim rectFrame As New Rectangle(ViewX, -_intCounterHeight, _intCounterWidth1, _intCounterHeight)
                rectFrame.Offset(ViewPoint.X, ViewPoint.Y)

                Dim str As String
                str = NumberStrings.Substring(LengthRoup - 1, 1)

                ' The point uses cell 10 of the strip; every other character is parsed as a digit
                ' and picks its own cell.
                If str = "." Then
                    DrawImageFont(g, rectFrame, 10, False)
                Else
                    DrawImageFont(g, rectFrame, CInt(str), False)
                End If

            Next
#End Region

            My.Application.Log.WriteEntry(sTrace, TraceEventType.Stop)

        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":" & sTrace)
            Throw ex
        End Try

    End Sub
#End Region

#Region "ImageFont"
    ''' <summary>
    ''' Copies one source rectangle onto viewRect, scaling if the sizes differ: the whole infinity
    ''' image when the flag is set, otherwise cell intIndex of the number strip. Failures are logged
    ''' and rethrown.
    ''' </summary>
    Private Sub DrawImageFont(ByVal g As Graphics, ByVal viewRect As Rectangle, ByVal intIndex As Integer, ByVal InfinityView As Boolean)
        Dim sTrace As String = "DrawImageFont"
        My.Application.Log.WriteEntry(sTrace, TraceEventType.Start)

        Try
            Dim rctImage As Rectangle
            If (InfinityView = True) Then
                rctImage = New Rectangle(0, 0, _imgInfinity.Width, _imgInfinity.Height)
                g.DrawImage(_imgInfinity, viewRect, rctImage, GraphicsUnit.Pixel)
            Else
                rctImage = New Rectangle(_intCounterWidth1 * intIndex, 0, _intCounterWidth1, _intCounterHeight)
                g.DrawImage(_imgNumber, viewRect, rctImage, GraphicsUnit.Pixel)
            End If

            My.Application.Log.WriteEntry(sTrace, TraceEventType.Stop)

        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":" & sTrace)
            Throw ex
        End Try
    End Sub
#End Region

End Class

' A PictureBox that draws a grid field with a ring of fall cells around it, lets the user paint
' floor lines and walls or place a robot with the mouse, and simulates the robot's moves from
' two-character command codes. The robot's position is kept in field units, 100 per cell, and its
' outline, sensor and wheel points are turned into pixels as value × GridSize / 100 + GridSize, so
' one extra cell on each side holds the ring. MovePmot and the property setters change the
' position or heading and then call MyRefresh, which rebuilds those points through PmotRotate,
' updates the sticky disqualification state and repaints. GetSensor tests the same cached points
' against _FloorType, so it answers for the state left by the last MyRefresh. GetWallInfo and
' SetWallInfo write and read _FloorType as comma-separated rows of the cell kinds' numeric values.
Partial Public Class PmotSimulationArea
    Inherits System.Windows.Forms.PictureBox

    ''' <summary>
    ''' The robot geometry converts field units to pixels with the factor _intGridSize / 100, so the
    ''' default 15 gives 0.15 pixel per unit.
    ''' </summary>
    Private _intGridSize As Integer         'ﾏｽ目も大きさ[pixel]
    ''' <summary>
    ''' Field cells across and down; the cell array and the drawing area add one ring cell on each
    ''' side, so 29 × 18 becomes 31 × 20 cells.
    ''' </summary>
    Private _GridSu As Point                '広さ[ﾏｽ]
    ''' <summary>
    ''' Set by ImageResize to the field plus its ring, starting at the control's origin.
    ''' </summary>
    Private _AreaRect As Rectangle          '描画エリア[pixel]
    ''' <summary>
    ''' Measured from the field's top-left corner, not the control's: pixel = value × _intGridSize /
    ''' 100 + _intGridSize. MouseClick sets it, and MovePmotAdvances and MovePmotRotateW move it.
    ''' </summary>
    Private _CenterPoint As PointF           'ﾛﾎﾞｯﾄの中心座標(1[ﾏｽ] = 100)
    Private _PmotSize As SizeF      'ﾛﾎﾞｯﾄの外形(1[ﾏｽ] = 100)
    Private _UnderSensor As SizeF   'ﾛﾎﾞｯﾄの下向きセンサー範囲（縦,横（(1[ﾏｽ] = 100)）
    Private _ForwardSensor As Double 'ﾛﾎﾞｯﾄの前方向センサー範囲（(1[ﾏｽ] = 100)）
    Private _WheelSize As SizeF     'ﾛﾎﾞｯﾄの車輪外形(1[ﾏｽ] = 100)
    ''' <summary>
    ''' Angles grow clockwise on screen because Y grows downward, so 90 points down. Turns add to it
    ''' without wrapping it back into 0 to 359.
    ''' </summary>
    Private _Houkou As Double       '方向(0-359、０度は東)
    ''' <summary>
    ''' Set to -1 at construction and at placement, where it differs from the heading then in force,
    ''' so the next DrawPmot rebuilds the rotated picture.
    ''' </summary>
    Private _HoukouOld As Double    '方向（前回の_Houkou）
    ''' <summary>
    ''' Eight pixel points, 45° apart on a circle of radius _PmotSize.Width / 2, built by
    ''' PmotRotate1 and tested against Wall cells by MyRefresh.
    ''' </summary>
    Private _PmotBase As PointF()       'ﾛﾎﾞｯﾄ外形座標
    Private _PmotBaseC As PointF()      'ﾛﾎﾞｯﾄ外形座標
    ''' <summary>
    ''' Two pixel points at the ends of the axle, rebuilt by PmotRotate2 or PmotRotate4; MyRefresh
    ''' tests the cell under each for a fall.
    ''' </summary>
    Private _PmotWheel As PointF()      'ﾛﾎﾞｯﾄの車輪座標
    ''' <summary>
    ''' Four pixel corners of the floor-sensor square; corner n lies at heading + 45 + 90n degrees,
    ''' which GetSensor relies on to pick a cliff sensor.
    ''' </summary>
    Private _PmotSensor As PointF()     'ﾛﾎﾞｯﾄの下向きセンサー範囲
    ''' <summary>
    ''' Three pixel points along a ray 11° to the left of the heading, farthest first; PmotFSensor
    ''' builds them and GetSensor tests their cells for walls.
    ''' </summary>
    Private _PmotFL As PointF()         'ﾛﾎﾞｯﾄの前センサーLeft
    ''' <summary>
    ''' The same three points on the ray 11° to the right of the heading.
    ''' </summary>
    Private _PmotFR As PointF()         'ﾛﾎﾞｯﾄの前センサーRight
    ''' <summary>
    ''' Only MyRefresh raises it, to Floor or Wall, and nothing in this class sets it back to Non,
    ''' so it stays set until the PmotDeath setter changes it.
    ''' </summary>
    Private _Death As _DeathID          '失格状態
    Private _dx As Double               '小数点移動量
    Private _dy As Double               '小数点移動量
    ''' <summary>
    ''' Rotated copy of the robot resource made by MovePmotRotateImg; held here and disposed before
    ''' each replacement.
    ''' </summary>
    Private _img As Image               'ロボット画像（回転による）
    Private _PmotHaiti As Boolean       'trueならロボットの配置設定中、flaseは通常動作
    ''' <summary>
    ''' Pointer position in control pixels, tracked by MouseMove while placing; DrawPmotHaiti
    ''' centres the preview rectangle on it.
    ''' </summary>
    Private _PmotHaitiP As Point        'trueならロボットの配置設定中、ロボットへの中心座標
    Private _PmotHaitiRec As Rectangle  'trueならロボットの配置設定中、ロボットへの四角
    ''' <summary>
    ''' Floor edit mode: a left drag paints FloorPaint cells and a right drag clears them to Non. If
    ''' Wall is also set, floor mode wins because MouseMove tests it first.
    ''' </summary>
    Private _Floor As Boolean           '床設定        
    ''' <summary>
    ''' Wall edit mode: a left drag places Wall cells and a right drag clears them to Non.
    ''' </summary>
    Private _Wall As Boolean            '床設定
    ''' <summary>
    ''' Indexed (column, row), with ring cells at index 0 and at _GridSu + 1; initFloorType fills
    ''' the ring with Floor and the field with Non.
    ''' </summary>
    Private _FloorType As _FloorID(,)   '床の設定,壁の設定
    ''' <summary>
    ''' Turns on the red outline, sensor and front-ray guides and the black axle line in DrawPmot.
    ''' </summary>
    Private _PmotGide As Boolean        'trueならロボットのガイドをON
    Private _PmotImg As Boolean         'trueならロボットの画像のを表示
    ''' <summary>
    ''' Divisor on _UnderSensor.Width giving the wheel offset from the centre: 100 / 2 = 50 units.
    ''' </summary>
    Private _Wheel_d As Double          'ﾛﾎﾞｯﾄの車輪の中心は大きさに対する係数
    ''' <summary>
    ''' Multiplier on the floor-sensor square's size in PmotRotate2 and PmotRotate4; 1 keeps it at
    ''' one cell.
    ''' </summary>
    Private _UnderSensor_d As Double    'ﾛﾎﾞｯﾄの下向きセンサーの中心の大きさに対する係数
    ''' <summary>
    ''' Last cell a drag passed over, so each cell is changed once per visit; MouseClick resets it
    ''' to (-1, -1) so a click always edits.
    ''' </summary>
    Private _MouseMoveP As Point        'MouseMoveごとの座標(1マスごと)
    ''' <summary>
    ''' Set by each mouse edit of a cell; only the Dirty setter clears it.
    ''' </summary>
    Private _bolDirty As Boolean        'true:床,壁の変更あり
    ''' <summary>
    ''' Disqualification causes; MyRefresh assigns only Floor or Wall.
    ''' </summary>
    Public Enum _DeathID
        Non
        Floor
        Wall
        FloorPaint
    End Enum

    ''' <summary>
    ''' Cell kinds. Their numeric values 0 to 3 are what GetWallInfo writes and SetWallInfo accepts,
    ''' so reordering them changes the saved format. Floor is what initFloorType puts in the ring
    ''' and what a wheel must not stand on; Non is an empty field cell.
    ''' </summary>
    Private Enum _FloorID
        Non
        Floor
        Wall
        FloorPaint
    End Enum

    '-------------------------------------------------------------------------------
    '   機能:	コンストラクタ（配列、ロボットの大きさ、既定のﾏｽ目、イベント）
    '   引数:   None
    ' 戻り値:	None
    '-------------------------------------------------------------------------------
    Public Sub New()
        MyBase.New()
        ' 1[ﾏｽ] = 100. The outline is 1.5 cells, the width the robot picture is drawn at; the
        ' floor sensors are a 1-cell square, the wheels half a cell either side of the centre.
        _PmotSize = New SizeF(150, 150)
        _UnderSensor = New SizeF(100, 100)
        _UnderSensor_d = 1
        _Wheel_d = 2
        _WheelSize = New SizeF(100, 30)
        ' The front rays reach this far beyond the outline's half height, so their far point lies
        ' 75 + 100 = 175 units from the centre.
        _ForwardSensor = 100
        ' -1 differs from the starting heading of 0, so the first DrawPmot builds the rotated
        ' picture.
        _HoukouOld = -1
        ' Upper bounds give 8 outline points, 4 sensor corners, 2 wheel points and 3 points per
        ' front ray; the drawing and sensor loops take their counts from these lengths.
        ReDim _PmotBase(7)
        ReDim _PmotSensor(3)
        ReDim _PmotWheel(1)
        ReDim _PmotFL(2)
        ReDim _PmotFR(2)
        ' The designer sets CenterPoint before GridSize, so a grid must exist already.
        _intGridSize = 15
        _GridSu = New Point(29, 18)
        ' Upper bounds of _GridSu + 1 give indexes 0 to _GridSu + 1, the field plus one ring cell
        ' per side: 31 × 20 for the default field.
        ReDim _FloorType(_GridSu.X + 1, _GridSu.Y + 1)
        initFloorType()
        ' Paint draws; MouseClick places the robot or edits a cell; MouseMove tracks the placement
        ' preview or edits cells during a drag.
        AddHandler Me.Paint, AddressOf PmotSimulationArea_Paint
        AddHandler Me.MouseClick, AddressOf PmotSimulationArea_MouseClick
        AddHandler Me.MouseMove, AddressOf PmotSimulationArea_MouseMove
    End Sub

    'ﾏｽの大きさ[pixel]
    Public Property GridSize() As Integer
        Get
            Return _intGridSize
        End Get
        Set(ByVal value As Integer)
            _intGridSize = value
            ' Resizes the drawing area and the control to match; the cached robot points keep
            ' their old pixel values until the next MyRefresh.
            ImageResize()
        End Set
    End Property

    '床の設定,壁の設定
    Public ReadOnly Property FloorTypeSu() As Point
        Get
            ' The array's lengths including the ring, e.g. 31 × 20 for a 29 × 18 field.
            Return New Point(_FloorType.GetLength(0), _FloorType.GetLength(1))
        End Get
    End Property

    '広さ[ﾏｽ]
    Public Property GridSu() As Point
        Get
            Return _GridSu
        End Get
        Set(ByVal value As Point)
            _GridSu = value
            ' Resets every cell to the ring-and-empty-field layout, so painted lines and walls are
            ' lost.
            initFloorType()
            ImageResize()
        End Set
    End Property

    '方向(0-359、０度は東)
    Public Property Houkou() As Double
        Get
            Return _Houkou
        End Get
        Set(ByVal value As Double)
            _Houkou = value
            ' MyRefresh rebuilds all geometry for the new heading, updates the disqualification
            ' state and repaints.
            MyRefresh()
        End Set
    End Property

    'ロボットの座標
    Public Property CenterPoint() As PointF
        Get
            Return _CenterPoint
        End Get
        Set(ByVal value As PointF)
            _CenterPoint = value

            ' The same full recompute as the heading setter; moving the centre does not reset
            ' PmotDeath.
            MyRefresh()
        End Set
    End Property

    '失格状態
    Public Property PmotDeath() As _DeathID
        Get
            Return _Death
        End Get
        Set(ByVal value As _DeathID)
            _Death = value
        End Set
    End Property

    'ロボットの配置設定
    Public Property Haiti() As Boolean
        Get
            Return _PmotHaiti
        End Get
        Set(ByVal value As Boolean)
            _PmotHaiti = value
            ' Only a repaint: DrawPaint shows the placement preview while this is set, and
            ' MouseClick clears it when the robot is placed.
            Me.Refresh()
        End Set
    End Property

    '床の設定,壁の設定
    Public Property Floor() As Boolean
        Get
            Return _Floor
        End Get
        Set(ByVal value As Boolean)
            _Floor = value
        End Set
    End Property

    '床の設定,壁の設定
    Public Property Wall() As Boolean
        Get
            Return _Wall
        End Get
        Set(ByVal value As Boolean)
            _Wall = value
        End Set
    End Property

    'ロボットのガイドをON
    Public Property PmotGide() As Boolean
        Get
            Return _PmotGide
        End Get
        Set(ByVal value As Boolean)
            _PmotGide = value
            ' Goes through MyRefresh so the guide points are current when they are drawn.
            MyRefresh()
        End Set
    End Property

    'ロボットの画像のを表示
    Public Property PmotImg() As Boolean
        Get
            Return _PmotImg
        End Get
        Set(ByVal value As Boolean)
            _PmotImg = value
            MyRefresh()
        End Set
    End Property

    'true:床,壁の変更あり
    Public Property Dirty() As Boolean
        Get
            Return _bolDirty
        End Get
        Set(ByVal value As Boolean)
            _bolDirty = value
        End Set
    End Property
    '-------------------------------------------------------------------------------
    '   機能:床,壁の初期化
    '   引数:なし
    ' 戻り値:なし
    '   備考:なし
    '-------------------------------------------------------------------------------
    Private Sub initFloorType()
        My.Application.Log.WriteEntry("initFloorType", TraceEventType.Start)

        Dim i, j As Integer

        Try
            ' Writes Floor into every cell first, then Non into field cells 1 to _GridSu, leaving
            ' Floor only in the ring; with a 29 × 18 field, rows 0 and 19 and columns 0 and 30
            ' stay Floor.
            For i = 0 To _FloorType.GetLength(0) - 1
                For j = 0 To _FloorType.GetLength(1) - 1
                    _FloorType(i, j) = _FloorID.Floor
                Next
            Next
            ' These bounds come from _GridSu rather than the array lengths, so the array must be
            ' at least _GridSu + 2 long in each dimension.
            For i = 1 To _GridSu.X
                For j = 1 To _GridSu.Y
                    _FloorType(i, j) = _FloorID.Non
                Next
            Next
            My.Application.Log.WriteEntry("initFloorType", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":initFloorType")
            Throw ex
        End Try
    End Sub

    '-------------------------------------------------------------------------------
    '   機能:ペイントイベント処理
    '   引数:objsender:イベント発生オブジェクト,e:PaintEventsArgs
    ' 戻り値:なし
    '   備考:なし
    '-------------------------------------------------------------------------------
    Private Sub PmotSimulationArea_Paint(sender As Object, e As PaintEventArgs)
        DrawPaint(e.Graphics)
    End Sub

    '-------------------------------------------------------------------------------
    '   機能:	ロボットの動作を描画する
    '   引数:   g      Graphicsオブジェクト
    ' 戻り値:	なし
    '   備考	なし
    '-------------------------------------------------------------------------------
    Private Sub DrawPaint(g As Graphics)
        '配置設定
        If _PmotHaiti Then
            ' Placement mode shows only the background and the preview rectangle; the robot is
            ' hidden until it is placed.
            DrawPaintBack(g)            '背景を描く
            DrawPmotHaiti(g)            '配置の描画
            Exit Sub
        End If

        '背景を描く
        DrawPaintBack(g)
        ' A centre of (-1, -1) marks no robot, and only the background is drawn.
        If _CenterPoint.X = -1 And _CenterPoint.Y = -1 Then Exit Sub

        DrawPmot(g)
    End Sub

    '-------------------------------------------------------------------------------
    '   機能:	コントロールの大きさが変わったときに「ペイント」イベントを発生する
    '   引数:   e   EventArgsオブジェクト
    ' 戻り値:	なし
    '   備考	なし
    '-------------------------------------------------------------------------------
    Protected Overrides Sub OnResize(e As System.EventArgs)
        ' Recomputing the area sets Me.Size back to the grid's size, so while _intGridSize is
        ' positive the control's size follows the grid rather than the layout.
        ImageResize()

        MyBase.OnResize(e)
    End Sub

    '-------------------------------------------------------------------------------
    '   機能:	描画エリアをフィールドと外周1ﾏｽの大きさにして再描画する
    '   引数:   None
    ' 戻り値:	None
    '-------------------------------------------------------------------------------
    Private Sub ImageResize()
        ' Field plus a one-cell ring on each side: 29 × 18 cells of 15 pixels give 31 × 15 = 465
        ' by 20 × 15 = 300 pixels.
        _AreaRect = New Rectangle(0, 0, (_GridSu.X + 2) * _intGridSize, (_GridSu.Y + 2) * _intGridSize)
        ' The control takes the field's size; the same size raises no further resize.
        If _intGridSize > 0 Then Me.Size = _AreaRect.Size
        Me.Invalidate()
    End Sub

    '-------------------------------------------------------------------------------
    '   機能:メタルの動作
    '   引数:   None
    ' 戻り値:	None
    '   備考	なし
    '-------------------------------------------------------------------------------
    Private Sub PmotSimulationArea_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        'エリアのチェック
        If e.X < 1 Or e.X >= Me.Width Then Exit Sub
        If e.Y < 0 Or e.Y >= Me.Height Then Exit Sub

        'ロボットの配置設定モードのとき
        If _PmotHaiti = True Then
            ' Placement ends on the first click, and the click's pixel becomes the robot's centre.
            _PmotHaiti = False
            ' Converts pixels to field units after removing the ring's width: with GridSize 15, a
            ' click at (90, 60) gives d ≈ 6.67 and a centre of (75 × 6.67, 45 × 6.67) = (500,
            ' 300).
            Dim d As Double = 100 / _intGridSize
            _CenterPoint.X = (e.X - _intGridSize) * d
            _CenterPoint.Y = (e.Y - _intGridSize) * d
            ' A placed robot faces east; _HoukouOld = -1 makes DrawPmot rebuild the picture for
            ' heading 0.
            _Houkou = 0
            _HoukouOld = -1
            ' Rebuilds all geometry and checks for disqualification at the new spot.
            MyRefresh()
            Exit Sub
        End If

        '床と壁の設定モードのとき
        If _Floor Or _Wall Then
            ' A click edits the cell under the pointer as a drag does, even the cell a drag left.
            _MouseMoveP = New Point(-1, -1)
            ' The click's Button value drives the same paint or clear branch as a drag does.
            PmotSimulationArea_MouseMove(sender, e)
        End If
    End Sub

    '-----------------------------------------------------------------------------
    Private Sub PmotSimulationArea_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub PmotSimulationArea_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    '-------------------------------------------------------------------------------
    '   機能:マウスコントロールx
    '   引数:   None
    ' 戻り値:	None
    '   備考	なし
    '-------------------------------------------------------------------------------
    Private Sub PmotSimulationArea_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        '範囲のチェック
        If e.X < 1 Or e.X >= Me.Width Then Exit Sub
        If e.Y < 0 Or e.Y >= Me.Height Then Exit Sub

        'ロボットの配置設定モードのとき
        Dim gx As Integer = e.X \ _intGridSize
        Dim gy As Integer = e.Y \ _intGridSize
        If _PmotHaiti Then
            ' Placement only tracks the pointer for the preview; nothing is stored until
            ' MouseClick.
            _PmotHaitiP.X = e.X
            _PmotHaitiP.Y = e.Y
            ' Refresh paints at once, so the preview follows the pointer.
            Me.Refresh()
            Exit Sub
        End If
        ' Only field cells are edited; the ring around them stays a fall.
        If gx < 1 Or gy < 1 Or gx > _GridSu.X Or gy > _GridSu.Y Then Exit Sub

        '床の設定モードの時のとき
        If _Floor Then
            ' A cell is edited only when the pointer enters a different one, so a drag writes each
            ' cell once per visit.
            If _MouseMoveP.X <> gx Or _MouseMoveP.Y <> gy Then
                ' A move with no button pressed still updates _MouseMoveP below, which is why
                ' MouseClick resets it before calling here.
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' Left paints a line cell and right clears it to Non; either one marks the
                    ' field dirty.
                    _FloorType(gx, gy) = _FloorID.FloorPaint
                    _bolDirty = True
                ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                    _FloorType(gx, gy) = _FloorID.Non
                    _bolDirty = True
                End If
                _MouseMoveP.X = gx : _MouseMoveP.Y = gy
                Me.Refresh()
            End If
            '壁の設定モードの時
        ElseIf _Wall Then
            If _MouseMoveP.X <> gx Or _MouseMoveP.Y <> gy Then
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' Same rules as the floor branch, but left places a wall.
                    _FloorType(gx, gy) = _FloorID.Wall
                    _bolDirty = True
                ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                    _FloorType(gx, gy) = _FloorID.Non
                    _bolDirty = True
                End If
                _MouseMoveP.X = gx : _MouseMoveP.Y = gy
                Me.Refresh()
            End If
        End If
    End Sub

    '-------------------------------------------------------------------------------
    '   機能:メタルの動作
    '   引数:   None
    ' 戻り値:	None
    '   備考	なし
    '-------------------------------------------------------------------------------
    Private Sub PmotSimulationArea_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    '-------------------------------------------------------------------------------
    '   機能:	背景（床,壁,マス目）を描画する
    '   引数:   g      Graphicsオブジェクト
    ' 戻り値:	なし
    '   備考	なし
    '-------------------------------------------------------------------------------
    Private Sub DrawPaintBack(g As Graphics)
        My.Application.Log.WriteEntry("DrawPaintBack", TraceEventType.Start)

        Dim pos As Integer
        Dim p As Pen
        Dim px, py As Integer
        Dim i, j, k, l As Integer

        Try
            ' White covers the ring and the Non cells; only FloorPaint cells (black) and Wall
            ' cells (gray) in the field get their own fill.
            g.FillRectangle(Brushes.White, _AreaRect)

            '床と壁を描く
            For i = 1 To _GridSu.X
                ' Cell (i, j) starts at pixel (i × GridSize, j × GridSize), which already includes
                ' the ring offset.
                px = _intGridSize * i
                For j = 1 To _GridSu.Y
                    py = _intGridSize * j
                    If _FloorType(i, j) = _FloorID.FloorPaint Then
                        g.FillRectangle(Brushes.Black, New Rectangle(px, py, _intGridSize, _intGridSize))
                    ElseIf _FloorType(i, j) = _FloorID.Wall Then
                        g.FillRectangle(Brushes.Gray, New Rectangle(px, py, _intGridSize, _intGridSize))
                    End If
                Next
            Next

            'マス目を描く
            p = New Pen(Color.Cyan, 1)
            ' Lines fall at GridSize × 2 through GridSize × _GridSu, the borders between field
            ' cells, and the field's outer edges get no line. Each one spans the whole area, ring
            ' included; the defaults give 17 horizontal and 28 vertical lines.
            For k = 1 To _GridSu.Y - 1
                pos = _intGridSize * (k + 1)
                g.DrawLine(p, _AreaRect.Left, pos, _AreaRect.Right - 1, pos)
            Next
            For l = 1 To _GridSu.X - 1
                pos = _intGridSize * (l + 1)
                g.DrawLine(p, pos, _AreaRect.Top, pos, _AreaRect.Bottom - 1)
            Next
            p.Dispose()

            My.Application.Log.WriteEntry("DrawPaintBack", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawPaintBack")
            Throw ex
        End Try
    End Sub

    '-------------------------------------------------------------------------------
    '   機能:	ロボットのホームに描画する（配置設定中）
    '   引数:   g      Graphicsオブジェクト
    ' 戻り値:	なし
    '   備考	なし
    '-------------------------------------------------------------------------------
    Private Sub DrawPmotHaiti(g As Graphics)
        My.Application.Log.WriteEntry("DrawPmotHaiti", TraceEventType.Start)

        Dim d As Double

        Try
            ' The preview is the robot's 150-unit outline scaled to pixels and centred on the
            ' pointer; with GridSize 15 that is 22.5 pixels a side, rounded to whole pixels when
            ' the Rectangle is built.
            d = _intGridSize / 100
            Dim rec As New Rectangle(_PmotHaitiP.X - (_PmotSize.Width / 2 * d), _
                                    _PmotHaitiP.Y - (_PmotSize.Height / 2 * d), _
                                    _PmotSize.Width * d, _
                                    _PmotSize.Height * d)
            g.DrawRectangle(Pens.Blue, rec)

            My.Application.Log.WriteEntry("DrawPmotHaiti", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawPmotHaiti")
            Throw ex
        End Try
    End Sub


    '-------------------------------------------------------------------------------
    '   機能:	ロボットを描画する
    '   引数:   g      Graphicsオブジェクト
    ' 戻り値:	なし
    '   備考	なし
    '-------------------------------------------------------------------------------
    Private Sub DrawPmot(g As Graphics)
        Dim d As Double = _intGridSize / 100

        '向きの変更が発生した時の処理
        If _HoukouOld <> _Houkou Then
            'ロボットの画像を設定
            If _img IsNot Nothing Then _img.Dispose()
            ' The picture is rotated to the heading rounded to whole degrees, but any change of
            ' _Houkou, even a fraction of a degree, rebuilds it.
            _img = MovePmotRotateImg(Math.Round(Me._Houkou, 0), Color.Transparent)
            _HoukouOld = _Houkou
        End If

        ' The resource is loaded only to read its width and is then released.
        Dim img0 As Image = My.Resources.PMS_Img0P
        ' Scale that makes the unrotated picture 1.5 cells wide: GridSize 15 gives 22.5 pixels
        ' divided by the resource width. The rotated picture, with its larger bounding box, is
        ' scaled by the same factor.
        Dim d2 = _intGridSize / 2 * 3 / img0.Width
        img0.Dispose()
        ' Centres the scaled picture on the robot's pixel position, centre × GridSize / 100 +
        ' GridSize.
        Dim rec As New Rectangle(_CenterPoint.X * d - (_img.Width / 2 * d2) + _intGridSize, _
                                _CenterPoint.Y * d - (_img.Height / 2 * d2) + _intGridSize, _
                                 _img.Width * d2, _
                                 _img.Height * d2)

        'ロボットの外形のガイド
        Dim p1 As New Point(_CenterPoint.X * d, (_CenterPoint.Y - _PmotSize.Height / 2) * d)
        Dim p2 As New Point(_CenterPoint.X * d, (_CenterPoint.Y + _PmotSize.Height / 2) * d)
        Dim p3 As New Point((_CenterPoint.X - _PmotSize.Width / 2) * d, _CenterPoint.Y * d)
        Dim p4 As New Point((_CenterPoint.X + _PmotSize.Width / 2) * d, _CenterPoint.Y * d)

        ' p1 to p4 form an unrotated cross through the centre, ±75 units up, down, left and right;
        ' this offset adds the ring's width, as every other robot point gets, turning them into
        ' control pixels.
        p1.Offset(_intGridSize, _intGridSize)
        p2.Offset(_intGridSize, _intGridSize)
        p3.Offset(_intGridSize, _intGridSize)
        p4.Offset(_intGridSize, _intGridSize)


        'ロボットの画像の表示
        If _PmotImg Then
            ' The source rectangle is the whole rotated picture, and rec scales it onto the field.
            g.DrawImage(_img, _
                        rec, _
                        New Rectangle(0, 0, _img.Width, _img.Height), _
                        GraphicsUnit.Pixel)
        End If

        'ロボットの外形のガイドの表示
        If _PmotGide Then
            ' The guides use the points cached by the last PmotRotate, so they show where
            ' MyRefresh last placed the robot.
            Dim p As Pen = New Pen(Color.Red, 1)
            Dim pW As Pen = New Pen(Color.Black, 1)
            Dim i As Integer

            'ロボットの正面と後ろの外形のガイドの表示
            g.DrawLine(p, p1.X, p1.Y, p2.X, p2.Y)
            g.DrawLine(p, p3.X, p3.Y, p4.X, p4.Y)

            'ロボットの壁情報のガイドの表示
            For i = 0 To _PmotBase.Length - 1
                ' The last outline point joins back to the first to close the octagon.
                If i = _PmotBase.Length - 1 Then
                    g.DrawLine(p, _PmotBase(i), _PmotBase(0))
                Else
                    g.DrawLine(p, _PmotBase(i), _PmotBase(i + 1))
                End If
            Next

            'ロボットの床情報のガイドの表示
            For i = 0 To _PmotSensor.Length - 1
                ' The last corner joins back to the first to close the sensor square.
                If i = _PmotSensor.Length - 1 Then
                    g.DrawLine(p, _PmotSensor(i), _PmotSensor(0))
                Else
                    g.DrawLine(p, _PmotSensor(i), _PmotSensor(i + 1))
                End If
            Next

            'ロボットの遠距離センサー前面
            For i = 0 To _PmotFL.Length - 2
                ' Two segments per ray join its three points; the same index runs over _PmotFR,
                ' which has the same length.
                g.DrawLine(p, _PmotFL(i), _PmotFL(i + 1))
                g.DrawLine(p, _PmotFR(i), _PmotFR(i + 1))
            Next

            'ロボットの車輪情報のガイドの表示
            g.DrawLine(pW, _PmotWheel(0), _PmotWheel(1))
            p.Dispose()
            pW.Dispose()
        End If
    End Sub

    '-------------------------------------------------------------------------------
    '   機能:   ロボットの方向を向く
    '   引数:   Degree  移動する角度（0-359、０度は東)
    ' 戻り値:	なし
    '   備考	なし
    '-------------------------------------------------------------------------------
    Private Sub PmotRotate(Degree As Double)
        My.Application.Log.WriteEntry("PmotRotate", TraceEventType.Start)

        ' Outline, then sensor corners and wheels, then front rays: each step reads only
        ' _CenterPoint, the sizes and Degree, so their order does not change the result, but all
        ' of them must run again after the centre or heading changes.
        Try

            ' Normalizes to 0 up to below 360, so 360 counts as 0 and -90 as 270 for the
            ' right-angle test. At exactly 0, 90, 180 or 270 the corners and wheels come from
            ' PmotRotate4's axis-aligned arithmetic; other angles use PmotRotate2's trigonometry.
            Degree = ToDegree(Degree)

            '外形の回転
            PmotRotate1(Degree)

            '壁センサーと車輪の回転を作る
            If Degree = 0 Or Degree = 90 Or Degree = 180 Or Degree = 270 Then

                '壁センサーと車輪の座標を作る
                PmotRotate4(Degree)
            Else

                '壁センサーと車輪の座標を作る
                PmotRotate2(Degree)
            End If

            '前センサーの回転を作る
            PmotFSensor(Degree)
            My.Application.Log.WriteEntry("PmotRotate", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":PmotRotate")
            Throw ex
        End Try
    End Sub


    '-------------------------------------------------------------------------------
    '   機能:   ロボットの方向を向く
    '   引数:   Degree  移動する角度（0-359、０度は東)
    ' 戻り値:	なし
    '   備考	なし
    '-------------------------------------------------------------------------------
    Private Sub PmotRotate1(Degree As Double)
        My.Application.Log.WriteEntry("PmotRotate", TraceEventType.Start)

        Dim d As Double
        Dim r, deg As Double    '半径,角度
        Dim i As Integer
        Dim dx, dy As Double

        Try
            d = _intGridSize / 100
            ' Radius 150 / 2 = 75 units. The points start at angle 0 and step 45° whatever Degree
            ' is, so the octagon is the same for every heading.
            r = _PmotSize.Width / 2     '半径は外形の幅 / 2


            '壁情報の回転を作る
            deg = 0
            For i = 0 To _PmotBase.Length - 1
                ' Example with GridSize 15 and centre (500, 300): point 0 is ((75 + 500) × 0.15 +
                ' 15, 300 × 0.15 + 15) = (101.25, 60).
                dx = (Math.Cos(ToRadian(deg)) * r + _CenterPoint.X) * d
                dx += _intGridSize
                dy = (Math.Sin(ToRadian(deg)) * r + _CenterPoint.Y) * d
                dy += _intGridSize
                _PmotBase(i).X = dx
                _PmotBase(i).Y = dy
                deg += 45
            Next


            My.Application.Log.WriteEntry("PmotRotate", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":PmotRotate")
            Throw ex
        End Try
    End Sub


    '-------------------------------------------------------------------------------
    '   機能:   ロボットの方向を向く
    '   引数:   Degree  移動する角度（0-359、０度は東)
    ' 戻り値:	なし
    '   備考	なし
    '-------------------------------------------------------------------------------
    Private Sub PmotRotate2(Degree As Double)
        My.Application.Log.WriteEntry("PmotRotate", TraceEventType.Start)

        Dim d As Double
        Dim deg, deg2 As Double    '角度
        Dim le As Double     '下向きセンサーの中心から方形まで
        Dim k As Double        '下向きセンサーの最初から最後まで
        Dim i As Integer
        Dim x, y As Double      '座標

        Try
            d = _intGridSize / 100
            ' Half-diagonal of the sensor square: 50 / sin 45° ≈ 70.7 units for the 100-unit
            ' default, so the corners fall on the square's vertices.
            le = 1 / Math.Sin(ToRadian(45)) * (_UnderSensor.Height / 2) * _UnderSensor_d
            ' Wheel offset from the centre: 100 / 2 = 50 units.
            k = _UnderSensor.Width / _Wheel_d
            ' Corner i lies at Degree + 45 + 90i, the same index order PmotRotate4 uses at the
            ' right angles.
            deg = Degree + 45
            deg2 = Degree
            For i = 0 To _PmotSensor.Length - 1
                ' Example at Degree 10, centre (500, 300), GridSize 15: corner 0 at 55° is (500 +
                ' 40.6, 300 + 57.9) units, i.e. about (96.1, 68.7) pixels.
                x = (Math.Cos(ToRadian(deg)) * le + _CenterPoint.X) * d
                x += _intGridSize
                y = (Math.Sin(ToRadian(deg)) * le + _CenterPoint.Y) * d
                y += _intGridSize
                _PmotSensor(i).X = x
                _PmotSensor(i).Y = y
                '車輪の座標を作る
                If i = 1 Or i = 3 Then
                    ' deg2 has advanced 90 × i, so wheel 0 lies at Degree + 90 and wheel 1 at
                    ' Degree + 270, opposite ends of the axle.
                    x = (Math.Cos(ToRadian(deg2)) * k + _CenterPoint.X) * d
                    x += _intGridSize
                    y = (Math.Sin(ToRadian(deg2)) * k + _CenterPoint.Y) * d
                    y += _intGridSize
                    If i = 1 Then
                        _PmotWheel(0).X = x
                        _PmotWheel(0).Y = y
                    Else
                        _PmotWheel(1).X = x
                        _PmotWheel(1).Y = y
                    End If
                End If
                deg += 90
                deg2 += 90
            Next

            My.Application.Log.WriteEntry("PmotRotate", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":PmotRotate")
            Throw ex
        End Try
    End Sub

    '-------------------------------------------------------------------------------
    '   機能:   ロボットの方向を向く
    '   引数:   Degree  移動する角度（0-359、０度は東)
    ' 戻り値:	なし
    '   備考   なし
    '-------------------------------------------------------------------------------
    Private Sub PmotRotate4(Degree As Double)
        My.Application.Log.WriteEntry("PmotRotate", TraceEventType.Start)

        Try
            Dim d = _intGridSize / 100
            Dim x(3), y(3) As Double    'センサー
            Dim w, h As Double        'ｾﾝｻｰー

            ' Width and height swap at 0 and 180; while the sensor square's sides are equal this
            ' changes nothing.
            If Degree = 0 Or Degree = 180 Then
                w = _UnderSensor.Height * _UnderSensor_d
                h = _UnderSensor.Width * _UnderSensor_d
            Else
                w = _UnderSensor.Width * _UnderSensor_d
                h = _UnderSensor.Height * _UnderSensor_d
            End If
            ' x(0..3), y(0..3) are the corners (+,+), (−,+), (−,−), (+,−) relative to the centre,
            ' already in pixels with the ring offset.
            x(0) = (_CenterPoint.X + w / 2) * d + _intGridSize
            y(0) = (_CenterPoint.Y + h / 2) * d + _intGridSize
            x(1) = (_CenterPoint.X - w / 2) * d + _intGridSize
            y(1) = (_CenterPoint.Y + h / 2) * d + _intGridSize
            x(2) = (_CenterPoint.X - w / 2) * d + _intGridSize
            y(2) = (_CenterPoint.Y - h / 2) * d + _intGridSize
            x(3) = (_CenterPoint.X + w / 2) * d + _intGridSize
            y(3) = (_CenterPoint.Y - h / 2) * d + _intGridSize


            '壁センサーの回転を作る
            If Degree = 0 Then
                '床のセンサー
                _PmotSensor(0).X = x(0)
                ' At 0 the corners keep their order, so corner 0 is (+,+), the 45° direction,
                ' where PmotRotate2 would also place it.
                _PmotSensor(0).Y = y(0)
                _PmotSensor(1).X = x(1)
                _PmotSensor(1).Y = y(1)
                _PmotSensor(2).X = x(2)
                _PmotSensor(2).Y = y(2)
                _PmotSensor(3).X = x(3)
                _PmotSensor(3).Y = y(3)
            ElseIf Degree = 90 Then
                '床のセンサー
                _PmotSensor(0).X = x(1)
                ' At 90 the order starts at (−,+), the 135° direction, so corner n again lies at
                ' Degree + 45 + 90n; 180 and 270 shift the order one more step each.
                _PmotSensor(0).Y = y(1)
                _PmotSensor(1).X = x(2)
                _PmotSensor(1).Y = y(2)
                _PmotSensor(2).X = x(3)
                _PmotSensor(2).Y = y(3)
                _PmotSensor(3).X = x(0)
                _PmotSensor(3).Y = y(0)
            ElseIf Degree = 180 Then
                '床のセンサー
                _PmotSensor(0).X = x(2)
                _PmotSensor(0).Y = y(2)
                _PmotSensor(1).X = x(3)
                _PmotSensor(1).Y = y(3)
                _PmotSensor(2).X = x(0)
                _PmotSensor(2).Y = y(0)
                _PmotSensor(3).X = x(1)
                _PmotSensor(3).Y = y(1)
            ElseIf Degree = 270 Then
                '床のセンサー
                _PmotSensor(0).X = x(3)
                _PmotSensor(0).Y = y(3)
                _PmotSensor(1).X = x(0)
                _PmotSensor(1).Y = y(0)
                _PmotSensor(2).X = x(1)
                _PmotSensor(2).Y = y(1)
                _PmotSensor(3).X = x(2)
                _PmotSensor(3).Y = y(2)
            End If

            '車輪の回転を作る
            ' The two wheel points lie on the axle across the heading, Width / _Wheel_d either
            ' side of the centre. They run along Y at 0 and 180 and along X at 90 and 270.
            If Degree = 0 Or Degree = 180 Then
                '車輪の座標を作る
                x(0) = _CenterPoint.X * d
                ' At 0 and 180, wheel 0 is the point with the smaller Y and wheel 1 the one with
                ' the larger, whichever way the robot faces.
                y(0) = (_CenterPoint.Y - _UnderSensor.Width / _Wheel_d) * d
                x(0) += _intGridSize
                y(0) += _intGridSize
                _PmotWheel(0).X = x(0)
                _PmotWheel(0).Y = y(0)

                y(1) = (_CenterPoint.Y + _UnderSensor.Width / _Wheel_d) * d
                y(1) += _intGridSize
                _PmotWheel(1).X = x(0)
                _PmotWheel(1).Y = y(1)
            Else
                '車輪の座標を作る
                x(0) = (_CenterPoint.X - _UnderSensor.Width / _Wheel_d) * d
                ' At 90 and 270, wheel 0 has the smaller X and wheel 1 the larger; y(0) holds the
                ' row both share.
                y(0) = _CenterPoint.Y * d
                x(0) += _intGridSize
                y(0) += _intGridSize
                _PmotWheel(0).X = x(0)
                _PmotWheel(0).Y = y(0)

                ' x(0) is reused for the second wheel after the first has been stored.
                x(0) = (_CenterPoint.X + _UnderSensor.Width / _Wheel_d) * d
                x(0) += _intGridSize
                _PmotWheel(1).X = x(0)
                _PmotWheel(1).Y = y(0)
            End If

            My.Application.Log.WriteEntry("PmotRotate", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":PmotRotate")
            Throw ex
        End Try
    End Sub


    '-------------------------------------------------------------------------------
    '   機能:   ロボットの方向を向く
    '   引数:   Degree  移動する角度（0-359、０度は東)
    ' 戻り値:	なし
    '   備考	なし
    '-------------------------------------------------------------------------------
    Private Sub PmotFSensor(Degree As Double)
        My.Application.Log.WriteEntry("PmotRotate", TraceEventType.Start)

        Dim d As Double
        Dim deg1, deg2 As Double    '角度
        Dim l As Double             '下向きセンサーの中心から方形まで
        Dim dx As Double
        Dim dy As Double
        Dim i As Integer

        Try
            d = _intGridSize / 100

            ' Each ray is tilted 11° to one side of the heading and normalized; heading 0 gives
            ' 349 for the left ray and 11 for the right.
            deg1 = ToDegree(Degree - 11)
            deg2 = ToDegree(Degree + 11)
            For i = 0 To _PmotFL.Length - 1
                ' Distances of 175, 125 and 75 units for i = 0, 1, 2, from the sensor's full reach
                ' back to the outline's half height. At heading 0 and centre (500, 300), the left
                ' ray's far point is about (671.8, 266.6) units.
                l = _PmotSize.Height / 2 + _ForwardSensor - (i * 50)    'ロボットの前方向の遠距離センサー範囲
                dx = Math.Cos(ToRadian(deg1)) * l + _CenterPoint.X
                dx = dx * d
                dx += _intGridSize
                dy = Math.Sin(ToRadian(deg1)) * l + _CenterPoint.Y
                dy = dy * d
                dy += _intGridSize
                _PmotFL(i).X = dx
                _PmotFL(i).Y = dy
            Next
            For i = 0 To _PmotFR.Length - 1
                ' The same distances as the left ray, on the right-hand angle.
                l = (_PmotSize.Height / 2 + _ForwardSensor) - (i * 50)    'ロボットの前方向の遠距離センサー範囲
                dx = (Math.Cos(ToRadian(deg2)) * l + _CenterPoint.X) * d
                dx += _intGridSize
                dy = (Math.Sin(ToRadian(deg2)) * l + _CenterPoint.Y) * d
                dy += _intGridSize
                _PmotFR(i).X = dx
                _PmotFR(i).Y = dy
            Next
            My.Application.Log.WriteEntry("PmotRotate", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":PmotRotate")
            Throw ex
        End Try
    End Sub


    '-------------------------------------------------------------------------------
    '   機能:   角度をラジアンに変更
    '   引数:   Degrees:角度(0-359)
    ' 戻り値:	ラジアン
    '   備考	なし
    '-------------------------------------------------------------------------------
    Private Shared Function ToRadian(ByVal Degrees As Double) As Double
        ToRadian = Math.PI / 180 * Degrees
    End Function

    '-------------------------------------------------------------------------------
    '   機能:   角度を0-359に変更
    '   引数:   Degrees:角度
    ' 戻り値:	新しい角度(0-359)
    '   備考	なし
    '-------------------------------------------------------------------------------
    Private Shared Function ToDegree(ByVal Degrees As Double) As Double
        ' Negative input: -90 gives (360 − 90) Mod 360 = 270 and -360 gives 0; Mod keeps the
        ' fraction, so -4.5 gives 355.5.
        If Degrees < 0 Then
            Return (360 - ((-Degrees) Mod 360)) Mod 360
        End If

        ' 725 gives 5; values already from 0 to below 360 pass through unchanged.
        If (Degrees >= 360) Then
            Return Degrees Mod 360
        End If

        Return Degrees
    End Function
    '-------------------------------------------------------------------------------
    '   機能:	座標、方向のテストデータを作る
    '   引数:   x      座標x
    '           y      座標y
    '           d      方向
    ' 戻り値:	なし
    '   備考	なし
    '-------------------------------------------------------------------------------
    Sub SetTestData1(x As Integer, y As Integer, d As Integer)
        ' Calls Refresh directly rather than MyRefresh, so the cached sensor, wheel and outline
        ' points and PmotDeath keep their previous values while the picture follows the new centre
        ' and heading.
        _CenterPoint.X = x
        _CenterPoint.Y = y
        _Houkou = d
        Me.Refresh()
    End Sub

    '-------------------------------------------------------------------------------
    '   機能:   ロボットの制御
    '   引数:   なし
    ' 戻り値:	なし
    '   備考	なし
    '-------------------------------------------------------------------------------
    Public Sub MovePmot(Code As String, NextCode As String)
        My.Application.Log.WriteEntry("MovePmot", TraceEventType.Start)

        Dim s As String
        Dim sn As String

        Try
            ' Only the first two characters of each code count; a code shorter than two characters
            ' makes Substring throw, which is logged and rethrown.
            s = Code.Substring(0, 2)
            sn = NextCode.Substring(0, 2)

            Select Case s
                Case "F0"
                    ' The step is smaller when the next code's prefix is "00": F0, F4 and F8 then
                    ' move 12, 14.2 and 17.6 units forward, and otherwise 12.4, 14.6 and 18.4. At
                    ' 100 units per cell, 12 units is 0.12 of a cell.
                    If sn = "00" Then
                        MovePmotAdvances(12)
                    Else
                        MovePmotAdvances(12.4)
                    End If
                    '-------------------------------------------
                Case "F4"
                    If sn = "00" Then
                        MovePmotAdvances(14.2)
                    Else
                        MovePmotAdvances(14.6)
                    End If
                    '-------------------------------------------
                Case "F8"
                    If sn = "00" Then
                        MovePmotAdvances(17.6)
                    Else
                        MovePmotAdvances(18.4)
                    End If
                    '-------------------------------------------
                Case "F1"
                    If sn = "00" Then
                        ' F1, F5 and F9 take the same steps backwards.
                        MovePmotAdvances(-12)
                    Else
                        MovePmotAdvances(-12.4)
                    End If
                    '-------------------------------------------
                Case "F5"
                    If sn = "00" Then
                        MovePmotAdvances(-14.2)
                    Else
                        MovePmotAdvances(-14.6)
                    End If
                    '-------------------------------------------
                Case "F9"
                    If sn = "00" Then
                        MovePmotAdvances(-17.6)
                    Else
                        MovePmotAdvances(-18.4)
                    End If

                    '-------------------------------------------
                Case "FC"
                    If sn = "00" Then
                        ' FC turns by −4.5° (or −5°) and FD by +4.5° (or +5°) about the centre;
                        ' positive turns clockwise on screen.
                        MovePmotRotateC(-4.5)
                    Else
                        MovePmotRotateC(-5)
                    End If
                    '-------------------------------------------
                Case "FD"
                    If sn = "00" Then
                        MovePmotRotateC(4.5)
                    Else
                        MovePmotRotateC(5)
                    End If
                    '-------------------------------------------
                Case "F2"
                    If sn = "00" Then
                        ' F2, F6 and FA turn by a negative angle and F3, F7 and FB by a positive
                        ' one, pivoting about a wheel point rather than the centre.
                        MovePmotRotateW(-8)
                    Else
                        MovePmotRotateW(-9.2)
                    End If
                Case "F6"
                    If sn = "00" Then
                        MovePmotRotateW(-9)
                    Else
                        MovePmotRotateW(-10)
                    End If
                Case "FA"
                    If sn = "00" Then
                        MovePmotRotateW(-10)
                    Else
                        MovePmotRotateW(-17)
                    End If
                Case "F3"
                    If sn = "00" Then
                        MovePmotRotateW(8)
                    Else
                        MovePmotRotateW(9.2)
                    End If
                Case "F7"
                    If sn = "00" Then
                        MovePmotRotateW(9)
                    Else
                        MovePmotRotateW(10)
                    End If
                Case "FB"
                    If sn = "00" Then
                        MovePmotRotateW(10)
                    Else
                        MovePmotRotateW(17)
                    End If
                Case "61"
                    ' 61 to 64 only play a sound; a code not listed here leaves the robot
                    ' unchanged.
                    MovePmotBuzzer(1)
                Case "62"
                    MovePmotBuzzer(2)
                Case "63"
                    MovePmotBuzzer(3)
                Case "64"
                    MovePmotBuzzer(4)
            End Select

            My.Application.Log.WriteEntry("MovePmot", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":MovePmot")
            Throw ex
        End Try
    End Sub

    '-------------------------------------------------------------------------------
    '   機能:   ロボットを前後に動かす
    '   引数:   d:移動量
    ' 戻り値:	なし
    '   備考	なし
    '-------------------------------------------------------------------------------
    Public Sub MovePmotAdvances(d As Double)
        My.Application.Log.WriteEntry("MovePmot", TraceEventType.Start)

        Try
            Dim dx As Double
            Dim dy As Double

            '向きにより移動
            dx = Math.Cos(ToRadian(_Houkou)) * d
            dy = Math.Sin(ToRadian(_Houkou)) * d
            ' Moves d units along the heading, and a negative d moves backwards. Example: heading
            ' 90 with d = 12 adds 12 to Y, moving down the screen, while X changes only by a
            ' rounding-sized amount.
            _CenterPoint.X = _CenterPoint.X + dx
            _CenterPoint.Y = _CenterPoint.Y + dy

            ' MyRefresh rebuilds all points and checks for disqualification at the new spot.
            MyRefresh()

            My.Application.Log.WriteEntry("MovePmot", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":MovePmot")
            Throw ex
        End Try
    End Sub

    '-------------------------------------------------------------------------------
    '   機能:   ロボットの中心指定して回転
    '   引数:   None
    ' 戻り値:	None
    '   備考	なし
    '-------------------------------------------------------------------------------
    Private Sub MovePmotRotateC(d As Double)
        My.Application.Log.WriteEntry("MovePmotRotateC", TraceEventType.Start)
        Try

            ' The heading is not wrapped here, so repeated turns can take it below 0 or to 360 and
            ' beyond; PmotRotate normalizes its own copy.
            _Houkou += d

            MyRefresh()
            My.Application.Log.WriteEntry("MovePmotRotateC", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":MovePmotRotateC")
            Throw ex
        End Try
    End Sub
    '-------------------------------------------------------------------------------
    '   機能:   ロボットの車輪を中心指定して回転
    '   引数:   d:回転角度（-:左回転,+:右回転)
    ' 戻り値:	なし
    '   備考	なし
    '-------------------------------------------------------------------------------
    Private Sub MovePmotRotateW(d As Double)
        My.Application.Log.WriteEntry("MovePmotRotateC", TraceEventType.Start)

        Try
            Dim r As Double         '半径・半分の車輪間隔
            Dim deg As Double       '方向
            Dim x, y, x2, y2 As Double  '現在の中心座標(x,y)

            '向きにより運動中心の座標割り出し
            r = _WheelSize.Width / 2
            If d > 0 Then
                deg = _Houkou + 90
            Else
                deg = _Houkou - 90
            End If

            '現在の運動中心座標
            x = Math.Cos(ToRadian(deg)) * r + _CenterPoint.X
            y = Math.Sin(ToRadian(deg)) * r + _CenterPoint.Y

            '運動後の方向を変更
            _Houkou += d

            '運動後の中心座標
            If d > 0 Then
                ' After the turn the centre lies r from the pivot, on the side opposite it (new
                ' heading − 90 for a positive turn), so the pivot point stays where it was.
                deg = _Houkou - 90
            Else
                deg = _Houkou + 90
            End If

            '新しい運動中心座標
            x2 = Math.Cos(ToRadian(deg)) * r + _CenterPoint.X
            y2 = Math.Sin(ToRadian(deg)) * r + _CenterPoint.Y

            '中心を動かす
            _CenterPoint.X = x - _CenterPoint.X + x2
            ' x − C + x2 equals pivot + (x2 − C): the offset from the old centre to x2, applied
            ' from the pivot. Example: heading 0, d = 90, centre (500, 300) give pivot (500, 350),
            ' new heading 90, x2 = (550, 300) and new centre (550, 350).
            _CenterPoint.Y = y - _CenterPoint.Y + y2

            MyRefresh()
            My.Application.Log.WriteEntry("MovePmotRotateC", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":MovePmotRotateC")
            Throw ex
        End Try
    End Sub

    '-------------------------------------------------------------------------------
    '   機能:   ブザーを鳴らす
    '   引数:   No  1:「ピピッ」
    '               2:「ピポッ」
    '               3:「ポピッ」
    '               4:「ピッ」
    ' 戻り値:	なし
    '   備考	なし
    '-------------------------------------------------------------------------------
    Private Sub MovePmotBuzzer(No As Integer)
        My.Application.Log.WriteEntry("MovePmotBuzzer", TraceEventType.Start)

        Try
            ' Each number plays its sound resource without waiting for it to finish; any other
            ' number plays nothing.
            Select Case No
                Case 1 '「ピピッ」
                    My.Computer.Audio.Play(My.Resources.PMS_PiPi, AudioPlayMode.Background)
                Case 2 '「ピポッ」
                    My.Computer.Audio.Play(My.Resources.PMS_PiPo, AudioPlayMode.Background)
                Case 3 '「ポピッ」
                    My.Computer.Audio.Play(My.Resources.PMS_PoPi, AudioPlayMode.Background)
                Case 4 '「ピッ」
                    My.Computer.Audio.Play(My.Resources.PMS_Pi, AudioPlayMode.Background)
            End Select

            My.Application.Log.WriteEntry("MovePmotBuzzer", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":MovePmotBuzzer")
            Throw ex
        End Try
    End Sub

    '-------------------------------------------------------------------------------
    '   機能:   ロボットを回転する画像を作る
    '   引数:   なし
    ' 戻り値:	なし
    '   備考	なし
    '-------------------------------------------------------------------------------
    Private Function MovePmotRotateImg(Degree As Integer, BackColor As Color) As Image

        ' Negative angles are mapped to positive ones, e.g. -90 becomes 270.
        If Degree < 0 Then
            Degree = 360 - ((-Degree) Mod 360)
        End If

        Dim bmpD As Bitmap                'ピクチャーボックスのイメージ(描画先)
        Dim g As Graphics                   'Graphicオブジェクト
        Dim myMatrix As Drawing2D.Matrix    '座標変換行列
        Dim w, h As Integer                 '移動後の新創画像の幅
        Dim we As Single                   '移動後の午前の幅
        ' Each read of the resource makes a new bitmap, so it is released once cloned.
        Dim img0 As Image = My.Resources.PMS_Img0P
        Dim img1 As Image = img0.Clone
        img0.Dispose()

        ' Whole quarter turns are done with RotateFlip, which keeps every pixel, leaving less than
        ' 90° for the matrix rotation below; e.g. 200 becomes a 180 flip plus 20°.
        Select Case (Degree \ 90) Mod 4
            Case 1
                img1.RotateFlip(RotateFlipType.Rotate90FlipNone)
                Degree = Degree Mod 90
            Case 2
                img1.RotateFlip(RotateFlipType.Rotate180FlipNone)
                Degree = Degree Mod 90
            Case 3
                img1.RotateFlip(RotateFlipType.Rotate270FlipNone)
                Degree = Degree Mod 90
        End Select
        ' Bounding box of the picture rotated by the leftover angle θ: width W cos θ + H sin θ and
        ' height H cos θ + W sin θ. A 100 × 50 picture at 30° needs 25 + 86.6 ≈ 112 by 43.3 + 50 ≈
        ' 93 pixels.
        we = img1.Height * Math.Sin(ToRadian(Degree))
        w = img1.Width * Math.Cos(ToRadian(Degree)) + we
        h = img1.Height * Math.Cos(ToRadian(Degree)) + img1.Width * Math.Sin(ToRadian(Degree))

        bmpD = New Bitmap(w, h)     '回転後のビットマップをを作る
        g = Graphics.FromImage(bmpD)
        myMatrix = New Drawing2D.Matrix()

        ' The background fills the corners the rotated picture leaves bare; DrawPmot passes
        ' Transparent.
        Using br As New SolidBrush(BackColor)
            g.FillRectangle(br, bmpD.GetBounds(GraphicsUnit.Pixel))
        End Using

        ' Rotate is prepended, so points are rotated first and then shifted right by we, which
        ' brings the lower-left corner, swung to x = −H sin θ, back to x = 0.
        myMatrix.Translate(we, 0)      '平行移動(0)
        myMatrix.Rotate(Degree)         '回転

        g.Transform = myMatrix
        g.DrawImage(img1, New Point(0, 0))
        g.Dispose()
        myMatrix.Dispose()
        img1.Dispose()

        ' The caller owns the returned bitmap; DrawPmot disposes the previous one before storing
        ' the new one.
        Return bmpD
    End Function

    '------------------------------------------------------------------------------
    '   機能:   ロボットの画像表示
    '   引数:   g:Graphicsオブジェクト
    ' 戻り値: なし
    '   備考: 	なし
    '-------------------------------------------------------------------------------
    Private Sub MovePmoImg(g As Graphics)
        My.Application.Log.WriteEntry("MovePmoImg", TraceEventType.Start)

        Dim d As Double
        Dim px, py As Integer     '中心座標

        Try
            If _HoukouOld = _Houkou Then Exit Sub

            'ロボットの画像を設定
            If _img IsNot Nothing Then _img.Dispose()
            _img = MovePmotRotateImg(Math.Round(_Houkou, 0), Color.Transparent)

            d = _intGridSize / 15
            px = _CenterPoint.X - ((_img.Width / 2) * d)
            py = _CenterPoint.Y - ((_img.Height / 2) * d)

            '画面に表示する
            g.DrawImage(_img, px, py)

            My.Application.Log.WriteEntry("MovePmoImg", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":MovePmoImg")
            Throw ex
        End Try
    End Sub



    '-------------------------------------------------------------------------------
    '   機能:   ロボットのセンサーの返信を取る
    '   引数:   なし
    ' 戻り値:	なし
    '   備考	なし
    '-------------------------------------------------------------------------------
    Public Function GetSensor(Code As String) As Boolean
        My.Application.Log.WriteEntry("MovePmot", TraceEventType.Start)

        Dim s As String
        Dim x As Integer
        Dim y As Integer
        Dim i As Integer
        Dim n As Integer

        Try
            ' Answers from the points cached by the last MyRefresh, so the result reflects the
            ' robot's last computed position.
            s = Code.Substring(0, 2)


            Select Case s
                Case "E4"
                    '前左、障害物センサー(外)、13.6cm
                    'そのまま
                    For i = 0 To _PmotFL.Length - 1
                        ' Cell of each point on the left ray, farthest first; the result is true
                        ' as soon as one of them lies on a wall. Points beyond index _GridSu are
                        ' skipped, so the far ring column and row are never read.
                        x = _PmotFL(i).X \ _intGridSize
                        y = _PmotFL(i).Y \ _intGridSize
                        If x < 0 Or y < 0 Or x > _GridSu.X Or y > _GridSu.Y Then Continue For
                        If _FloorType(x, y) = _FloorID.Wall Then Return True
                    Next
                    Return False
                    '-------------------------------------------------------
                Case "E6"
                    '前左、障害物センサー(外)、13.6cm
                    '反対（ない時が _TRUE)
                    For i = 0 To _PmotFL.Length - 1
                        ' Inverted form of E4: false when any left-ray point is on a wall, true
                        ' otherwise.
                        x = _PmotFL(i).X \ _intGridSize
                        y = _PmotFL(i).Y \ _intGridSize
                        If x < 0 Or y < 0 Or x > _GridSu.X Or y > _GridSu.Y Then Continue For
                        If _FloorType(x, y) = _FloorID.Wall Then Return False
                    Next
                    Return True
                    '-------------------------------------------------------
                Case "E5"
                    '前右、障害物センサー(外)、13.6cm
                    'そのまま
                    For i = 0 To _PmotFR.Length - 1
                        ' E5 and E7 repeat E4 and E6 on the right ray.
                        x = _PmotFR(i).X \ _intGridSize
                        y = _PmotFR(i).Y \ _intGridSize
                        If x < 0 Or y < 0 Or x > _GridSu.X Or y > _GridSu.Y Then Continue For
                        If _FloorType(x, y) = _FloorID.Wall Then Return True
                    Next
                    Return False
                    '-------------------------------------------------------
                Case "E7"
                    '前右、障害物センサー(外)、13.6cm
                    '反対（ない時が _TRUE)
                    For i = 0 To _PmotFR.Length - 1
                        x = _PmotFR(i).X \ _intGridSize
                        y = _PmotFR(i).Y \ _intGridSize
                        If x < 0 Or y < 0 Or x > _GridSu.X Or y > _GridSu.Y Then Continue For
                        If _FloorType(x, y) = _FloorID.Wall Then Return False
                    Next
                    Return True
                    '-------------------------------------------------------
                Case "E8", "EA"
                    '左、断崖センサー、2.0cm
                    n = 3
                Case "E9", "EB"
                    '左、断崖センサー、1.1cm
                    n = 0
                Case "EC", "EE"
                    '右、断崖センサー、2.0cm
                    n = 2
                Case "ED", "EF"
                    '右、断崖センサー、1.1cm
                    n = 1
                Case Else
                    ' Unknown codes read as false.
                    Return False
            End Select


            ' Cell of the chosen corner, in array space with the ring included.
            x = _PmotSensor(n).X \ _intGridSize
            y = _PmotSensor(n).Y \ _intGridSize

            '床判定
            '   通信仕様書による
            '   D4のレジスタは反対表示
            '   返信レジスタは床ならゼロ、床なしならワン
            If s = "E8" Or s = "E9" Or s = "EC" Or s = "ED" Then
                ' E8, E9, EC and ED are true only when the corner's cell is Non; a Wall,
                ' FloorPaint or ring Floor cell, or a cell beyond index _GridSu, gives false.
                If x < 0 Or y < 0 Or x > _GridSu.X Or y > _GridSu.Y Then
                    Return False
                ElseIf _FloorType(x, y) = _FloorID.Non Then
                    '壁はないとき
                    Return True
                Else
                    '壁あり
                    Return False
                End If
            Else
                ' EA, EB, EE and EF are true on Floor or FloorPaint and for cells beyond index
                ' _GridSu; Non and Wall give false.
                If x < 0 Or y < 0 Or x > _GridSu.X Or y > _GridSu.Y Then
                    Return True
                ElseIf _FloorType(x, y) = _FloorID.Floor Or _FloorType(x, y) = _FloorID.FloorPaint Then
                    Return True
                Else
                    Return False
                End If
            End If

        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":MovePmot")
            Throw ex
        End Try
    End Function

    '-------------------------------------------------------------------------------
    '   機能:   ロボットの失格を計算する	
    '   引数:   なし
    ' 戻り値:	なし
    '   備考	なし
    '-------------------------------------------------------------------------------
    Private Sub MyRefresh()
        Dim x As Integer
        Dim y As Integer
        Dim i As Integer

        ' Rebuilds every cached point first, since the checks below and the next paint both read
        ' them.
        PmotRotate(_Houkou)

        'ロボットの支外で失格状態を作る
        '左の車輪
        x = _PmotWheel(0).X \ _intGridSize
        ' The Single pixel value is rounded to a whole number before \ divides it, so a point at
        ' 29.6 pixels with GridSize 15 counts as cell 2, not 1.
        y = _PmotWheel(0).Y \ _intGridSize
        ' A wheel off the array or over a Floor cell, the ring included, disqualifies with Floor.
        If x < 0 Or y < 0 Or x > _GridSu.X Or y > _GridSu.Y Then
            _Death = _DeathID.Floor
        ElseIf _FloorType(x, y) = _FloorID.Floor Then
            _Death = _DeathID.Floor
        End If

        '右の車輪
        x = _PmotWheel(1).X \ _intGridSize
        y = _PmotWheel(1).Y \ _intGridSize
        If x < 0 Or y < 0 Or x > _GridSu.X Or y > _GridSu.Y Then
            _Death = _DeathID.Floor
        ElseIf _FloorType(x, y) = _FloorID.Floor Then
            _Death = _DeathID.Floor
        End If


        ' Any outline point on a Wall cell disqualifies with Wall, overriding a Floor result from
        ' the wheels; points off the array are ignored.
        For i = 0 To _PmotBase.Length - 1
            x = _PmotBase(i).X \ _intGridSize
            y = _PmotBase(i).Y \ _intGridSize
            If x < 0 Or y < 0 Or x > _GridSu.X Or y > _GridSu.Y Then
                Continue For
            End If
            If _FloorType(x, y) = _FloorID.Wall Then
                _Death = _DeathID.Wall
                Exit For
            End If
        Next
        ' Refresh paints at once, so the new frame is on screen before MyRefresh returns.
        Me.Refresh()
    End Sub


    '-------------------------------------------------------------------------------
    '   機能:   指定行の壁情報を作る
    '   引数:   row 指定行
    ' 戻り値:	なし
    '   備考	なし
    '-------------------------------------------------------------------------------
    Public Function GetWallInfo(row As Integer) As String
        Dim s As String = ""
        Dim i As Integer

        ' Row indexes include the ring, so rows 0 and _GridSu.Y + 1 are ring rows; any other
        ' out-of-range row returns an empty string.
        If row < 0 Or row > _FloorType.GetLength(1) - 1 Then Return s

        For i = 0 To _FloorType.GetLength(0) - 1
            ' Each cell is written as its enum number followed by a comma, so a default middle row
            ' of 31 cells reads "1,0,0,…,0,1," with a trailing comma.
            s += _FloorType(i, row) & ","
        Next
        Return s
    End Function

    '-------------------------------------------------------------------------------
    '   機能:	壁情報を設定する
    '   引数:   data   壁情報
    ' 戻り値:	なし
    '   備考	なし
    '-------------------------------------------------------------------------------
    Sub SetWallInfo(data As String())
        Dim d As String()
        Dim v As Integer
        Dim i, j As Integer

        ' Starts from the default layout, so rows or cells missing from data keep ring Floor and
        ' field Non.
        initFloorType()
        ' The first six strings are skipped; data(i + 6) fills array row i, and rows or columns
        ' beyond the array are ignored.
        For i = 0 To data.Length - 1 - 6
            If i >= _FloorType.GetLength(1) Then Exit For
            d = Split(data(i + 6), ",")
            For j = 0 To d.Length - 1
                If j >= _FloorType.GetLength(0) Then Exit For
                ' An empty field becomes -1 and is handled as invalid; text that is not a number
                ' makes the conversion to Integer throw.
                v = IIf(d(j) = "", "-1", d(j))
                ' Values outside 0 to 3 fall back to the default for that position: Floor in the
                ' ring, Non in the field.
                If v < 0 Or v > _FloorID.FloorPaint Then
                    If i < 1 Or j < 1 Or i > _GridSu.Y Or j > _GridSu.X Then
                        _FloorType(j, i) = _FloorID.Floor
                    Else
                        _FloorType(j, i) = _FloorID.Non
                    End If
                Else
                    ' Valid values are stored as given, so a Floor inside the field or a Wall in
                    ' the ring is kept.
                    _FloorType(j, i) = v
                End If
            Next
        Next

        ' Only a repaint: the geometry and PmotDeath are not recomputed, and Dirty keeps its
        ' value.
        Me.Refresh()
    End Sub
End Class

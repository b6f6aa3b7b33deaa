' Draws a robot-arm program as a column of image tiles on a PictureBox and keeps the program
' itself in a fixed array, with slot 0 always the Start tile and slot _intMax the End tile. Each
' add, delete or file load shifts the array, and ReCalculationViewPoint then lays the tiles out
' again through getNextViewPoint. That layout indents the body of each FOR and IF and outdents
' their NEXT and ENDIF, after which RePageListMax and ReSizeListMax grow the control in whole
' pages of the container's size. Painting walks the same array, draws the tile at _intInsert in
' its ON image and can scroll the container to it, while mouse clicks move _intInsert and raise
' ClickEvent. initData must run before anything else, because tile sizes come from the images it
' loads.
Imports FenbeVio.RobotArmProguramItem

Public Class RobotArmProgramList
    Inherits PictureBox

    '共通定数 *******************************************************************************
    '   コントロール定数 *******
    ' パネル関連
    Private _root As Panel                   'コンテナ　　Nothingの時は何もスクロールしない
    ''' <summary>
    ''' X is the gap between a MOVE tile and its joint strip and between strip cells; Y is the
    ''' vertical gap left below each tile before the next one starts.
    ''' </summary>
    Private _PANEL_MARGIN As Point = New Point(5, 20)  'パネルマージン
    ''' <summary>
    ''' Start's position, and the left edge a properly nested program returns to: IsLogicError
    ''' compares End's X with this X, and getNextViewPoint flags any tile left of it as an error.
    ''' </summary>
    Private _LOCATION As Point = New Point(10, 30)
    ''' <summary>
    ''' Pixels added per FOR/IF nesting level; GetItemLebel divides a tile's X by this to get the
    ''' level.
    ''' </summary>
    Private _PANEL_INDENT As Integer = 53           '字下げの長さ

    ' 画像データ読込み関連   プロパティー
    Private _imgProList(8, 1) As Image         'プログラムリスト画像データ  RAP_ViewType, OFF/ON
    ''' <summary>
    ''' Rows 0 and 1 are the Sensor1 ON and OFF conditions, rows 2 and 3 the Sensor2 ones; the
    ''' second index picks the unselected (0) or selected (1) picture, see DrawPicListIf.
    ''' </summary>
    Private _imgSensor(3, 1) As Image         'センサー記号画像データ        3,OFF/ON
    ''' <summary>
    ''' A sheet cut into 5 columns by 6 rows by DrawPicListMove; its width also widens a MOVE tile's
    ''' extent in RePageListMax and in the auto-scroll.
    ''' </summary>
    Private _imgMove As Image                'モーター動作の画像
    ''' <summary>
    ''' Slots 0 and 1 print numbers on unselected and selected FOR/GOTO/LABEL tiles; slot 2 prints
    ''' the per-axis counts of MOVE tiles.
    ''' </summary>
    Private _udtCounter(2) As CounterView     '回数記載オブジェクト

    ' 表示関連
    Private _GRID_SIZE As Size = New Size(85, 80)   '大きさ
    ''' <summary>
    ''' Pages needed across (X) and down (Y); the control is sized to this many multiples of
    ''' _PageInitSize.
    ''' </summary>
    Private _PageMax As Point                    'ページ数
    ''' <summary>
    ''' One page: the container's size when SetRoot was given one, else this control's own size; a
    ''' zero width or height switches the paging code off.
    ''' </summary>
    Private _PageInitSize As Size                '初期サイズ
    ''' <summary>
    ''' Both are updated by getNextViewPoint as a running maximum during each relayout, seeded by
    ''' ReCalculationViewPoint from the first tile it relays.
    ''' </summary>
    Private _PageMaxRightNo As Integer           '一番右に位置するプロジェクトの番号
    Private _PageOldX As Integer                 '一番右にプロジェクトのポイント

    ' 状態管理 プロパティー
    Private _viewSynchronizInsert As Boolean
    ''' <summary>
    ''' Set when any relaid tile would land left of _LOCATION.X; cleared at the start of every
    ''' ReCalculationViewPoint, so it reflects only the latest relayout.
    ''' </summary>
    Private _LogicError As Boolean               'ロジックのエラー

#Region "プロパティー"
    ''' <summary>
    ''' Program tiles in run order; only slots 0 to _intMax belong to the program, and slots above
    ''' it are not cleared when the list shrinks or shifts.
    ''' </summary>
    Private _data(1000) As RobotArmProguramItem  'プログラムデータ
    ''' <summary>
    ''' Index of the selected tile, drawn in its ON image; inserts go in front of it, while replace
    ''' and delete act on it.
    ''' </summary>
    Private _intInsert As Integer           '挿入場所  0-1000
    ''' <summary>
    ''' Index of the End tile, so the tile count is _intMax + 1; initData starts it at -1 and leaves
    ''' it at 1.
    ''' </summary>
    Private _intMax As Integer              '最大のタスク数

#End Region

#Region "外部操作用関数"
    ''' <summary>
    ''' クリックイベント定義
    ''' </summary>
    ''' <remarks></remarks>
    Public Event ClickEvent As RobotArmProgramListEventHandler
    ''' <summary>
    ''' Raises ClickEvent with the given tile; the control's own mouse handler calls this after
    ''' moving the selection.
    ''' </summary>
    Public Sub ActivateRobotArmProgramList(ByVal item As RobotArmProguramItem)
        RaiseEvent ClickEvent(Me, New RobotArmProgramListEventArgs(item))
    End Sub
    ''' <summary>
    ''' Returns End's index, which is one less than the number of tiles.
    ''' </summary>
    Public ReadOnly Property ListMax() As Integer
        Get
            Return _intMax
        End Get
    End Property
    ''' <summary>
    ''' Setting moves the selection and repaints at once; no range check is made on the value.
    ''' </summary>
    Public Property Insert() As Integer
        Get
            Return _intInsert
        End Get
        Set(ByVal value As Integer)
            _intInsert = value
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Setting also grows the control to the new page count through ReSizeListMax; RePageListMax is
    ''' the usual writer.
    ''' </summary>
    Public Property PageMax() As Point
        Get
            Return _PageMax
        End Get
        Set(ByVal value As Point)
            _PageMax = value
            ReSizeListMax()
        End Set
    End Property
    ''' <summary>
    ''' DrawPicList reads this during paint to scroll the container to the selected tile;
    ''' AddItemFile turns it on only for its own repaint.
    ''' </summary>
    Public Property ViewSynchronizInsert() As Boolean       '表示の同期化 Insert,表示位置が変わった場合にＯｎになる　　外部でoff
        Get
            Return _viewSynchronizInsert
        End Get
        Set(ByVal value As Boolean)
            _viewSynchronizInsert = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the scrolling container and takes one page's size from it, or from this control when
    ''' value is Nothing; _PageInitSize changes only here and in initData, so call again after the
    ''' container is resized.
    ''' </summary>
    Public Sub SetRoot(ByVal value As Panel)
        _root = value
        If IsNothing(_root) Then
            _PageInitSize = Me.Size
        Else
            _PageInitSize = _root.Size
        End If
        ReSizeListMax()
    End Sub

    ''' <summary>
    ''' Reads a slot without a bounds check, unlike getData(no), so an index outside 0 to 1000
    ''' throws.
    ''' </summary>
    Public Function getItem(ByVal value As Integer) As RobotArmProguramItem
        Return _data(value)
    End Function

    ''' <summary>
    ''' Resets the program to just Start and End, loads every tile image and selects End so the
    ''' first insert lands before it; it must precede any add, since getViewSize reads the images
    ''' loaded here.
    ''' </summary>
    Public Sub initData()
        If IsNothing(_root) Then
            _PageInitSize = Me.Size
        Else
            _PageInitSize = _root.Size
        End If
        ' At this point _PageMax may still be 0 by 0, in which case the required size is zero and
        ' nothing is resized.
        ReSizeListMax()
        _intInsert = 0
        _intMax = -1
        ' The view type serves directly as the row index, with column 0 the unselected and column
        ' 1 the selected picture.
        _imgProList(RAP_ViewType.RAP_Start, 0) = My.Resources.RAP_ListItem_StartOff
        _imgProList(RAP_ViewType.RAP_Start, 1) = My.Resources.RAP_ListItem_StartOn
        _imgProList(RAP_ViewType.RAP_End, 0) = My.Resources.RAP_ListItem_EndOff
        _imgProList(RAP_ViewType.RAP_End, 1) = My.Resources.RAP_ListItem_EndOn
        _imgProList(RAP_ViewType.RAP_FOR, 0) = My.Resources.RAP_ListItem_ForOff
        _imgProList(RAP_ViewType.RAP_FOR, 1) = My.Resources.RAP_ListItem_ForOn
        _imgProList(RAP_ViewType.RAP_NEXT, 0) = My.Resources.RAP_ListItem_NextOff
        _imgProList(RAP_ViewType.RAP_NEXT, 1) = My.Resources.RAP_ListItem_NextOn
        _imgProList(RAP_ViewType.RAP_GOTO, 0) = My.Resources.RAP_ListItem_GotoOff
        _imgProList(RAP_ViewType.RAP_GOTO, 1) = My.Resources.RAP_ListItem_GotoOn
        _imgProList(RAP_ViewType.RAP_LABEL, 0) = My.Resources.RAP_ListItem_LabelOff
        _imgProList(RAP_ViewType.RAP_LABEL, 1) = My.Resources.RAP_ListItem_LabelOn
        _imgProList(RAP_ViewType.RAP_IF, 0) = My.Resources.RAP_ListItem_IfOff
        _imgProList(RAP_ViewType.RAP_IF, 1) = My.Resources.RAP_ListItem_IfOn
        _imgProList(RAP_ViewType.RAP_ENDIF, 0) = My.Resources.RAP_ListItem_EndIfOff
        _imgProList(RAP_ViewType.RAP_ENDIF, 1) = My.Resources.RAP_ListItem_EndIfOn
        _imgProList(RAP_ViewType.RAP_Move, 0) = My.Resources.RAP_ListItem_MoveOff
        _imgProList(RAP_ViewType.RAP_Move, 1) = My.Resources.RAP_ListItem_MoveOn

        _imgSensor(0, 0) = My.Resources.RAP_ListItem_Sensor1OnOff
        _imgSensor(0, 1) = My.Resources.RAP_ListItem_Sensor1OnOn
        _imgSensor(1, 0) = My.Resources.RAP_ListItem_Sensor1OffOff
        _imgSensor(1, 1) = My.Resources.RAP_ListItem_Sensor1OffOn
        _imgSensor(2, 0) = My.Resources.RAP_ListItem_Sensor2OnOff
        _imgSensor(2, 1) = My.Resources.RAP_ListItem_Sensor2OnOn
        _imgSensor(3, 0) = My.Resources.RAP_ListItem_Sensor2OffOff
        _imgSensor(3, 1) = My.Resources.RAP_ListItem_Sensor2OffOn
        ' Counters 0 and 1 pair with the OFF/ON tile state that DrawPicList passes as imgGroundNo.
        _udtCounter(0) = New CounterView(My.Resources.RAP_ListItem_NumberOff, 0)
        _udtCounter(1) = New CounterView(My.Resources.RAP_ListItem_NumberOn, 0)
        _udtCounter(2) = New CounterView(My.Resources.Numbers10SSiro, 1)        '移動回数

        _udtCounter(0).InfinityImage = My.Resources.RAP_InfinityOff
        _udtCounter(1).InfinityImage = My.Resources.RAP_InfinityOn

        ' The MOVE sheet has a language variant chosen by a setting; both variants are cut into
        ' the same 5 by 6 grid.
        If My.Settings.MV_LanguageType Then
            _imgMove = My.Resources.RAP_ListItem_Counter_List2US
        Else
            _imgMove = My.Resources.RAP_ListItem_Counter_List2
        End If

        'START
        _intMax += 1
        ' Start goes in slot 0 at the fixed origin; it is the one tile never placed by
        ' getNextViewPoint, because that method reads the slot before.
        Dim item As New RobotArmProguramItem
        item.ViewType = RAP_ViewType.RAP_Start
        item.ViewPoint = _LOCATION
        item.ViewSize = getViewSize(RAP_ViewType.RAP_Start)
        _data(_intMax) = item

        _intMax += 1
        item = New RobotArmProguramItem
        item.ViewType = RAP_ViewType.RAP_End
        ' On first use slot 1 is still Nothing here, so getNextViewPoint returns the point
        ' straight below Start without applying indent rules.
        item.ViewPoint = getNextViewPoint(_intMax)
        item.ViewSize = getViewSize(RAP_ViewType.RAP_End)
        _data(_intMax) = item
        _intInsert = _intMax  '挿入場所

        Me.BackgroundImage = My.Resources.RAP_BacImageList
    End Sub

    ''' <summary>
    ''' Any change to BackColor is put back to this fixed color; assigning an equal value raises no
    ''' further BackColorChanged, so the handler does not recurse.
    ''' </summary>
    Private Sub RobotArmProgramList_BackColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.BackColorChanged
        Me.BackColor = Color.FromArgb(148, 155, 46)
    End Sub
#End Region

#Region "リスト拡張関連　外部操作無し"
    ''' <summary>
    ''' Runs before the base handler, so a resize below the page extents is reset at once; the
    ''' nested resize this causes finds the size fits and stops.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        ReSizeListMax()
        MyBase.OnResize(e)
    End Sub
    ''' <summary>
    ''' Sets PageMax to the pages the list needs: the lowest tile's bottom and the right-most tile's
    ''' right edge, a MOVE tile's joint strip included, each with a margin.
    ''' </summary>
    Private Sub RePageListMax()
        ' Skipped until a page size is known, which also keeps the divisions below from dividing
        ' by zero.
        If _PageInitSize.Height = 0 Or _PageInitSize.Width = 0 Then Exit Sub
        Dim right As Integer = 0
        Dim bottom As Integer = 0
        For index As Integer = 0 To _intMax
            Dim rect As Rectangle = _data(index).ViewRect
            If _data(index).ViewType = RAP_ViewType.RAP_Move Then
                ' MOVE tiles are widened by their joint strip plus five margins, so the strip
                ' counts toward the page width.
                rect.Width += _imgMove.Width + _PANEL_MARGIN.X * 5
            End If
            right = Math.Max(right, rect.Right + _PANEL_MARGIN.X)
            bottom = Math.Max(bottom, rect.Bottom + _PANEL_MARGIN.Y)
        Next
        ' Example: with a 400 by 300 page and the lowest tile ending at 640, bottom is 660, and
        ' Ceiling(660 / 300) gives 3 pages down; at least 1 page each way is kept.
        PageMax = New Point(Math.Max(1, CInt(Math.Ceiling(right / _PageInitSize.Width))), _
                            Math.Max(1, CInt(Math.Ceiling(bottom / _PageInitSize.Height))))
    End Sub
    ''' <summary>
    ''' Grows the control to _PageMax pages of _PageInitSize but never shrinks it as a whole: when
    ''' both needed sides already fit, it returns without touching Size.
    ''' </summary>
    Private Sub ReSizeListMax()
        My.Application.Log.WriteEntry("ReSizeListMax", TraceEventType.Start)
        Try
            If IsNothing(_PageInitSize) Or _PageInitSize.Height = 0 Or _PageInitSize.Width = 0 Then Exit Sub
            Dim width, height As Integer
            ' Example: PageMax (3, 2) with a 400 by 300 page needs 1200 by 600.
            width = _PageMax.X * _PageInitSize.Width
            height = _PageMax.Y * _PageInitSize.Height

            If width <= Me.Size.Width And height <= Me.Size.Height Then
                Exit Sub
            Else
                ' If either side is too small, both sides are set, so a side larger than needed
                ' drops back to its page multiple.
                Me.Size = New Size(width, height)
            End If
            My.Application.Log.WriteEntry("ReSizeListMax", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ReSizeListMax")
            Throw ex
        End Try
    End Sub
#End Region

#Region "リスト挿入関係　外部から操作可能"
    ''' <summary>
    ''' Moveの新規追加
    ''' </summary>
    ''' <param name="insertType">0:置換える　1:挿入する　2:Insertを維持</param>
    ''' <param name="moveType">移動する軸の番号</param>
    ''' <param name="moveCount">移動量</param>
    ''' <remarks></remarks>
    Public Sub addItemMove(ByVal insertType As Integer, ByVal moveType() As Integer, ByVal moveCount() As Integer)
        My.Application.Log.WriteEntry("addItemMove", TraceEventType.Start)
        Try
            Dim intSel, intIf As Integer
            Dim item As New RobotArmProguramItem
            item.ViewType = RAP_ViewType.RAP_Move        '登録ボタンによるデータ登録
            '置換える
            If insertType = 0 Then
                ' Replace never overwrites Start (slot 0) or End (slot _intMax) and leaves the
                ' tile count unchanged.
                If _intInsert = 0 Or _intInsert = _intMax Then Exit Sub
                intSel = _intInsert
            Else
                ' Refuses when End already sits at 999 or above, so after an insert End is at most
                ' in slot 999.
                If _intMax >= 999 Then
                    MessageBox.Show(My.Resources.Mes_RAKD_001)
                    Exit Sub
                End If
                '挿入する
                If insertType = 1 Then        '挿入
                    ' Insert puts the new tile in front of the selection, so the selection cannot
                    ' be Start.
                    If _intInsert = 0 Then Exit Sub
                    intSel = _intInsert
                Else
                    ' Mode 2 always places the tile just before End, whatever is selected.
                    intSel = _intMax
                End If
                ' Copies from the top down so no tile is overwritten before it moves; slot intSel
                ' keeps its old reference until the new tile replaces it. Example: Start, MOVE,
                ' End with intSel 1 becomes Start, new, MOVE, End.
                For intIf = _intMax To intSel Step -1
                    _data(intIf + 1) = _data(intIf)
                Next
                _intMax += 1
            End If
            ' This position is only provisional, because slot intSel still holds the shifted tile;
            ' ReCalculationViewPoint below lays everything from intSel on out again with the new
            ' tile in place.
            item.ViewPoint = getNextViewPoint(intSel)
            item.ViewSize = getViewSize(RAP_ViewType.RAP_Move)
            item.MoveType = moveType
            item.MoveCount = moveCount
            _data(intSel) = item

            '置換えの場合_intInsertはシフトしない
            If insertType = 1 Then
                ' After mode 1 the selection follows the tile it was on, which moved up one slot;
                ' mode 2 selects the new tile, and replace keeps the selection on the replaced
                ' slot.
                _intInsert += 1 '挿入場所
            ElseIf insertType = 2 Then
                _intInsert = intSel
            End If
            ' Relayout starts at the changed slot because every later tile's position depends on
            ' the tile before it.
            ReCalculationViewPoint(intSel)
            RePageListMax()
            Me.Refresh()
            My.Application.Log.WriteEntry("addItemMove", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":addItemMove")
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' For/Nextの新規追加
    ''' </summary>
    ''' <param name="insertType">0:置換える　1:挿入する　2:Insertを維持</param>
    ''' <param name="forCount">forの反復回数</param>
    ''' <remarks></remarks>
    Public Sub addItemFor(ByVal insertType As Integer, ByVal forCount As Integer)
        My.Application.Log.WriteEntry("addItemFor", TraceEventType.Start)
        Try
            Dim intSel, intIf, intNext As Integer
            Dim item As RobotArmProguramItem
            If insertType = 0 Then        '置き換え
                If _intInsert = 0 Or _intInsert = _intMax Then Exit Sub
                intSel = _intInsert
            Else
                ' A FOR brings its NEXT, so two free slots are needed and the limit is one lower
                ' than for single tiles.
                If _intMax >= 998 Then '数字注意   リストが満杯な場合エラーメッセージを表示
                    MessageBox.Show(My.Resources.Mes_RAKD_001)
                    Exit Sub
                End If
                If insertType = 1 Then
                    If _intInsert = 0 Then Exit Sub
                    intSel = _intInsert
                Else
                    intSel = _intMax
                End If
                ' Shifts the tail up by two to open slots for FOR and NEXT. Example: Start, End
                ' with intSel 1 moves End to slot 3, leaving slot 1 for FOR and slot 2 for NEXT.
                For intIf = _intMax To intSel Step -1
                    _data(intIf + 2) = _data(intIf)
                Next
                ' Counts the FOR; the NEXT is counted below, so _intMax ends two higher.
                _intMax += 1
            End If
            item = New RobotArmProguramItem
            item.ViewType = RAP_ViewType.RAP_FOR
            item.ViewPoint = getNextViewPoint(intSel) 'ボタン表示位置
            item.ViewSize = getViewSize(RAP_ViewType.RAP_FOR)
            item.ForKaisu = forCount
            _data(intSel) = item

            ' Replace only swaps the selected tile for a FOR and adds no NEXT. In both insert
            ' modes the new NEXT becomes the selection, so the next insert lands inside the loop
            ' body.
            If insertType <> 0 Then
                intNext = intSel + 1
                _intMax += 1
                _intInsert = intNext    '挿入場所
                item = New RobotArmProguramItem
                item.ViewType = RAP_ViewType.RAP_NEXT       'NEXT
                item.ViewPoint = getNextViewPoint(intNext) 'ボタン表示位置
                item.ViewSize = getViewSize(RAP_ViewType.RAP_NEXT)
                _data(intNext) = item
            End If
            ReCalculationViewPoint(intSel)
            RePageListMax()
            Me.Refresh()
            My.Application.Log.WriteEntry("addItemFor", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":addItemFor")
            Throw ex
        End Try

    End Sub
    Public Sub addItemOne(ByVal insertType As Integer, ByVal logicalType As RAP_ViewType, ByVal param As Integer)
        My.Application.Log.WriteEntry("addItemOne", TraceEventType.Start)
        Try
            Dim intSel, intIf As Integer
            Dim item As RobotArmProguramItem

            ' Only NEXT, ENDIF, GOTO and LABEL are accepted, and any other type returns without
            ' change; param is the GOTO jump number or the LABEL number and is ignored for the
            ' other two.
            If logicalType = RAP_ViewType.RAP_NEXT Or logicalType = RAP_ViewType.RAP_ENDIF Then
            ElseIf logicalType = RAP_ViewType.RAP_GOTO Or logicalType = RAP_ViewType.RAP_LABEL Then
            Else
                Exit Sub
            End If

            If insertType = 0 Then        '置き換え
                If _intInsert = 0 Or _intInsert = _intMax Then Exit Sub
                intSel = _intInsert
            Else
                If _intMax >= 999 Then '数字注意   リストが満杯な場合エラーメッセージを表示
                    MessageBox.Show(My.Resources.Mes_RAKD_001)
                    Exit Sub
                End If
                If insertType = 1 Then
                    If _intInsert = 0 Then Exit Sub
                    intSel = _intInsert
                Else
                    intSel = _intMax
                End If
                For intIf = _intMax To intSel Step -1
                    _data(intIf + 1) = _data(intIf)
                Next
                _intMax += 1
            End If

            ' NEXT and ENDIF added here come alone, so pairing them is left to the caller, and
            ' IsLogicError reports an unbalanced result.
            item = New RobotArmProguramItem
            item.ViewPoint = getNextViewPoint(intSel) 'ボタン表示位置

            Select Case logicalType
                Case RAP_ViewType.RAP_ENDIF  'ENDIF
                    item.ViewType = RAP_ViewType.RAP_ENDIF
                    item.ViewSize = getViewSize(RAP_ViewType.RAP_ENDIF)
                Case RAP_ViewType.RAP_GOTO
                    item.ViewType = RAP_ViewType.RAP_GOTO
                    item.ViewSize = getViewSize(RAP_ViewType.RAP_GOTO)
                    item.GotoNo = param
                Case RAP_ViewType.RAP_LABEL
                    item.ViewType = RAP_ViewType.RAP_LABEL
                    item.ViewSize = getViewSize(RAP_ViewType.RAP_LABEL)
                    item.LabelNo = param
                Case RAP_ViewType.RAP_NEXT
                    item.ViewType = RAP_ViewType.RAP_NEXT
                    item.ViewSize = getViewSize(RAP_ViewType.RAP_NEXT)
            End Select

            _data(intSel) = item
            If insertType = 1 Then
                _intInsert += 1 '挿入場所
            ElseIf insertType = 2 Then
                _intInsert = intSel
            End If
            ReCalculationViewPoint(intSel)
            RePageListMax()
            Me.Refresh()
            My.Application.Log.WriteEntry("addItemOne", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":addItemOne")
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' If/EndIfの新規追加
    ''' </summary>
    ''' <param name="insertType">0:置き換え  1:挿入  2:そのまま挿入ポイントを所持</param>
    ''' <param name="sensorNo"></param>
    ''' <param name="sensorOnOff"></param>
    ''' <remarks></remarks>
    Public Sub addItemIf(ByVal insertType As Integer, ByVal sensorNo As RAP_SensorType, ByVal sensorOnOff As RAP_ON_OFF)
        My.Application.Log.WriteEntry("addItemIf", TraceEventType.Start)
        Try
            Dim intSel, intIf, intEndIf As Integer
            Dim item As RobotArmProguramItem
            If insertType = 0 Then        '置き換え
                If _intInsert = 0 Or _intInsert = _intMax Then Exit Sub
                intSel = _intInsert
            Else
                ' An IF brings its ENDIF, so two slots are needed, as in addItemFor.
                If _intMax >= 998 Then '数字注意   リストが満杯な場合エラーメッセージを表示
                    MessageBox.Show(My.Resources.Mes_RAKD_001)
                    Exit Sub
                End If

                If insertType = 1 Then
                    If _intInsert = 0 Then Exit Sub
                    intSel = _intInsert
                Else
                    intSel = _intMax
                End If
                For intIf = _intMax To intSel Step -1
                    _data(intIf + 2) = _data(intIf)
                Next
                _intMax += 1
            End If
            item = New RobotArmProguramItem
            item.ViewType = RAP_ViewType.RAP_IF
            item.ViewPoint = getNextViewPoint(intSel) 'ボタン表示位置
            item.ViewSize = getViewSize(RAP_ViewType.RAP_IF)
            item.SensorType = sensorNo
            item.SensorState = sensorOnOff
            _data(intSel) = item

            ' In insert modes the ENDIF goes straight after the IF and becomes the selection, so
            ' the next insert lands inside the IF body; replace changes only the selected tile.
            If insertType <> 0 Then
                intEndIf = intSel + 1
                _intMax += 1
                _intInsert = intEndIf    '挿入場所
                item = New RobotArmProguramItem
                item.ViewType = RAP_ViewType.RAP_ENDIF
                item.ViewPoint = getNextViewPoint(intEndIf) 'ボタン表示位置
                item.ViewSize = getViewSize(RAP_ViewType.RAP_ENDIF)
                _data(intEndIf) = item
            End If
            ReCalculationViewPoint(intSel)
            RePageListMax()
            Me.Refresh()
            My.Application.Log.WriteEntry("addItemIf", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":addItemIf")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Lays out tiles value to _intMax again, each from the one before, so value must be at least
    ''' 1; before the walk it clears _LogicError and seeds the rightmost-tile tracking with the
    ''' first relaid tile.
    ''' </summary>
    Private Sub ReCalculationViewPoint(ByVal value As Integer)
        _LogicError = False
        _PageMaxRightNo = value
        _PageOldX = _data(value).Left
        For index = value To _intMax
            _data(index).ViewPoint = getNextViewPoint(index)
        Next
    End Sub
    ''' <summary>
    ''' 次のViewPointを再計算する
    ''' </summary>
    ''' <param name="insertNo"></param>
    ''' <returns></returns>
    ''' <remarks>最大地をセットする</remarks>
    Private Function getNextViewPoint(ByVal insertNo As Integer) As Point
        My.Application.Log.WriteEntry("getNextViewPoint", TraceEventType.Start)
        Try
            ' Starts directly under the previous tile at its left edge, so insertNo must be at
            ' least 1; an empty slot gets this plain position with no indent rules applied.
            Dim point As Point = New Point(_data(insertNo - 1).Left, _data(insertNo - 1).Bottom + _PANEL_MARGIN.Y)
            If IsNothing(_data(insertNo)) Then Return point
            Select Case _data(insertNo).ViewType
                ' A FOR, GOTO, IF, LABEL, MOVE or End tile right after a FOR or IF moves one
                ' indent right. Example: a FOR at X 10 puts the next MOVE at 63.
                Case RAP_ViewType.RAP_FOR, RAP_ViewType.RAP_GOTO, RAP_ViewType.RAP_IF, RAP_ViewType.RAP_LABEL, RAP_ViewType.RAP_Move, RAP_ViewType.RAP_End
                    Select Case _data(insertNo - 1).ViewType
                        Case RAP_ViewType.RAP_FOR, RAP_ViewType.RAP_IF
                            point.Offset(_PANEL_INDENT, 0)
                    End Select
            End Select

            Select Case _data(insertNo).ViewType
                ' NEXT steps back one indent unless it directly follows a FOR, where it stays
                ' level with that FOR. Example: a MOVE at 63 then NEXT gives 10; a FOR at 10 then
                ' NEXT gives 10.
                Case RAP_ViewType.RAP_NEXT ' next
                    Select Case _data(insertNo - 1).ViewType
                        Case RAP_ViewType.RAP_FOR
                        Case Else
                            point.Offset(-_PANEL_INDENT, 0)
                    End Select
                ' ENDIF follows the same rule, checked against IF.
                Case RAP_ViewType.RAP_ENDIF ' end if
                    Select Case _data(insertNo - 1).ViewType
                        Case RAP_ViewType.RAP_IF
                        Case Else
                            point.Offset(-_PANEL_INDENT, 0)
                    End Select
            End Select
            ' Falling left of the margin means a NEXT or ENDIF has no opener; the tile is pinned
            ' at X 0 and the error flag is set. Example: a NEXT right after Start gives 10 - 53 =
            ' -43.
            If point.X < _LOCATION.X Then
                point.X = 0 '左にｘ値を固定するため
                _LogicError = True
            End If
            '現状の一番右にある座標を更新する
            If _PageOldX < point.X Then
                _PageOldX = point.X
                _PageMaxRightNo = insertNo
            End If
            Return point
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":getNextViewPoint")
            Throw ex
        End Try
    End Function
#End Region

#Region "指定した場所にアイテムをコピーする"
    ''' <summary>
    ''' 単一アイテムの挿入
    ''' </summary>
    ''' <param name="data">RobotArmProguramItem</param>
    Public Sub addItem(ByVal data As RobotArmProguramItem)
        My.Application.Log.WriteEntry("setData", TraceEventType.Start)
        Try
            ' Puts the given tile just before End and moves End up one slot, silently refusing
            ' once End is in slot 1000; the tile keeps whatever ViewPoint it already had, since no
            ' relayout or repaging runs here.
            If _intMax >= _data.Length - 1 Then Exit Sub
            _intMax += 1
            _data(_intMax) = _data(_intMax - 1)
            _data(_intMax - 1) = data
            Me.Refresh()
            My.Application.Log.WriteEntry("setData", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":setData")
            Throw ex
        End Try
    End Sub

    Public Sub setData(ByVal no As Integer, ByVal ViewType As RAP_ViewType, ByVal MoveType As RAP_MoveType, ByVal Count As Integer, ByVal SensorType As RAP_SensorType, ByVal SensorState As RAP_ON_OFF)
        My.Application.Log.WriteEntry("setData", TraceEventType.Start)
        Try
            If no < 0 Or no > 1000 Then Exit Sub

            My.Application.Log.WriteEntry("setData", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":setData")
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Returns Nothing outside 0 to 1000 instead of throwing; slots past ListMax are not part of
    ''' the program.
    ''' </summary>
    Public Function getData(ByVal no As Integer) As RobotArmProguramItem
        My.Application.Log.WriteEntry("getData", TraceEventType.Start)
        Try
            If no < 0 Or no > 1000 Then Return Nothing
            Return _data(no)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":getData")
            Throw ex
        End Try
    End Function
#End Region

#Region "リスト表示 表示用"
#Region "表示系関数 ＣＯＮ"
    ''' <summary>
    ''' Every repaint, including the Refresh after each edit, redraws the whole list through
    ''' DrawPicList.
    ''' </summary>
    Private Sub RobotArmProgramList_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        DrawPicList(e.Graphics)
    End Sub

    ''' <summary>
    ''' 表示サイズを返す
    ''' </summary>
    ''' <param name="value">RAP_ViewType</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function getViewSize(ByVal value As RAP_ViewType) As Point
        My.Application.Log.WriteEntry("getViewSize", TraceEventType.Start)
        Try
            ' A tile's size is the size of its unselected image, so initData must have loaded the
            ' images; types with no case fall back to 100 by 40.
            Dim p As Point = New Point(100, 40)
            Select Case value
                Case RAP_ViewType.RAP_Start
                    p = _imgProList(RAP_ViewType.RAP_Start, 0).Size
                Case RAP_ViewType.RAP_End
                    p = _imgProList(RAP_ViewType.RAP_End, 0).Size
                Case RAP_ViewType.RAP_Move
                    p = _imgProList(RAP_ViewType.RAP_Move, 0).Size
                Case RAP_ViewType.RAP_FOR
                    p = _imgProList(RAP_ViewType.RAP_FOR, 0).Size
                Case RAP_ViewType.RAP_NEXT
                    p = _imgProList(RAP_ViewType.RAP_NEXT, 0).Size
                Case RAP_ViewType.RAP_GOTO
                    p = _imgProList(RAP_ViewType.RAP_GOTO, 0).Size
                Case RAP_ViewType.RAP_LABEL
                    p = _imgProList(RAP_ViewType.RAP_LABEL, 0).Size
                Case RAP_ViewType.RAP_IF
                    p = _imgProList(RAP_ViewType.RAP_IF, 0).Size
                Case RAP_ViewType.RAP_ENDIF
                    p = _imgProList(RAP_ViewType.RAP_ENDIF, 0).Size
            End Select
            Return p
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":getViewSize")
            Throw ex
        End Try
    End Function

    Private Sub RobotArmProgramList_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        My.Application.Log.WriteEntry("RobotArmProgramList_MouseClick", TraceEventType.Start)
        Try
            ' A click outside every tile changes nothing; a hit selects the tile, notifies
            ' listeners through ClickEvent, then repaints. The hit test uses the tile rectangle
            ' only, not a MOVE tile's joint strip.
            Dim index As Integer = ContainsClickPanel(e.Location)
            If index >= 0 Then
                _intInsert = index
                ActivateRobotArmProgramList(_data(_intInsert))
                Me.Refresh()
            End If
            My.Application.Log.WriteEntry("RobotArmProgramList_MouseClick", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":RobotArmProgramList_MouseClick")
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Returns the lowest index whose tile rectangle holds the point, or -1 when none does.
    ''' </summary>
    Private Function ContainsClickPanel(ByVal value As Point) As Integer
        My.Application.Log.WriteEntry("ContainsClickPanel", TraceEventType.Start)
        Try
            For index As Integer = 0 To _intMax
                If _data(index).ViewRect.Contains(value) Then
                    Return index
                End If
            Next
            Return -1
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ContainsClickPanel")
            Throw ex
        End Try

    End Function
#End Region
#Region "デバッグ用消去コンテナの前に来たアイテムを消す"
    ''' <summary>
    ''' Removes the selected tile by shifting the rest down one slot; Start and End cannot be
    ''' removed. The selection keeps its index, so it lands on the tile that followed, and only that
    ''' one tile goes, with any partner NEXT or ENDIF left in place.
    ''' </summary>
    Public Sub DelItem()
        My.Application.Log.WriteEntry("DelItem", TraceEventType.Start)
        Try
            Dim intSel As Integer
            If _intInsert = 0 Or _intInsert = _intMax Then Exit Sub
            For intSel = _intInsert To _intMax
                _data(intSel) = _data(intSel + 1)
            Next
            _intMax -= 1
            ReCalculationViewPoint(_intInsert)
            Me.Refresh()
            My.Application.Log.WriteEntry("DelItem", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DelItem")
            Throw ex
        End Try
    End Sub
#End Region
#Region "ファイル操作"
    Public Sub AddItemFile(ByVal insertType As Integer, ByVal data() As String)
        My.Application.Log.WriteEntry("AddItemFile", TraceEventType.Start)
        Try
            Dim insertNo As Integer = 0, startNo As Integer
            Dim commandLine(), strPram1(), strPram2() As String
            Dim savedItems() As RobotArmProguramItem
            Dim item As RobotArmProguramItem = Nothing
            Dim index, loopCount, jj, ii As Integer
            Dim prog1(), prog2() As Integer
            'insert以外の挿入モードは未実装
            If insertType = 0 Then insertType = 1

            ' Each line may add one tile, so the whole batch must fit. Example: with 10 lines,
            ' loading is refused once End sits at 988 or above.
            If _intMax >= 998 - data.Length Then   '記録できる数をオーバーした場合
                MessageBox.Show(My.Resources.Mes_RAKD_001)
                Exit Sub
            End If
            '挿入する
            If insertType = 1 Then
                ' Loaded tiles go in front of the selection, moved to slot 1 when Start is
                ' selected so Start stays first; mode 2 inserts them before End.
                insertNo = _intInsert
                If insertNo = 0 Then
                    insertNo += 1
                End If
            Else
                insertNo = _intMax
            End If

            startNo = insertNo
            ' Saves the selection and everything after it, End included, because the loaded tiles
            ' are written over those slots; the saved tail is appended after the last loaded tile.
            ReDim savedItems(_intMax - insertNo)

            '演算途中で挿入が消されるために
            For index = 0 To savedItems.Length - 1
                savedItems(index) = _data(index + insertNo)
            Next

            '挿入データの作成
            For loopCount = 0 To data.Length - 1
                ' Clearing the slot makes getNextViewPoint below return a plain position; the
                ' final ReCalculationViewPoint applies the nesting rules. A skipped line leaves
                ' insertNo unchanged, so the same slot is reused.
                _data(insertNo) = Nothing
                item = Nothing
                ' Each line is a keyword followed by space-separated groups of comma-separated
                ' values; unknown keywords and lines with the wrong value counts are skipped
                ' without a message. Example: MOVE 0,1,2,3,4 10,0,0,0,5 gives axis numbers 1 to 5
                ' and counts 10, 0, 0, 0 and 5.
                commandLine = Split(data(loopCount), " ", -1)
                Select Case commandLine(0)
                    Case "MOVE"
                        If commandLine.Length < 3 Then Continue For
                        strPram1 = Split(commandLine(1), ",", -1)
                        strPram2 = Split(commandLine(2), ",", -1)
                        '軸は５種類
                        If strPram1.Length <> 5 Or strPram2.Length <> 5 Then Continue For
                        ReDim prog1(4)
                        ReDim prog2(4)
                        For jj = 0 To 4
                            ' Axis numbers are one higher in memory than in the file; non-numeric
                            ' text raises a conversion exception, which the Catch below logs and
                            ' rethrows.
                            prog1(jj) = CInt(strPram1(jj)) + 1
                            prog2(jj) = strPram2(jj)
                        Next
                        item = New RobotArmProguramItem  '初期化
                        item.ViewType = RAP_ViewType.RAP_Move
                        item.ViewSize = getViewSize(RAP_ViewType.RAP_Move)
                        item.MoveType = prog1
                        item.MoveCount = prog2
                    Case "IF"
                        If commandLine.Length < 2 Then Continue For
                        strPram1 = Split(commandLine(1), ",", -1)
                        If strPram1.Length <> 2 Then Continue For
                        item = New RobotArmProguramItem  '初期化
                        item.ViewType = RAP_ViewType.RAP_IF
                        item.ViewSize = getViewSize(RAP_ViewType.RAP_IF)
                        item.SensorType = strPram1(0)
                        item.SensorState = strPram1(1)
                    Case "ENDIF"
                        item = New RobotArmProguramItem  '初期化
                        item.ViewType = RAP_ViewType.RAP_ENDIF
                        item.ViewSize = getViewSize(RAP_ViewType.RAP_ENDIF)
                    Case "FOR"
                        If commandLine.Length < 2 Then Continue For
                        strPram1 = Split(commandLine(1), ",", -1)
                        If strPram1.Length <> 1 Then Continue For
                        item = New RobotArmProguramItem  '初期化
                        item.ViewType = RAP_ViewType.RAP_FOR
                        item.ViewSize = getViewSize(RAP_ViewType.RAP_FOR)
                        item.ForKaisu = strPram1(0)
                    Case "NEXT"
                        item = New RobotArmProguramItem  '初期化
                        item.ViewType = RAP_ViewType.RAP_NEXT
                        item.ViewSize = getViewSize(RAP_ViewType.RAP_NEXT)
                    Case "GOTO"
                        If commandLine.Length < 2 Then Continue For
                        strPram1 = Split(commandLine(1), ",", -1)
                        If strPram1.Length <> 1 Then Continue For
                        item = New RobotArmProguramItem  '初期化
                        item.ViewType = RAP_ViewType.RAP_GOTO
                        item.ViewSize = getViewSize(RAP_ViewType.RAP_GOTO)
                        item.GotoNo = strPram1(0)
                    Case "LABEL"
                        If commandLine.Length < 2 Then Continue For
                        strPram1 = Split(commandLine(1), ",", -1)
                        If strPram1.Length <> 1 Then Continue For
                        item = New RobotArmProguramItem  '初期化
                        item.ViewType = RAP_ViewType.RAP_LABEL
                        item.ViewSize = getViewSize(RAP_ViewType.RAP_LABEL)
                        item.LabelNo = strPram1(0)
                End Select
                If Not IsNothing(item) Then
                    item.ViewPoint = getNextViewPoint(insertNo)
                    _data(insertNo) = item
                    insertNo += 1
                    item = Nothing
                End If
            Next
            ' Steps back one because the loop below increments before writing, which puts the
            ' first saved tile in the first unfilled slot. Example: Start, End with selection 1
            ' and two valid lines leaves them in slots 1 and 2 and End in slot 3, so _intMax
            ' becomes 3.
            insertNo -= 1
            For ii = 0 To savedItems.Length - 1
                insertNo += 1
                _data(insertNo) = savedItems(ii)
            Next
            _intMax = insertNo

            ReCalculationViewPoint(startNo)
            RePageListMax()
            ' Refresh paints synchronously, so the flag is on only for this paint, which scrolls
            ' the container to the selection; _intInsert keeps its number, so after a valid insert
            ' it names the first loaded tile.
            _viewSynchronizInsert = True '表示位値の再計算が行われるため
            Me.Refresh()
            _viewSynchronizInsert = False
            My.Application.Log.WriteEntry("AddItemFile", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":AddItemFile")
            Throw ex
        End Try
    End Sub
    '保存用のデータ作成
    Public Function getData() As String()
        My.Application.Log.WriteEntry("GetData", TraceEventType.Start)
        Try
            ' Produces one save line per tile between Start and End, leaving both out, and returns
            ' Nothing when the program holds only Start and End. Example: _intMax 3 gives two
            ' lines, taken from slots 1 and 2.
            If _intMax > 1 Then
                Dim value() As String
                ReDim value(_intMax - 2)
                For intLoop = 1 To _intMax - 1
                    value(intLoop - 1) = _data(intLoop).GetItemFileData
                Next
                Return value
            End If
            Return Nothing
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":GetData")
            Throw ex
        End Try
    End Function
#End Region
#Region "lebel,for,if等のレベルを返す"
    Public Function GetItemLebel(ByVal value As Integer) As Integer()
        My.Application.Log.WriteEntry("GetItemLebel", TraceEventType.Start)
        Try
            Dim intLevel, writeIndex As Integer
            Dim levelVsItem() As Integer
            Dim i2 As Integer
            ' The level is the tile's X divided by the indent and rounded to an integer on
            ' assignment: X 10 gives 0, 63 gives 1 and 116 gives 2.
            intLevel = _data(value).ViewPoint.X / _PANEL_INDENT

            ' One slot per level plus one, outermost opener first and value last. Example: a FOR
            ' in slot 1 at X 10, an IF in slot 2 at 63 and a MOVE in slot 3 at 116 give {1, 2, 3}.
            ReDim levelVsItem(intLevel)

            ' A top-level tile has no opener and returns just itself.
            If intLevel = 0 Then
                levelVsItem(0) = value
                Return levelVsItem
            End If

            levelVsItem(intLevel) = value
            intLevel -= 1

            writeIndex = intLevel
            ' Walking back toward Start, each FOR or IF left of the item last found encloses it and
            ' fills the next slot down until slot 0 is filled; a FOR or IF closed before it stands at
            ' its X or further right and is passed over. The last slot holds value itself.
            For i2 = value - 1 To 1 Step -1
                If (_data(i2).ViewType = RAP_ViewType.RAP_FOR Or _data(i2).ViewType = RAP_ViewType.RAP_IF) And _
                   _data(i2).Left < _data(levelVsItem(writeIndex + 1)).Left Then
                    levelVsItem(writeIndex) = i2
                    writeIndex -= 1
                    If writeIndex < 0 Then Exit For

                End If
            Next

            Return levelVsItem

        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":GetItemLebel")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' ラベル番号が既存のものと重複しているかを返す
    ''' </summary>
    ''' <param name="value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsLabelNoRepetition(ByVal value As Integer) As Boolean
        My.Application.Log.WriteEntry("IsLabelNoRepetition", TraceEventType.Start)
        Try
            ' Scans every tile after Start, End included, for a LABEL with this number and returns
            ' True on the first match.
            For i2 As Integer = 1 To _intMax
                If _data(i2).ViewType = RAP_ViewType.RAP_LABEL Then
                    If _data(i2).LabelNo = value Then Return True
                End If
            Next
            Return False
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":IsLabelNoRepetition")
            Throw ex
        End Try


    End Function

#End Region

    Private Sub DrawPicList(ByVal g As Graphics)
        My.Application.Log.WriteEntry("DrawPicList", TraceEventType.Start)
        Try
            Dim img As Image
            Dim imgGroundNo As Integer
            Dim point As Point
            Dim rect, rootRect As Rectangle

            ' rootRect is the part of this control visible in the container, in this control's
            ' coordinates; AutoScrollPosition reads as negative while scrolled, hence the sign
            ' change. Without a container the whole control counts as visible.
            If Not IsNothing(_root) Then
                If _root.AutoScroll Then
                    rootRect = New Rectangle(-_root.AutoScrollPosition.X, -_root.AutoScrollPosition.Y, _root.Width - 16, _root.Height - 16)
                Else
                    rootRect = New Rectangle(-Me.Location.X, -Me.Location.Y, _root.Width - 16, _root.Height - 16)
                End If
            Else
                rootRect = New Rectangle(0, 0, Me.Width, Me.Height)
            End If

            '挿入の自動スクロール
            If _viewSynchronizInsert Then   '挿入が移動した場合自動スクロールする
                ' The selected tile, widened by its joint strip when it is a MOVE, must lie wholly
                ' inside the visible area; otherwise the view scrolls.
                Dim item As RobotArmProguramItem = _data(_intInsert)
                rect = item.ViewRect
                If item.ViewType = RAP_ViewType.RAP_Move Then  '動作の場合は右側の移動量表示も含める
                    rect.Width += _imgMove.Width + _PANEL_MARGIN.X * 5
                End If

                '表示場所の取得
                Dim moveY As Integer = rootRect.Y
                Dim moveX As Integer = rootRect.X
                If rootRect.Contains(rect) Then '表示されている
                Else
                    ' When the tile is out of view vertically, the view scrolls so the tile two
                    ' above the selection sits at the top; for selections 0 to 2 it scrolls to
                    ' Start.
                    If rootRect.Bottom < rect.Bottom Or rootRect.Top > rect.Top Then  'Y方向が表示されていない時移動
                        If _intInsert > 2 Then
                            moveY = _data(_intInsert - 2).ViewPoint.Y
                        Else
                            moveY = _data(0).ViewPoint.Y  'Startを表示
                        End If
                    End If
                    ' The horizontal direction uses the same rule on X; the new position is
                    ' written back as positive offsets and only when a container exists.
                    If rootRect.Right < rect.Right Or rootRect.Left > rect.Left Then  'X方向が表示されていない時切り替え
                        If _intInsert > 2 Then
                            moveX = _data(_intInsert - 2).ViewPoint.X
                        Else
                            moveX = _data(0).ViewPoint.X   'Startを表示
                        End If
                    End If
                    ' 自動スクロールをセットする   コンテナがNothingの時はスクロールしない
                    If Not IsNothing(_root) Then _root.AutoScrollPosition = New Point(moveX, moveY)
                End If
            End If

            ' Draws only tiles that meet the visible area, and a MOVE tile is tested with its
            ' rectangle widened 350 pixels to the right.
            For index As Integer = 0 To _intMax
                point = _data(index).ViewPoint
                rect = _data(index).ViewRect
                If _data(index).ViewType = RAP_ViewType.RAP_Move Then
                    rect.Width += 350
                End If
                If rootRect.IntersectsWith(rect) Then
                    ' The selected tile uses its ON image and passes imgGroundNo 1 to the
                    ' overlays, and the others use OFF and 0; a missing image is drawn as an
                    ' orange box of the tile's size. The view type is the image row, so it must
                    ' lie in 0 to 8.
                    If _intInsert = index Then          '挿入部分枠の描画
                        imgGroundNo = 1
                        img = _imgProList(_data(index).ViewType, 1)
                        If IsNothing(img) Then
                            g.FillRectangle(Brushes.Orange, _data(index).ViewRect)
                        Else
                            g.DrawImage(img, New Rectangle(point.X, point.Y, img.Width, img.Height), New Rectangle(0, 0, img.Width, img.Height), GraphicsUnit.Pixel)
                        End If
                    Else
                        imgGroundNo = 0
                        img = _imgProList(_data(index).ViewType, 0)
                        If IsNothing(img) Then
                            g.FillRectangle(Brushes.Orange, _data(index).ViewRect)
                        Else
                            g.DrawImage(img, New Rectangle(point.X, point.Y, img.Width, img.Height), New Rectangle(0, 0, img.Width, img.Height), GraphicsUnit.Pixel)
                        End If
                    End If
                    ' GOTO and LABEL share DrawPicListFor, which prints their number; Start, End,
                    ' NEXT and ENDIF get no overlay.
                    Select Case _data(index).ViewType
                        Case RAP_ViewType.RAP_FOR
                            DrawPicListFor(g, _data(index), imgGroundNo)
                        Case RAP_ViewType.RAP_GOTO
                            DrawPicListFor(g, _data(index), imgGroundNo)
                        Case RAP_ViewType.RAP_IF
                            DrawPicListIf(g, _data(index), imgGroundNo)
                        Case RAP_ViewType.RAP_LABEL
                            DrawPicListFor(g, _data(index), imgGroundNo)
                        Case RAP_ViewType.RAP_Move
                            DrawPicListMove(g, _data(index), imgGroundNo)
                    End Select

                End If
            Next
            My.Application.Log.WriteEntry("DrawPicList", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawPicList")
            Throw ex
        End Try
    End Sub
    Private Sub DrawPicListFor(ByVal g As Graphics, ByVal item As RobotArmProguramItem, ByVal intSel As Integer)
        My.Application.Log.WriteEntry("DrawPicListIf", TraceEventType.Start)
        Try
            ' Prints the FOR count, GOTO number or LABEL number with counter 0 or 1 to match the
            ' tile's state; other types return without drawing.
            Dim count As Integer = -1
            If item.ViewType = RAP_ViewType.RAP_FOR Then
                ' Only FOR switches on the zero and infinity display, and both are switched off
                ' again after drawing, so GOTO and LABEL numbers never show them.
                count = item.ForKaisu * 1000
                _udtCounter(intSel).ZeroView = True
                _udtCounter(intSel).InfinityView = True
            ElseIf item.ViewType = RAP_ViewType.RAP_GOTO Then
                count = item.GotoNo * 1000
            ElseIf item.ViewType = RAP_ViewType.RAP_LABEL Then
                count = item.LabelNo * 1000
            Else
                Exit Sub
            End If
            Dim point As Point
            Dim rect As Rectangle = item.ViewRect
            ' The anchor is the tile's bottom centre moved up 2 pixels. Example: a tile at Left
            ' 63, 100 wide, with Bottom 200 gives (113, 198).
            point = New Point(rect.Width / 2 + rect.Left, rect.Bottom - 2)
            _udtCounter(intSel).setCount(g, point, count, CounterView.CounterAlign.Center)
            _udtCounter(intSel).ZeroView = False
            _udtCounter(intSel).InfinityView = False  '無限記号なし
            My.Application.Log.WriteEntry("DrawPicListIf", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawPicListIf")
            Throw ex
        End Try
    End Sub
    Private Sub DrawPicListIf(ByVal g As Graphics, ByVal item As RobotArmProguramItem, ByVal intSel As Integer)
        My.Application.Log.WriteEntry("DrawPicListIf", TraceEventType.Start)
        Try
            Dim img As Image
            Dim imgNo As Integer = -1
            ' The row is 0 for Sensor1 and 2 for Sensor2, plus 1 when the condition is OFF; other
            ' sensor types draw nothing. Example: Sensor2 OFF on the selected tile uses
            ' _imgSensor(3, 1).
            If item.SensorType = RAP_SensorType.Sensor1 Then
                imgNo = 0
            ElseIf item.SensorType = RAP_SensorType.Sensor2 Then
                imgNo = 2
            Else
                Exit Sub
            End If
            If item.SensorState = RAP_ON_OFF.RAP_Off Then
                imgNo += 1
            End If
            img = _imgSensor(imgNo, intSel)
            Dim rect As Rectangle = item.ViewRect
            ' The icon is drawn at its own size in the tile's bottom-left corner.
            g.DrawImage(img, New Rectangle(rect.Left, rect.Bottom - img.Height, img.Width, img.Height), New Rectangle(0, 0, img.Width, img.Height), GraphicsUnit.Pixel)
            My.Application.Log.WriteEntry("DrawPicListIf", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawPicListIf")
            Throw ex
        End Try
    End Sub
    Private Sub DrawPicListMove(ByVal g As Graphics, ByVal item As RobotArmProguramItem, ByVal intSel As Integer)
        My.Application.Log.WriteEntry("DrawPicListIf", TraceEventType.Start)
        Try
            Dim moveType(), moveCount() As Integer
            Dim imgHeight, imgWidth, imgNo, intLoop As Integer
            Dim point As Point
            Dim rect As Rectangle
            moveType = item.MoveType
            moveCount = item.MoveCount
            ' The sheet has 5 columns, one per axis slot, and 6 rows; the row is the axis's move
            ' type plus 3 for a selected tile. Example: a 250 by 120 sheet gives 50 by 20 cells,
            ' and move type 2 on the selected tile reads row 5 at y 100.
            imgHeight = _imgMove.Height / 6
            imgWidth = Int(_imgMove.Width / 5)
            rect = item.ViewRect
            ' Cells start one margin to the right of the tile, aligned with its top.
            point = New Point(rect.Right + _PANEL_MARGIN.X, rect.Top)

            ' Axes with a count of 0 or less are skipped and leave no gap, so drawn cells pack to
            ' the left, each moving the next one cell width plus a margin right; moveCount must be
            ' at least as long as moveType.
            For intLoop = 0 To moveType.Length - 1
                '動作がある場合
                If moveCount(intLoop) > 0 Then
                    imgNo = moveType(intLoop) + intSel * 3
                    rect = New Rectangle(imgWidth * intLoop, imgHeight * imgNo, imgWidth, imgHeight)
                    g.DrawImage(_imgMove, New Rectangle(point.X, point.Y, imgWidth, imgHeight), rect, GraphicsUnit.Pixel)
                    Dim count As Integer = moveCount(intLoop)
                    ' The count is printed right-aligned near the cell's lower-right corner with
                    ' counter 2.
                    Dim p As Point = New Point(imgWidth + point.X - 2, point.Y + imgHeight - 3)  '座標　表示の原点は０　-1では表示されない
                    _udtCounter(2).setCount(g, p, count, CounterView.CounterAlign.Right)
                    point.Offset(imgWidth + _PANEL_MARGIN.X, 0)
                End If
            Next
            My.Application.Log.WriteEntry("DrawPicListIf", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawPicListIf")
            Throw ex
        End Try
    End Sub
#End Region

#Region "その他"
    'ネストの対応が取れていない場合Trueになる
    Public Function IsLogicError() As Boolean
        My.Application.Log.WriteEntry("IsLogicError", TraceEventType.Start)
        Try
            ' Lays out the whole list again from slot 1 to refresh _LogicError, then also requires
            ' End to be back at the left margin, since an unclosed FOR or IF leaves End indented.
            ' Example: Start, FOR, End puts End at 63, so the result is True.
            ReCalculationViewPoint(1)
            If _LogicError Then Return True
            If _data(_intMax).ViewPoint.X = _LOCATION.X Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":IsLogicError")
            Throw ex
        End Try
    End Function
    Public Function IsLogicErrorGoto() As Integer
        My.Application.Log.WriteEntry("IsLogicErrorGoto", TraceEventType.Start)
        Try
            Dim blnLabelFound As Boolean = False
            Dim gotoTmp, index1, index2 As Integer
            ' Returns the index of the first GOTO whose number matches no LABEL anywhere in the
            ' list, or 0 when every GOTO has a match; 0 cannot be a GOTO's index because slot 0
            ' always holds Start.
            For index1 = 0 To _intMax
                If _data(index1).ViewType = RAP_ViewType.RAP_GOTO Then
                    gotoTmp = _data(index1).GotoNo
                    blnLabelFound = False
                    For index2 = 0 To _intMax
                        If _data(index2).ViewType = RAP_ViewType.RAP_LABEL Then
                            If _data(index2).LabelNo = gotoTmp Then
                                blnLabelFound = True
                                Exit For
                            End If
                        End If
                    Next
                    If Not blnLabelFound Then
                        Return index1
                    End If
                End If
            Next
            Return 0        '起動モジュールの0とは関係ない
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":IsLogicErrorGoto")
            Throw ex
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Signature of ClickEvent handlers; the event args carry the tile that was clicked or passed
    ''' to ActivateRobotArmProgramList.
    ''' </summary>
    Public Delegate Sub RobotArmProgramListEventHandler(ByVal sender As Object, ByVal e As RobotArmProgramListEventArgs)

End Class

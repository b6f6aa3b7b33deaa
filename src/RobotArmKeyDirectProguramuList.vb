' A PictureBox that draws a vertical list of program steps. Each step is a row of up to five tiles
' cut from a tile sheet, with a number drawn on each tile. Rows live in two parallel row-by-column
' arrays, one for the tile kind and one for the number. _intMax is the last used row and
' _intInsert is the selected row. InitItemSize allocates the arrays and loads the sheet on the
' first resize or ListMax set, so that must happen before initData or any edit. Paint draws the
' visible rows, a mouse click changes the selection, and addItemMove, DelItem and AddItemFile edit
' rows and then resize and repaint.
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class RobotArmKeyDirectProguramuList
    Inherits PictureBox

#Region "プロパティ"

    ''' <summary>
    ''' Panel whose scroll position and size define the visible area while painting, and whose
    ''' height sets the page size when the control is sized.
    ''' </summary>
    Private _root As Panel
    Private _data() As String

    ''' <summary>
    ''' Tile kind per row and column: 0 hides the column, -1 picks the alternate tile row of the
    ''' sheet, and any other value picks the plain tile row. Allocated as rows 0 to 1000 by five
    ''' columns.
    ''' </summary>
    Private intMoveType(,) As Integer
    ''' <summary>
    ''' Number drawn over each tile, using the same row and column indexes as intMoveType.
    ''' </summary>
    Private intMoveCount(,) As Integer

    ''' <summary>
    ''' Selected row; it is highlighted when painted and is the target of replace, insert and
    ''' delete.
    ''' </summary>
    Private _intInsert As Integer
    ''' <summary>
    ''' Index of the last used row, so rows 0 to _intMax are valid; -1 means the list is empty.
    ''' </summary>
    Private _intMax As Integer

    ''' <summary>
    ''' Gap in pixels after each tile (X) and after each row (Y).
    ''' </summary>
    Private _PANEL_MARGIN As Point
    ''' <summary>
    ''' Size of one tile: a fifth of the sheet's width and a quarter of its height.
    ''' </summary>
    Private _ItemSize As Size

    Private _imgMove As Image

    Private _udtCounter As CounterView

    Private _ontPageOld As Integer

    Private _viewSynchronizInsert As Boolean

    ''' <summary>データのサイズを返す
    ''' </summary>
    Public Property ListMax() As Integer
        Get
            Return _intMax
        End Get
        Set(ByVal value As Integer)
            _intMax = value
            ' Only the size is recalculated; rows newly brought into range show whatever the
            ' arrays already hold.
            Call ReSizeListMax()
        End Set
    End Property
    ''' <summary>挿入位置を返す
    ''' </summary>
    Public Property Insert() As Integer
        Get
            Return _intInsert
        End Get
        Set(ByVal value As Integer)
            _intInsert = value
            ' Refresh repaints at once, so the highlight moves to the new row straight away.
            Me.Refresh()
        End Set
    End Property

    ''' <summary>挿入位置自動同期フラグ
    ''' </summary>
    Public Property ViewSynchronizInsert() As Boolean
        Get
            Return _viewSynchronizInsert
        End Get
        Set(ByVal value As Boolean)
            _viewSynchronizInsert = value
        End Set
    End Property

    ''' <summary>リサイズイベント
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        ' ReSizeListMax may set Me.Size, which raises this event again; the nesting ends once the
        ' size stops changing.
        Call ReSizeListMax()
        MyBase.OnResize(e)
    End Sub

    ''' <summary>スクロール可能エリアを設定するパネル
    ''' </summary>
    Public Sub SetRoot(ByVal value As Panel)
        ' Storing the panel triggers no resize; the control picks up the panel on the next resize
        ' or paint.
        _root = value
    End Sub

    ''' <summary>指定されたデータを返す
    ''' </summary>
    Public Function getItem(ByVal value As Integer) As String
        Return _data(value)
    End Function

    ''' <summary>
    ''' Copies one row into a new five-element array, so the caller's changes do not reach the list;
    ''' the index must be within 0 to 1000.
    ''' </summary>
    Public Function getMoveType(ByVal value As Integer) As Integer()
        Dim ints(intMoveType.GetLength(1) - 1) As Integer
        For i As Integer = 0 To ints.Length - 1
            ints(i) = intMoveType(value, i)
        Next
        getMoveType = ints
    End Function
    Public Function getMoveCount(ByVal value As Integer) As Integer()
        Dim ints(intMoveCount.GetLength(1) - 1) As Integer
        For i As Integer = 0 To ints.Length - 1
            ints(i) = intMoveCount(value, i)
        Next
        getMoveCount = ints
    End Function

    ''' <summary>データを初期化する
    ''' </summary>
    Public Sub initData()

        ' Replaces the counter made in InitItemSize. The loops below need the arrays that
        ' InitItemSize allocates.
        _udtCounter = New CounterView(My.Resources.Numbers10SSiro, 1)

        _intInsert = 0
        ' Fills ten sample rows, 0 to 9, with tile kind 1; the count for row 2, column 3 is
        ' 2*3*800+200 = 5000. _intMax is set directly, so the control's size is not updated until
        ' the next resize.
        _intMax = 9
        For di As Integer = 0 To _intMax
            For mo As Integer = 0 To intMoveType.GetLength(1) - 1
                intMoveType(di, mo) = 1
                intMoveCount(di, mo) = di * mo * 800 + 200
            Next
        Next

    End Sub

    Private Sub RobotArmKeyDirectProguramuList_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Call DrawPicList(e.Graphics)
    End Sub
    ''' <summary>ピクチャーのリストを描く
    '''     'この呼び出し元はPaintイベント
    ''' </summary>
    Private Sub DrawPicList(ByVal g As Graphics)
        My.Application.Log.WriteEntry("DrawPicList", TraceEventType.Start)
        Try
            Dim iDis, sda, drivNum As Integer
            Dim PosDraw As Point
            Dim pos As Rectangle
            Dim posNum As Rectangle
            Dim posView As Rectangle
            Dim posInsertY As Integer
            Dim invmc As Integer
            Dim Pointing As Point

            'ビュー
            If Not IsNothing(_root) Then
                If _root.AutoScroll Then
                    ' AutoScrollPosition is negative while scrolled, so negating it gives the
                    ' visible offset inside this control.
                    posView = New Rectangle(-_root.AutoScrollPosition.X, -_root.AutoScrollPosition.Y, _root.Width, _root.Height)
                Else
                    posView = New Rectangle(-Me.Location.X, -Me.Location.Y, _root.Width, _root.Height)
                End If
            Else
                posView = New Rectangle(0, 0, Me.Width, Me.Height)
            End If
            '挿入位置を見失わないようにする処理
            If _viewSynchronizInsert Then
                ' Row n starts at y = n * (tile height + margin Y).
                PosDraw = New Point(0, _intInsert * _ItemSize.Height + _intInsert * _PANEL_MARGIN.Y)
                pos = New Rectangle(PosDraw, _ItemSize)
                If Not posView.Contains(pos) Then
                    ' When the selected row is not fully visible, the panel scrolls so that two
                    ' rows sit above it, which makes it the third visible row: (insert + 1 - 3) *
                    ' (h + m). With h = 40, m = 2 and insert 10, that is 8 * 42 = 336. This needs
                    ' _root to be set whenever the flag is on.
                    posInsertY = _ItemSize.Height * (_intInsert + 1) + _PANEL_MARGIN.Y * (_intInsert + 1)
                    posInsertY = posInsertY - (_ItemSize.Height + _PANEL_MARGIN.Y) * 3
                    _root.AutoScrollPosition = New Point(0, posInsertY)
                End If
            End If


            For drivNum = 0 To _intMax
                '描画矩形
                PosDraw = New Point(0, drivNum * _ItemSize.Height + drivNum * _PANEL_MARGIN.Y)
                pos = New Rectangle(PosDraw, _ItemSize)

                'ビューにはいるかどーか確認する
                If posView.IntersectsWith(pos) Then

                    '挿入位置と一致値確認糞コード
                    If _intInsert = drivNum Then
                        iDis = 1
                    Else
                        iDis = 0
                    End If

                    ' sda counts the tiles drawn so far in this row, so columns of kind 0 leave no
                    ' gap and later tiles shift left.
                    sda = 0
                    For mo As Integer = 0 To intMoveType.GetLength(1) - 1
                        If intMoveType(drivNum, mo) <> 0 Then

                            '描画矩形
                            If iDis = 1 Then
                                '挿入位置
                                If intMoveType(drivNum, mo) = -1 Then
                                    ' The source x is always column mo, so each column keeps its
                                    ' own tile image even after shifting left. The source row is 2
                                    ' or 3 for the selected row and 0 or 1 otherwise.
                                    posNum = New Rectangle(_ItemSize.Width * mo, _ItemSize.Height * 3, _ItemSize.Width, _ItemSize.Height)
                                Else
                                    posNum = New Rectangle(_ItemSize.Width * mo, _ItemSize.Height * 2, _ItemSize.Width, _ItemSize.Height)
                                End If
                            Else
                                'ノーマル
                                If intMoveType(drivNum, mo) = -1 Then
                                    posNum = New Rectangle(_ItemSize.Width * mo, _ItemSize.Height * 1, _ItemSize.Width, _ItemSize.Height)
                                Else
                                    posNum = New Rectangle(_ItemSize.Width * mo, _ItemSize.Height * 0, _ItemSize.Width, _ItemSize.Height)
                                End If
                            End If
                            '描画位置
                            PosDraw = New Point(sda * _ItemSize.Width + sda * _PANEL_MARGIN.X, drivNum * _ItemSize.Height + drivNum * _PANEL_MARGIN.Y)
                            sda = sda + 1
                            pos = New Rectangle(PosDraw, _ItemSize)
                            '描画
                            g.DrawImage(_imgMove, pos, posNum, GraphicsUnit.Pixel)

                            'カウント
                            invmc = intMoveCount(drivNum, mo)
                            ' The number is anchored 2 px in from the tile's right edge and 3 px
                            ' up from its bottom edge, and is drawn right-aligned.
                            Pointing = New Point(_ItemSize.Width + PosDraw.X - 2, PosDraw.Y + _ItemSize.Height - 3)
                            Call _udtCounter.setCount(g, Pointing, invmc, CounterView.CounterAlign.Right)


                        End If
                    Next
                End If

            Next

            My.Application.Log.WriteEntry("DrawPicList", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawPicList")
            ' Each public path here logs the exception and then throws it again to the caller.
            Throw ex
        End Try
    End Sub


#Region "ListMax大きさの再設定"
    ''' <summary>タイル画像と項目のサイズを設定する
    ''' Runs on every resize but works only the first time, so the list is kept.
    ''' </summary>
    Private Sub InitItemSize()
        If Not IsNothing(intMoveType) Then Exit Sub
        ' Row capacity is 1001 (indexes 0 to 1000); the limit checks in the add methods keep
        ' shifts and appends inside this bound.
        ReDim intMoveType(1000, 4)
        ReDim intMoveCount(1000, 4)
        _udtCounter = New CounterView(My.Resources.Numbers10SSiro, 1)
        ' The tile sheet: 5 axis columns by 4 rows (normal, normal of type -1, selected, selected
        ' of type -1).
        If My.Settings.MV_LanguageType Then
            _imgMove = My.Resources.Counter_List2US
        Else
            _imgMove = My.Resources.Counter_List2
        End If
        ' Integer division: a 500×160 sheet gives 100×40 tiles.
        _ItemSize = New Size(_imgMove.Width \ 5, _imgMove.Height \ 4)
        _PANEL_MARGIN = New Point(2, 2)
    End Sub

    ''' <summary>アイテムサイズとMaxのサイズを変更する
    ''' </summary>
    Private Sub ReSizeListMax()
        My.Application.Log.WriteEntry("ReSizeListMax", TraceEventType.Start)
        Try
            Call InitItemSize()
            Dim drivNum As Integer
            '全体のサイズを設定
            Dim newSize As Size
            If _intMax < 0 Then
                ' The width is always five tiles plus five gaps; an empty list still reserves the
                ' height of one row.
                newSize = New Size(_ItemSize.Width * 5 + _PANEL_MARGIN.X * 5, _ItemSize.Height * 1 + _PANEL_MARGIN.Y * 1)
            Else
                newSize = New Size(_ItemSize.Width * 5 + _PANEL_MARGIN.X * 5, _ItemSize.Height * (_intMax + 1) + _PANEL_MARGIN.Y * (_intMax + 1))
            End If
            If Not IsNothing(_root) Then
                ''ルートが設定されていたら高さをここで調整する
                If _intMax < 0 Then
                    drivNum = 1
                Else
                    Dim buf1 As Integer = (_ItemSize.Height * (_intMax + 1) + _PANEL_MARGIN.Y * (_intMax + 1))
                    ' With a panel set, the height is rounded up to whole multiples of the panel
                    ' height. Example: 10 rows of 40 px with a 2 px gap give 420; with a panel 300
                    ' high that is 1 page plus a remainder of 120, so 2 pages and a height of 600.
                    drivNum = buf1 \ _root.Height
                    If buf1 Mod _root.Height > 0 Then drivNum = drivNum + 1
                End If
                newSize.Height = drivNum * _root.Height
                ' Size is assigned only when the height changes, which ends the resize nesting.
                If newSize.Height <> Me.Height Then
                    Me.Size = newSize
                End If
            Else
                '設定されていなければ自己の高さ
                Me.Size = newSize
            End If
            My.Application.Log.WriteEntry("ReSizeListMax", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ReSizeListMax")
            Throw ex
        End Try
    End Sub
#End Region

    Public Sub addItemMove(ByVal insertType As Integer, ByVal moveType() As Integer, ByVal moveCount() As Integer)
        My.Application.Log.WriteEntry("addItemMove", TraceEventType.Start)
        Try
            Dim drivNum As Integer
            ' At _intMax 999 the list holds 1000 rows; one more insert would shift a row past
            ' index 1000.
            If _intMax >= 999 Then
                MessageBox.Show(My.Resources.Mes_RAKD_001)
                Exit Sub
            End If
            ' Replace overwrites the selected row and leaves the row count unchanged.
            If insertType = 0 Then
                'デフォルト
                '置き換え
                drivNum = _intInsert

            ElseIf insertType = 1 Then
                '挿入
                drivNum = _intInsert
                ' Shifting runs from the bottom up, so every row is copied before its slot is
                ' overwritten. Example: rows 0 to 4 with insert 2 move rows 2 to 4 into 3 to 5.
                ' The new row goes into 2, _intInsert becomes 3 (the previously selected step) and
                ' _intMax becomes 5.
                For i As Integer = _intMax To drivNum Step -1
                    ''一つずらして初期化準備をする
                    For mo As Integer = 0 To intMoveType.GetLength(1) - 1
                        ''一つずらして保存
                        intMoveType(i + 1, mo) = intMoveType(i, mo)
                        intMoveCount(i + 1, mo) = intMoveCount(i, mo)
                    Next
                Next
                '最大幅を一つ増やす
                _intMax = _intMax + 1
                '挿入位置を一つ進める
                _intInsert = _intInsert + 1
            Else
                '追加
                '最大幅を一つ増やす
                _intMax = _intMax + 1
                '登録位置
                drivNum = _intMax
                ' Any insertType other than 0 or 1 appends after the last row and selects the new
                ' row.
                _intInsert = drivNum
            End If

            '初期化
            For mo As Integer = 0 To intMoveType.GetLength(1) - 1
                '初期化
                intMoveType(drivNum, mo) = moveType(mo)
                intMoveCount(drivNum, mo) = moveCount(mo)
            Next

            '再計算
            Call ReSizeListMax()

            '再描画
            Me.Refresh()

            My.Application.Log.WriteEntry("addItemMove", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":addItemMove")
            Throw ex
        End Try
    End Sub

    Private Sub RobotArmKeyDirectProguramuList_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        My.Application.Log.WriteEntry("RobotArmKeyDirectProguramuList_MouseClick", TraceEventType.Start)
        Try
            Dim intI As Integer
            ' A click in the gap between rows gives -1 and leaves the selection unchanged.
            intI = ContainsClickPanel(e.Location)
            If intI >= 0 Then
                _intInsert = intI
                Me.Refresh()
            End If
            My.Application.Log.WriteEntry("RobotArmKeyDirectProguramuList_MouseClick", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":RobotArmKeyDirectProguramuList_MouseClick")
            Throw ex
        End Try
    End Sub


    ''' <summary>指定された座標がどの部分かを返す
    ''' </summary>
    Private Function ContainsClickPanel(ByVal value As Point) As Integer
        My.Application.Log.WriteEntry("ContainsClickPanel", TraceEventType.Start)
        Try
            Dim rec As Rectangle
            For i As Integer = 0 To _intMax
                ' The hit band spans the full width of the control but leaves out the row gap
                ' below each row.
                rec = New Rectangle(0, i * _ItemSize.Height + i * _PANEL_MARGIN.Y, Me.Width, _ItemSize.Height)
                If rec.Contains(value) Then
                    Return i
                End If
            Next
            Return -1
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ContainsClickPanel")
            Throw ex
        End Try
    End Function

    ''' <summary>選択中の項目を削除する
    ''' </summary>
    Public Sub DelItem()
        My.Application.Log.WriteEntry("DelItem", TraceEventType.Start)
        Try
            Dim drivNum, moveNum As Integer
            ' Deleting from an empty list does nothing.
            If _intMax < 0 Then Exit Sub

            ' Removing the only row empties the list and resets the selection to 0.
            If _intMax = 0 Then
                _intMax = -1
                _intInsert = 0
            ElseIf _intMax = _intInsert Then
                _intMax = _intMax - 1
                _intInsert = _intInsert - 1
            Else
                ' Rows below the selection move up one place, so the selection index stays the
                ' same and now points at the following step.
                For drivNum = _intInsert To _intMax
                    ''一つずらして初期化準備をする
                    For moveNum = 0 To intMoveType.GetLength(1) - 1
                        ''一つずらして保存
                        intMoveType(drivNum, moveNum) = intMoveType(drivNum + 1, moveNum)
                        intMoveCount(drivNum, moveNum) = intMoveCount(drivNum + 1, moveNum)
                    Next
                Next
                _intMax = _intMax - 1
                _intInsert = _intInsert
            End If

            Call ReSizeListMax()
            Me.Refresh()

            My.Application.Log.WriteEntry("DelItem", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DelItem")
            Throw ex
        End Try
    End Sub

    ''' <summary>登録されているデータを返す
    ''' </summary>
    Public Function GetData() As String()

        My.Application.Log.WriteEntry("GetData", TraceEventType.Start)
        Try
            ' An empty list returns Nothing, not an empty array.
            If _intMax < 0 Then Return Nothing
            Dim out(_intMax) As String
            For i As Integer = 0 To _intMax
                ' Each line has the five tile kinds joined by commas, a space, then the five
                ' counts, for example "1,1,1,1,1 200,200,200,200,200". AddItemFile reads a line
                ' only when its first word is "MOVE", so these lines need that prefix before they
                ' can be read back.
                out(i) = _
                    intMoveType(i, 0) & "," & intMoveType(i, 1) & "," & intMoveType(i, 2) & "," & intMoveType(i, 3) & "," & intMoveType(i, 4) & " " & _
                    intMoveCount(i, 0) & "," & intMoveCount(i, 1) & "," & intMoveCount(i, 2) & "," & intMoveCount(i, 3) & "," & intMoveCount(i, 4)
            Next
            Return out
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":GetData")
            Throw ex
        End Try
    End Function

    ''' <summary>ファイルから取得する際の処理
    ''' </summary>
    Public Sub AddItemFile(ByVal insertType As Integer, ByVal data() As String)

        My.Application.Log.WriteEntry("AddItemFile", TraceEventType.Start)

        Try

            Dim bl As Boolean
            Dim savedType(,) As Integer
            Dim savedCount(,) As Integer
            Dim sdat As Integer
            Dim dat() As String
            Dim vals1() As String
            Dim vals2() As String
            Dim i, j, i2, j2 As Integer

            '挿入位置０は上書きする
            If insertType = 0 Then insertType = 1

            '追加したい件数があふれたら終了
            If _intMax >= 999 - data.Length Then
                MessageBox.Show(My.Resources.Mes_RAKD_001)
                Exit Sub
            End If

            If insertType = 1 And _intMax >= 0 Then
                ' The saved buffer has sdat + 1 rows, covering rows _intInsert through _intMax.
                sdat = _intMax - _intInsert
                bl = True
            Else
                sdat = 0
                bl = False
            End If

            ReDim savedType(sdat, 4)
            ReDim savedCount(sdat, 4)
            If insertType = 1 Then
                'バッファー保存
                For i = 0 To savedType.GetLength(0) - 1
                    For j = 0 To 4
                        savedType(i, j) = intMoveType(i + _intInsert, j)
                        savedCount(i, j) = intMoveCount(i + _intInsert, j)
                    Next
                Next
            End If

            ' _intMax is used as the next free row while lines are parsed, starting at the
            ' selected row.
            _intMax = _intInsert

            For i = 0 To data.Length - 1

                dat = Split(data(i), " ")

                ' A line is used only if its first space-separated word is exactly "MOVE" and both
                ' value lists have exactly five numeric entries. Other lines are skipped, so the
                ' saved rows are still put back after them.
                Select Case dat(0)
                    Case "MOVE"
                        If dat.Length >= 3 Then
                            vals1 = Split(dat(1), ",")
                            vals2 = Split(dat(2), ",")
                            ' CInt rounds a numeric text with a fraction to the nearest whole
                            ' number.
                            If vals1.Length = 5 And vals2.Length = 5 AndAlso Array.TrueForAll(vals1, AddressOf IsNumeric) AndAlso Array.TrueForAll(vals2, AddressOf IsNumeric) Then
                                For j = 0 To 4
                                    intMoveType(_intMax, j) = CInt(vals1(j))
                                    intMoveCount(_intMax, j) = CInt(vals2(j))
                                Next
                                _intMax = _intMax + 1
                            End If
                        End If
                End Select
            Next

            '保存していた分と追加した分が重なっているので１を減らす
            _intMax = _intMax - 1
            '上書き
            If bl Then
                ' The saved rows are appended after the new rows. Example: rows 0 to 4, selection
                ' 2 and three valid lines: new rows 2 to 4, then old rows 2 to 4 move to 5 to 7,
                ' and _intMax ends at 7. _intInsert is not changed.
                For i2 = 0 To savedType.GetLength(0) - 1
                    _intMax = _intMax + 1
                    For j2 = 0 To savedType.GetLength(1) - 1
                        intMoveType(_intMax, j2) = savedType(i2, j2)
                        intMoveCount(_intMax, j2) = savedCount(i2, j2)
                    Next
                Next
            End If


            Call ReSizeListMax()
            Me.Refresh()

            My.Application.Log.WriteEntry("AddItemFile", TraceEventType.Stop)

        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":AddItemFile")
            Throw ex
        End Try

    End Sub

#End Region

End Class

''' <summary>
''' Draws a row of up to five image buttons, each with a digit counter, from two sprite sheets, and
''' reports selection through ClickEvent. Load must run before any paint, because it caches the
''' sprite cell sizes, sizes the control, fills all five slots with type 1 and count 99900, and
''' binds the five panels into udtPanel. Setting Second parses a "types counts" string into
''' intMoveType and intMoveCount. Paint then walks those arrays through DrawImageButton, setCount
''' and DrawImageFont. A click on the control or on any panel selects it once and raises ClickEvent
''' with ListNo and the arrays as rebuilt by GetSecond.
''' </summary>
Public Class RobotArmKeyDirectProguramu
    '/*****************************************************************************/
    '/*                                 変数定義                                  */
    '/*****************************************************************************/
    Private imgBack As Image = My.Resources.Counter_List2      'password用背景
    ''' <summary>
    ''' Glyph strip cut into 13 equal columns at Load. DrawImageFont takes column n as glyph n, so
    ''' digit characters map to columns 0 to 9 and setCount draws column 10 as the separator.
    ''' </summary>
    Private imgNumbers As Image = My.Resources.Number8Siro     'number
    Private intCounterWidth As Integer
    Private intCounterHeight As Integer
    Private intCounterWidth1 As Integer
    ''' <summary>
    ''' Together with intKetaIka this sets where setCount starts and where it inserts glyph 10. With
    ''' 2 and 1 it skips the last two characters of a count and puts glyph 10 after the first drawn
    ''' digit.
    ''' </summary>
    Private intKetasuas As Integer = 2  'ketasu
    Private intKetaIka As Integer = 1   'ketaika
    ''' <summary>
    ''' Target panels in screen order. DrawImageButton uses their Bounds as drawing areas, and the
    ''' click handlers are bound to the same five panels.
    ''' </summary>
    Private udtPanel(4) As Panel
    ''' <summary>
    ''' While False, the Paint handler returns at once and nothing from the sprite sheets is drawn.
    ''' </summary>
    Private blnUpdate As Boolean = True
    Private strSecond As String = ""
    Private pea As PaintEventArgs = Nothing

    '/*****************************************************************************/
    '/*                                 変数定義                                  */
    '/*****************************************************************************/
    Private imgStop As Image
    Private imgOpen As Image
    Private imgClose As Image

    Private intImgWidth As Integer      'イメージ幅
    Private intImgHeight As Integer     'イメージ高さ
    Private intImgWidth1 As Integer     'イメージ幅
    Private intImgInterval As Integer   'ボタン間隔

    ''' <summary>
    ''' Per slot, 0 hides the slot, 1 picks the first and third sprite rows, and any other value
    ''' picks the second and fourth. The five slots match the five panels.
    ''' </summary>
    Private intMoveType(4) As Integer  'Moveの種類
    ''' <summary>
    ''' Per-slot count shown by setCount. SetSecond and GetSecond use the same slot order as
    ''' intMoveType.
    ''' </summary>
    Private intMoveCount(4) As Integer  'Moveのカウント
    Private udtCounter(4) As Counter
    Private blnSelect As Boolean        'リストの選択フラグ
    Private intListNo As Integer        'リストのNo
    ''' <summary>
    ''' Raised only by a click that moves the control from unselected to selected.
    ''' </summary>
    Public Event ClickEvent As RobotArmKeyDirectProguramuEventHandler
    '''<summary>
    '''RobotArmKeyDirectProguramuをアクティブにする.
    '''</summary>
    Public Sub ActivateRobotArmKeyDirectProguramu(ByVal ListNo As Integer, ByVal Second As String)
      ' The click handlers pass intListNo and GetSecond here, so subscribers get the same "types
      ' counts" form that Second accepts.
      Dim e As New RobotArmKeyDirectProguramuEventArgs(ListNo, Second)
      RaiseEvent ClickEvent(Me, e)
    End Sub
    '''<summary>
    ''' Second プロパティ（String型）
    '''</summary>
    '''<value>秒数(String)をセット</value>
    '''<returns>秒数(String)を取得</returns>
    Public Property Second() As String
        Get
            Return strSecond
        End Get
        Set(ByVal value As String)
            'プロパティの値が変更された時発生する
            ' The raw string is kept as given, so the Second getter returns it unchanged rather
            ' than the rebuilt GetSecond form.
            strSecond = value  '新しい値
            ' Parsing happens before the repaint so the new arrays are drawn. A malformed value
            ' throws out of this setter after strSecond has already been replaced, and the
            ' Invalidate is skipped.
            SetSecond(value)
            Invalidate()
        End Set
    End Property
    '''<summary>
    ''' ListSelect プロパティ（Boolean型）
    '''</summary>
    '''<value>選択状態(Boolean)をセット</value>
    '''<returns>選択状態(Boolean)を取得</returns>
    Public Property ListSelect() As Boolean
        Get
            Return blnSelect
        End Get
        Set(ByVal value As Boolean)
            'プロパティの値が変更された時発生する
            ' Setting this only repaints. It never raises ClickEvent.
            blnSelect = value  '新しい値
            'プロパティの値が変更された時の処理
            Me.Invalidate()
        End Set
    End Property
    '''<summary>
    ''' ListNo プロパティ（Integer型）
    '''</summary>
    '''<value>リストのNo(Integer)をセット</value>
    '''<returns>リストのNo(Integer)を取得</returns>
    Public Property ListNo() As Integer
        Get
            ' Only stored here. It is not used in drawing and is only passed out through
            ' ClickEvent.
            Return intListNo
        End Get
        Set(ByVal value As Integer)
            'プロパティの値が変更された時の処理
            intListNo = value
        End Set
    End Property
    ''<summary>動画更新フラグ　描画はイベントによって遅れる。
    ''それを解決するため、描画する時、直接にロジック画像処理を呼ぶ
    ''しかし、この場合、動画取得時間が変わります。
    ''この問題を解決するため、このフラグを立てます。描画更新フラグをオフして貰えないと、描画できないようにしにする。
    ''描画で、普通通りのイベント描画をして下さい。</summary>
    Public Property UpdateFlag() As Boolean
        Get
            Return blnUpdate
        End Get
        Set(ByVal value As Boolean)
            ' Only stores the flag and calls no Invalidate, so turning it back on shows nothing
            ' new until the next repaint is requested.
            blnUpdate = value
            If blnUpdate Then
                '描画する
            Else
                '描画しない。
            End If
        End Set
    End Property
    ''' <summary>
    ''' Expects two space-separated parts, types then counts, each comma-separated, such as
    ''' "1,2,0,0,0 99900,12300,0,0,0". Slots beyond the supplied entries keep their earlier values.
    ''' More than five entries, a missing space or a non-numeric entry throws, and the exception is
    ''' logged and rethrown.
    ''' </summary>
    Private Sub SetSecond(ByVal value As String)
        My.Application.Log.WriteEntry("SetSecond", TraceEventType.Start)
        Try
            ' The alternate background is swapped in here, but cell sizes stay as cached at Load,
            ' so both sheets are read with the same cell layout.
            If My.Settings.MV_LanguageType = True Then
                imgBack = My.Resources.Counter_List2US
            End If
            ' Only the first two space-separated parts are read, and anything after a second space
            ' is ignored.
            Dim strArray() As String = Split(value, " ")
            Dim strType() As String = Split(strArray(0), ",")
            Dim strCount() As String = Split(strArray(1), ",")
            For i As Integer = 0 To strType.Length - 1
                intMoveType(i) = CInt(strType(i))
            Next
            For i As Integer = 0 To strCount.Length - 1
                intMoveCount(i) = CInt(strCount(i))
            Next
            My.Application.Log.WriteEntry("SetSecond", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":SetSecond")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Joins all five types and all five counts the same way SetSecond splits them. With Load's
    ''' defaults it returns "1,1,1,1,1 99900,99900,99900,99900,99900".
    ''' </summary>
    Private Function GetSecond() As String
        My.Application.Log.WriteEntry("GetSecond", TraceEventType.Start)
        Try
            Dim strValue As String = intMoveType(0)
            Dim strCount As String = intMoveCount(0)
            Dim ret As String = ""
            ' Relies on implicit Integer-to-String conversion, as does assigning intMoveType(0) to
            ' strValue above.
            For i As Integer = 1 To intMoveType.Length - 1
                strValue = strValue & "," & intMoveType(i)
            Next
            For i As Integer = 1 To intMoveCount.Length - 1
                strCount = strCount & "," & intMoveCount(i)
            Next
            ret = strValue & " " & strCount
            My.Application.Log.WriteEntry("GetSecond", TraceEventType.Stop)
            Return ret
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":GetSecond")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' ロード処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RobotArmKeyDirectProguramu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        My.Application.Log.WriteEntry("RobotArmKeyDirectProguramu_Load", TraceEventType.Start)
        Try
        '画像高さ
        intImgWidth = imgBack.Width
        ' The background sheet holds four rows (unselected and selected, each for type 1 and for
        ' other types) and five columns, one per slot. Height / 4 yields a Double that is rounded
        ' on assignment, while the column width is truncated by Int.
        intImgHeight = imgBack.Height / 4
        '画像横幅
        intImgWidth1 = Int(intImgWidth / 5)
            intCounterWidth = imgNumbers.Width
            intCounterHeight = imgNumbers.Height
            ' Width of one glyph, so a 130-pixel-wide strip gives 10-pixel glyphs.
            intCounterWidth1 = Int(intCounterWidth / 13)

        intImgInterval = 2

        Me.BackColor = Color.Transparent

        ' For example, a 400-by-160 background gives 80-by-40 cells, so the control becomes
        ' 80*5+2*6 = 412 wide and 40+2*2 = 44 high.
        Me.Width = intImgWidth1 * 5 + intImgInterval * (6)     '画像イメージ幅＋画像間隔（最左&最右間隔）*6
        Me.Height = intImgHeight + intImgInterval * 2           '画像イメージ高さ＋画像間隔（最上間隔&最下間隔*2）
        blnSelect = False                                       '選択フラグOFF
        ' These defaults make every slot visible as type 1, and a count of 99900 draws as 9, 9,
        ' glyph 10, 9 from left to right.
        For i As Integer = 0 To intMoveType.Length - 1
            intMoveType(i) = 1              '動作の種類
        Next
        For i As Integer = 0 To intMoveCount.Length - 1
            intMoveCount(i) = 99900         'カウントの値
        Next
            ' DrawImageButton indexes these by visible-slot count, so this binding must happen
            ' before the first paint.
            udtPanel(0) = Me.pnlButton1
            udtPanel(1) = Me.pnlButton2
            udtPanel(2) = Me.pnlButton3
            udtPanel(3) = Me.pnlButton4
            udtPanel(4) = Me.pnlButton5
            My.Application.Log.WriteEntry("RobotArmKeyDirectProguramu_Load", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":RobotArmKeyDirectProguramu_Load")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Routes to the same select-and-raise logic as a direct click on the control.
    ''' </summary>
    Private Sub Counter_click(ByVal sender As Object, ByVal e As System.EventArgs)
        My.Application.Log.WriteEntry("Counter_click", TraceEventType.Start)
        Try
            RobotArmKeyDirectProguramu_Click(sender, e)
            My.Application.Log.WriteEntry("Counter_click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":Counter_click")
            Throw ex
        End Try
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' The Paint handler below draws, and only while UpdateFlag is True.
        MyBase.OnPaint(e)
    End Sub
    ''' <summary>
    ''' Control.Paintイベントを発生、描画処理を行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RobotArmKeyDirectProguramu_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        My.Application.Log.WriteEntry("RobotArmKeyDirectProguramu_Paint", TraceEventType.Start)
        Try
            If Not blnUpdate Then
                Exit Sub
            End If
            DrawImageButton(e.Graphics)
            My.Application.Log.WriteEntry("RobotArmKeyDirectProguramu_Paint", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":RobotArmKeyDirectProguramu_Paint")
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Control.SizeChangedイベントを発生、描画処理を行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RobotArmKeyDirectProguramu_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Only requests a redraw after a resize. Sizes and cell layout are not recalculated here.
        Me.Invalidate()
    End Sub
    Private Sub DrawImageButton(ByVal g As Graphics)
        My.Application.Log.WriteEntry("DrawImage", TraceEventType.Start)
        Try
            Dim object1Cnt As Integer = 0
            ' object1Cnt counts only visible slots, so type-0 slots leave no gap. With types
            ' 1,0,2,0,0, slot 0 draws into pnlButton1 and slot 2 draws into pnlButton2.
            For i As Integer = 0 To intMoveType.Length - 1                   '動作の種類に分けてボタンを描画
                If Not intMoveType(i) = 0 Then
                    Dim rect As Rectangle
                    ' Unselected uses rows 0 and 1, selected uses rows 2 and 3, and type 1 takes
                    ' the upper row of each pair. The source column is slot index i, not the panel
                    ' index, so a slot keeps its own column even when drawn in an earlier panel.
                    If blnSelect Then               '選択フラグONの場合
                        If intMoveType(i) = 1 Then     '動作の種類が"PTP"の場合
                            rect = New Rectangle(intImgWidth1 * i, intImgHeight * 2, intImgWidth1, intImgHeight)
                        Else                          '動作の種類が"LIN"の場合
                            rect = New Rectangle(intImgWidth1 * i, intImgHeight * 3, intImgWidth1, intImgHeight)
                        End If
                    Else                            '選択フラグOFFの場合
                        If intMoveType(i) = 1 Then     '動作の種類が"PTP"の場合
                            rect = New Rectangle(intImgWidth1 * i, intImgHeight * 0, intImgWidth1, intImgHeight)
                        Else                          '動作の種類が"LIN"の場合
                            rect = New Rectangle(intImgWidth1 * i, intImgHeight * 1, intImgWidth1, intImgHeight)
                        End If
                    End If

                    ' Scales the chosen cell into the panel's rectangle in this control's
                    ' coordinates, so the panels act as layout markers for the control's own
                    ' painting.
                    g.DrawImage(imgBack, udtPanel(object1Cnt).Bounds, rect, GraphicsUnit.Pixel)
                    Dim p As Point
                    ' Anchors the counter's bottom-right corner 2 pixels in from the panel's right
                    ' edge and 3 up from its bottom. setCount draws leftward from here.
                    p = New Point(udtPanel(object1Cnt).Right - 2, udtPanel(object1Cnt).Bottom - 3)
                    setCount(g, p, intMoveCount(i))
                    object1Cnt += 1
                End If
            Next
            My.Application.Log.WriteEntry("DrawImage", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawImage")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Only the first click after deselection does anything. Once selected, further clicks neither
    ''' repaint nor raise ClickEvent until ListSelect is set to False.
    ''' </summary>
    Private Sub RobotArmKeyDirectProguramu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        My.Application.Log.WriteEntry("RobotArmKeyDirectProguramu_Click", TraceEventType.Start)
        Try
            If Not blnSelect Then           '選択OFFの場合
                blnSelect = True            '選択ONに変更
                Me.Invalidate()             '再描画
                ActivateRobotArmKeyDirectProguramu(intListNo, GetSecond)
            End If
            My.Application.Log.WriteEntry("RobotArmKeyDirectProguramu_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":RobotArmKeyDirectProguramu_Click")
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Same behavior as the control's own Click, so a click on any panel selects the whole control
    ''' rather than a single slot.
    ''' </summary>
    Private Sub pnlButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles pnlButton1.Click, pnlButton2.Click, _
                        pnlButton3.Click, pnlButton4.Click, _
                        pnlButton5.Click
        My.Application.Log.WriteEntry("pnlButton_Click", TraceEventType.Start)
        Try
            If Not blnSelect Then           '選択OFFの場合
                blnSelect = True            '選択ONに変更
                Me.Invalidate()             '再描画
                ActivateRobotArmKeyDirectProguramu(intListNo, GetSecond)
            End If
            My.Application.Log.WriteEntry("pnlButton_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":pnlButton_Click")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Draws the decimal string of value right to left, one glyph per character, starting at
    ''' position 0, which ends at p1.X.
    ''' </summary>
    Public Sub setCount(ByVal g As Graphics, ByVal p1 As Point, ByVal value As Integer)
        My.Application.Log.WriteEntry("setCount", TraceEventType.Start)
        Try
            Dim no As Integer
            Dim n As Integer
            ' n tracks the drawn position so that glyph 10 is inserted exactly once. With 2 and 1
            ' it starts at 4, matching intKetasuas + 2 on the first pass.
            n = intKetasuas + intKetaIka
            If intKetaIka > 0 Then n += 1
            Dim strValue As String = value
            no = 0
            ' Starts at index Length - 3, so the last two characters are never drawn. For 99900, i
            ' = 2, 1, 0 draws '9' at position 0, glyph 10 at 1, then '9' at 2 and 3. A value under
            ' 100 has fewer than three characters, so the loop does not run and nothing is drawn.
            For i As Integer = strValue.Length - (4 - intKetaIka) To 0 Step -1
                Dim c As String
                c = strValue.Substring(i, 1)
                DrawImageFont(g, p1, no, c)
                ' True only on the first pass, so glyph 10 always sits immediately left of the
                ' rightmost drawn digit.
                If n = intKetasuas + 2 Then
                    n -= 1
                    no += 1
                    DrawImageFont(g, p1, no, 10)
                End If
                n -= 1
                no += 1
            Next
            My.Application.Log.WriteEntry("setCount", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":setCount")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' intIndex receives the character from setCount through implicit String-to-Integer conversion,
    ''' so a digit character selects the glyph column of the same number.
    ''' </summary>
    Private Sub DrawImageFont(ByVal g As Graphics, ByVal p1 As Point, ByVal intLine As Integer, ByVal intIndex As Integer)
        My.Application.Log.WriteEntry("DrawImageFont", TraceEventType.Start)
        Try
            ' intLine 0 occupies the glyph width just left of p1.X, and each higher intLine moves
            ' one glyph width further left. The glyph's bottom sits on p1.Y.
            Dim p2 As New Rectangle(p1.X - intCounterWidth1 * (intLine + 1), p1.Y - intCounterHeight, intCounterWidth1, intCounterHeight)
            ' Source is column intIndex of the single-row strip, taken at full strip height.
            Dim rect As New Rectangle(intCounterWidth1 * intIndex, 0, intCounterWidth1, intCounterHeight)
            g.DrawImage(imgNumbers, p2, rect, GraphicsUnit.Pixel)
            My.Application.Log.WriteEntry("DrawImageFont", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawImageFont")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Signature for ClickEvent, carrying the selection data as
    ''' RobotArmKeyDirectProguramuEventArgs.
    ''' </summary>
    Public Delegate Sub RobotArmKeyDirectProguramuEventHandler(ByVal sender As Object, ByVal e As RobotArmKeyDirectProguramuEventArgs)

End Class
''' <summary>
''' Payload for ClickEvent. ListNo is the control's list number, and Second holds types and counts
''' as "t0,...,t4 c0,...,c4".
''' </summary>
Public Class RobotArmKeyDirectProguramuEventArgs
    Inherits EventArgs
    Public ListNo As Integer
    Public Second As String
    Public Sub New(ByVal ListNo As Integer, ByVal Second As String)
        Me.ListNo = ListNo
        Me.Second = Second
    End Sub
End Class

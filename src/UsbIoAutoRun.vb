''' <summary>
''' Runs a list of robot-arm program rows one tick at a time as a chain of UsbIoAutoRun nodes, one
''' for each active row. A parent row (Start, FOR or IF) holds the node of the row it is currently
''' running in _child. The caller constructs the root on the Start row and then calls Refresh
''' repeatedly. Each call passes down the chain to the innermost node, which acts once (drives
''' motors, counts down or finishes) and returns its row; each parent uses that row and the child's
''' isQuit flag to choose the next row or to quit itself. The Now* properties read the innermost
''' node, and GOTO works through the shared AppConfig.Instance.GoToNo: while it is set, every
''' enclosing FOR and IF quits, and the root rebuilds the chain down to the target.
''' </summary>
Public Class UsbIoAutoRun
    ''' <summary>
    ''' Used as the repeat limit when a FOR row has ForKaisu 0.
    ''' </summary>
    Private Const _FOR_MAX = 9
    Private Const _WAIT_MAX = 1
    ''' <summary>
    ''' Nothing only for a node built by the first constructor.
    ''' </summary>
    Private _root As UsbIoAutoRun           'FORの時などの親
    Private _row As Integer                 '症状の行
    ''' <summary>
    ''' Found by scanning forward from _row for the first NEXT or ENDIF whose ViewPoint.X equals
    ''' this row's; -1 when none is found.
    ''' </summary>
    Private _rowEnd As Integer              'For ~ NextやIf ~ EndIfの場合のEndの行番号
    ''' <summary>
    ''' Row returned by Refresh; parents read it to decide where to continue.
    ''' </summary>
    Private _rowNow As Integer              '現在の実行行
    Private _proList As RobotArmProgramList '実行するlist
    Private _item As RobotArmProguramItem   '実行した結果
    Private _viewType As RobotArmProguramItem.RAP_ViewType      '実行中のタイプ
    ''' <summary>
    ''' Node of the row currently running inside this one; Nothing for leaf rows and after the root
    ''' has run past the last row.
    ''' </summary>
    Private _child As UsbIoAutoRun   '次の指令
    ''' <summary>
    ''' One slot per axis, indexed 0 Gripper, 1 Wrist, 2 Elbow, 3 Shoulder, 4 Base as mapped in
    ''' UsbIoMove.
    ''' </summary>
    Private _intMoveType() As Integer = New Integer(4) {}
    ''' <summary>
    ''' Remaining count per axis, stored 200 higher than the program value because RefreshMove
    ''' subtracts 200 before it tests.
    ''' </summary>
    Private _intMoveCount() As Integer = New Integer(4) {}
    Private _intForMax As Integer           'For値　最大
    Private _intForCount As Integer         'For値カウント
    Private _intSensor As Integer           'センサー
    Private _intSensorId As Integer         'センサー 0 or 1
    ''' <summary>
    ''' Copied into the parent's _intGoTo at the end of init.
    ''' </summary>
    Private _intGoTo As Integer = -1            'GOTOへの移動行番号
    Private _bolLabel As Boolean = False        'LABELで実行されたか
    ''' <summary>
    ''' Set once this node's row is finished; parents poll it through isQuit after each child
    ''' Refresh.
    ''' </summary>
    Private _quit As Boolean                'Trueの時、このClassは終了
    ''' <summary>
    ''' Only the latest message is kept; RefreshFor is the one place that writes it to the
    ''' application log.
    ''' </summary>
    Private _log As String                  'log
    ''' <summary>
    ''' FOR, NEXT, GOTO and LABEL subtract one on each Refresh before acting; starting from 1, the
    ''' first call reaches 0, so these rows act on their first Refresh.
    ''' </summary>
    Private _intCountMax As Integer = 1                 '起動後有効の時まわり数
    ''' <summary>
    ''' True while the FOR body is running; False for the single tick that reports the FOR row
    ''' between passes.
    ''' </summary>
    Private _firstF As Boolean = True               'For用 初回フラグ
    Public ReadOnly Property isQuit() As Boolean
        Get
            Return _quit
        End Get
    End Property
    '進行した向き
    Public ReadOnly Property NowMoveType() As Integer()
        Get
            ' Follows the chain down so that the directions shown belong to the innermost running
            ' row.
            If IsNothing(_child) Then
                Return _intMoveType
            Else
                Return _child.NowMoveType
            End If
        End Get
    End Property
    '進行した距離
    Public ReadOnly Property NowMoveCount() As Integer()
        Get
            If IsNothing(_child) Then
                Return _intMoveCount
            Else
                Return _child.NowMoveCount
            End If
        End Get
    End Property
    '実行中のタイプ。　Color表示用
    Public ReadOnly Property NowViewType() As RobotArmProguramItem.RAP_ViewType
        Get
            If IsNothing(_child) Then
                Return _viewType
            Else
                Return _child.NowViewType
            End If
        End Get
    End Property
    'Root　では、これ
    Public Sub New(ByVal ProgramList As RobotArmProgramList, ByVal RunRow As Integer)
        ' GoToNo is process-wide shared state, so a new run clears any jump target left from
        ' before; the child constructors leave it untouched.
        AppConfig.Instance.GoToNo = -1   'GOTO飛び先初期化
        _root = Nothing
        init(ProgramList, RunRow)
    End Sub
    '２つめ以降はこれ
    Public Sub New(ByVal root As UsbIoAutoRun, ByVal ProgramList As RobotArmProgramList, ByVal RunRow As Integer)
        _root = root
        init(ProgramList, RunRow)
    End Sub
    Public Sub New(ByVal root As UsbIoAutoRun, ByVal ProgramList As RobotArmProgramList, ByVal RunRow As Integer, _
                   ByVal LabelId As Boolean)
        _root = root
        ' True when the node is made by the GOTO rebuild in RefreshStart; FOR and IF then create
        ' no child of their own, because the rebuild attaches the next node of the path as their
        ' child.
        _bolLabel = LabelId
        init(ProgramList, RunRow)
    End Sub

    '実施開始。　次の指令、準備などを行う。
    '--history--------------------------------------------------------------------------------------
    '04 10.07.22 GOTO飛び先を考慮
    Private Sub init(ByVal ProgramList As RobotArmProgramList, ByVal RunRow As Integer)
        _proList = ProgramList          '実行するlist
        _row = RunRow                   '開始行
        _quit = False           'Trueの時、このClassは終了
        ' The row is read once here; all later decisions use the cached item and its ViewType.
        _item = _proList.getItem(_row)
        _viewType = _item.ViewType
        _log = "init:Start(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        ' End, NEXT, ENDIF and LABEL need no set-up beyond fixing the row they report; each quits
        ' on its first Refresh.
        Select Case _viewType
            Case RobotArmProguramItem.RAP_ViewType.RAP_Start
                initStart()
            Case RobotArmProguramItem.RAP_ViewType.RAP_End
                _rowNow = _row      '行の更新
            Case RobotArmProguramItem.RAP_ViewType.RAP_Move
                initMove()
            Case RobotArmProguramItem.RAP_ViewType.RAP_FOR
                initFor()
            Case RobotArmProguramItem.RAP_ViewType.RAP_NEXT
                _rowNow = _row      '行の更新
            Case RobotArmProguramItem.RAP_ViewType.RAP_IF
                initIf()
            Case RobotArmProguramItem.RAP_ViewType.RAP_ENDIF
                _rowNow = _row      '行の更新
            Case RobotArmProguramItem.RAP_ViewType.RAP_GOTO
                initGoTo()
            Case RobotArmProguramItem.RAP_ViewType.RAP_LABEL
                _rowNow = _row      '行の更新
        End Select
        If Not IsNothing(_root) Then
            ' Runs after the type-specific set-up, so a GOTO node hands the label row it found to
            ' its parent; other rows hand on -1.
            _root._intGoTo = _intGoTo
        End If
        _log = "init:End(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
    End Sub

    'RAP_Start　の初期処理
    '--history--------------------------------------------------------------------------------------
    '04 10.07.22 GOTO飛び先を考慮
    Private Sub initStart()
        _log = "initStart:Start(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        '次の準備
        _rowNow = _row + 1
        ' The root starts the node for the row after Start right away, so its first Refresh
        ' already runs that row.
        _child = New UsbIoAutoRun(Me, _proList, _row + 1)
        _log = "initStart:End(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
    End Sub

    'RAP_Move　の初期処理
    '--history--------------------------------------------------------------------------------------
    '04 10.07.22 GOTO飛び先を考慮
    Private Sub initMove()
        Dim i As Integer
        _log = "initMove:Start(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        ' Copies one direction and one count for each entry of the item's arrays; axes beyond the
        ' item's length keep the zeros of a new node.
        For i = 0 To _item.MoveType.Length - 1
            _intMoveType(i) = _item.MoveType(i)
            ' Example: a count of 600 is stored as 800, and RefreshMove then yields 600, 400, 200
            ' and 0, so the axis is driven on three ticks and stopped on the fourth.
            _intMoveCount(i) = _item.MoveCount(i) + 200
        Next
        ' A Move row reports its own row on every tick until all axes are done.
        _rowNow = _row          'ここに戻ってくる
        _log = "initMove:End(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
    End Sub

    'initFor　の初期処理
    '--history--------------------------------------------------------------------------------------
    '04 10.07.22 GOTO飛び先を考慮
    Private Sub initFor()
        Dim item As RobotArmProguramItem
        Dim i As Integer
        _log = "initFor:Start(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        _rowEnd = -1
        ' The scan starts at the FOR row itself, so the loop ends at the first NEXT below it in
        ' the same X column; a NEXT in another column is passed over.
        For i = _row To _proList.ListMax
            item = _proList.getItem(i)
            If item.ViewType = RobotArmProguramItem.RAP_ViewType.RAP_NEXT Then
                If item.ViewPoint.X = _item.ViewPoint.X Then        'x座標が同じ
                    _rowEnd = i
                    Exit For
                End If
            End If
        Next
        _intForMax = _item.ForKaisu 'For値　最大
        ' Example: ForKaisu 3 runs the body three times; with 0 the limit is 9, but RefreshFor
        ' counts passes only when ForKaisu is above 0, so the count stays 0 and the loop keeps
        ' repeating.
        If _intForMax = 0 Then _intForMax = _FOR_MAX
        _intForCount = 0            'For値カウント
        _log = "initFor(" & _row & "):_rowEnd:" & _rowEnd & ":_intForMax:" & _intForMax
        ' In a GOTO rebuild the child comes from RefreshStart, and _rowNow is taken from that
        ' child's first Refresh.
        If Not _bolLabel Then
            _rowNow = _row          'ここに戻ってくる
            _child = New UsbIoAutoRun(Me, _proList, _row + 1)
        End If
        _log = "initFor:End(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
    End Sub

    'initIf　の初期処理
    '--history--------------------------------------------------------------------------------------
    '04 10.07.22 GOTO飛び先を考慮
    Private Sub initIf()
        Dim item As RobotArmProguramItem
        Dim i As Integer
        Dim intSensor As Integer
        _log = "initIf:Start(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        _rowEnd = -1
        ' Same column search as in initFor, but it ends at ENDIF instead of NEXT.
        For i = _row To _proList.ListMax
            item = _proList.getItem(i)
            If item.ViewType = RobotArmProguramItem.RAP_ViewType.RAP_ENDIF Then
                If item.ViewPoint.X = _item.ViewPoint.X Then        'x座標が同じ
                    _rowEnd = i
                    Exit For
                End If
            End If
        Next
        If _rowEnd = -1 Then
            _log = "initIf:EndIfが見つからない"
            ' Without an ENDIF no child is created, and RefreshIf quits on its first call.
            Exit Sub
        End If
        ' The sensor is read once, at construction, and not again while the block runs; a node
        ' built by the GOTO rebuild skips the test entirely.
        If Not _bolLabel Then
            'Sensor判断
            If _item.SensorType = RobotArmProguramItem.RAP_SensorType.Sensor1 Then
                intSensor = UsbEK.Instance.Sensor0
            Else
                intSensor = UsbEK.Instance.Sensor1
            End If
            _log = "initIf(" & _row & "):_rowEndIf:" & _rowEnd & ":Sensor(" & _item.SensorState & "):" & _
                   _item.SensorState & "=" & intSensor
            ' If the sensor equals SensorState, the body starts at the next row; otherwise the
            ' child is the ENDIF row itself, which quits on its first Refresh and ends the IF with
            ' _rowNow on the ENDIF.
            If intSensor = _item.SensorState Then
                _rowNow = _row + 1
                _child = New UsbIoAutoRun(Me, _proList, _rowNow)
            Else
                _rowNow = _rowEnd
                _child = New UsbIoAutoRun(Me, _proList, _rowNow)
            End If
        End If
        _log = "initIf:End(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
    End Sub

    'initGoTo　の初期処理
    '--history--------------------------------------------------------------------------------------
    '04 10.07.22 GOTO飛び先を考慮
    Private Sub initGoTo()
        Dim item As RobotArmProguramItem
        Dim i As Integer
        _log = "initGoTo:Start(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        _intGoTo = -1
        ' Searches the whole list from row 0, so the label may lie above or below; the first LABEL
        ' with a matching LabelNo is used.
        For i = 0 To _proList.ListMax
            item = _proList.getItem(i)
            If item.ViewType = RobotArmProguramItem.RAP_ViewType.RAP_LABEL Then
                If item.LabelNo = _item.GotoNo Then
                    ' Setting the shared value makes every enclosing FOR and IF quit instead of
                    ' moving on, and it starts the rebuild in the root's RefreshStart.
                    AppConfig.Instance.GoToNo = i       'Rootの飛び先保持
                    _intGoTo = i
                    Exit For
                End If
            End If
        Next
        ' With no matching label GoToNo is not set here, so unless a jump is already pending, the
        ' parent carries on after this row like after any finished row.
        If _intGoTo = -1 Then
            _log = "initGoTo:Labelが見つからない"
        End If

        _rowNow = _row          'ここに戻ってくる
        _log = "initGoTo(" & _row & "):_intGoTo:" & _intGoTo & ":GotoNo:" & _item.GotoNo
        _log = "initGoTo:End(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
    End Sub

    '実施
    '    戻り値 次に実施する行の位置
    '--history--------------------------------------------------------------------------------------
    '04 10.07.18 GOTO対応
    Public Function Refresh() As Integer
        ' A type with no case here keeps returning _rowNow and never quits.
        Dim ReNo As Integer = _rowNow       'Defalut値
        _log = "Refresh:Start(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        Select Case _viewType
            Case RobotArmProguramItem.RAP_ViewType.RAP_Start
                ReNo = RefreshStart()
            Case RobotArmProguramItem.RAP_ViewType.RAP_End
                ReNo = RefreshEnd()
            Case RobotArmProguramItem.RAP_ViewType.RAP_Move
                ReNo = RefreshMove()
            Case RobotArmProguramItem.RAP_ViewType.RAP_FOR
                ReNo = RefreshFor()
            Case RobotArmProguramItem.RAP_ViewType.RAP_NEXT
                ReNo = RefreshNext()
            Case RobotArmProguramItem.RAP_ViewType.RAP_IF
                ReNo = RefreshIf()
            Case RobotArmProguramItem.RAP_ViewType.RAP_ENDIF
                ReNo = RefreshEndIf()
            Case RobotArmProguramItem.RAP_ViewType.RAP_GOTO
                ReNo = RefreshGoTo()
            Case RobotArmProguramItem.RAP_ViewType.RAP_LABEL
                ReNo = RefreshLabel()
        End Select
        _log = "Refresh:End(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        Return ReNo
    End Function

    '実施 Start
    '    戻り値 次に実施する行の位置
    '--history--------------------------------------------------------------------------------------
    '04 10.07.18 GOTO対応
    Private Function RefreshStart() As Integer
        Dim i As Integer
        Dim rowSub() As Integer
        Dim root As UsbIoAutoRun
        Dim newChild As UsbIoAutoRun
        _log = "RefreshStart:Start(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        ' After the list has run out, _child has been cleared, so any later call just confirms the
        ' quit and reports the last row.
        If IsNothing(_child) Then
            _log = "RefreshStart(" & _row & "):No_child:" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
            _quit = True
            Return _rowNow
        End If
        _rowNow = _child.Refresh()  '次のコマンド実行
        ' An End row stops the whole program at once, even if rows follow it.
        If _child._viewType = RobotArmProguramItem.RAP_ViewType.RAP_End Then    '子供の状態が"End"の場合
            _log = "RefreshStart(" & _row & "):End:" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
            _quit = True
            Return _rowNow
        ElseIf _child.isQuit Then                               '子供の状態が終了中の場合
            ' Only a target above row 0 counts as a jump; -1 means none is pending.
            If AppConfig.Instance.GoToNo > 0 Then
                _log = "RefreshStart(" & _row & "):GoToが発生。飛び先:" & AppConfig.Instance.GoToNo
                'GoToが起動の場合、
                rowSub = _proList.GetItemLebel(AppConfig.Instance.GoToNo)
                root = Me
                For i = 0 To rowSub.Length - 1
                    newChild = New UsbIoAutoRun(root, _proList, rowSub(i), True)
                    root._child = Nothing       '元の親の子手段を削除
                    root._child = newChild  'ロール（親）の子供としてクラスを登録
                    root = newChild             '親子関係を子供にシフト
                Next
                ' Clearing the target lets the recreated FOR and IF nodes advance normally again.
                AppConfig.Instance.GoToNo = -1       'GOTO飛び先はクリア
                _rowNow = rowSub(rowSub.Length - 1) 'SubCodeの一番最後の場所が現在地
            Else
                _rowNow = _rowNow + 1       '次の行へ
                _child = Nothing            '子供シフト実行中のクラスを削除
                ' Example: with ListMax 5, a child on row 5 that quits gives 6, so the root quits
                ' and steps back to report row 5.
                If _rowNow <= _proList.ListMax Then
                    _child = New UsbIoAutoRun(Me, _proList, _rowNow)
                Else            '全てのlist終了の場合
                    _quit = True
                    _rowNow = _rowNow - 1           'rowNowを一つ戻す
                End If
            End If
        End If
        _log = "RefreshStart:End(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        Return _rowNow
    End Function

    '実施 End
    '    戻り値 次に実施する行の位置
    '--history--------------------------------------------------------------------------------------
    '04 10.07.18 GOTO対応
    Private Function RefreshEnd() As Integer
        _log = "RefreshEnd:Start:End(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        _quit = True
        Return _rowNow
    End Function

    '実施 Move
    '    戻り値 次に実施する行の位置
    Private Function RefreshMove() As Integer
        Dim i As Integer
        Dim cntZ As Integer
        _log = "RefreshMove:Start(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        For i = 0 To _intMoveCount.Length - 1
            ' The count is reduced before the test, so a program count of 0 (stored as 200) stops
            ' the axis on the first tick.
            _intMoveCount(i) = _intMoveCount(i) - 200     '時間判定

            If _intMoveCount(i) <= 0 Then
                ' An axis that has stopped is sent Teisi again on every later tick, and its count
                ' is held at 0.
                UsbIoMove(i, UsbEK.UnitMoveType.Teisi)            'Dll
                _intMoveCount(i) = 0
            ElseIf _intMoveType(i) = RobotArmProguramItem.RAP_MoveType.RAP_Left Then     '前進
                UsbIoMove(i, UsbEK.UnitMoveType.Left)             'Dll
            ElseIf _intMoveType(i) = RobotArmProguramItem.RAP_MoveType.RAP_Right Then     '後進
                UsbIoMove(i, UsbEK.UnitMoveType.Right)            'Dll
            End If
        Next
        For i = 0 To _intMoveType.Length - 1
            _log = "_intMoveType(" & i & "):" & _intMoveType(i) & " _intMoveCount(" & i & "):" & _intMoveCount(i)
        Next
        cntZ = 0
        For i = 0 To _intMoveCount.Length - 1
            ' The row ends only when all five counts are 0, so the longest axis sets how long it
            ' runs.
            cntZ = cntZ + IIf(_intMoveCount(i) = 0, 1, 0)
        Next
        If cntZ = 5 Then                         '終了条件
            _quit = True
        End If
        _log = "RefreshMove:End(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        Return _rowNow
    End Function

    'Usb I/Oを動かす
    Private Sub UsbIoMove(ByVal type As Integer, ByVal moveType As UsbEK.UnitMoveType)
        ' Maps an axis index to the UsbEK property that drives it; any other index is ignored.
        Select Case type
            Case 0
                UsbEK.Instance.Gripper = moveType
            Case 1
                UsbEK.Instance.Wrist = moveType
            Case 2
                UsbEK.Instance.Elbow = moveType
            Case 3
                UsbEK.Instance.Shoulder = moveType
            Case 4
                UsbEK.Instance.Base = moveType
        End Select
    End Sub

    'RobotArmProguramItem.RAP_ViewTypeの指定文字列を返す
    Private Function GetViewTypeString(ByVal value As RobotArmProguramItem.RAP_ViewType) As String
        ' Text used only in the _log messages; an unknown value gives "Not".
        Select Case value
            Case RobotArmProguramItem.RAP_ViewType.RAP_Start
                Return "Start"
            Case RobotArmProguramItem.RAP_ViewType.RAP_End
                Return "End"
            Case RobotArmProguramItem.RAP_ViewType.RAP_Move
                Return "Move"
            Case RobotArmProguramItem.RAP_ViewType.RAP_FOR
                Return "FOR"
            Case RobotArmProguramItem.RAP_ViewType.RAP_NEXT
                Return "NEXT"
            Case RobotArmProguramItem.RAP_ViewType.RAP_IF
                Return "IF"
            Case RobotArmProguramItem.RAP_ViewType.RAP_ENDIF
                Return "ENDIF"
            Case RobotArmProguramItem.RAP_ViewType.RAP_GOTO
                Return "GOTO"
            Case RobotArmProguramItem.RAP_ViewType.RAP_LABEL
                Return "LABEL"
            Case Else
                Return "Not"
        End Select
    End Function

    '実施 FOR
    '    戻り値 次に実施する行の位置
    '--history--------------------------------------------------------------------------------------
    '04 10.09.08 リスト作成漏れ対応
    Private Function RefreshFor() As Integer
        _log = "RefreshFor:Start(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        _intCountMax -= 1            'カウント減算
        If _intCountMax > 0 Then     'まわり数が残っているので、 そのまま前へ
            Return _rowNow
        End If
        ' A FOR with no matching NEXT quits at once without running its body.
        If _rowEnd = -1 Then      '終了条件　でリストの作成漏れ
            _quit = True                '同じ状態で待機
            Return _rowNow
        End If

        ' While _firstF is False the child is not refreshed, so that tick only reports the FOR
        ' row.
        If _firstF Then
            _rowNow = _child.Refresh()  '次のコマンド実行
            ' An End row inside the body makes the FOR quit on the same tick, reporting the End
            ' row.
            If _child._viewType = RobotArmProguramItem.RAP_ViewType.RAP_End Then
                _log = "RefreshFor(" & _row & "):End:" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
                _quit = True
                Return _rowNow
            End If
        End If
        ' While a GOTO target is pending (GoToNo not -1) the child is neither counted nor
        ' replaced, so the loop does not step past the GOTO row; once that child has quit, this
        ' FOR quits too, so the root rebuilds the chain down to the label.
        If AppConfig.Instance.GoToNo = -1 AndAlso _child.isQuit Then     '初回のGoToで処理が戻ってきた場合は強制的に終了
            ' The child's row reaching the NEXT row marks the end of one pass.
            If _rowNow >= _rowEnd Then          '終了条件
                If _item.ForKaisu > 0 Then        'カウントする場合
                    _intForCount = _intForCount + 1
                End If
                ' Example: ForKaisu 3 counts passes 1, 2 and 3 and quits on the third arrival at
                ' NEXT, still reporting the NEXT row so the parent continues below it.
                If _intForMax <= _intForCount Then      '規定回数処理完了の場合、終了
                    _quit = True
                Else        '次の回数行う場合へ
                    '繰り返し
                    If _firstF Then         'For処理だけ行う →　NEXT処理を行う
                        _firstF = False
                        _rowNow = _row          'ここにもどる。
                        _intCountMax = 1
                    Else                    'NEXT処理完了　→　次の行へ遷移
                        _firstF = True
                        _rowNow = _row + 1
                        _intCountMax = 1
                        _child = Nothing                        '子供シフト実行中のクラスを削除
                        _child = New UsbIoAutoRun(Me, _proList, _rowNow)
                    End If
                End If
            Else                                'End以外の場合、次の行
                ' A finished body row moves the loop on to the following row, so body rows run
                ' strictly in order.
                _rowNow = _rowNow + 1
                _firstF = True
                _intCountMax = 1
                _child = Nothing
                _child = New UsbIoAutoRun(Me, _proList, _rowNow)
            End If
        ElseIf _child.isQuit Then           'GoTo発生　Rootで飛び先へ移動させる為、終了
            _quit = True
        End If
        _log = "RefreshFor(" & _row & "):For(" & _intForMax & "):" & _intForCount
        ' Written on every call that gets this far, including ticks where the loop only waits on
        ' its child.
        My.Application.Log.WriteEntry(_log, TraceEventType.Transfer)
        _log = "RefreshFor:End(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        Return _rowNow
    End Function

    '実施 NEXT
    '    戻り値 次に実施する行の位置
    '--history--------------------------------------------------------------------------------------
    '04 10.07.22 GOTO飛び先を考慮
    Private Function RefreshNext() As Integer
        _log = "RefreshNext:Start:End(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        _intCountMax -= 1            'カウント減算
        ' A NEXT quits on its first Refresh; the enclosing FOR, not the NEXT, decides whether to
        ' repeat.
        If _intCountMax <= 0 Then     'まわり数カウント終了なので、終了
            _quit = True
        End If
        Return _rowNow
    End Function

    '実施 If
    '    戻り値 次に実施する行の位置
    Private Function RefreshIf() As Integer
        _log = "RefreshIf:Start(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        ' -1 means initIf found no ENDIF and created no child.
        If _rowEnd = -1 Then      '終了条件
            _quit = True                '同じ状態で待機
            Return _rowNow
        End If
        _rowNow = _child.Refresh()      '次のコマンド実行
        ' Tested before the child's quit flag, so the IF ends on the tick its body reaches the
        ' ENDIF row and returns that row for the parent to step past.
        If _rowNow >= _rowEnd Then      '終了条件
            _log = "RefreshIf(" & _row & "):End:" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
            _quit = True
            Return _rowNow
        End If
        ' Same rule as in RefreshFor: with a jump pending, the child is not replaced, and this IF
        ' quits once the child has, so the root performs the jump.
        If AppConfig.Instance.GoToNo = -1 AndAlso _child.isQuit Then    '初回のGoToで処理が戻ってきた場合は強制的に終了

            ' Rows inside the IF run strictly in order, and the condition is not checked again.
            _rowNow = _rowNow + 1       '次の行へ
            _child = Nothing            '子供シフト実行中のクラスを削除
            _child = New UsbIoAutoRun(Me, _proList, _rowNow)
        ElseIf _child.isQuit Then       'GoTo発生　Rootで飛び先へ移動させる為、終了
            _quit = True
        End If

        _log = "RefreshIf:Start(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        Return _rowNow
    End Function

    '実施 EndIf
    '    戻り値 次に実施する行の位置
    '--history--------------------------------------------------------------------------------------
    '04 10.07.22 GOTO飛び先を考慮
    Private Function RefreshEndIf() As Integer
        _log = "RefreshEndIf:Start:End(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        _quit = True
        Return _rowNow
    End Function

    '実施 GoTo
    '    戻り値 次に実施する行の位置
    '--history--------------------------------------------------------------------------------------
    '04 10.07.22 GOTO飛び先を考慮
    Private Function RefreshGoTo() As Integer
        'Labelに遷移していない為、このクラスは起動シーケンス終了
        _log = "RefreshGoTo:Start:End(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        ' Quitting hands control back: with GoToNo set, each enclosing FOR or IF quits on seeing
        ' this, all the way up to the root.
        _intCountMax -= 1            'カウント減算
        If _intCountMax <= 0 Then     'まわり数カウント終了なので、終了
            _quit = True
        End If
        Return _rowNow
    End Function

    '実施 Label
    '    戻り値 次に実施する行の位置
    '--history--------------------------------------------------------------------------------------
    '04 10.07.22 GOTO飛び先を考慮
    Private Function RefreshLabel() As Integer
        _log = "RefreshLabel:Start:End(" & _row & "):" & GetViewTypeString(_viewType) & ":GoToNo:" & AppConfig.Instance.GoToNo
        ' A LABEL only uses up one tick, after which its parent moves on to the next row.
        _intCountMax -= 1            'カウント減算
        If _intCountMax <= 0 Then     'まわり数カウント終了なので、終了
            _quit = True
        End If
        Return _rowNow
    End Function

End Class

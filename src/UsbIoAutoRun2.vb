''' <summary>
''' Steps a robot arm program one tick at a time: each Refresh call either loads the row at the
''' current position or continues work on it, and returns the row being run. init reads a row from
''' RobotArmProgramList, defaults _rowNext to the following row and dispatches to the FOR, NEXT, IF,
''' GOTO or MOVE setup, which may redirect _rowNext. Refresh counts calls in _loopCount until
''' _loopEnd and then loads _rowNext. MOVE rows count down five joint timers in RefreshMOVE and send
''' directions to UsbEK, while FOR and NEXT share the _ForData table to pair loop ends and count
''' passes.
''' </summary>
Public Class UsbIoAutoRun2
#Region "自動実行"

    Private Const _FOR_MAX = 9
    Private Const _WAIT_MAX = 1

    Private _proList As RobotArmProgramList
    Private _row As Integer
    Private _rowNext As Integer 'GOTOで使用
    ''' <summary>
    ''' _loopCount counts Refresh calls spent on the current row; once it reaches _loopEnd the next
    ''' call loads _rowNext.
    ''' </summary>
    Private _loopCount As Integer
    Private _loopEnd As Integer
    Private _item As RobotArmProguramItem
    Private _viewType As RobotArmProguramItem.RAP_ViewType
    ''' <summary>
    ''' Holds up to 1001 FOR rows; -1 in column 0 marks a free slot, which initFor claims in order.
    ''' </summary>
    Private _ForData(1000, 4) As Integer '0:実行した行,1:Nextの行,2:FOR回数,3:実行回数,4:強制エンドフラグ

    ''' <summary>
    ''' Five slots, one per joint as UsbIoMove maps them: 0 Gripper, 1 Wrist, 2 Elbow, 3 Shoulder, 4
    ''' Base.
    ''' </summary>
    Private _intMoveType() As Integer = New Integer(4) {}
    Private _intMoveCount() As Integer = New Integer(4) {}

    Public ReadOnly Property NowMoveType() As Integer()
        Get
            Return _intMoveType
        End Get
    End Property

    Public ReadOnly Property NowMoveCount() As Integer()
        Get
            Return _intMoveCount
        End Get
    End Property

    Public ReadOnly Property NowViewType() As RobotArmProguramItem.RAP_ViewType
        Get
            Return _viewType
        End Get
    End Property

#Region "コンストラクタ"
    Public Sub New(ByVal ProgramList As RobotArmProgramList, ByVal RunRow As Integer)
        _proList = ProgramList
        _row = 0
        _loopCount = 0
        _loopEnd = 0
        _rowNext = 0

        ' -1 marks every cell empty, because initFor and initNext compare cells against row
        ' numbers, where 0 is a valid value.
        For i As Integer = 0 To _ForData.GetLength(0) - 1
            For j As Integer = 0 To _ForData.GetLength(1) - 1
                _ForData(i, j) = -1
            Next
        Next

    End Sub
#End Region

#Region "更新"
    ''' <summary>
    ''' Trace for a plain row: the first call runs init (count 0 to 1), the second does the per-type
    ''' work (1 to 2), the third sees 2 &gt;= _loopEnd of 2 and loads _rowNext. RunRow is read only
    ''' while _loopCount is 0, since init's reset is always followed by the increment below.
    ''' </summary>
    Public Function Refresh(ByVal RunRow As Integer) As Integer

        If (_loopCount = 0) Then
            '初期実行
            init(RunRow)
        ElseIf (_loopCount >= _loopEnd) Then
            init(_rowNext)
        Else
            '途中実行
            Select Case _viewType
                Case RobotArmProguramItem.RAP_ViewType.RAP_Start

                Case RobotArmProguramItem.RAP_ViewType.RAP_End

                Case RobotArmProguramItem.RAP_ViewType.RAP_Move
                    RefreshMOVE()

                Case RobotArmProguramItem.RAP_ViewType.RAP_FOR

                Case RobotArmProguramItem.RAP_ViewType.RAP_NEXT

                Case RobotArmProguramItem.RAP_ViewType.RAP_IF

                Case RobotArmProguramItem.RAP_ViewType.RAP_ENDIF

            End Select
        End If
        _loopCount += 1
        Return _row

    End Function

#Region "初期_MOVE"
    ''' <summary>
    ''' Each call removes 200 from every joint's count. Example: MoveCount 500 starts at 700, then
    ''' reads 500, 300 and 100 with the joint driven each time, and at -100 the joint gets Teisi and
    ''' is clamped to 0, giving three driven calls.
    ''' </summary>
    Private Sub RefreshMOVE()

        For i As Integer = 0 To _intMoveCount.Length - 1
            _intMoveCount(i) -= 200
            If (_intMoveCount(i) <= 0) Then
                UsbIoMove(i, UsbEK.UnitMoveType.Teisi)
                _intMoveCount(i) = 0
            Else
                ' RAP_Left drives Left and RAP_Right drives Right. Any other type sends nothing
                ' while the count lasts.
                If (_intMoveType(i) = RobotArmProguramItem.RAP_MoveType.RAP_Left) Then
                    UsbIoMove(i, UsbEK.UnitMoveType.Left)
                ElseIf (_intMoveType(i) = RobotArmProguramItem.RAP_MoveType.RAP_Right) Then
                    UsbIoMove(i, UsbEK.UnitMoveType.Right)
                End If
            End If
        Next

        ' Counts joints at 0. With all five done, _loopEnd is set to the current count so the next
        ' Refresh moves on; otherwise _loopEnd stays two ahead and RefreshMOVE runs again.
        Dim cnt As Integer = 0
        For i2 As Integer = 0 To _intMoveCount.Length - 1
            cnt += CInt(IIf(_intMoveCount(i2) = 0, 1, 0))
        Next

        If (cnt = 5) Then
            _loopEnd = _loopCount
        Else
            _loopEnd = _loopCount + 2
        End If

    End Sub
#End Region

#Region "初期ｰセット"
    Private Sub init(ByVal RunRow As Integer)
        _row = RunRow
        _item = _proList.getItem(_row)
        _viewType = _item.ViewType
        _rowNext = _row + 1
        _loopEnd = 2
        _loopCount = 0

        Select Case _viewType
            Case RobotArmProguramItem.RAP_ViewType.RAP_Start

            Case RobotArmProguramItem.RAP_ViewType.RAP_End

            Case RobotArmProguramItem.RAP_ViewType.RAP_Move
                initMOVE()
            Case RobotArmProguramItem.RAP_ViewType.RAP_FOR
                initFor()
            Case RobotArmProguramItem.RAP_ViewType.RAP_NEXT
                initNext()
            Case RobotArmProguramItem.RAP_ViewType.RAP_IF
                initIF()
            Case RobotArmProguramItem.RAP_ViewType.RAP_ENDIF

            Case RobotArmProguramItem.RAP_ViewType.RAP_GOTO
                initGOTO()
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' FOR
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub initFor()

        ' A FOR row reuses the slot holding its row number or claims the first free one, storing
        ' ForKaisu as the pass count.
        Dim outIndex As Integer = -1
        For i As Integer = 0 To _ForData.GetLength(0) - 1
            If (_ForData(i, 0) = _row) Then
                outIndex = i
                Exit For
            ElseIf (_ForData(i, 0) = -1) Then
                _ForData(i, 0) = _row
                _ForData(i, 2) = _item.ForKaisu
                outIndex = i
                Exit For
            End If
        Next

        ' Column 4 is 1 after NEXT jumped back here, so the pass counter and NEXT row are kept;
        ' otherwise the counter resets to 0 and the matching NEXT is the first one at or after
        ' this row with the same ViewPoint.X.
        If (_ForData(outIndex, 4) <> 1) Then
            If (outIndex > -1) Then
                _ForData(outIndex, 3) = 0
                For i As Integer = _row To _proList.ListMax
                    Dim item As RobotArmProguramItem = _proList.getItem(i)
                    If (item.ViewType = RobotArmProguramItem.RAP_ViewType.RAP_NEXT) Then
                        If (item.ViewPoint.X = _item.ViewPoint.X) Then
                            _ForData(outIndex, 1) = i
                            Exit For
                        End If
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' NEXT
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub initNext()
        ' Counts one finished pass. With ForKaisu 3, passes 1 and 2 satisfy 3 > count and jump
        ' back to the FOR row with flag 1; at 3 the flag becomes -1 and _rowNext stays on the row
        ' after NEXT. A ForKaisu of 0 always jumps back.
        Dim outIndex As Integer = -1
        For i As Integer = 0 To _ForData.GetLength(0) - 1
            If (_ForData(i, 1) = _row) Then
                _ForData(i, 3) += 1
                outIndex = i
                If (_ForData(i, 2) = 0) Then
                    _rowNext = _ForData(i, 0)
                    _ForData(i, 4) = 1
                    Exit For
                ElseIf (_ForData(i, 2) > _ForData(i, 3)) Then
                    _rowNext = _ForData(i, 0)
                    _ForData(i, 4) = 1
                    Exit For
                Else
                    _ForData(i, 4) = -1
                    Exit For
                End If
            End If
        Next

        If (outIndex <> -1) Then

        End If

    End Sub

    ''' <summary>
    ''' IF
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub initIF()
        Dim state As Integer
        If (_item.SensorType = RobotArmProguramItem.RAP_SensorType.Sensor1) Then
            state = UsbEK.Instance().Sensor0
        Else
            state = UsbEK.Instance().Sensor1
        End If

        ' A state that differs from SensorState skips the body by jumping to the first ENDIF at or
        ' after this row with the same ViewPoint.X; a match falls through to the next row.
        If (state <> _item.SensorState) Then
            For i As Integer = _row To _proList.ListMax
                Dim item As RobotArmProguramItem = _proList.getItem(i)
                If (item.ViewType = RobotArmProguramItem.RAP_ViewType.RAP_ENDIF) Then
                    If (item.ViewPoint.X = _item.ViewPoint.X) Then
                        _rowNext = i
                        Exit For
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' GOTO
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub initGOTO()
        Dim item As RobotArmProguramItem
        ' Searches from the top for the first LABEL whose LabelNo equals GotoNo; with no match,
        ' _rowNext keeps its default of the following row.
        For i As Integer = 0 To _proList.ListMax
            item = _proList.getItem(i)
            If (item.ViewType = RobotArmProguramItem.RAP_ViewType.RAP_LABEL) Then
                If (item.LabelNo = _item.GotoNo) Then
                    _rowNext = i
                    Exit For
                End If
            End If
        Next
    End Sub

    Private Sub initMOVE()

        ' The extra 200 offsets the subtraction RefreshMOVE makes before testing, so a MoveCount
        ' of 0 stops at once and 200 drives for one call.
        For i As Integer = 0 To _item.MoveType.Length - 1
            _intMoveType(i) = _item.MoveType(i)
            _intMoveCount(i) = _item.MoveCount(i) + 200
        Next
        _loopEnd = 2

    End Sub
#End Region

#Region "USB I/O"
    ''' <summary>
    ''' Maps a joint index to the UsbEK property it drives; indexes outside 0 to 4 send nothing.
    ''' </summary>
    Private Sub UsbIoMove(ByVal type As Integer, ByVal moveType As UsbEK.UnitMoveType)
        Select Case type
            Case 0
                UsbEK.Instance().Gripper = moveType
            Case 1
                UsbEK.Instance().Wrist = moveType
            Case 2
                UsbEK.Instance().Elbow = moveType
            Case 3
                UsbEK.Instance().Shoulder = moveType
            Case 4
                UsbEK.Instance().Base = moveType
        End Select

    End Sub
#End Region

    ''' <summary>
    ''' Gives a short label for a row type, with "Not" for any type not listed.
    ''' </summary>
    Private Function GetViewTypeString(ByVal value As RobotArmProguramItem.RAP_ViewType) As String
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
        End Select
        Return "Not"
    End Function

#End Region

End Class

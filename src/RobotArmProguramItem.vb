''' <summary>
''' One block of a robot-arm block program (RobotArmProgramList): its kind, its place in the list
''' picture and its values.
''' </summary>
Public Class RobotArmProguramItem

    ''' <summary>Block kind. The values index the list images (RobotArmProgramList._imgProList).</summary>
    Public Enum RAP_ViewType As Integer
        RAP_Start = 0
        RAP_End = 1
        RAP_IF = 2
        RAP_ENDIF = 3
        RAP_FOR = 4
        RAP_NEXT = 5
        RAP_GOTO = 6
        RAP_LABEL = 7
        RAP_Move = 8
    End Enum

    ''' <summary>SENSOR.1 reads UsbEK.Sensor0, SENSOR.2 UsbEK.Sensor1.</summary>
    Public Enum RAP_SensorType As Integer
        Sensor1 = 0
        Sensor2 = 1
    End Enum

    ''' <summary>Compared with the sensor's read value: 1 while the switch is on.</summary>
    Public Enum RAP_ON_OFF As Integer
        RAP_Off = 0
        RAP_On = 1
    End Enum

    ''' <summary>A joint's direction, as RobotArmProgram.RAP_Logical_Direction.</summary>
    Public Enum RAP_MoveType As Integer
        RAP_Right = 0
        RAP_Stop = 1
        RAP_Left = 2
    End Enum

    Private _ViewType As RAP_ViewType
    Private _ViewPoint As Point
    Private _ViewSize As Size
    Private _MoveType() As Integer
    Private _MoveCount() As Integer
    Private _ForKaisu As Integer
    Private _GotoNo As Integer
    Private _LabelNo As Integer
    Private _SensorType As RAP_SensorType
    Private _SensorState As RAP_ON_OFF

    Public Property ViewType() As RAP_ViewType
        Get
            Return _ViewType
        End Get
        Set(ByVal value As RAP_ViewType)
            _ViewType = value
        End Set
    End Property

    ''' <summary>Top-left of the tile in the list picture; X also tells the nesting depth.</summary>
    Public Property ViewPoint() As Point
        Get
            Return _ViewPoint
        End Get
        Set(ByVal value As Point)
            _ViewPoint = value
        End Set
    End Property

    Public Property ViewSize() As Size
        Get
            Return _ViewSize
        End Get
        Set(ByVal value As Size)
            _ViewSize = value
        End Set
    End Property

    Public ReadOnly Property ViewRect() As Rectangle
        Get
            Return New Rectangle(_ViewPoint, _ViewSize)
        End Get
    End Property

    Public ReadOnly Property Left() As Integer
        Get
            Return _ViewPoint.X
        End Get
    End Property

    Public ReadOnly Property Bottom() As Integer
        Get
            Return _ViewPoint.Y + _ViewSize.Height
        End Get
    End Property

    ''' <summary>Per joint (gripper, wrist, elbow, shoulder, base): 0 Right, 1 Stop, 2 Left.</summary>
    Public Property MoveType() As Integer()
        Get
            Return _MoveType
        End Get
        Set(ByVal value As Integer())
            _MoveType = value
        End Set
    End Property

    ''' <summary>Per joint: milliseconds.</summary>
    Public Property MoveCount() As Integer()
        Get
            Return _MoveCount
        End Get
        Set(ByVal value As Integer())
            _MoveCount = value
        End Set
    End Property

    ''' <summary>Repeat count; 0 repeats for ever.</summary>
    Public Property ForKaisu() As Integer
        Get
            Return _ForKaisu
        End Get
        Set(ByVal value As Integer)
            _ForKaisu = value
        End Set
    End Property

    Public Property GotoNo() As Integer
        Get
            Return _GotoNo
        End Get
        Set(ByVal value As Integer)
            _GotoNo = value
        End Set
    End Property

    Public Property LabelNo() As Integer
        Get
            Return _LabelNo
        End Get
        Set(ByVal value As Integer)
            _LabelNo = value
        End Set
    End Property

    Public Property SensorType() As RAP_SensorType
        Get
            Return _SensorType
        End Get
        Set(ByVal value As RAP_SensorType)
            _SensorType = value
        End Set
    End Property

    Public Property SensorState() As RAP_ON_OFF
        Get
            Return _SensorState
        End Get
        Set(ByVal value As RAP_ON_OFF)
            _SensorState = value
        End Set
    End Property

    ''' <summary>
    ''' The block as one line of a program file, as RobotArmProgramList.AddItemFile reads it back.
    ''' MOVE directions are written -1 Right, 0 Stop, 1 Left, as the direct-control screen saves them.
    ''' </summary>
    Public Function GetItemFileData() As String
        Select Case _ViewType
            Case RAP_ViewType.RAP_Move
                Dim moveType(4) As String
                For i As Integer = 0 To 4
                    moveType(i) = CStr(_MoveType(i) - 1)
                Next
                Return "MOVE " & String.Join(",", moveType) & " " & String.Join(",", _MoveCount)
            Case RAP_ViewType.RAP_IF
                Return "IF " & CInt(_SensorType) & "," & CInt(_SensorState)
            Case RAP_ViewType.RAP_ENDIF
                Return "ENDIF"
            Case RAP_ViewType.RAP_FOR
                Return "FOR " & _ForKaisu
            Case RAP_ViewType.RAP_NEXT
                Return "NEXT"
            Case RAP_ViewType.RAP_GOTO
                Return "GOTO " & _GotoNo
            Case RAP_ViewType.RAP_LABEL
                Return "LABEL " & _LabelNo
            Case Else
                Return ""
        End Select
    End Function

End Class

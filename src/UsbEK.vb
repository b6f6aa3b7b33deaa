''' <summary>
''' Drives the robot arm's USB-IO boards through the USB-IO driver (module USBIO).
''' Port and bit of each motor and sensor on a board:
'''   port 0 bits 0-1 gripper, bits 2-3 wrist, bits 4-5 elbow, bits 6-7 shoulder;
'''   port 1 bits 0-1 base;
'''   per motor the low bit of its pair is Left, the high bit Right, neither is stop (Teisi);
'''   port 1 bit 2 is Sensor0 and bit 3 is Sensor1 (inputs: their output latch stays 1).
''' UsbDataSendPMOT writes its byte raw to port 0, where a PMOT listens; a PMOT answers on Sensor0.
''' </summary>
Public Class UsbEK

    Public Enum UnitMoveType As Integer
        Right = -1
        Teisi = 0
        Left = 1
    End Enum

    Private Const _PORT_MOTOR As Integer = 0
    Private Const _PORT_BASE As Integer = 1
    Private Const _INPUT_BITS As Integer = &HC

    Private Shared ReadOnly _instance As New UsbEK
    Private _devsNo As Integer
    ' Motor state of each board: gripper, wrist, elbow, shoulder, base.
    Private ReadOnly _motor As New Dictionary(Of Integer, UnitMoveType())

    Private Sub New()
    End Sub

    Public Shared Function Instance() As UsbEK
        Return _instance
    End Function

    ''' <summary>Probes the driver: 0 when a board is there.</summary>
    Public ReadOnly Property Info() As Integer
        Get
            Return USBIO.uio_find()
        End Get
    End Property

    ''' <summary>Number of connected boards.</summary>
    Public ReadOnly Property Length() As Integer
        Get
            Return USBIO.uio_getdevs()
        End Get
    End Property

    ''' <summary>The board that later calls go to.</summary>
    Public Property DevsNo() As Integer
        Get
            Return _devsNo
        End Get
        Set(ByVal value As Integer)
            _devsNo = value
            USBIO.uio_seldev(value)
        End Set
    End Property

    Public Property Gripper() As UnitMoveType
        Get
            Return Motor(0)
        End Get
        Set(ByVal value As UnitMoveType)
            SetMotor(0, value)
        End Set
    End Property

    Public Property Wrist() As UnitMoveType
        Get
            Return Motor(1)
        End Get
        Set(ByVal value As UnitMoveType)
            SetMotor(1, value)
        End Set
    End Property

    Public Property Elbow() As UnitMoveType
        Get
            Return Motor(2)
        End Get
        Set(ByVal value As UnitMoveType)
            SetMotor(2, value)
        End Set
    End Property

    Public Property Shoulder() As UnitMoveType
        Get
            Return Motor(3)
        End Get
        Set(ByVal value As UnitMoveType)
            SetMotor(3, value)
        End Set
    End Property

    Public Property Base() As UnitMoveType
        Get
            Return Motor(4)
        End Get
        Set(ByVal value As UnitMoveType)
            SetMotor(4, value)
        End Set
    End Property

    Public ReadOnly Property Sensor0() As Integer
        Get
            Return ReadInput(2)
        End Get
    End Property

    Public ReadOnly Property Sensor1() As Integer
        Get
            Return ReadInput(3)
        End Get
    End Property

    ''' <summary>Sends the selected board's current motor state again.</summary>
    Public Sub UsbDataSend()
        Dim state As UnitMoveType() = MotorState()
        Dim port0 As Integer = 0
        For i As Integer = 0 To 3
            port0 = port0 Or MotorBits(state(i)) << (2 * i)
        Next
        USBIO.uio_out(_PORT_MOTOR, port0)
        USBIO.uio_out(_PORT_BASE, MotorBits(state(4)) Or _INPUT_BITS)
    End Sub

    ''' <summary>Writes one raw output byte for a PMOT transfer.</summary>
    Public Sub UsbDataSendPMOT(ByVal value As Integer)
        USBIO.uio_out(_PORT_MOTOR, value)
    End Sub

    Private Function MotorState() As UnitMoveType()
        If Not _motor.ContainsKey(_devsNo) Then
            _motor(_devsNo) = New UnitMoveType(4) {}
        End If
        Return _motor(_devsNo)
    End Function

    Private Function Motor(ByVal no As Integer) As UnitMoveType
        Return MotorState()(no)
    End Function

    Private Sub SetMotor(ByVal no As Integer, ByVal value As UnitMoveType)
        MotorState()(no) = value
        UsbDataSend()
    End Sub

    Private Shared Function MotorBits(ByVal value As UnitMoveType) As Integer
        Select Case value
            Case UnitMoveType.Left
                Return 1
            Case UnitMoveType.Right
                Return 2
            Case Else
                Return 0
        End Select
    End Function

    Private Function ReadInput(ByVal bit As Integer) As Integer
        Dim value As Integer = 0
        USBIO.uio_inp(value, _PORT_BASE)
        Return (value >> bit) And 1
    End Function

End Class

''' <summary>
''' Mode byte written to a PMOT before each digit of a transfer. Its two bits 6-7 set together are a
''' pattern the shoulder motor never gets, so the byte can't be taken for a motor command.
''' </summary>
Public Enum ENUM_USB_AD_TYPE As Integer
    MODE_PMOT = &HC0
End Enum

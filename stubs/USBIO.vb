' Stand-in for the USB-IO board driver, a Windows DLL that can't be had here. It is built into the
' program in place of the DLL, with only the calls UsbEK and Form1 make, and does the board's work in
' memory:
'   FENBEVIO_USBIO_BOARDS  number of boards; unset or 0: uio_find answers 2, "not connected".
'   FENBEVIO_USBIO_LOG     file to which each output write appends a line: elapsed ms, board, port, value.
'   FENBEVIO_USBIO_INPUT   file read anew at each input read; its first two 0/1 characters are the
'                          board's two input pins, port 1 bits 2 and 3.
' A board number at or past the number of boards is not connected: it takes no write, logs nothing
' and reads its inputs as 0. It also plays a PMOT listening on port 0: when the last write to a
' board went to port 0, the PMOT drives the pin of port 1 bit 2, its busy line: 1 after a strobe
' pair (n+16, then n), else 0.
Public Module USBIO

    Private ReadOnly _clock As Stopwatch = Stopwatch.StartNew()
    Private _devNo As Integer
    ' Per board: the last two writes, as port * 256 + value.
    Private ReadOnly _lastWrites As New Dictionary(Of Integer, Integer())

    ''' <summary>0: boards found; 2: none connected.</summary>
    Public Function uio_find() As Integer
        If uio_getdevs() > 0 Then Return 0
        Return 2
    End Function

    Public Sub uio_free()
    End Sub

    Public Function uio_getdevs() As Integer
        Dim count As Integer
        If Integer.TryParse(Environment.GetEnvironmentVariable("FENBEVIO_USBIO_BOARDS"), count) Then Return Math.Max(count, 0)
        Return 0
    End Function

    Public Sub uio_seldev(ByVal devNo As Integer)
        _devNo = devNo
    End Sub

    Public Sub uio_out(ByVal port As Integer, ByVal value As Integer)
        If Not Connected() Then Return
        Dim last As Integer() = LastWrites()
        last(0) = last(1)
        last(1) = port * 256 + (value And 255)
        Dim logFile As String = Environment.GetEnvironmentVariable("FENBEVIO_USBIO_LOG")
        If Not String.IsNullOrEmpty(logFile) Then
            IO.File.AppendAllText(logFile, String.Format("{0} {1} {2} {3}", _clock.ElapsedMilliseconds, _devNo, port, value And 255) & Environment.NewLine)
        End If
    End Sub

    Public Sub uio_inp(ByRef value As Integer, ByVal port As Integer)
        value = &HFF
        If port <> 1 Then Return
        value = value And Not &HC
        If Not Connected() Then Return
        Dim inputFile As String = Environment.GetEnvironmentVariable("FENBEVIO_USBIO_INPUT")
        If Not String.IsNullOrEmpty(inputFile) AndAlso IO.File.Exists(inputFile) Then
            Dim pins As String = IO.File.ReadAllText(inputFile).Replace(" ", "").Trim()
            If pins.Length > 0 AndAlso pins(0) = "1"c Then value = value Or 4
            If pins.Length > 1 AndAlso pins(1) = "1"c Then value = value Or 8
        End If
        Dim last As Integer() = LastWrites()
        If last(1) >= 0 AndAlso last(1) < 256 Then
            value = value And Not 4
            If last(0) = last(1) + 16 AndAlso last(1) < 16 Then value = value Or 4
        End If
    End Sub

    ''' <summary>A board number at or past the number of boards is not connected.</summary>
    Private Function Connected() As Boolean
        Return _devNo >= 0 AndAlso _devNo < uio_getdevs()
    End Function

    Private Function LastWrites() As Integer()
        If Not _lastWrites.ContainsKey(_devNo) Then
            _lastWrites(_devNo) = New Integer() {-1, -1}
        End If
        Return _lastWrites(_devNo)
    End Function

End Module

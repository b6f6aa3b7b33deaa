Imports System.Reflection

' The tests share the USB-IO boards, the settings and the open forms: run them one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives a form's controls as a user would: raises their protected On* event methods.
''' </summary>
Friend Module FormDriver

    Private Sub Raise(ByVal target As Control, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {args.GetType()}, Nothing).Invoke(target, New Object() {args})
    End Sub

    ''' <summary>Moves the mouse to (x, y) of the control and clicks there with the button.</summary>
    Friend Sub ClickAt(ByVal target As Control, ByVal x As Integer, ByVal y As Integer, Optional ByVal button As MouseButtons = MouseButtons.Left)
        Dim args As New MouseEventArgs(button, 1, x, y, 0)
        Raise(target, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, x, y, 0))
        Raise(target, "OnMouseDown", args)
        Raise(target, "OnMouseUp", args)
        Raise(target, "OnClick", args)
        Raise(target, "OnMouseClick", args)
    End Sub

    ''' <summary>Presses and releases a mouse button on the control.</summary>
    Friend Sub Press(ByVal target As Control, Optional ByVal button As MouseButtons = MouseButtons.Left)
        ClickAt(target, 1, 1, button)
    End Sub

    ''' <summary>
    ''' Sets the USB-IO stand-in's boards and input pins for one test, with a fresh write log.
    ''' </summary>
    Friend Class UsbBoards
        Implements IDisposable

        Private ReadOnly _log As String = Path.GetTempFileName()
        Private ReadOnly _input As String = Path.GetTempFileName()

        Friend Sub New(ByVal boards As Integer, Optional ByVal pins As String = "00")
            Environment.SetEnvironmentVariable("FENBEVIO_USBIO_BOARDS", CStr(boards))
            Environment.SetEnvironmentVariable("FENBEVIO_USBIO_LOG", _log)
            Environment.SetEnvironmentVariable("FENBEVIO_USBIO_INPUT", _input)
            SetPins(pins)
        End Sub

        ''' <summary>The two input pins, Sensor0 first, as "0" and "1" characters.</summary>
        Friend Sub SetPins(ByVal pins As String)
            File.WriteAllText(_input, pins)
        End Sub

        ''' <summary>The writes so far, each as "board port value".</summary>
        Friend Function Writes() As List(Of String)
            Dim lines As New List(Of String)
            For Each line As String In File.ReadAllLines(_log)
                lines.Add(line.Substring(line.IndexOf(" "c) + 1))
            Next
            Return lines
        End Function

        Friend Sub Dispose() Implements IDisposable.Dispose
            Environment.SetEnvironmentVariable("FENBEVIO_USBIO_BOARDS", Nothing)
            Environment.SetEnvironmentVariable("FENBEVIO_USBIO_LOG", Nothing)
            Environment.SetEnvironmentVariable("FENBEVIO_USBIO_INPUT", Nothing)
            File.Delete(_log)
            File.Delete(_input)
        End Sub
    End Class

    ''' <summary>Lets queued window messages and timers run for the given time.</summary>
    Friend Sub Wait(ByVal milliseconds As Integer)
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Do While clock.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

End Module

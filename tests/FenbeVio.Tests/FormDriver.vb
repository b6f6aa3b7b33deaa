Imports System.Reflection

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

    ''' <summary>Lets queued window messages and timers run for the given time.</summary>
    Friend Sub Wait(ByVal milliseconds As Integer)
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Do While clock.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

End Module

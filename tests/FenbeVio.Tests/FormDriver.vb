Imports System.Reflection

' The tests share the USB-IO boards, the settings and the open forms: run them one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives a form's controls as a user would: raises their protected On* event methods and answers
''' the boxes they show. Also stands in for the USB-IO boards.
''' </summary>
Friend Module FormDriver

    Private Const NON_PUBLIC As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

    ''' <summary>Calls the control's protected On* method (such as OnKeyDown) with the event's arguments.</summary>
    Friend Sub Raise(ByVal target As Control, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, NON_PUBLIC, Nothing, New Type() {args.GetType()}, Nothing).Invoke(target, New Object() {args})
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

    ''' <summary>Shows a new form of the type with the English texts.</summary>
    Friend Function ShowInEnglish(Of T As {Form, New})() As T
        My.Settings.MV_LanguageType = True
        Dim form As New T()
        form.Show()
        Return form
    End Function

    ''' <summary>Saves the form's data to the file as its Save button does after the file dialog.</summary>
    Friend Sub SaveFileData(ByVal form As Form, ByVal fileName As String)
        form.GetType().GetMethod("SaveFileData", NON_PUBLIC).Invoke(form, New Object() {fileName})
    End Sub

    Private Function NonPublicField(ByVal owner As Object, ByVal type As Type, ByVal name As String) As Object
        Return type.GetField(name, NON_PUBLIC).GetValue(owner)
    End Function

    ''' <summary>
    ''' Runs the action while answering, as a user would, each message box it shows with the answer,
    ''' adding the box's text to texts (a new list when none is given), and returns texts. Given a file
    ''' dialog, types the file name into Mono's dialog when it shows and presses its Open/Save button.
    ''' </summary>
    Friend Function Answering(ByVal action As Action, Optional ByVal answer As DialogResult = DialogResult.OK,
                              Optional ByVal dialog As FileDialog = Nothing, Optional ByVal fileName As String = Nothing,
                              Optional ByVal texts As List(Of String) = Nothing) As List(Of String)
        If texts Is Nothing Then texts = New List(Of String)
        ' The screens start their dialogs there; Mono's dialog otherwise may start in a missing
        ' ~/Desktop and loop on an error box.
        If dialog IsNot Nothing Then My.Settings.EndSelectPas = Path.GetTempPath()
        Using clock As New Timer With {.Interval = 50}
            AddHandler clock.Tick,
                Sub()
                    For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
                        Dim box As Form = Application.OpenForms(i)
                        If box.GetType().Name = "MessageBoxForm" AndAlso box.Visible AndAlso box.DialogResult = DialogResult.None Then
                            texts.Add(CStr(NonPublicField(box, box.GetType(), "msgbox_text")))
                            box.DialogResult = answer
                        End If
                    Next
                    If dialog IsNot Nothing AndAlso CType(NonPublicField(dialog, GetType(FileDialog), "form"), Form).Visible Then
                        CType(NonPublicField(dialog, GetType(FileDialog), "fileNameComboBox"), ComboBox).Text = fileName
                        Dim openSave As Button = CType(NonPublicField(dialog, GetType(FileDialog), "openSaveButton"), Button)
                        openSave.BeginInvoke(New Action(AddressOf openSave.PerformClick))
                        dialog = Nothing
                    End If
                End Sub
            clock.Start()
            action()
        End Using
        Return texts
    End Function

    ''' <summary>
    ''' Sets the USB-IO stand-in's boards and input pins for one test, with a fresh write log.
    ''' </summary>
    Friend Class UsbBoards
        Implements IDisposable

        Private ReadOnly _log As String = Path.GetTempFileName()
        Private ReadOnly _input As String = Path.GetTempFileName()

        Friend Sub New(ByVal boards As Integer, Optional ByVal pins As String = "00")
            SetBoards(boards)
            Environment.SetEnvironmentVariable("FENBEVIO_USBIO_LOG", _log)
            Environment.SetEnvironmentVariable("FENBEVIO_USBIO_INPUT", _input)
            SetPins(pins)
        End Sub

        ''' <summary>How many boards the stand-in finds from its next probe on.</summary>
        Friend Sub SetBoards(ByVal boards As Integer)
            Environment.SetEnvironmentVariable("FENBEVIO_USBIO_BOARDS", CStr(boards))
        End Sub

        ''' <summary>The two input pins, Sensor0 first, as "0" and "1" characters.</summary>
        Friend Sub SetPins(ByVal pins As String)
            File.WriteAllText(_input, pins)
        End Sub

        ''' <summary>Forgets the writes so far.</summary>
        Friend Sub ClearLog()
            File.WriteAllText(_log, "")
        End Sub

        ''' <summary>The writes so far as logged, each as "ms board port value".</summary>
        Friend Function LogLines() As String()
            Return File.ReadAllLines(_log)
        End Function

        ''' <summary>The writes so far, each as "board port value".</summary>
        Friend Function Writes() As List(Of String)
            Return New List(Of String)(Array.ConvertAll(LogLines(), Function(line) line.Substring(line.IndexOf(" "c) + 1)))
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

    ''' <summary>Lets queued window messages and timers run until the condition holds, or the time is up.</summary>
    Friend Sub WaitUntil(ByVal condition As Func(Of Boolean), Optional ByVal limitMilliseconds As Integer = 30000)
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Do Until condition() OrElse clock.ElapsedMilliseconds > limitMilliseconds
            Wait(20)
        Loop
    End Sub

End Module

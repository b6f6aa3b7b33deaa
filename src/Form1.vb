''' <summary>
''' Form1 is a test panel for a USB I/O device and robot arm, plus a few display controls. On load
''' it reports how many devices UsbEK.Instance sees. Buttons write UsbEK.UnitMoveType values (Left,
''' Teisi, Right) into the Gripper, Elbow, Base, Shoulder and Wrist properties. RobotArmMoveButton1
''' drives Base through press and release events. Button21 reads the two sensors, and Button3 and
''' Button22 call USBIO.uio_find and uio_free directly. Timer1 and intCount feed Counter1, and
''' cmdCount draws a CounterView straight onto the form surface.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Holds the sum of Timer1.Interval values since the last Button1 click; it is the only source
    ''' for Counter1.Second.
    ''' </summary>
    Private intCount As Integer = 0
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        My.Application.Log.WriteEntry("Form1_Load")
        ' An Info value of 0 is the only case where the device count is shown; any other value
        ' gives the not-connected message.
        If UsbEK.Instance.Info = 0 Then
            Label2.Text = "USB-IO機器は　" & UsbEK.Instance.Length & "台接続されています。"
        Else
            Label2.Text = "USB-IO機器が接続されていません。"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The count and the display are reset before the timer starts, so each run begins from
        ' zero.
        intCount = 0
        Counter1.Second = 0
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick adds the interval, not 1. For example, with Interval 100, five ticks give
        ' intCount 500, and that is what Counter1.Second receives.
        intCount = intCount + Timer1.Interval
        Counter1.Second = intCount
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Stopping the timer leaves intCount and Counter1 at their last values; only Button1
        ' clears them.
        Timer1.Enabled = False
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Label1.Text = "uio_find:" & USBIO.uio_find()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Label1.Text = "接続USB数:" & UsbEK.Instance.Length
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The NumericUpDown value is assigned directly to DevsNo, which selects the device number
        ' used by UsbEK.
        UsbEK.Instance.DevsNo = NumericUpDown1.Value
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        UsbEK.Instance.Gripper = UsbEK.UnitMoveType.Left
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        UsbEK.Instance.Gripper = UsbEK.UnitMoveType.Teisi
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Only the Gripper Right move is wrapped, so any exception from it is shown in a message
        ' box instead of escaping the handler.
        Try
            UsbEK.Instance.Gripper = UsbEK.UnitMoveType.Right

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        UsbEK.Instance.Elbow = UsbEK.UnitMoveType.Left
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        UsbEK.Instance.Elbow = UsbEK.UnitMoveType.Teisi
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        UsbEK.Instance.Elbow = UsbEK.UnitMoveType.Right
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        UsbEK.Instance.Base = UsbEK.UnitMoveType.Left
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        UsbEK.Instance.Base = UsbEK.UnitMoveType.Teisi
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        UsbEK.Instance.Base = UsbEK.UnitMoveType.Right
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        UsbEK.Instance.Shoulder = UsbEK.UnitMoveType.Right
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        UsbEK.Instance.Shoulder = UsbEK.UnitMoveType.Teisi
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        UsbEK.Instance.Shoulder = UsbEK.UnitMoveType.Left
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        UsbEK.Instance.Wrist = UsbEK.UnitMoveType.Left
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        UsbEK.Instance.Wrist = UsbEK.UnitMoveType.Teisi
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        UsbEK.Instance.Wrist = UsbEK.UnitMoveType.Right
    End Sub


    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click

        ' Both sensors are read once per click; the labels are not refreshed on their own.
        Label3.Text = "センサー０の状態:" & UsbEK.Instance.Sensor0

        Label4.Text = "センサー１の状態:" & UsbEK.Instance.Sensor1
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        ' The device resource is released directly through USBIO, bypassing UsbEK.
        USBIO.uio_free()
    End Sub
    Private Sub ImageButton1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub ImageButton1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub RobotArmMoveButton1_ClickEvent(ByVal sender As Object, ByVal e As RobotArmMoveButtonEventArgs) Handles RobotArmMoveButton1.ClickEvent
        Dim ptype As Integer

        Dim pstart As Boolean
        ' moveType is an Integer, which is compared below against UnitMoveType values.
        ptype = e.moveType
        pstart = e.moveStart


        ' A press with Left or Right starts Base moving that way, and a press with any other type
        ' changes nothing. Any release sets Base to Teisi whatever the type was.
        If pstart = True Then
            If ptype = UsbEK.UnitMoveType.Left Then
                UsbEK.Instance.Base = UsbEK.UnitMoveType.Left
            ElseIf ptype = UsbEK.UnitMoveType.Right Then
                UsbEK.Instance.Base = UsbEK.UnitMoveType.Right
            End If
        Else
            UsbEK.Instance.Base = UsbEK.UnitMoveType.Teisi

        End If

    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        ' Each click flips NoEnabled on cmdKakutei.
        cmdKakutei.NoEnabled = Not cmdKakutei.NoEnabled
    End Sub

    Private Sub cmdCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCount.Click
        Dim ci As CounterView
        Dim dx As Integer
        Dim g As Graphics
        Dim img As Image = My.Resources.RAP_ListItem_NumberOff

        ' The "/" operator divides as a floating-point value and the result is rounded into the
        ' Integer. For example, a 260-pixel-wide image gives dx = 20.
        dx = img.Width / 13

        Dim BasePoint As New Point(60, 350)

        ' Drawing goes directly onto the form's surface through a Graphics object, which is
        ' disposed at the end of this handler.
        g = Me.CreateGraphics()

        '画像を鉛筆で描く
        g.Clear(Me.BackColor)
        ' These two lines draw a red cross, 100 pixels each way, centred on BasePoint to mark the
        ' anchor used by setCount.
        g.DrawLine(Pens.Red, BasePoint.X, BasePoint.Y - 50, BasePoint.X, BasePoint.Y + 50)
        g.DrawLine(Pens.Red, BasePoint.X - 50, BasePoint.Y, BasePoint.X + 50, BasePoint.Y)


        ' The cell count is the cmbCountSu value plus the cmbCountIka value, plus one more when
        ' cmbCountIka is above zero. For example, 3 and 2 give 6 cells, and with dx 20 the red box
        ' is 120 pixels wide.
        Dim sutei As Integer = Convert.ToInt32(cmbCountSu.Value) + Convert.ToInt32(cmbCountIka.Value)

        If Convert.ToInt32(cmbCountIka.Value) > 0 Then
            sutei = sutei + 1
        End If

        Dim rect1 As Rectangle = New Rectangle(BasePoint.X, BasePoint.Y, dx * sutei, img.Height)
        g.DrawRectangle(Pens.Red, rect1)

        ci = New CounterView(My.Resources.RAP_ListItem_NumberOff, Convert.ToInt32(cmbCountIka.Value))
        ' A cmbHoukou value of 0 selects Right, 1 selects Center and 2 selects Left; any other
        ' value falls back to Right.
        Select Case cmbHoukou.Value
            Case 0
                ci.setCount(g, BasePoint, txtCount.Text, CounterView.CounterAlign.Right)
            Case 1
                ci.setCount(g, BasePoint, txtCount.Text, CounterView.CounterAlign.Center)
            Case 2
                ci.setCount(g, BasePoint, txtCount.Text, CounterView.CounterAlign.Left)
            Case Else
                ci.setCount(g, BasePoint, txtCount.Text, CounterView.CounterAlign.Right)
        End Select
        g.Dispose()
    End Sub
End Class

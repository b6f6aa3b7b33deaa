' Shows a choice screen drawn as one background picture, lights groups of choices as the mouse
' moves, and opens the next form on click. Load chooses the title and images by the language
' setting and fills fixed hit rectangles. Each mouse move updates one group's lit state in _inRec
' and repaints only that group by copying the matching region of the lit or unlit image. The two
' images must share size and layout. A click reads _inRec, not the click point, so it acts on the
' group lit by the last move.
Imports System.Drawing
Imports System.Windows.Forms

Public Class RobotSelect

#Region "定数定義"
    '*************************************************************************
    '#【宣言】定数定義
    '*************************************************************************
#End Region

#Region "範囲(Enum)定義"
    '*************************************************************************
    '#【宣言】ボタン情報の種別
    '*************************************************************************
    Private Enum _ButtonInfoType
        NON = 0       '0：NON
        MouseEnter    '1：マウスのカーソルがコントロールのクライアントに入る
        MouseLeave    '2：マウスのカーソルがコントロールのクライアントから離れる
        Click         '3：マウスでクリック
    End Enum

    '*************************************************************************
    '#【宣言】ボタンの名前
    '*************************************************************************
    Private Enum _ButtonNameType
        ROBOT_C1           '0：   ロボット選択　シミュレーション　中々難しい
        ROBOT_C2           '1：   ロボット選択　実機　簡単だよ
        ROBOT_V1           '2：   ロボットビユー選択　後で実際の機体に対して繰り返し強化学習できます
        ROBOT_V2           '3：   ロボットビユー選択　後でPC上で繰り返し強化学習できます
        PMOT_C1            '4：   目的　壁の向こうにある的を撃とう（PMOT_FORM_01)
        PMOT_C2            '5：   目的　横に移動する的を撃とう（PMOT_FORM_02)
        PMOT_V1            '6：   PMビュー選択　もっと角度・強さを変えながら撃ってみよう
        PMOT_V2            '7：   OTビュー選択　遠くの的を撃ってみよう！！
        BACK               '8：   前の画面に戻る
        QUIT               '9：   終了
    End Enum

    '*************************************************************************
    '#【宣言】ボタンEnumの名前
    '*************************************************************************
    Private Enum _ButtonNameViewType
        ''' <summary>
        ''' Values are used directly as the _inRec index, so they must stay within 0 to 3.
        ''' </summary>
        ROBOT              '0：   ロボット選択
        PMOT               '1：   目的選択
        BACK               '2：   前の画面に戻る
        QUIT               '3：   終了
    End Enum

    '*************************************************************************
    '#【宣言】ボタンの表示状態（点灯OFF・点灯ON）
    '*************************************************************************
    Private Enum _ButtonViewType
        ''' <summary>
        ''' Values double as indexes into _img: Image_Off 0 selects the unlit picture and Image_On 1
        ''' the lit one, so the Draw methods index _img by a group's state directly.
        ''' </summary>
        Image_Off          '0：   点灯しないイメージ
        Image_On           '1：   点灯するイメージ
    End Enum
#End Region

#Region "変数定義"
    '*************************************************************************
    '#【宣言】変数定義
    '*************************************************************************
    Private _img(1) As Drawing.Image                   'イメージ
    Private _imgItem(9) As _ButtonInfoType             'ボタンのイメージの取得
    Private _imgRec(9) As Drawing.Rectangle            'ボタンの座標
    Private _imgViewF(3) As _ButtonViewType            'ボタンの表示状態（点灯OFF・点灯ON）
    Private _g As Drawing.Graphics                     '描画領域を定義する
    ''' <summary>
    ''' Six cells in two rows of three; the cursor inside any one of them lights the whole robot
    ''' group.
    ''' </summary>
    Private _recRA(5) As Drawing.Rectangle             'Robot座標FORM_01(ＣＤＥＦＧＨ)
    ''' <summary>
    ''' Drawn with the robot group but never hit-tested, so the cursor over only a view strip lights
    ''' nothing.
    ''' </summary>
    Private _recRAV(1) As Drawing.Rectangle            'Robotビュー座標FORM_01(V1V2)
    Private _recPM(2) As Drawing.Rectangle             'PMは座標FORM_01(ＣＤＥ)
    ''' <summary>
    ''' Drawn with the PMOT group but, like _recRAV, never hit-tested.
    ''' </summary>
    Private _recPMV(1) As Drawing.Rectangle            'PMビュー座標FORM_01(‐v1v2)
    Private _recBack As Drawing.Rectangle              '戻るボタン情報の座標
    Private _recQuit As Drawing.Rectangle              '閉じるボタン情報の座標
    ''' <summary>
    ''' One lit state per group, indexed by _ButtonNameViewType; all start as Image_Off, the array
    ''' default 0, and PictureBox1_Click reads nothing else.
    ''' </summary>
    Private _inRec(3) As _ButtonViewType               '点灯状態
    Private _log As String                             '画面遷移ログ
#End Region

    ''' <summary>
    ''' InitializeComponent must run before Load fires, because Load sets PictureBox1 and cmdHelp.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf RobotSelect_Load
    End Sub

    ''' <summary>
    ''' Sets the language's title and images, and the hit rectangles of the choices.
    ''' </summary>
    Private Sub RobotSelect_Load(ByVal sender As Object, ByVal e As EventArgs)
        My.Application.Log.WriteEntry("RobotSelect_Load", TraceEventType.Start)
        Try
            ' When True, the US resources are used, including the three help-button images;
            ' otherwise cmdHelp keeps the images it already has.
            If My.Settings.MV_LanguageType Then
                Me.Text = My.Resources.WinTitelRobotSelectUS
                _img(_ButtonViewType.Image_Off) = My.Resources.RS_BacImageOffUS
                _img(_ButtonViewType.Image_On) = My.Resources.RS_BacImageOnUS
                cmdHelp.OffImage = My.Resources.Help_B_OffUS
                cmdHelp.OnImage = My.Resources.Help_B_OnUS
                cmdHelp.NoEnabledImage = My.Resources.Help_B_NotUS
            Else
                Me.Text = My.Resources.WinTitelRobotSelect
                _img(_ButtonViewType.Image_Off) = My.Resources.RS_BacImageOff
                _img(_ButtonViewType.Image_On) = My.Resources.RS_BacImageOn
            End If
            ' The unlit image is the resting background; the lit image is only copied region by
            ' region over it by the Draw methods.
            PictureBox1.BackgroundImage = _img(_ButtonViewType.Image_Off)
            ' The client area takes the image size, so the form fits the picture.
            Me.ClientSize = _img(_ButtonViewType.Image_Off).Size

            ' The choices in the picture's 776 x 468 pixels: the robot arm on the left, PMOT on the
            ' right, each with its view strip below, then BACK and QUIT at the bottom.
            For i As Integer = 0 To _recRA.Length - 1
                ' i Mod 3 picks the column and i \ 3 the row: i = 4 gives column 1, row 1, so
                ' Rectangle(150, 200, 110, 140).
                _recRA(i) = New Rectangle(40 + (i Mod 3) * 110, 60 + (i \ 3) * 140, 110, 140)
            Next
            For i As Integer = 0 To _recPM.Length - 1
                ' Three single-row cells 280 high, from y 60 to 340; i = 2 starts at x 626 and
                ' ends at 736.
                _recPM(i) = New Rectangle(406 + i * 110, 60, 110, 280)
            Next
            For i As Integer = 0 To 1
                ' Each pass places the i-th strip of both groups: i = 1 gives x 205 to 370 for the
                ' robot strip and x 571 to 736 for the PMOT strip, both at y 340 to 370.
                _recRAV(i) = New Rectangle(40 + i * 165, 340, 165, 30)
                _recPMV(i) = New Rectangle(406 + i * 165, 340, 165, 30)
            Next
            ' Back spans x 40 to 240 and Quit x 536 to 736, both y 395 to 445, below the view
            ' strips.
            _recBack = New Rectangle(40, 395, 200, 50)
            _recQuit = New Rectangle(536, 395, 200, 50)
            My.Application.Log.WriteEntry("RobotSelect_Load", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":RobotSelect_Load")
            ' After logging under the method name, the exception is thrown again to the caller;
            ' each method below does the same.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Groups are checked in the order robot, PMOT, back, then quit. The handler returns after the first
    ''' group whose state changed, so at most one group is redrawn per move event, and a later group
    ''' catches up on the next move.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        My.Application.Log.WriteEntry("PictureBox1_MouseMove", TraceEventType.Start)
        Try
            Dim wHover As _ButtonViewType
            wHover = _ButtonViewType.Image_Off
            ' The loop stops at the first cell that contains the point; one hit is enough to light
            ' the group.
            For i As Integer = 0 To _recRA.Length - 1
                If _recRA(i).Contains(e.Location) Then
                    wHover = _ButtonViewType.Image_On
                    Exit For
                End If
            Next
            ' A redraw happens only on a change, so further moves inside the robot cells draw
            ' nothing. For example, (160, 250) lies in _recRA(4), x 150 to 260 and y 200 to 340,
            ' so the state turns On.
            If _inRec(_ButtonNameViewType.ROBOT) <> wHover Then
                _inRec(_ButtonNameViewType.ROBOT) = wHover
                DrawRobot()
                Exit Sub
            End If
            ' wHover is reset because it is reused for each group's test.
            wHover = _ButtonViewType.Image_Off
            For i As Integer = 0 To _recPM.Length - 1
                If _recPM(i).Contains(e.Location) Then
                    wHover = _ButtonViewType.Image_On
                    Exit For
                End If
            Next
            If _inRec(_ButtonNameViewType.PMOT) <> wHover Then
                _inRec(_ButtonNameViewType.PMOT) = wHover
                DrawPMOT()
                Exit Sub
            End If
            '戻る
            wHover = _ButtonViewType.Image_Off
            ' Rectangle.Contains excludes the right and bottom edges, so (240, 420) is outside
            ' _recBack.
            If _recBack.Contains(e.Location) Then
                wHover = _ButtonViewType.Image_On
            End If
            If _inRec(_ButtonNameViewType.BACK) <> wHover Then
                _inRec(_ButtonNameViewType.BACK) = wHover
                DrawBack()
                Exit Sub
            End If
            '閉じる
            wHover = _ButtonViewType.Image_Off
            If _recQuit.Contains(e.Location) Then
                wHover = _ButtonViewType.Image_On
            End If
            If _inRec(_ButtonNameViewType.QUIT) <> wHover Then
                _inRec(_ButtonNameViewType.QUIT) = wHover
                DrawQuit()
                Exit Sub
            End If
            My.Application.Log.WriteEntry("PictureBox1_MouseMove", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":PictureBox1_MouseMove")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Repaints every robot cell and view strip from the image chosen by the group's state. Source
    ''' and target rectangles are equal, so each region lands where it sits in the picture.
    ''' </summary>
    Private Sub DrawRobot()
        My.Application.Log.WriteEntry("DrawRobot", TraceEventType.Start)
        Try
            Dim g As Graphics
            ' CreateGraphics draws directly on the control, and the drawing is not kept; a later
            ' repaint of PictureBox1 shows its BackgroundImage again.
            g = Me.PictureBox1.CreateGraphics
            For i As Integer = 0 To _recRA.Length - 1
                g.DrawImage(_img(_inRec(_ButtonNameViewType.ROBOT)), _recRA(i), _recRA(i), GraphicsUnit.Pixel)
            Next
            For i As Integer = 0 To _recRAV.Length - 1
                g.DrawImage(_img(_inRec(_ButtonNameViewType.ROBOT)), _recRAV(i), _recRAV(i), GraphicsUnit.Pixel)
            Next
            ' The Graphics comes from CreateGraphics, so this method owns it and releases it.
            g.Dispose()
            My.Application.Log.WriteEntry("DrawRobot", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawRobot")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Same as DrawRobot, for the three PMOT cells and the two PMOT view strips.
    ''' </summary>
    Private Sub DrawPMOT()
        My.Application.Log.WriteEntry("DrawPMOT", TraceEventType.Start)
        Try
            Dim g As Graphics
            g = Me.PictureBox1.CreateGraphics
            For i As Integer = 0 To _recPM.Length - 1
                g.DrawImage(_img(_inRec(_ButtonNameViewType.PMOT)), _recPM(i), _recPM(i), GraphicsUnit.Pixel)
            Next
            For i As Integer = 0 To _recPMV.Length - 1
                g.DrawImage(_img(_inRec(_ButtonNameViewType.PMOT)), _recPMV(i), _recPMV(i), GraphicsUnit.Pixel)
            Next
            g.Dispose()
            My.Application.Log.WriteEntry("DrawPMOT", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawPMOT")
            Throw ex
        End Try
    End Sub
    
    ''' <summary>
    ''' Copies the single Back region from the image matching its state.
    ''' </summary>
    Private Sub DrawBack()
        My.Application.Log.WriteEntry("DrawBack", TraceEventType.Start)
        Try
            Dim g As Graphics
            g = Me.PictureBox1.CreateGraphics
            g.DrawImage(_img(_inRec(_ButtonNameViewType.BACK)), _recBack, _recBack, GraphicsUnit.Pixel)
            g.Dispose()
            My.Application.Log.WriteEntry("DrawBack", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawBack")
            Throw ex
        End Try
    End Sub
    
    ''' <summary>
    ''' Copies the single Quit region from the image matching its state.
    ''' </summary>
    Private Sub DrawQuit()
        My.Application.Log.WriteEntry("DrawQuit", TraceEventType.Start)
        Try
            Dim g As Graphics
            g = Me.PictureBox1.CreateGraphics
            g.DrawImage(_img(_inRec(_ButtonNameViewType.QUIT)), _recQuit, _recQuit, GraphicsUnit.Pixel)
            g.Dispose()
            My.Application.Log.WriteEntry("DrawQuit", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawQuit")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Acts on the stored lit states rather than on the click position; with no group lit, a click
    ''' does nothing.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        My.Application.Log.WriteEntry("DrawQuit", TraceEventType.Start)
        Try
            For i As Integer = 0 To _inRec.Length - 1
                If _inRec(i) = _ButtonViewType.Image_On Then
                    Select Case i
                        Case _ButtonNameViewType.ROBOT
                            ' A new ModeSelect is created on each click and kept in AppConfig
                            ' before this form closes.
                            AppConfig.Instance().FrmModeSelect = New ModeSelect()
                            AppConfig.Instance().FrmModeSelect.Show()
                            Me.Close()
                        Case _ButtonNameViewType.PMOT
                            AppConfig.Instance().FrmPmotSelect = New PmotSelect()
                            AppConfig.Instance().FrmPmotSelect.Show()
                            Me.Close()
                        Case _ButtonNameViewType.BACK
                            ' My.Forms.LanguageSelect returns the default instance, so this form
                            ' is reused, not rebuilt.
                            AppConfig.Instance().FrmLanguageSelect = My.Forms.LanguageSelect
                            AppConfig.Instance().FrmLanguageSelect.Show()
                            Me.Close()
                        Case _ButtonNameViewType.QUIT
                            ' Application.Exit closes every open form of the application.
                            Application.Exit()
                    End Select
                End If
            Next
            My.Application.Log.WriteEntry("DrawQuit", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawQuit")
            Throw ex
        End Try
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        Dim Call_file As String
        Call_file = "file://" & Application.StartupPath & _
        TextUtil.GetMesJP_US(My.Resources.FileHelp, My.Resources.FileHelpUS)
        ' Help.ShowHelp opens the built location with cmdHelp as its parent control.
        Help.ShowHelp(Me.cmdHelp, Call_file)
    End Sub

End Class

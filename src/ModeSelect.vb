' A mode selection window where the user picks a choice by pointing at areas of a single
' background picture. On load it chooses an off picture and an on picture by the language setting,
' sizes the picture box and the window to the off picture, and sets the hit rectangles. Each mouse
' move over the picture box records in _inRec which areas are lit and redraws an area whose state
' changed by copying that rectangle from the on or off picture. A click reads _inRec to decide
' which form to open or whether to exit, so it acts on whatever state the last mouse move left.
' The help button opens a help file under the startup folder.
Partial Public Class ModeSelect

    ''' <summary> ボタン状態</summary>
    Private Enum _ButtonInfoType
        NON
        MouseEnter
        MouseLeave
        Click
    End Enum

    ''' <summary>ボタン名称</summary>
    Private Enum _ButtonNameType
        LEFT_C1
        LEFT_V1
        RIGHT_C1
        RIGHT_V1
        BACK
        QUIT
    End Enum
    ''' <summary>ボタン名称 変換前</summary>
    Private Enum _ButtonNameViewType
        ''' <summary>
        ''' Values 0 to 3 are used as indexes into _inRec, which has exactly four elements, one per
        ''' hover area.
        ''' </summary>
        LEFT
        RIGHT
        BACK
        QUIT
    End Enum
    ''' <summary>
    ''' イメージ種類
    ''' </summary>
    Private Enum _ButtonViewType
        ''' <summary>
        ''' Image_Off is 0 and Image_On is 1, matching the two slots of _img, so a stored view state
        ''' can index _img directly.
        ''' </summary>
        Image_Off
        Image_On
    End Enum


    ''' <summary>
    ''' ボタンのイメージ
    ''' </summary>
    Private _img(1) As Image
    ''' <summary>
    ''' ボタンの情報
    ''' </summary>
    Private _imgItem(5) As _ButtonInfoType
    ''' <summary>
    ''' 座標情報
    ''' </summary>
    Private _imgRec(5) As Rectangle
    ''' <summary>
    ''' 変換後画像状態 ImagRectangleType
    ''' </summary>
    Private _imgViewF(3) As _ButtonViewType


    ''' <summary>
    ''' 画像表示用
    ''' </summary>
    Private _g As System.Drawing.Graphics

    ''' <summary>
    ''' 要素数１を用意
    ''' </summary>
    Private _recLC(0) As Rectangle
    ''' <summary>
    ''' Each area's rectangles are kept in arrays, and the hit test and draw loops walk every
    ''' element, so an area can cover more than one rectangle.
    ''' </summary>
    Private _recLV(0) As Rectangle
    Private _recRC(0) As Rectangle
    Private _recRV(0) As Rectangle
    Private _recBack As Rectangle
    Private _recQuit As Rectangle

    ''' <summary>
    ''' Lit state per area, indexed by _ButtonNameViewType; every entry starts as Image_Off, the
    ''' enum's zero value, until a mouse move changes it.
    ''' </summary>
    Private _inRec(3) As _ButtonViewType

    Private _log As String

    Public Sub New()
        InitializeComponent()
        ' The load handler is attached here instead of with a Handles clause, so ModeSelect_Load
        ' runs on the form's Load event.
        AddHandler Load, AddressOf ModeSelect_Load
    End Sub

    ''' <summary>
    ''' Sets the language's title and images, and the hit rectangles of the choices.
    ''' </summary>
    Private Sub ModeSelect_Load(ByVal sender As Object, ByVal e As EventArgs)
        My.Application.Log.WriteEntry("ModeSelect_Load", TraceEventType.Start)
        Try
            ' A true setting selects the US resources; the help button images are assigned only in
            ' this branch.
            If My.Settings.MV_LanguageType Then
                Me.Text = My.Resources.WinTitel_RA_SelectUS
                _img(_ButtonViewType.Image_Off) = My.Resources.MS_BacImageOffUS
                _img(_ButtonViewType.Image_On) = My.Resources.MS_BacImageOnUS
                cmdHelp.OffImage = My.Resources.Help_B_OffUS
                cmdHelp.OnImage = My.Resources.Help_B_OnUS
                cmdHelp.NoEnabledImage = My.Resources.Help_B_NotUS
            Else
                Me.Text = My.Resources.WinTitel_RA_Select
                _img(_ButtonViewType.Image_Off) = My.Resources.MS_BacImageOff
                _img(_ButtonViewType.Image_On) = My.Resources.MS_BacImageOn
            End If
            ' The off picture stays as the background, and lit areas are painted over it from the
            ' on picture.
            PictureBox1.BackgroundImage = _img(_ButtonViewType.Image_Off)
            ' Window client size equals the picture size, so the fixed pixel rectangles below line
            ' up with the picture.
            PictureBox1.Size = _img(_ButtonViewType.Image_Off).Size
            Me.ClientSize = PictureBox1.Size

            ' The choices in the picture's 776 x 468 pixels: LEFT and RIGHT, each with its view
            ' strip below, then BACK and QUIT at the bottom.
            _recLC(0) = New Rectangle(40, 60, 330, 280)
            ' The strip starts at y 340, which is 60 + 280, right under the choice area; it is
            ' never hit-tested itself and lights with the LEFT choice.
            _recLV(0) = New Rectangle(40, 340, 330, 30)
            ' 406 is 40 + 330 + a 36 pixel gap, and 406 + 330 = 736 leaves the same 40 pixel
            ' margin as on the left.
            _recRC(0) = New Rectangle(406, 60, 330, 280)
            _recRV(0) = New Rectangle(406, 340, 330, 30)
            _recBack = New Rectangle(40, 395, 200, 50)
            ' 536 + 200 = 736, so QUIT's right edge lines up with the RIGHT area.
            _recQuit = New Rectangle(536, 395, 200, 50)
            My.Application.Log.WriteEntry("ModeSelect_Load", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ModeSelect_Load")
            ' The exception is logged and then rethrown to the caller.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' マウスポインターがコントロールに入ったとき発生する
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        My.Application.Log.WriteEntry("PictureBox1_MouseMove", TraceEventType.Start)
        Dim wButtonImage As _ButtonViewType
        Try
            'LEFT C
            wButtonImage = _ButtonViewType.Image_Off

            ' The pointer counts as inside if any rectangle of the area contains it; otherwise the
            ' state stays Image_Off.
            For i As Integer = 0 To _recLC.Length - 1
                If _recLC(i).Contains(e.Location) Then
                    wButtonImage = _ButtonViewType.Image_On
                    Exit For
                End If
            Next

            ' At most one area is redrawn per move event: on a change the method exits without
            ' checking the others. Moving from RIGHT into LEFT lights LEFT first, and RIGHT is
            ' switched off on the next move event, when LEFT no longer differs.
            If _inRec(_ButtonNameViewType.LEFT) <> wButtonImage Then
                _inRec(_ButtonNameViewType.LEFT) = wButtonImage
                Me.DrawLeft()
                Exit Sub
            Else
                'RIGHT C
                wButtonImage = _ButtonViewType.Image_Off

                For i As Integer = 0 To _recRC.Length - 1
                    If _recRC(i).Contains(e.Location) Then
                        wButtonImage = _ButtonViewType.Image_On
                        Exit For
                    End If
                Next

                If _inRec(_ButtonNameViewType.RIGHT) <> wButtonImage Then
                    _inRec(_ButtonNameViewType.RIGHT) = wButtonImage
                    Me.DrawRight()
                    Exit Sub

                Else
                    'BACK
                    wButtonImage = _ButtonViewType.Image_Off

                    If _recBack.Contains(e.Location) Then
                        wButtonImage = _ButtonViewType.Image_On
                    End If

                    ' BACK is checked only when neither LEFT nor RIGHT changed on this event.
                    If _inRec(_ButtonNameViewType.BACK) <> wButtonImage Then
                        _inRec(_ButtonNameViewType.BACK) = wButtonImage
                        Me.DrawBack()
                        Exit Sub

                    Else
                        'QUIT
                        wButtonImage = _ButtonViewType.Image_Off

                        If _recQuit.Contains(e.Location) Then
                            wButtonImage = _ButtonViewType.Image_On
                        End If

                        ' When no area changed, nothing is drawn.
                        If _inRec(_ButtonNameViewType.QUIT) <> wButtonImage Then
                            _inRec(_ButtonNameViewType.QUIT) = wButtonImage
                            Me.DrawQuit()
                            Exit Sub
                        End If

                    End If
                End If

            End If

            ' The stop entry is reached only when no area changed, since every redraw branch exits
            ' early.
            My.Application.Log.WriteEntry("PictureBox1_MouseMove", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":PictureBox1_MouseMove")
            Throw ex
        End Try
    End Sub

    Private Sub DrawLeft()
        My.Application.Log.WriteEntry("DrawLeft", TraceEventType.Start)
        Dim g As Graphics
        Try
            ' Drawing goes directly onto the picture box surface through a new Graphics object,
            ' which is disposed after drawing.
            g = PictureBox1.CreateGraphics()

            For i As Integer = 0 To _recLC.Length - 1
                ' The same rectangle is used as source and destination in pixels, so that part of
                ' the chosen picture lands at the same place; the on and off pictures must share
                ' one layout.
                g.DrawImage(_img(_inRec(_ButtonNameViewType.LEFT)) _
                            , _recLC(i) _
                            , _recLC(i) _
                            , System.Drawing.GraphicsUnit.Pixel _
                            )
            Next
            ' The view strip is drawn with the LEFT choice's state.
            For i As Integer = 0 To _recLV.Length - 1
                g.DrawImage(_img(_inRec(_ButtonNameViewType.LEFT)) _
                            , _recLV(i) _
                            , _recLV(i) _
                            , System.Drawing.GraphicsUnit.Pixel _
                            )
            Next
            g.Dispose()
            My.Application.Log.WriteEntry("DrawLeft", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawLeft")
            Throw ex
        End Try
    End Sub

    Private Sub DrawRight()
        My.Application.Log.WriteEntry("DrawRight", TraceEventType.Start)
        Dim g As Graphics
        Try
            g = PictureBox1.CreateGraphics()

            ' Same copy as DrawLeft, for the RIGHT choice and its view strip.
            For i As Integer = 0 To _recRC.Length - 1
                g.DrawImage(_img(_inRec(_ButtonNameViewType.RIGHT)) _
                            , _recRC(i) _
                            , _recRC(i) _
                            , System.Drawing.GraphicsUnit.Pixel _
                            )
            Next
            For i As Integer = 0 To _recRV.Length - 1
                g.DrawImage(_img(_inRec(_ButtonNameViewType.RIGHT)) _
                            , _recRV(i) _
                            , _recRV(i) _
                            , System.Drawing.GraphicsUnit.Pixel _
                            )
            Next

            g.Dispose()
            My.Application.Log.WriteEntry("DrawRight", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawRight")
            Throw ex
        End Try
    End Sub

    Private Sub DrawBack()
        My.Application.Log.WriteEntry("DrawBack", TraceEventType.Start)
        Try
            Dim g As Graphics
            g = PictureBox1.CreateGraphics()

            ' Copies the BACK rectangle from the picture chosen by BACK's stored state.
            g.DrawImage(_img((_inRec(_ButtonNameViewType.BACK))) _
                        , _recBack _
                        , _recBack _
                        , System.Drawing.GraphicsUnit.Pixel _
                        )

            g.Dispose()
            My.Application.Log.WriteEntry("DrawBack", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawBack")
            Throw ex
        End Try
    End Sub

    Private Sub DrawQuit()
        My.Application.Log.WriteEntry("DrawQuit", TraceEventType.Start)
        Try
            Dim g As Graphics
            g = PictureBox1.CreateGraphics()
            ' Copies the QUIT rectangle from the picture chosen by QUIT's stored state.
            g.DrawImage(_img(_inRec(_ButtonNameViewType.QUIT)) _
                        , _recQuit _
                        , _recQuit _
                        , System.Drawing.GraphicsUnit.Pixel _
                        )
            g.Dispose()
            My.Application.Log.WriteEntry("DrawQuit", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawQuit")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' マウスポインターが在る状態でボタンを押したとき発生します。
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        My.Application.Log.WriteEntry("DrawQuit", TraceEventType.Start)
        Try
            ' The click carries no coordinates, so the lit entries in _inRec stand for the area
            ' under the pointer.
            For i As Integer = 0 To _inRec.Length - 1
                If _inRec(i) = _ButtonViewType.Image_On Then
                    Select Case i
                        Case _ButtonNameViewType.LEFT
                            ' The new form is stored in AppConfig.Instance and shown before this
                            ' window is closed.
                            AppConfig.Instance.FrmRobotArmKeyDirect = New RobotArmKeyDirect()
                            AppConfig.Instance.FrmRobotArmKeyDirect.Show()
                            Me.Close()

                        Case _ButtonNameViewType.RIGHT
                            AppConfig.Instance.FrmRobotArmProgram = New RobotArmProgram()
                            AppConfig.Instance.FrmRobotArmProgram.Show()
                            Me.Close()

                        Case _ButtonNameViewType.BACK
                            ' BACK opens a new RobotSelect form the same way and closes this one.
                            AppConfig.Instance.FrmRobotSelect = New RobotSelect()
                            AppConfig.Instance.FrmRobotSelect.Show()
                            Me.Close()

                        Case _ButtonNameViewType.QUIT
                            ' Application.Exit closes all of the application's windows.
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

    Private Sub ModeSelect_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove


    End Sub

    ''' <summary>
    ''' ヘルプクリック
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' A file URL is built from the startup folder and the help file name that
        ' TextUtil.GetMesJP_US returns from the two help file resources.
        Dim wHelpURL As String = "file://" & System.Windows.Forms.Application.StartupPath & _
            TextUtil.GetMesJP_US(My.Resources.FileHelp, My.Resources.FileHelpUS)
        ' The help is shown with the help button as its parent control.
        Help.ShowHelp(Me.cmdHelp, wHelpURL)
    End Sub


End Class

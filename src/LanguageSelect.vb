''' <summary>
''' Shows a language picker drawn on the form's background image, with two panels acting as hot
''' spots for Japanese and US. Load sizes the window to the image, places the panels and records
''' their bounds. Mouse enter and leave on a panel store a hover state and call Refresh, whose Paint
''' pass lets DrawImage copy the matching region of the off or on image into each panel's rectangle.
''' A click saves the choice in My.Settings.MV_LanguageType, opens a new RobotSelect form through
''' AppConfig and closes this one.
''' </summary>
Public Class LanguageSelect


#Region "定義"
#Region "列挙体"
    ''' <summary>
    ''' Hover state per panel. NON is the state after Load; DrawImage maps NON and MouseLeave to the
    ''' off image and MouseEnter and Click to the on image.
    ''' </summary>
    Private Enum _ButtonInfoType
        NON
        MouseEnter
        MouseLeave
        Click
    End Enum

    Private Enum _ButtonNameType
        JP
        US
    End Enum
#End Region

#Region "変数"
    ''' <summary>
    ''' The bound _ButtonNameType.US is 1, so each array has two slots, 0 for JP and 1 for US; _img
    ''' is instead indexed by image id, 0 off and 1 on.
    ''' </summary>
    Private _img(_ButtonNameType.US) As Image
    Private _imgItem(_ButtonNameType.US) As _ButtonInfoType
    Private _imgRec(_ButtonNameType.US) As Rectangle

    Private _log As String
#End Region
#End Region

#Region "FORMイベント"
    Private Sub LanguageSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        My.Application.Log.WriteEntry("LanguageSelect_Load", TraceEventType.Start)
        Try
            ' GetWinSize adds caption and frame sizes so the client area matches the background
            ' image, which keeps the fixed panel coordinates below on the picture.
            Me.Size = WindowsUtil.GetWinSize(Me.BackgroundImage.Size)

            ' Coordinates are client pixels on the background image; _imgRec copies these bounds,
            ' so changing them moves both the click area and the redrawn highlight.
            PnlJP.Location = New Point(225, 273)
            PnlJP.Size = New Drawing.Size(158, 55)
            PnlUS.Location = New Point(392, 273)
            PnlUS.Size = New Drawing.Size(158, 55)

            ' Both images are drawn with the source rectangle equal to the destination, so each
            ' must share the background's layout for the cropped region to line up.
            _img(0) = My.Resources.LS_BacImageOff
            _img(1) = My.Resources.LS_BacImageOn
            _imgItem(_ButtonNameType.JP) = _ButtonInfoType.NON
            _imgItem(_ButtonNameType.US) = _ButtonInfoType.NON
            ' Must follow the panel placement, because Bounds is read once here and the rectangles
            ' are not updated afterwards.
            _imgRec(_ButtonNameType.JP) = PnlJP.Bounds
            _imgRec(_ButtonNameType.US) = PnlUS.Bounds


            Me.Text = My.Resources.WinTitelLanguage

            ' Only when Info is 0 does the form walk every device, selecting each with DevsNo and
            ' then setting its Gripper to Teisi, before any language is chosen.
            If (UsbEK.Instance.Info = 0) Then
                Dim devCount As Integer = UsbEK.Instance.Length()
                For i As Integer = 0 To devCount - 1
                    UsbEK.Instance.DevsNo = i
                    UsbEK.Instance.Gripper = UsbEK.UnitMoveType.Teisi
                Next
            End If
            My.Application.Log.WriteEntry("LanguageSelect_Load", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":LanguageSelect_Load")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Both panels share this handler and the sender's Name picks the slot, so a renamed panel
    ''' would no longer change any state.
    ''' </summary>
    Private Sub PnlBasic_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlJP.MouseEnter, PnlUS.MouseEnter
        My.Application.Log.WriteEntry("PnlJP_US_MouseEnter", TraceEventType.Start)
        Try
            Dim item As Panel = CType(sender, Panel)
            Select Case item.Name
                Case "PnlJP"
                    _imgItem(_ButtonNameType.JP) = _ButtonInfoType.MouseEnter
                Case "PnlUS"
                    _imgItem(_ButtonNameType.US) = _ButtonInfoType.MouseEnter
            End Select
            ' Refresh repaints at once, so the Paint handler redraws both panel regions from the
            ' state just set.
            Refresh()
            My.Application.Log.WriteEntry("PnlJP_US_MouseEnter", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":PnlJP_US_MouseEnter")
            Throw ex
        End Try
    End Sub

    Private Sub PnlBasic_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlJP.MouseLeave, PnlUS.MouseLeave
        My.Application.Log.WriteEntry("PnlBasic_MouseLeave", TraceEventType.Start)
        Try
            Dim item As Panel = CType(sender, Panel)
            Select Case item.Name
                Case "PnlJP"
                    _imgItem(_ButtonNameType.JP) = _ButtonInfoType.MouseLeave
                Case "PnlUS"
                    _imgItem(_ButtonNameType.US) = _ButtonInfoType.MouseLeave
            End Select
            Refresh()
            My.Application.Log.WriteEntry("PnlBasic_MouseLeave", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":PnlBasic_MouseLeave")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' PnlJP stores False and PnlUS stores True; any other sender leaves the setting unchanged but
    ''' still opens RobotSelect.
    ''' </summary>
    Private Sub PnlBasic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PnlJP.Click, PnlUS.Click
        My.Application.Log.WriteEntry("PnlBasic_Click", TraceEventType.Start)
        Try
            Dim item As Panel = CType(sender, Panel)
            Select Case item.Name
                Case "PnlJP"
                    My.Settings.MV_LanguageType = False
                Case "PnlUS"
                    My.Settings.MV_LanguageType = True
            End Select
            ' Show runs before Close, so the RobotSelect window is already open when this form
            ' closes.
            AppConfig.Instance.FrmRobotSelect = New RobotSelect
            AppConfig.Instance.FrmRobotSelect.Show()
            Me.Close()
            My.Application.Log.WriteEntry("PnlBasic_Click", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":PnlBasic_Click")
            Throw ex
        End Try
    End Sub


    Private Sub ChangeBacImage(ByVal id As Integer, ByVal rec As Rectangle)
        My.Application.Log.WriteEntry("ChangeBacImage", TraceEventType.Start)
        Try
            Dim g As Graphics = CreateGraphics()
            g.DrawImage(_img(id), rec, rec, GraphicsUnit.Pixel)
            g.DrawRectangle(Pens.Red, rec)
            g.DrawRectangle(Pens.Red, New Rectangle(0, 0, 100, 100))
            My.Application.Log.WriteEntry("ChangeBacImage", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":ChangeBacImage")
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Drawing from e.Graphics on every paint keeps the hover state visible after the window is
    ''' covered and restored.
    ''' </summary>
    Private Sub LanguageSelect_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        DrawImage(e.Graphics)
    End Sub

    Private Sub DrawImage(ByVal g As Graphics)
        My.Application.Log.WriteEntry("DrawImage", TraceEventType.Start)
        Try
            Dim id As Integer = 0
            ' Example: after the mouse enters PnlJP its state is MouseEnter, id becomes 1 and the
            ' JP rectangle is copied from LS_BacImageOn; after leaving, id is 0 and the off image
            ' returns.
            Select Case _imgItem(_ButtonNameType.JP)
                Case _ButtonInfoType.NON
                    id = 0
                Case _ButtonInfoType.MouseEnter
                    id = 1
                Case _ButtonInfoType.MouseLeave
                    id = 0
                Case _ButtonInfoType.Click
                    id = 1
            End Select
            g.DrawImage(_img(id), _imgRec(_ButtonNameType.JP), _imgRec(_ButtonNameType.JP), GraphicsUnit.Pixel)

            Select Case _imgItem(_ButtonNameType.US)
                Case _ButtonInfoType.NON
                    id = 0
                Case _ButtonInfoType.MouseEnter
                    id = 1
                Case _ButtonInfoType.MouseLeave
                    id = 0
                Case _ButtonInfoType.Click
                    id = 1
            End Select
            g.DrawImage(_img(id), _imgRec(_ButtonNameType.US), _imgRec(_ButtonNameType.US), GraphicsUnit.Pixel)
            My.Application.Log.WriteEntry("DrawImage", TraceEventType.Stop)
        Catch ex As Exception
            My.Application.Log.WriteException(ex, TraceEventType.Error, ":DrawImage")
            Throw ex
        End Try
    End Sub

    Private Sub LanguageSelect_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

    End Sub

    Private Sub LanguageSelect_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize

    End Sub
#End Region


End Class

''' <summary>
''' ロボットアームの移動ボタンのイベントデータ
''' </summary>
Public Class RobotArmMoveButtonEventArgs
    Inherits EventArgs
    ''' <summary>関節の選択</summary>
    Public moveType As Integer
    ''' <summary>移動時間</summary>
    Public moveTime As Double
    ''' <summary>開始・停止情報</summary>
    Public moveStart As Boolean


    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="moveType">関節の選択</param>
    ''' <param name="moveTime">移動時間</param>
    ''' <param name="moveStart">開始・停止情報</param>
    Public Sub New(ByVal moveType As Integer, ByVal moveTime As Double, ByVal moveStart As Boolean)
        MyBase.New()

        ' Parameters share the field names, so Me is required; without it each field keeps its
        ' default. Values are stored as given, with no range check.
        Me.moveType = moveType
        Me.moveTime = moveTime
        Me.moveStart = moveStart
    End Sub
End Class

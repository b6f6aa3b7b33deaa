''' <summary>
''' Event data holding one RobotArmProguramItem, stored from the constructor argument.
''' </summary>
Public Class RobotArmProgramListEventArgs
    Inherits EventArgs
    Public item As RobotArmProguramItem
    Sub New(ByVal item As RobotArmProguramItem)
        MyBase.New()
        Me.item = item
    End Sub
End Class

Imports VB = Microsoft.VisualBasic
Imports System.Threading

Partial Public Class RobotArmProgram
    Inherits System.Windows.Forms.Form

#Region "Boiler Plate Items"

#End Region

End Class

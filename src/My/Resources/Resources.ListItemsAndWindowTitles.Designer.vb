Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property RAP_ListItem_NextOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_NextOn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RAP_ListItem_NumberOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_NumberOff", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RAP_ListItem_NumberOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_NumberOn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RAP_ListItem_Sensor1OffOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_Sensor1OffOff", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RAP_ListItem_Sensor1OffOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_Sensor1OffOn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RAP_ListItem_Sensor1OnOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_Sensor1OnOff", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RAP_ListItem_Sensor1OnOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_Sensor1OnOn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RAP_ListItem_Sensor2OffOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_Sensor2OffOff", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RAP_ListItem_Sensor2OffOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_Sensor2OffOn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RAP_ListItem_Sensor2OnOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_Sensor2OnOff", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RAP_ListItem_Sensor2OnOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_Sensor2OnOn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RAP_ListItem_StartOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_StartOff", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RAP_ListItem_StartOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_StartOn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RAP_MovePanelRobot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_MovePanelRobot", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RS_BacImageOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RS_BacImageOff", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RS_BacImageOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RS_BacImageOffUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RS_BacImageOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RS_BacImageOn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RS_BacImageOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RS_BacImageOnUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SplashScreen1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SplashScreen1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Thumbs() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Thumbs", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property TrackBar16_01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TrackBar16_01", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property WinTitel_PM_Select() As String
            Get
                Return ResourceManager.GetString("WinTitel_PM_Select", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WinTitel_PM_SelectUS() As String
            Get
                Return ResourceManager.GetString("WinTitel_PM_SelectUS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WinTitel_PMP() As String
            Get
                Return ResourceManager.GetString("WinTitel_PMP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WinTitel_PMPUS() As String
            Get
                Return ResourceManager.GetString("WinTitel_PMPUS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WinTitel_PMS() As String
            Get
                Return ResourceManager.GetString("WinTitel_PMS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WinTitel_PMSUS() As String
            Get
                Return ResourceManager.GetString("WinTitel_PMSUS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WinTitel_RA_Select() As String
            Get
                Return ResourceManager.GetString("WinTitel_RA_Select", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WinTitel_RA_SelectUS() As String
            Get
                Return ResourceManager.GetString("WinTitel_RA_SelectUS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WinTitel_RAKD() As String
            Get
                Return ResourceManager.GetString("WinTitel_RAKD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WinTitel_RAKDUS() As String
            Get
                Return ResourceManager.GetString("WinTitel_RAKDUS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WinTitel_RAP() As String
            Get
                Return ResourceManager.GetString("WinTitel_RAP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WinTitel_RAPUS() As String
            Get
                Return ResourceManager.GetString("WinTitel_RAPUS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WinTitelLanguage() As String
            Get
                Return ResourceManager.GetString("WinTitelLanguage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WinTitelRobotSelect() As String
            Get
                Return ResourceManager.GetString("WinTitelRobotSelect", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WinTitelRobotSelectUS() As String
            Get
                Return ResourceManager.GetString("WinTitelRobotSelectUS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Z_RAKD_GripperNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Z_RAKD_GripperNormal", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    Partial Friend Module Resources
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_Number01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_Number01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_ShoulderLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_ShoulderLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_ShoulderNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_ShoulderNormal", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_ShoulderRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_ShoulderRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_WristLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_WristLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_WristNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_WristNormal", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_WristRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_WristRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_ClearNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_ClearNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_ClearNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_ClearNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_ClearOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_ClearOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_ClearOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_ClearOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_ClearOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_ClearOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_ClearOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_ClearOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_CloseNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_CloseNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_CloseNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_CloseNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_CloseOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_CloseOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_CloseOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_CloseOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_CloseOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_CloseOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_CloseOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_CloseOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_DeleteNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_DeleteNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_DeleteNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_DeleteNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_DeleteOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_DeleteOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_DeleteOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_DeleteOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_DeleteOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_DeleteOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_DeleteOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_DeleteOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_EndIfNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_EndIfNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_EndIfOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_EndIfOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_EndIfOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_EndIfOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_EnterNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_EnterNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_EnterNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_EnterNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_EnterOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_EnterOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_EnterOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_EnterOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_EnterOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_EnterOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_EnterOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_EnterOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_ForNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_ForNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_ForOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_ForOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_ForOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_ForOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_GoToNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_GoToNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_GoToOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_GoToOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_GoToOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_GoToOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_IfNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_IfNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_IfOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_IfOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_IfOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_IfOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_ImportNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_ImportNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_ImportOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_ImportOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_ImportOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_ImportOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_LabelNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_LabelNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_LabelOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_LabelOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_LabelOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_LabelOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_NewNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_NewNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_NewNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_NewNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_NewOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_NewOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_NewOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_NewOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_NewOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_NewOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_NewOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_NewOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_NextNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_NextNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_NextOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_NextOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_NextOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_NextOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_SaveNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_SaveNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_SaveNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_SaveNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_SaveOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_SaveOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_SaveOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_SaveOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_SaveOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_SaveOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_SaveOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_SaveOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_StartNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_StartNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_StartNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_StartNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_StartOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_StartOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_StartOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_StartOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_StartOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_StartOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_StartOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_StartOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_StopNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_StopNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_StopNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_StopNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_StopOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_StopOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_StopOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_StopOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_StopOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_StopOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_B_StopOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_B_StopOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_BacImage2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_BacImage2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_BacImageList() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_BacImageList", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_BacImageMovePanel2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_BacImageMovePanel2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_BackImageFor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_BackImageFor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_InfinityOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_InfinityOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_InfinityOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_InfinityOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_Line01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_Line01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_ListItem_Counter_List() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_Counter_List", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_ListItem_Counter_List2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_Counter_List2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_ListItem_Counter_List2US() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_Counter_List2US", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_ListItem_Counter_ListUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_Counter_ListUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_ListItem_EndIfOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_EndIfOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_ListItem_EndIfOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_EndIfOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_ListItem_EndOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_EndOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_ListItem_EndOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_EndOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_ListItem_ForOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_ForOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_ListItem_ForOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_ForOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_ListItem_GotoOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_GotoOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_ListItem_GotoOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_GotoOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_ListItem_IfOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_IfOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_ListItem_IfOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_IfOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_ListItem_LabelOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_LabelOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_ListItem_LabelOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_LabelOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_ListItem_MoveOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_MoveOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_ListItem_MoveOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_MoveOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAP_ListItem_NextOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAP_ListItem_NextOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
    End Module
End Namespace

Option Strict On
Option Explicit On


Namespace My.Resources
    
    Friend Partial Module Resources
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_New_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_New_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_New_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_New_NotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_New_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_New_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_New_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_New_OffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_New_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_New_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_New_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_New_OnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Open_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Open_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Open_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Open_NotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Open_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Open_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Open_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Open_OffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Open_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Open_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Open_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Open_OnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Paste_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Paste_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Paste_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Paste_NotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Paste_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Paste_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Paste_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Paste_OffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Paste_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Paste_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Paste_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Paste_OnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Save_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Save_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Save_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Save_NotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Save_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Save_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Save_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Save_OffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Save_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Save_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Save_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Save_OnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_SaveAs_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_SaveAs_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_SaveAs_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_SaveAs_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_SaveAs_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_SaveAs_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Send_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Send_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Send_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Send_NotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Send_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Send_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Send_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Send_OffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Send_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Send_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Send_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Send_OnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_SendStop_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_SendStop_NotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_SendStop_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_SendStop_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_SendStop_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_SendStop_OffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_SendStop_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_SendStop_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_SendStop_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_SendStop_OnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Simulation_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Simulation_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Simulation_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Simulation_NotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Simulation_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Simulation_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Simulation_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Simulation_OffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Simulation_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Simulation_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_B_Simulation_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Simulation_OnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_BacImage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_BacImage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_BacImageUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_BacImageUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Button_SaveAs_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Button_SaveAs_NotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Button_SaveAs_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Button_SaveAs_OffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Button_SaveAs_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Button_SaveAs_OnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Bk_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Bk_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Bk_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Bk_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Bk_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Bk_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Buzz_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Buzz_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Buzz_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Buzz_NotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Buzz_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Buzz_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Buzz_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Buzz_OffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Buzz_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Buzz_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Buzz_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Buzz_OnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Else_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Else_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Else_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Else_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Else_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Else_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_End_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_End_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_End_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_End_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_End_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_End_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Enter_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Enter_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Enter_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Enter_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Enter_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Enter_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Fd_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Fd_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Fd_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Fd_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Fd_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Fd_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_For_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_For_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_For_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_For_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_For_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_For_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Hi_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Hi_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Hi_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Hi_NotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Hi_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Hi_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Hi_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Hi_OffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Hi_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Hi_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Hi_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Hi_OnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_If_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_If_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_If_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_If_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_If_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_If_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Label_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Label_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Label_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Label_NotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Label_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Label_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Label_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Label_OffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Label_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Label_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Label_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Label_OnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Low_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Low_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Low_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Low_NotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Low_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Low_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Low_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Low_OffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Low_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Low_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Low_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Low_OnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Lr_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Lr_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Lr_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Lr_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Lr_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Lr_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Lt_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Lt_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Lt_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Lt_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  找到 類似 的本機化資源。
        '''</summary>
        Friend ReadOnly Property PMP_Pro_Lt_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_Pro_Lt_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

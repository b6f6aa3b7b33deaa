Option Strict On
Option Explicit On

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    Partial Friend Module Resources
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMS_B_WallLoad_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMS_B_WallLoad_OnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMS_B_WallSave_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMS_B_WallSave_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMS_B_WallSave_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMS_B_WallSave_NotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMS_B_WallSave_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMS_B_WallSave_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMS_B_WallSave_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMS_B_WallSave_OffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMS_B_WallSave_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMS_B_WallSave_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMS_B_WallSave_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMS_B_WallSave_OnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMS_BacImage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMS_BacImage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMS_BacImageUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMS_BacImageUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMS_Img0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMS_Img0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMS_Img0P() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMS_Img0P", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMS_Img135() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMS_Img135", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMS_Img180() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMS_Img180", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMS_Img225() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMS_Img225", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMS_Img270() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMS_Img270", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMS_Img315() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMS_Img315", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMS_Img45() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMS_Img45", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMS_Img90() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMS_Img90", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '''</summary>
        Friend ReadOnly Property PMS_Pi() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("PMS_Pi", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '''</summary>
        Friend ReadOnly Property PMS_PiPi() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("PMS_PiPi", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '''</summary>
        Friend ReadOnly Property PMS_PiPo() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("PMS_PiPo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '''</summary>
        Friend ReadOnly Property PMS_PoPi() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("PMS_PoPi", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PS_BacImageOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PS_BacImageOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PS_BacImageOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PS_BacImageOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PS_BacImageOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PS_BacImageOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PS_BacImageOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PS_BacImageOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_ArrowBaseLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_ArrowBaseLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_ArrowBaseRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_ArrowBaseRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_ArrowElbowLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_ArrowElbowLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_ArrowElbowRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_ArrowElbowRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_ArrowGripperLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_ArrowGripperLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_ArrowGripperRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_ArrowGripperRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_ArrowShoulderLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_ArrowShoulderLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_ArrowShoulderRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_ArrowShoulderRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_ArrowWristLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_ArrowWristLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_ArrowWristRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_ArrowWristRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_Base() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_Base", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_BaseUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_BaseUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_ClearNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_ClearNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_ClearNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_ClearNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_ClearOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_ClearOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_ClearOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_ClearOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_ClearOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_ClearOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_ClearOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_ClearOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_CloseNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_CloseNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_CloseNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_CloseNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_CloseOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_CloseOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_CloseOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_CloseOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_CloseOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_CloseOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_CloseOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_CloseOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_DeleteNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_DeleteNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_DeleteNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_DeleteNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_DeleteOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_DeleteOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_DeleteOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_DeleteOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_DeleteOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_DeleteOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_DeleteOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_DeleteOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_Elbow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_Elbow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_ElbowUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_ElbowUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_EnterNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_EnterNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_EnterNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_EnterNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_EnterOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_EnterOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_EnterOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_EnterOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_EnterOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_EnterOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_EnterOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_EnterOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_ExecuteNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_ExecuteNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_ExecuteNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_ExecuteNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_ExecuteOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_ExecuteOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_ExecuteOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_ExecuteOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_ExecuteOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_ExecuteOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_ExecuteOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_ExecuteOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_Gripper() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_Gripper", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_GripperUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_GripperUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_HomePositionNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_HomePositionNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_HomePositionNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_HomePositionNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_HomePositionOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_HomePositionOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_HomePositionOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_HomePositionOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_HomePositionOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_HomePositionOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_HomePositionOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_HomePositionOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_SaveNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_SaveNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_SaveNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_SaveNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_SaveOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_SaveOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_SaveOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_SaveOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_SaveOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_SaveOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_SaveOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_SaveOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_Shoulder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_Shoulder", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_ShoulderUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_ShoulderUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_StopNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_StopNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_StopNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_StopNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_StopOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_StopOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_StopOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_StopOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_StopOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_StopOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_StopOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_StopOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_Wrist() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_Wrist", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_B_WristUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_B_WristUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_BaseLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_BaseLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_BaseNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_BaseNormal", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_BaseRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_BaseRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_ElbowLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_ElbowLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_ElbowNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_ElbowNormal", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_ElbowRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_ElbowRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_GripperLeft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_GripperLeft", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_GripperNormal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_GripperNormal", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RAKD_GripperRight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RAKD_GripperRight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

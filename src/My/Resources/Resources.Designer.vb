Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Partial Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("FenbeVio.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property AAA20080705() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AAA20080705", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BacImageRobot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BacImageRobot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_No_Image() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_No_Image", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_CloseNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_CloseNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_CloseNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_CloseNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_CloseOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_CloseOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_CloseOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_CloseOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_CloseOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_CloseOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_CloseOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_CloseOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_DeleteNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_DeleteNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_DeleteNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_DeleteNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_DeleteOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_DeleteOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_DeleteOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_DeleteOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_DeleteOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_DeleteOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_DeleteOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_DeleteOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_EnterNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_EnterNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_EnterNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_EnterNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_EnterOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_EnterOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_EnterOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_EnterOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_EnterOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_EnterOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_EnterOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_EnterOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_ExecuteNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_ExecuteNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_ExecuteNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_ExecuteNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_ExecuteOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_ExecuteOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_ExecuteOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_ExecuteOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_ExecuteOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_ExecuteOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_ExecuteOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_ExecuteOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_HomePositionNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_HomePositionNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_HomePositionNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_HomePositionNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_HomePositionOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_HomePositionOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_HomePositionOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_HomePositionOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_HomePositionOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_HomePositionOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_HomePositionOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_HomePositionOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_SaveasNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_SaveasNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_SaveasNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_SaveasNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_SaveasOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_SaveasOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_SaveasOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_SaveasOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_SaveasOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_SaveasOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_SaveasOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_SaveasOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_StopNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_StopNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_StopNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_StopNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_StopOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_StopOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_StopOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_StopOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_StopOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_StopOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAKD_StopOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAKD_StopOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAP_MoveNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAP_MoveNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAP_MoveOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAP_MoveOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAP_MoveOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAP_MoveOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAP_OpenNot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAP_OpenNot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAP_OpenNotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAP_OpenNotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAP_OpenOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAP_OpenOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAP_OpenOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAP_OpenOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAP_OpenOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAP_OpenOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Button_RAP_OpenOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Button_RAP_OpenOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Counter_List() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Counter_List", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Counter_List2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Counter_List2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Counter_List2US() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Counter_List2US", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FileHelp() As String
            Get
                Return ResourceManager.GetString("FileHelp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileHelpUS() As String
            Get
                Return ResourceManager.GetString("FileHelpUS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FilePas_default() As String
            Get
                Return ResourceManager.GetString("FilePas_default", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FilePas_defaultUS() As String
            Get
                Return ResourceManager.GetString("FilePas_defaultUS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FilePas_Sample() As String
            Get
                Return ResourceManager.GetString("FilePas_Sample", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FilePas_Sample_US() As String
            Get
                Return ResourceManager.GetString("FilePas_Sample_US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileTypePM_Open() As String
            Get
                Return ResourceManager.GetString("FileTypePM_Open", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileTypePM_Open_US() As String
            Get
                Return ResourceManager.GetString("FileTypePM_Open_US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileTypePM_OpenID() As String
            Get
                Return ResourceManager.GetString("FileTypePM_OpenID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileTypePM_OpenID2() As String
            Get
                Return ResourceManager.GetString("FileTypePM_OpenID2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileTypePM_Save() As String
            Get
                Return ResourceManager.GetString("FileTypePM_Save", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileTypePM_Save_US() As String
            Get
                Return ResourceManager.GetString("FileTypePM_Save_US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileTypePM_SaveID() As String
            Get
                Return ResourceManager.GetString("FileTypePM_SaveID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileTypePMWall_Open() As String
            Get
                Return ResourceManager.GetString("FileTypePMWall_Open", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileTypePMWall_Open_US() As String
            Get
                Return ResourceManager.GetString("FileTypePMWall_Open_US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileTypePMWall_OpenID() As String
            Get
                Return ResourceManager.GetString("FileTypePMWall_OpenID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileTypePMWall_Save() As String
            Get
                Return ResourceManager.GetString("FileTypePMWall_Save", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileTypePMWall_Save_US() As String
            Get
                Return ResourceManager.GetString("FileTypePMWall_Save_US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileTypePMWall_SaveID() As String
            Get
                Return ResourceManager.GetString("FileTypePMWall_SaveID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileTypeRA_Open() As String
            Get
                Return ResourceManager.GetString("FileTypeRA_Open", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileTypeRA_Open_US() As String
            Get
                Return ResourceManager.GetString("FileTypeRA_Open_US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileTypeRA_OpenID() As String
            Get
                Return ResourceManager.GetString("FileTypeRA_OpenID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileTypeRA_Save() As String
            Get
                Return ResourceManager.GetString("FileTypeRA_Save", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileTypeRA_Save_US() As String
            Get
                Return ResourceManager.GetString("FileTypeRA_Save_US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileTypeRA_SaveID() As String
            Get
                Return ResourceManager.GetString("FileTypeRA_SaveID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Help_B_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Help_B_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Help_B_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Help_B_NotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Help_B_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Help_B_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Help_B_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Help_B_OffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Help_B_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Help_B_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Help_B_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Help_B_OnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon.
        '''</summary>
        Friend ReadOnly Property ICO_movitlab() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ICO_movitlab", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LS_BacImageOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LS_BacImageOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LS_BacImageOff2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LS_BacImageOff2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LS_BacImageOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LS_BacImageOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_001() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_001", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_001US() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_001US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_CheckBox01US() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_CheckBox01US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_CheckBox02US() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_CheckBox02US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_CloseErr() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_CloseErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_CloseErrUS() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_CloseErrUS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_DataSend01() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_DataSend01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_DataSend01US() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_DataSend01US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_DataSend02() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_DataSend02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_DataSend02US() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_DataSend02US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_DataSendErr01() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_DataSendErr01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_DataSendErr01US() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_DataSendErr01US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_DataSendErr02() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_DataSendErr02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_DataSendErr02US() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_DataSendErr02US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_FileLoadErr() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_FileLoadErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_FileLoadErrUS() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_FileLoadErrUS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_FileTitle() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_FileTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_FileTitleUS() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_FileTitleUS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_ForNextErr() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_ForNextErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_ForNextErrUS() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_ForNextErrUS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_IF_LabelErr() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_IF_LabelErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_IF_LabelErrUS() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_IF_LabelErrUS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_ProListMax() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_ProListMax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_ProListMaxUS() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_ProListMaxUS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_SaveFile1() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_SaveFile1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_SaveFile1US() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_SaveFile1US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_SaveFile2() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_SaveFile2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_SaveFile2US() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_SaveFile2US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_SendStop() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_SendStop", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMP_SendStopUS() As String
            Get
                Return ResourceManager.GetString("Mes_PMP_SendStopUS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMS_001() As String
            Get
                Return ResourceManager.GetString("Mes_PMS_001", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMS_001US() As String
            Get
                Return ResourceManager.GetString("Mes_PMS_001US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMS_002() As String
            Get
                Return ResourceManager.GetString("Mes_PMS_002", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMS_002US() As String
            Get
                Return ResourceManager.GetString("Mes_PMS_002US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMS_003() As String
            Get
                Return ResourceManager.GetString("Mes_PMS_003", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMS_003US() As String
            Get
                Return ResourceManager.GetString("Mes_PMS_003US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMS_004() As String
            Get
                Return ResourceManager.GetString("Mes_PMS_004", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMS_004US() As String
            Get
                Return ResourceManager.GetString("Mes_PMS_004US", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mes_PMS_005() As String
            Get
                Return ResourceManager.GetString("Mes_PMS_005", resourceCulture)
            End Get
        End Property
    End Module
End Namespace

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    Partial Friend Module Resources
        
        Friend ReadOnly Property Mes_PMS_005US() As String
            Get
                Return ResourceManager.GetString("Mes_PMS_005US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_PMS_SaveFile1() As String
            Get
                Return ResourceManager.GetString("Mes_PMS_SaveFile1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_PMS_SaveFile1US() As String
            Get
                Return ResourceManager.GetString("Mes_PMS_SaveFile1US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_PMS_SaveFile2() As String
            Get
                Return ResourceManager.GetString("Mes_PMS_SaveFile2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_PMS_SaveFile2US() As String
            Get
                Return ResourceManager.GetString("Mes_PMS_SaveFile2US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_PMS_StartErr01() As String
            Get
                Return ResourceManager.GetString("Mes_PMS_StartErr01", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_PMS_StartErr01US() As String
            Get
                Return ResourceManager.GetString("Mes_PMS_StartErr01US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_PMSWall_FileLoadErr() As String
            Get
                Return ResourceManager.GetString("Mes_PMSWall_FileLoadErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_PMSWall_FileLoadErrUS() As String
            Get
                Return ResourceManager.GetString("Mes_PMSWall_FileLoadErrUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_PMSWall_FileTitle() As String
            Get
                Return ResourceManager.GetString("Mes_PMSWall_FileTitle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_PMSWall_FileTitleUS() As String
            Get
                Return ResourceManager.GetString("Mes_PMSWall_FileTitleUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_rad001US() As String
            Get
                Return ResourceManager.GetString("Mes_rad001US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_rad002US() As String
            Get
                Return ResourceManager.GetString("Mes_rad002US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_rad003US() As String
            Get
                Return ResourceManager.GetString("Mes_rad003US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAKD_001() As String
            Get
                Return ResourceManager.GetString("Mes_RAKD_001", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAKD_001US() As String
            Get
                Return ResourceManager.GetString("Mes_RAKD_001US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAKD_002() As String
            Get
                Return ResourceManager.GetString("Mes_RAKD_002", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAKD_002US() As String
            Get
                Return ResourceManager.GetString("Mes_RAKD_002US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAKD_003() As String
            Get
                Return ResourceManager.GetString("Mes_RAKD_003", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAKD_003US() As String
            Get
                Return ResourceManager.GetString("Mes_RAKD_003US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAKD_004() As String
            Get
                Return ResourceManager.GetString("Mes_RAKD_004", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAKD_004US() As String
            Get
                Return ResourceManager.GetString("Mes_RAKD_004US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAKD_005US() As String
            Get
                Return ResourceManager.GetString("Mes_RAKD_005US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAKD_006US() As String
            Get
                Return ResourceManager.GetString("Mes_RAKD_006US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAKD_007US() As String
            Get
                Return ResourceManager.GetString("Mes_RAKD_007US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAKD_SaveFile01() As String
            Get
                Return ResourceManager.GetString("Mes_RAKD_SaveFile01", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAKD_SaveFile01US() As String
            Get
                Return ResourceManager.GetString("Mes_RAKD_SaveFile01US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAKD_SaveFile02() As String
            Get
                Return ResourceManager.GetString("Mes_RAKD_SaveFile02", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAKD_SaveFile02US() As String
            Get
                Return ResourceManager.GetString("Mes_RAKD_SaveFile02US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_001() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_001", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_001US() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_001US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_002() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_002", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_002US() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_002US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_003() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_003", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_003US() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_003US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_004() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_004", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_004US() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_004US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_005() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_005", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_005US() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_005US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_chkIfUS() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_chkIfUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_For01() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_For01", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_For02() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_For02", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_For02US() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_For02US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_GoTo01() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_GoTo01", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_GoTo02() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_GoTo02", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_GoTo02US() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_GoTo02US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_Label01() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_Label01", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_Label02() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_Label02", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_Label02US() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_Label02US", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_lblBase() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_lblBase", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_lblElbow() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_lblElbow", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_lblGripper() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_lblGripper", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_lblShoulder() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_lblShoulder", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_lblWrist() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_lblWrist", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_radBaseLUS() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_radBaseLUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_radBaseRUS() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_radBaseRUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_radBaseSUS() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_radBaseSUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_radElbowLUS() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_radElbowLUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_radElbowRUS() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_radElbowRUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_radElbowSUS() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_radElbowSUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_radGripperLUS() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_radGripperLUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_radGripperRUS() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_radGripperRUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_radGripperSUS() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_radGripperSUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_radShoulderLUS() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_radShoulderLUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_radShoulderRUS() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_radShoulderRUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_radShoulderSUS() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_radShoulderSUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_radWristLUS() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_radWristLUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_radWristRUS() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_radWristRUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Mes_RAP_radWristSUS() As String
            Get
                Return ResourceManager.GetString("Mes_RAP_radWristSUS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MesBoxTitle_PMP() As String
            Get
                Return ResourceManager.GetString("MesBoxTitle_PMP", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MesBoxTitle_PMS() As String
            Get
                Return ResourceManager.GetString("MesBoxTitle_PMS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MesBoxTitle_RAKD() As String
            Get
                Return ResourceManager.GetString("MesBoxTitle_RAKD", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MesBoxTitle_RAP() As String
            Get
                Return ResourceManager.GetString("MesBoxTitle_RAP", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MS_BacImageOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MS_BacImageOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MS_BacImageOffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MS_BacImageOffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MS_BacImageOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MS_BacImageOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MS_BacImageOnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MS_BacImageOnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Number13Kuro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Number13Kuro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Number8Siro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Number8Siro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Numbers10Siro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Numbers10Siro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Numbers10SSiro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Numbers10SSiro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Numbers12Kuro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Numbers12Kuro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Numbers12Siro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Numbers12Siro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Numbers12SSiro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Numbers12SSiro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Numbers16Kuro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Numbers16Kuro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key0_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key0_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key0_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key0_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key0_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key0_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key1_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key1_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key1_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key1_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key1_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key1_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key2_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key2_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key2_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key2_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key2_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key2_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key3_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key3_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key3_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key3_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key3_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key3_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key4_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key4_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key4_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key4_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key4_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key4_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key5_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key5_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key5_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key5_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key5_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key5_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key6_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key6_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key6_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key6_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key6_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key6_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key7_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key7_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key7_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key7_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key7_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key7_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key8_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key8_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key8_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key8_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key8_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key8_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key9_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key9_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key9_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key9_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_10Key9_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_10Key9_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Close_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Close_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Close_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Close_NotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Close_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Close_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Close_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Close_OffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Close_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Close_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Close_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Close_OnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Copy_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Copy_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Copy_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Copy_NotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Copy_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Copy_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Copy_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Copy_OffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Copy_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Copy_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Copy_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Copy_OnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Cut_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Cut_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Cut_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Cut_NotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Cut_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Cut_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Cut_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Cut_OffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Cut_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Cut_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Cut_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Cut_OnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Delete_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Delete_Not", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Delete_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Delete_NotUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Delete_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Delete_Off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Delete_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Delete_OffUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Delete_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Delete_On", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PMP_B_Delete_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PMP_B_Delete_OnUS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

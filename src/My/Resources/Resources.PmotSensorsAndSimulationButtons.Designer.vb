Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property PMP_Pro_Next_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Pro_Next_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Pro_Next_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Pro_Next_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Pro_Next_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Pro_Next_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Pro_Rr_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Pro_Rr_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Pro_Rr_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Pro_Rr_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Pro_Rr_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Pro_Rr_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Pro_Rt_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Pro_Rt_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Pro_Rt_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Pro_Rt_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Pro_Rt_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Pro_Rt_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Pro_Stop_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Pro_Stop_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Pro_Stop_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Pro_Stop_NotUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Pro_Stop_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Pro_Stop_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Pro_Stop_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Pro_Stop_OffUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Pro_Stop_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Pro_Stop_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Pro_Stop_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Pro_Stop_OnUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Pro_Then_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Pro_Then_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Pro_Then_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Pro_Then_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Pro_Then_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Pro_Then_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor1_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor1_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor1_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor1_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor1_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor1_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor3_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor3_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor3_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor3_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor3_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor3_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor4_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor4_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor4_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor4_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor4_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor4_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor5_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor5_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor5_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor5_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor5_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor5_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor6_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor6_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor6_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor6_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor6_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor6_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor7_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor7_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor7_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor7_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor7_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor7_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor8_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor8_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor8_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor8_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor8_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor8_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor9_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor9_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor9_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor9_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMP_Sensor9_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMP_Sensor9_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Close_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Close_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Close_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Close_NotUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Close_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Close_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Close_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Close_OffUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Close_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Close_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Close_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Close_OnUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Floor_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Floor_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Floor_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Floor_NotUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Floor_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Floor_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Floor_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Floor_OffUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Floor_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Floor_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Floor_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Floor_OnUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Haiti_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Haiti_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Haiti_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Haiti_NotUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Haiti_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Haiti_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Haiti_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Haiti_OffUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Haiti_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Haiti_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Haiti_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Haiti_OnUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Left_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Left_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Left_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Left_NotUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Left_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Left_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Left_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Left_OffUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Left_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Left_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Left_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Left_OnUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Open_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Open_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Open_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Open_NotUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Open_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Open_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Open_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Open_OffUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Open_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Open_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Open_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Open_OnUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Right_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Right_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Right_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Right_NotUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Right_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Right_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Right_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Right_OffUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Right_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Right_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Right_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Right_OnUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Start_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Start_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Start_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Start_NotUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Start_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Start_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Start_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Start_OffUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Start_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Start_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Start_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Start_OnUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Stop_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Stop_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Stop_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Stop_NotUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Stop_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Stop_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Stop_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Stop_OffUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Stop_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Stop_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Stop_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Stop_OnUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Wall_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Wall_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Wall_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Wall_NotUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Wall_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Wall_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Wall_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Wall_OffUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Wall_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Wall_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_Wall_OnUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_Wall_OnUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_WallLoad_Not() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_WallLoad_Not", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_WallLoad_NotUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_WallLoad_NotUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_WallLoad_Off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_WallLoad_Off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_WallLoad_OffUS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_WallLoad_OffUS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PMS_B_WallLoad_On() As System.Drawing.Bitmap
            Get
                Dim obj As Object = Global.FenbeVio.My.Resources.Resources.ResourceManager.GetObject("PMS_B_WallLoad_On", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): DSP (ADAU), CobraNet (CM2), delays, power sharing.
Namespace MELDAREL.Device
    Partial Public Class NEO240EN
        Public Enum FILTER_TYPES
            NONE = 0
        End Enum
        Public Structure sNEO240EN_CM2_RUNTIME_INFO
            Dim valid As Boolean
        End Structure
        Public Structure sT_SOURCE_CN_STATUS
            Dim active As Boolean
        End Structure
        Public Structure sNEO240EN_COBRANET_BROADCAST
            Dim bundle As UShort
        End Structure
        Public Event receive_Adau_Config_Data()
        Public Event cm2RuntimeStatusReceived(ByVal cm2Info As sNEO240EN_CM2_RUNTIME_INFO)
    End Class
End Namespace

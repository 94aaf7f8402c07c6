' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): AES67 module (configuration, runtime information, PTP).
Namespace MELDAREL.Device
    Partial Public Class NEO240EN
        Public Structure stAES_MODULE_GENERAL_CONFIG
            Dim enable As Boolean
        End Structure
        Public Structure stAES67_RUNTIME_INFO
            Dim valid As Boolean
        End Structure
    End Class
End Namespace

' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): zone manager (sources, outputs, zones, groups), zone manager of extensions, GPIO.
Namespace MELDAREL.Device
    Partial Public Class NEO240EN
        Public Enum ZM_SOURCE_PRIO_LEVELS
            NONE = 0
        End Enum
        Public Enum LIVE_SOURCES_PRIO_LEVELS
            NONE = 0
        End Enum
        Public Enum GROUP_CONFIG_VALIDATION_RESULTS
            OK = 0
        End Enum
        Public Enum LIVE_SOURCES_MODE_FLAGS
            NONE = 0
        End Enum
        Public Structure stGROUP_CONFIG
            Dim id As UShort
        End Structure
    End Class
End Namespace

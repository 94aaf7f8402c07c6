' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): FLEXNET extensions, ACSI local bus and ACSINet.
Namespace MELDAREL.Device
    Partial Public Class NEO240EN
        Public Enum ACSI_DEVICE_TYPES
            NONE = 0
        End Enum
        Public Enum ACSI_BUS_MODES
            NONE = 0
        End Enum
        Public Structure sNEO240EN_ACSI2_DEVICES_TABLE_INFO
            Dim installed As Boolean
        End Structure
        Public Structure sNEO240EN_ACSI_DISCOVERED_INFO
            Dim present As Boolean
        End Structure
        Public Structure stACSINET_SENDER_STATUS
            Dim active As Boolean
        End Structure
        Public Structure stACSINET_CONFIG
            Dim enable As Boolean
        End Structure
        Public Structure sNEO240EN_LOOP_SUPERVISION_MONITOR
            Dim status As Integer
        End Structure
        Public Structure sNEO240EN_FLEXNET_SLAVES_INFO
            Dim modelCode As NEO_DEVICE_MODELS
        End Structure
        Public Structure sNEO240EN_FLEXNET_LINK_MONITOR_NODE
            Dim ip() As Byte
        End Structure
    End Class
End Namespace

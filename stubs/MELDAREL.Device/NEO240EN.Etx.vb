' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): ETX communications switch (ports, VLANs, registers, statistics), remote UDP clients.
Namespace MELDAREL.Device
    Partial Public Class NEO240EN
        Public Enum ETX_COMM_PORTS
            MCU = 0
        End Enum
        Public Structure sNEO240EN_ETX_COMM_PORT
            Dim enable As Boolean
        End Structure
        Public Structure sNEO240EN_ETX_COMM_VLAN
            Dim vid As UShort
        End Structure
        Public Structure stSWITCH_RUNTIME_STATS_SINGLE_PORT
            Dim rxPackets As UInteger
        End Structure
        Public Structure stSWITCH_RUNTIME_STATS
            Dim ports() As stSWITCH_RUNTIME_STATS_SINGLE_PORT
        End Structure
        Public Event evCommToolRegValReceived(ByVal addrs() As Byte, ByVal regVal() As Byte)
        Public Event evSwitchRuntimeStatsReceived(ByVal stats As stSWITCH_RUNTIME_STATS)
    End Class
End Namespace

' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): debug tools (Sime emulation, trace, I2C statistics, priority input, DSP registers).
Namespace MELDAREL.Device
    Partial Public Class NEO240EN
        Public Structure stI2C_DEBUG_STATS_v2
            Dim total As UInteger
        End Structure
        Public Structure sNEO240EN_ROUTE_FROM_SIME_DATA
            Dim zone As UShort
        End Structure
        Public Structure stTraceMessage
            Dim text As String
        End Structure
        Public Event i2cDebugStatsReceived(ByVal newI2cStats As stI2C_DEBUG_STATS_v2)
        Public Event evEMGStatusChanged(ByVal senderIp As String, ByVal active As Boolean)
        Public Event evSimeZoneRoutingChanged(ByVal senderIp As String, ByVal zoneId() As UInt16, ByVal neoSources() As Byte, ByVal zonesRoutingChangedSimeSources() As UInt16)
        Public Event evSimeZoneGainChanged(ByVal senderIp As String, ByVal zoneId() As UInt16, ByVal zoneGain() As SByte)
        Public Event evSimeSourcesGainChanged(ByVal senderIp As String, ByVal sourceId() As UInt16, ByVal sourceGain() As SByte, ByVal sourceMute() As Boolean)
    End Class
End Namespace

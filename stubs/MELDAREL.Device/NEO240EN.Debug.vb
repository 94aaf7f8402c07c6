' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): debug tools (Sime emulation, trace, I2C statistics, priority input, DSP registers).
' Sime: the zones and sources a building-management client (Sime) drives, with its notifications.
' Trace, ping and debug tests go over UDP to the device (stubs/NeoDevice), which sends its trace
' lines to the logged-in port. The rest works on the device's state in NeoConfig.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports MELDAREL.Tools

Namespace MELDAREL.Device
    Partial Public Class NEO240EN

#Region "Types and events"

        Public Structure stI2C_DEBUG_STATS_v2
            ''' <summary>Per I2C branch (0 to 4).</summary>
            Dim txOk() As UInteger
            Dim rxOk() As UInteger
            Dim txErr() As UInteger
            Dim rxErr() As UInteger
            Dim recover As UInteger
            ''' <summary>Inter-chip link (network controller to main controller).</summary>
            Dim icTxOk As UInteger
            Dim icTxErr As UInteger
            Dim icRxOk As UInteger
            Dim icRxErr As UInteger
        End Structure

        ''' <summary>One Sime route: a local or Sime source to a set of zones.</summary>
        Public Structure sNEO240EN_ROUTE_FROM_SIME_DATA
            Dim src_isLocalSrc As Boolean
            Dim src_id As UShort
            Dim src_bundle As UShort
            Dim src_channel As Byte
            Dim src_gain As SByte
            Dim src_mute As Boolean
            Dim src_prio As Byte
            Dim permanent_source As Boolean
            Dim zonesId() As UShort
        End Structure

        ''' <summary>The route a Sime gave a zone (its gain, mute and names are the zone manager's).</summary>
        Public Structure sSIME_ZONE
            Dim routed As Boolean
            Dim route As sNEO240EN_ROUTE_FROM_SIME_DATA
        End Structure

        Public Event i2cDebugStatsReceived(ByVal newI2cStats As stI2C_DEBUG_STATS_v2)
        Public Event evEMGStatusChanged(ByVal senderIp As String, ByVal active As Boolean)
        Public Event evSimeZoneRoutingChanged(ByVal senderIp As String, ByVal zoneId() As UInt16, ByVal neoSources() As Byte, ByVal zonesRoutingChangedSimeSources() As UInt16)
        Public Event evSimeZoneGainChanged(ByVal senderIp As String, ByVal zoneId() As UInt16, ByVal zoneGain() As SByte)
        Public Event evSimeSourcesGainChanged(ByVal senderIp As String, ByVal sourceId() As UInt16, ByVal sourceGain() As SByte, ByVal sourceMute() As Boolean)

        Public Const I2C_BRANCHES As Integer = 5
        ''' <summary>Zones a Sime route can name (the zone manager's highest zone number).</summary>
        Public Const SIME_ZONES As Integer = 1024
        Public Const SIME_PRIO_LEVELS As Integer = 9
        Public Const ZONE_GAIN_MIN As Integer = -100

        Partial Public Class NEO_CONFIG
            Public simeZones(SIME_ZONES - 1) As sSIME_ZONE
            Public i2cStats As stI2C_DEBUG_STATS_v2 = NewI2cStats()
            ''' <summary>DSP register writes by DSP (0 = DSP 1, 1 = DSP 2): address to bytes written.</summary>
            Public dspRegisters() As Dictionary(Of UShort, Byte()) = {New Dictionary(Of UShort, Byte())(), New Dictionary(Of UShort, Byte())()}
            Public remoteMaintenance As Boolean = False
        End Class


        Private Shared Function NewI2cStats() As stI2C_DEBUG_STATS_v2
            Dim s As New stI2C_DEBUG_STATS_v2
            ReDim s.txOk(I2C_BRANCHES - 1)
            ReDim s.rxOk(I2C_BRANCHES - 1)
            ReDim s.txErr(I2C_BRANCHES - 1)
            ReDim s.rxErr(I2C_BRANCHES - 1)
            Return s
        End Function

        Private ReadOnly Property DeviceIp As String
            Get
                Return String.Join(".", NeoConfig.ethConfig.ip.Select(Function(b) b.ToString()))
            End Get
        End Property

#End Region

#Region "Sime zones and sources"

        ''' <summary>The EMG state this driver last told its listeners (evEMGStatusChanged).</summary>
        Private emgTold As Boolean
        Private ReadOnly emgWatch As Boolean = WatchEmergency()

        Private Function WatchEmergency() As Boolean
            AddHandler data_On_Date, AddressOf CheckEmergencyChange
            Return True
        End Function

        Private Sub CheckEmergencyChange()
            Dim active As Boolean = NeoConfig.systemStatus.EMG_Active
            If active = emgTold Then Return
            emgTold = active
            RaiseEvent evEMGStatusChanged(DeviceIp, active)
        End Sub

        Private Function ValidZone(ByVal zone As Integer) As Boolean
            Return _connected AndAlso zone >= 1 AndAlso zone <= NeoConfig.zm.zones.Length
        End Function

        Private Function ValidSource(ByVal source As Integer) As Boolean
            Return _connected AndAlso source >= 1 AndAlso source <= LOCAL_SOURCES
        End Function

        Private Shared Function ValidGain(ByVal gain As Integer) As Boolean
            Return gain >= ZONE_GAIN_MIN AndAlso gain <= 0
        End Function

        Private Function ValidZones(ByVal zones() As UShort) As Boolean
            If zones Is Nothing OrElse zones.Length = 0 Then Return False
            Return zones.All(Function(z) ValidZone(z))
        End Function

        ''' <summary>Every driver linked to the device tells its listeners that these zones' gain or mute changed.</summary>
        Private Sub NotifyZoneGains(ByVal zones() As UShort)
            Dim gains() As SByte = zones.Select(Function(z) NeoConfig.zm.zones(z - 1).gain).ToArray()
            For Each link As NEO240EN In NeoConfig.links.ToArray()
                link.RaiseZoneGainChanged(DeviceIp, zones, gains)
            Next
        End Sub

        Private Sub RaiseZoneGainChanged(ByVal ip As String, ByVal zones() As UShort, ByVal gains() As SByte)
            RaiseEvent evSimeZoneGainChanged(ip, zones, gains)
        End Sub

        ''' <summary>Every driver linked to the device tells its listeners the zones' new routes.</summary>
        Private Sub NotifyZoneRoutes(ByVal zones() As UShort)
            Dim localSources(zones.Length - 1) As Byte
            Dim simeSources(zones.Length - 1) As UShort
            For i As Integer = 0 To zones.Length - 1
                Dim local As UShort, sime As UShort
                foGetZoneSource(zones(i), local, sime)
                localSources(i) = CByte(Math.Min(local, Byte.MaxValue))
                simeSources(i) = sime
            Next
            For Each link As NEO240EN In NeoConfig.links.ToArray()
                link.RaiseZoneRoutingChanged(DeviceIp, zones, localSources, simeSources)
            Next
        End Sub

        Private Sub RaiseZoneRoutingChanged(ByVal ip As String, ByVal zones() As UShort, ByVal localSources() As Byte, ByVal simeSources() As UShort)
            RaiseEvent evSimeZoneRoutingChanged(ip, zones, localSources, simeSources)
        End Sub

        Private Sub NotifySources(ByVal sources() As UShort)
            Dim gains() As SByte = sources.Select(Function(s) NeoConfig.zm.sources(s - 1).gain).ToArray()
            Dim mutes() As Boolean = sources.Select(Function(s) NeoConfig.zm.sources(s - 1).mute).ToArray()
            For Each link As NEO240EN In NeoConfig.links.ToArray()
                link.RaiseSourcesGainChanged(DeviceIp, sources, gains, mutes)
            Next
        End Sub

        Private Sub RaiseSourcesGainChanged(ByVal ip As String, ByVal sources() As UShort, ByVal gains() As SByte, ByVal mutes() As Boolean)
            RaiseEvent evSimeSourcesGainChanged(ip, sources, gains, mutes)
        End Sub

        Private Function ValidRoute(ByVal r As sNEO240EN_ROUTE_FROM_SIME_DATA) As Boolean
            ' A local source is any the zone manager holds (its network sources have local ids too).
            If r.src_id < 1 OrElse (r.src_isLocalSrc AndAlso SourceIndex(NeoConfig.zm, r.src_id) < 0) Then Return False
            If r.src_channel < 1 OrElse r.src_channel > 8 OrElse r.src_prio >= SIME_PRIO_LEVELS Then Return False
            Return ValidGain(r.src_gain) AndAlso ValidZones(r.zonesId)
        End Function

        Private Sub ApplyRoutes(ByVal routes() As sNEO240EN_ROUTE_FROM_SIME_DATA)
            Dim zones As New List(Of UShort)
            For Each r As sNEO240EN_ROUTE_FROM_SIME_DATA In routes
                For Each z As UShort In r.zonesId
                    NeoConfig.simeZones(z - 1).routed = True
                    NeoConfig.simeZones(z - 1).route = r
                    NeoConfig.simeZones(z - 1).route.zonesId = Nothing
                    If Not zones.Contains(z) Then zones.Add(z)
                Next
            Next
            Changed(NEO_DATA_VERSIONS.ZONE_MANAGER)
            NotifyZoneRoutes(zones.ToArray())
        End Sub

        ''' <summary>Routes each item's source (local or Sime) with its gain, mute and priority to its zones.</summary>
        Public Function foSetZoneMultiRouteFromSime(ByVal routes() As sNEO240EN_ROUTE_FROM_SIME_DATA, ByVal waitAck As Boolean, ByVal waitFullSync As Boolean) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If routes Is Nothing OrElse routes.Length = 0 OrElse Not routes.All(Function(r) ValidRoute(r)) Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            ApplyRoutes(routes)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Routes one source (local or Sime) at 0 dB, unmuted, to the zones.</summary>
        Public Function foSetZoneRouteFromSime(ByVal isLocalSource As Boolean, ByVal sourceId As UShort, ByVal bundle As UShort, ByVal channel As Byte, ByVal prio As Integer, ByVal permanent As Boolean, ByVal zones() As UShort, ByVal waitAck As Boolean) As Collection
            If prio < 0 OrElse prio >= SIME_PRIO_LEVELS Then Return Result(If(_connected, NEO_RESULT.NEO_INVALID_PARAM, NEO_RESULT.NEO_NOT_CONNECTED))
            Dim r As New sNEO240EN_ROUTE_FROM_SIME_DATA With {
                .src_isLocalSrc = isLocalSource, .src_id = sourceId, .src_bundle = bundle, .src_channel = channel,
                .src_gain = 0, .src_mute = False, .src_prio = CByte(prio), .permanent_source = permanent, .zonesId = zones}
            Return foSetZoneMultiRouteFromSime(New sNEO240EN_ROUTE_FROM_SIME_DATA() {r}, waitAck, False)
        End Function

        Public Function foClearZoneRouteFromSime(ByVal zones() As UShort) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If Not ValidZones(zones) Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            For Each z As UShort In zones
                NeoConfig.simeZones(z - 1).routed = False
                NeoConfig.simeZones(z - 1).route = Nothing
            Next
            Changed(NEO_DATA_VERSIONS.ZONE_MANAGER)
            NotifyZoneRoutes(zones)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        Public Function foClearAllSimeRountings() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            Dim zones As New List(Of UShort)
            For i As Integer = 0 To NeoConfig.simeZones.Length - 1
                If NeoConfig.simeZones(i).routed Then zones.Add(CUShort(i + 1))
            Next
            If zones.Count = 0 Then Return Result(NEO_RESULT.NEO_SUCCESS)
            Return foClearZoneRouteFromSime(zones.ToArray())
        End Function

        Public Function foGetZonesCount(ByRef count As UShort) As Boolean
            count = If(_connected, CUShort(NeoConfig.zm.zones.Length), 0US)
            Return _connected
        End Function

        Public Function foGetSourcesCount(ByRef count As UShort) As Boolean
            count = If(_connected, CUShort(LOCAL_SOURCES), 0US)
            Return _connected
        End Function

        Public Function foGetZoneVolume(ByVal zone As UShort, ByRef gain As SByte) As Boolean
            If Not ValidZone(zone) Then Return False
            gain = NeoConfig.zm.zones(zone - 1).gain
            Return True
        End Function

        Public Function foGetZoneMute(ByVal zone As UShort, ByRef mute As Boolean) As Boolean
            If Not ValidZone(zone) Then Return False
            mute = NeoConfig.zm.zones(zone - 1).mute
            Return True
        End Function

        ''' <summary>The zone's routed source: its local source id, or its Sime source id (0 = none).</summary>
        Public Function foGetZoneSource(ByVal zone As UShort, ByRef localSource As UShort, ByRef simeSource As UShort) As Boolean
            If Not ValidZone(zone) Then Return False
            With NeoConfig.simeZones(zone - 1)
                localSource = If(.routed AndAlso .route.src_isLocalSrc, .route.src_id, 0US)
                simeSource = If(.routed AndAlso Not .route.src_isLocalSrc, .route.src_id, 0US)
            End With
            Return True
        End Function

        Public Function foGetZoneExtraInfo(ByVal zone As UShort, ByRef name As String, ByRef description As String) As Boolean
            If Not ValidZone(zone) Then Return False
            name = NeoConfig.zm.zones(zone - 1).name
            description = NeoConfig.zm.zones(zone - 1).desc
            Return True
        End Function

        Public Function foGetSourceVolume(ByVal source As UShort, ByRef gain As SByte) As Boolean
            If Not ValidSource(source) Then Return False
            gain = NeoConfig.zm.sources(source - 1).gain
            Return True
        End Function

        Public Function foGetSourceMute(ByVal source As UShort, ByRef mute As Boolean) As Boolean
            If Not ValidSource(source) Then Return False
            mute = NeoConfig.zm.sources(source - 1).mute
            Return True
        End Function

        Public Function foGetSourceExtraInfo(ByVal source As UShort, ByRef name As String, ByRef description As String) As Boolean
            If Not ValidSource(source) Then Return False
            name = NeoConfig.zm.sources(source - 1).name
            description = NeoConfig.zm.sources(source - 1).desc
            Return True
        End Function

        ''' <summary>A source's level: its gain when unmuted (it plays at full scale), else silence (-100).</summary>
        Public Function foGetSourceVumeter(ByVal source As UShort, ByRef level As SByte) As Boolean
            level = CSByte(ZONE_GAIN_MIN)
            If Not ValidSource(source) Then Return False
            If Not NeoConfig.zm.sources(source - 1).mute Then level = NeoConfig.zm.sources(source - 1).gain
            Return True
        End Function

        ''' <summary>A zone's level: its routed source's level through the route and zone gains, or silence.</summary>
        Public Function foGetZoneVumeter(ByVal zone As UShort, ByRef level As SByte) As Boolean
            level = CSByte(ZONE_GAIN_MIN)
            If Not ValidZone(zone) Then Return False
            With NeoConfig.simeZones(zone - 1)
                If NeoConfig.zm.zones(zone - 1).mute OrElse Not .routed OrElse .route.src_mute Then Return True
                Dim sourceLevel As SByte = 0
                If .route.src_isLocalSrc Then foGetSourceVumeter(.route.src_id, sourceLevel)
                level = CSByte(Math.Max(ZONE_GAIN_MIN, CInt(sourceLevel) + .route.src_gain + NeoConfig.zm.zones(zone - 1).gain))
            End With
            Return True
        End Function

        ''' <summary>Zone 0 (or none) is the whole system; a zone answers while the system is in that state.</summary>
        Public Function EmergencyStatusActive(Optional ByVal zone As UShort = 0) As Boolean
            Return (zone = 0 OrElse ValidZone(zone)) AndAlso _connected AndAlso NeoConfig.systemStatus.EMG_Active
        End Function

        Public Function FailureStatusActive(Optional ByVal zone As UShort = 0) As Boolean
            Return (zone = 0 OrElse ValidZone(zone)) AndAlso _connected AndAlso NeoConfig.systemStatus.FLT_Active
        End Function

        Public Function DisarmStatusActive(Optional ByVal zone As UShort = 0) As Boolean
            Return (zone = 0 OrElse ValidZone(zone)) AndAlso _connected AndAlso NeoConfig.systemStatus.DIS_Active
        End Function

#End Region

#Region "Trace, debug tests and remote maintenance (sent to the device over UDP)"

        ''' <summary>Sends a command to the device's port; the device program acts on it.</summary>
        Private Function SendToDevice(ByVal cmd As String, ByVal ParamArray pairs() As String) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            Dim msg As New StringBuilder(MELDAREL_Discover.HEADER & ";CMD=" & cmd)
            For i As Integer = 0 To pairs.Length - 2 Step 2
                msg.Append(";" & pairs(i) & "=" & pairs(i + 1))
            Next
            Dim sep As Integer = deviceKey.LastIndexOf(":"c)
            Dim bytes() As Byte = Encoding.ASCII.GetBytes(msg.ToString())
            Try
                Using udp As New UdpClient()
                    udp.Send(bytes, bytes.Length, New IPEndPoint(IPAddress.Parse(deviceKey.Substring(0, sep)), CInt(deviceKey.Substring(sep + 1))))
                End Using
            Catch ex As SocketException
                Return Result(NEO_RESULT.NEO_ERROR)
            End Try
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Asks the device to send its trace lines to this machine's UDP port (renewed while wanted).</summary>
        Public Function foSetTraceLogin(ByVal port As Integer) As Collection
            If port < 1 OrElse port > UShort.MaxValue Then Return Result(If(_connected, NEO_RESULT.NEO_INVALID_PARAM, NEO_RESULT.NEO_NOT_CONNECTED))
            Return SendToDevice("TRACELOGIN", "PORT", port.ToString())
        End Function

        ''' <summary>Asks the device for a trace line to every logged-in port.</summary>
        Public Function foSetTracePing() As Collection
            Return SendToDevice("TRACEPING")
        End Function

        ''' <summary>Runs debug test {test 1-3, value high byte, value low byte} on the device.</summary>
        Public Function foSetEjecutaPruebaDebug(ByVal args() As Byte) As Collection
            If args Is Nothing OrElse args.Length <> 3 OrElse args(0) < 1 OrElse args(0) > 3 Then
                Return Result(If(_connected, NEO_RESULT.NEO_INVALID_PARAM, NEO_RESULT.NEO_NOT_CONNECTED))
            End If
            Return SendToDevice("DEBUGTEST", "TEST", args(0).ToString(), "VALUE", ((CInt(args(1)) << 8) Or args(2)).ToString())
        End Function

        Public Function foSetRemoteMaintenance(ByVal enable As Boolean) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            NeoConfig.remoteMaintenance = enable
            Changed(NEO_DATA_VERSIONS.deviceInfo)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Writes, for each of the device's logs, the list of every entry code that log can hold.</summary>
        Public Function foLogGenerateFullEntriesLists(ByVal fileName As String) As Collection
            If String.IsNullOrEmpty(fileName) Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            Dim text As New StringBuilder()
            For Each logType As Byte In LOG_TYPES
                text.AppendLine("Log " & LogName(logType) & " (type " & logType & ")")
                For Each code As LOG_CODES In [Enum].GetValues(GetType(LOG_CODES))
                    text.AppendLine(String.Format("  {0:D3}  {1}", CByte(code), code))
                Next
            Next
            Try
                IO.File.WriteAllText(fileName, text.ToString())
            Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException
                Return Result(NEO_RESULT.NEO_ERROR)
            End Try
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

#End Region

#Region "I2C statistics"

        Private Shared Function CopyI2cStats(ByVal s As stI2C_DEBUG_STATS_v2) As stI2C_DEBUG_STATS_v2
            Dim c As stI2C_DEBUG_STATS_v2 = s
            c.txOk = CType(s.txOk.Clone(), UInteger())
            c.rxOk = CType(s.rxOk.Clone(), UInteger())
            c.txErr = CType(s.txErr.Clone(), UInteger())
            c.rxErr = CType(s.rxErr.Clone(), UInteger())
            Return c
        End Function

        ''' <summary>
        ''' Asks the device for its I2C counters; the answer comes in i2cDebugStatsReceived. The
        ''' request and the answer cross the inter-chip link and are counted there.
        ''' </summary>
        Public Function foGetI2CDebugStats() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            Dim answer As stI2C_DEBUG_STATS_v2
            SyncLock NeoConfig
                NeoConfig.i2cStats.icTxOk += 1UI
                NeoConfig.i2cStats.icRxOk += 1UI
                answer = CopyI2cStats(NeoConfig.i2cStats)
            End SyncLock
            Threading.ThreadPool.QueueUserWorkItem(Sub(state) RaiseEvent i2cDebugStatsReceived(answer))
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        Public Function foSetI2CStatsReset() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            SyncLock NeoConfig
                NeoConfig.i2cStats = NewI2cStats()
            End SyncLock
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>A write to a DSP goes over that DSP's I2C branch (DSP 1 on branch 0, DSP 2 on branch 1).</summary>
        Private Sub CountDspWrite(ByVal dsp As Byte)
            SyncLock NeoConfig
                NeoConfig.i2cStats.txOk(dsp - 1) += 1UI
            End SyncLock
        End Sub

#End Region

#Region "DSP registers and priority input"

        ''' <summary>Writes bytes to a register of DSP 1 or 2.</summary>
        Public Function foSetWriteAdauRegister(ByVal dsp As Byte, ByVal address As UShort, ByVal data() As Byte) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If dsp < 1 OrElse dsp > 2 OrElse data Is Nothing OrElse data.Length = 0 Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            NeoConfig.dspRegisters(dsp - 1)(address) = CType(data.Clone(), Byte())
            CountDspWrite(dsp)
            Changed(NEO_DATA_VERSIONS.ADAU)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Priority input: linear gain 0 to 15.99 and volume -100 to +12 dB.</summary>
        Public Function foSetPrioInConfig(ByVal linearGain As Decimal, ByVal volume_dB As Integer, ByVal waitAck As Boolean) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If linearGain < 0 OrElse linearGain > 15.99D OrElse volume_dB < ZONE_GAIN_MIN OrElse volume_dB > 12 Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            SyncLock NeoConfig
                NeoConfig.adau.prioIn.linearGain = CSng(linearGain)
                NeoConfig.adau.prioIn.volume_dB = CShort(volume_dB)
            End SyncLock
            Return PrioInChanged()
        End Function

        ''' <summary>Priority-net TX source: 0 to 7 (physical inputs 1-5, MIC, record inputs 1-2).</summary>
        Public Function foSetPrionetTXSource(ByVal source As SByte, ByVal waitAck As Boolean) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If source < 0 OrElse source > 7 Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            SyncLock NeoConfig
                NeoConfig.adau.prioNetTxSource = CByte(source)
            End SyncLock
            Return PrioInChanged()
        End Function

        Public Function foSetPrioInActivate(ByVal active As Boolean, ByVal waitAck As Boolean) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            SyncLock NeoConfig
                NeoConfig.adau.prioActive = If(active, CByte(1), CByte(0))
            End SyncLock
            Return PrioInChanged()
        End Function

        ''' <summary>The priority input's settings (in NeoConfig.adau) were written to DSP 1.</summary>
        Private Function PrioInChanged() As Collection
            CountDspWrite(1)
            Changed(NEO_DATA_VERSIONS.ADAU, NEO_DATA_VERSIONS.NEO_ADAU_DATA_VERSION)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

#End Region

    End Class
End Namespace

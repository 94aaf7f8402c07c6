' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): ETX communications switch (ports, VLANs, registers, statistics), remote UDP clients.
' The switch is the stand-in's own: five ports, a VLAN table, a 128-byte register file whose
' 0x6E/0x6F pair gives indirect access to an 8-entry static MAC table (0x6E bit 4 set: 0x6F loads
' the entry into 0x71..0x78; clear: 0x6F stores 0x71..0x78 into the entry), and packet counters
' that count the requests the device handles (they enter on port X, the network port, and go to
' the MCU port). The remote UDP clients are the links the device holds (every NEO240EN linked to it).
Imports System.Net
Imports System.Net.Sockets

Namespace MELDAREL.Device
    Partial Public Class NEO240EN

#Region "Types"

        ''' <summary>Switch ports, also the index into etx_comm.ports and the runtime stats' ports.</summary>
        Public Enum ETX_COMM_PORTS
            PORT_A = 0
            ETX_PORT_A_232 = 0
            PORT_B = 1
            ETX_PORT_B_232 = 1
            PORT_DSP = 2
            ETX_PORT_DSP_485 = 2
            MCU = 3
            ETX_PORT_GPRS = 3
            PORT_X = 4
            ETX_PORT_X_TCP = 4
        End Enum

        Public Structure sNEO240EN_ETX_COMM_PORT
            Dim enabled As Boolean
            ''' <summary>VLAN the port gives untagged frames; one of the VLAN table's ids.</summary>
            Dim def_vlan As UShort
            ''' <summary>Link state (hardware): read only, the device ignores it on a set.</summary>
            Dim link As Boolean
        End Structure

        Public Structure sNEO240EN_ETX_COMM_VLAN
            Dim table_index As Byte
            Dim vlan_id As UShort
            Dim port_A_member As Boolean
            Dim port_B_member As Boolean
            Dim port_X_member As Boolean
            Dim port_MCU_member As Boolean
            Dim port_DSP_member As Boolean
        End Structure

        Public Structure sNEO240EN_ETX_COMM
            ''' <summary>Indexed by ETX_COMM_PORTS.</summary>
            Dim ports() As sNEO240EN_ETX_COMM_PORT
            Dim vlans() As sNEO240EN_ETX_COMM_VLAN
            ''' <summary>The two DIP switches: bit 1 Sw1, bit 0 Sw2.</summary>
            Dim dip_switch_status As Byte
        End Structure

        Public Structure stSWITCH_RUNTIME_STATS_SINGLE_PORT
            Dim tx_packets As UInteger
            Dim rx_packets As UInteger
            ''' <summary>Drops since the previous stats request.</summary>
            Dim tx_drops As UInteger
            Dim rx_drops As UInteger
            Dim tx_drops_acum As UInteger
            Dim rx_drops_acum As UInteger
        End Structure

        Public Structure stSWITCH_RUNTIME_STATS_MCU
            Dim rxIrqCount As UInteger
            Dim rx_mac_packets As UInteger
            Dim rx_fw_packets As UInteger
            Dim rx_fw_drops_ovf As UInteger
            Dim rx_fw_drops_err As UInteger
            Dim rx_firewall_dropped As UInteger
        End Structure

        Public Structure stSWITCH_RUNTIME_STATS
            ''' <summary>Device uptime in ms when the sample was taken.</summary>
            Dim tickstamp_ms As UInteger
            Dim ports() As stSWITCH_RUNTIME_STATS_SINGLE_PORT
            Dim mcu As stSWITCH_RUNTIME_STATS_MCU
        End Structure

        Public Structure sNEO240EN_UDP_CLIENT_INFO
            Dim clientIndex As Byte
            Dim ip() As Byte
            Dim port As Integer
            Dim levelAccess As Byte
            Dim runtime As Boolean
            Dim exclusive As Boolean
            Dim connectionStart As Date
            ''' <summary>Seconds since the client's last request.</summary>
            Dim lastCom As Integer
            Dim tag As String
        End Structure

        Public Structure sNEO240EN_REMOTE_APP_INFO
            Dim udpClients() As sNEO240EN_UDP_CLIENT_INFO
            ''' <summary>Index of the asking driver's own client in udpClients, -1 when absent.</summary>
            Dim localIndex As SByte
        End Structure

        Public Event evCommToolRegValReceived(ByVal addrs() As Byte, ByVal regVal() As Byte)
        Public Event evSwitchRuntimeStatsReceived(ByVal stats As stSWITCH_RUNTIME_STATS)

        Partial Public Class NEO_CONFIG
            Public etx_comm As sNEO240EN_ETX_COMM = FactoryEtxComm()
            Public remoteAppInfo As sNEO240EN_REMOTE_APP_INFO = New sNEO240EN_REMOTE_APP_INFO With {.localIndex = -1}
            ''' <summary>The switch's register file, 0x00..0x7F.</summary>
            Friend etxRegisters() As Byte = FactoryEtxRegisters()
            ''' <summary>The static MAC table: 8 entries of the 8 bytes 0x71..0x78 hold.</summary>
            Friend etxStaticMac()() As Byte = Enumerable.Range(0, 8).Select(Function(i) New Byte(7) {}).ToArray()
            Friend etxPortCounters(4) As stSWITCH_RUNTIME_STATS_SINGLE_PORT
            Friend etxMcuCounters As stSWITCH_RUNTIME_STATS_MCU
            ''' <summary>When the device last started (uptime origin).</summary>
            Friend bootTime As Date = Date.Now
        End Class

        Private Shared Function FactoryEtxComm() As sNEO240EN_ETX_COMM
            Dim c As New sNEO240EN_ETX_COMM
            ReDim c.ports(4)
            For i As Integer = 0 To 4
                c.ports(i).enabled = True
                c.ports(i).def_vlan = 1
            Next
            ' Cabled at the factory: the internal MCU and DSP ports and the network port X.
            c.ports(ETX_COMM_PORTS.MCU).link = True
            c.ports(ETX_COMM_PORTS.PORT_DSP).link = True
            c.ports(ETX_COMM_PORTS.PORT_X).link = True
            c.vlans = New sNEO240EN_ETX_COMM_VLAN() {New sNEO240EN_ETX_COMM_VLAN With {
                .table_index = 1, .vlan_id = 1, .port_A_member = True, .port_B_member = True,
                .port_X_member = True, .port_MCU_member = True, .port_DSP_member = True}}
            Return c
        End Function

        Private Const ETX_CHIP_ID0 As Byte = &H95
        ''' <summary>Chip revision 4 in bits 7..1, switch started (bit 0).</summary>
        Private Const ETX_CHIP_ID1 As Byte = &H9

        Private Shared Function FactoryEtxRegisters() As Byte()
            Dim r(&H7F) As Byte
            r(0) = ETX_CHIP_ID0
            r(1) = ETX_CHIP_ID1
            Return r
        End Function

#End Region

#Region "Switch configuration and registers"

        ''' <summary>Sets the ports and the VLAN table; state "state" = ResultOK when stored.</summary>
        Public Function foSetEtxCommConfiguration(ByVal ports() As sNEO240EN_ETX_COMM_PORT, ByVal vlans() As sNEO240EN_ETX_COMM_VLAN) As Dictionary(Of String, Object)
            Dim r As New Dictionary(Of String, Object)
            If Not _connected Then
                r("state") = NEO_RESULT.NEO_NOT_CONNECTED
                Return r
            End If
            Dim valid As Boolean = ports IsNot Nothing AndAlso ports.Length = 5 AndAlso vlans IsNot Nothing AndAlso vlans.Length >= 1 AndAlso vlans.Length <= 16
            If valid Then
                Dim ids As New List(Of UShort)
                For Each v As sNEO240EN_ETX_COMM_VLAN In vlans
                    If v.vlan_id < 1 OrElse v.vlan_id > 4095 OrElse ids.Contains(v.vlan_id) Then valid = False
                    ids.Add(v.vlan_id)
                Next
                For Each p As sNEO240EN_ETX_COMM_PORT In ports
                    If Not ids.Contains(p.def_vlan) Then valid = False
                Next
            End If
            If Not valid Then
                r("state") = NEO_RESULT.NEO_INVALID_PARAM
                Return r
            End If
            With NeoConfig.etx_comm
                Dim newPorts(4) As sNEO240EN_ETX_COMM_PORT
                For i As Integer = 0 To 4
                    newPorts(i) = ports(i)
                    newPorts(i).link = .ports(i).link
                Next
                .ports = newPorts
                .vlans = CType(vlans.Clone(), sNEO240EN_ETX_COMM_VLAN())
            End With
            Changed(NEO_DATA_VERSIONS.ETX_COMM_CONFIG)
            r("state") = NEO_RESULT.ResultOK
            Return r
        End Function

        ''' <summary>Writes one switch register; 0x6F starts an indirect MAC table access.</summary>
        Public Function foSetEtxCommWriteReg(ByVal addr As Integer, ByVal value As Integer) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If addr < 0 OrElse addr > &H7F OrElse value < 0 OrElse value > 255 Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            CountRequest()
            Dim regs() As Byte = NeoConfig.etxRegisters
            SyncLock regs
                Select Case addr
                    Case 0
                        ' Chip id: read only.
                    Case 1
                        regs(1) = CByte((ETX_CHIP_ID1 And &HFE) Or (value And 1))
                    Case &H6F
                        regs(addr) = CByte(value)
                        Dim entry As Integer = value And &HF
                        If entry <= 7 Then
                            If (regs(&H6E) And &H10) <> 0 Then
                                Array.Copy(NeoConfig.etxStaticMac(entry), 0, regs, &H71, 8)
                            Else
                                Array.Copy(regs, &H71, NeoConfig.etxStaticMac(entry), 0, 8)
                            End If
                        End If
                    Case Else
                        regs(addr) = CByte(value)
                End Select
            End SyncLock
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Requests every register; evCommToolRegValReceived brings them.</summary>
        Public Function foGetETXCommReadRegisters() As Collection
            Return foGetETXCommReadRegisters(Enumerable.Range(0, &H80).Select(Function(i) CByte(i)).ToArray())
        End Function

        ''' <summary>Requests the given registers; evCommToolRegValReceived brings them, from another thread.</summary>
        Public Function foGetETXCommReadRegisters(ByVal addrs() As Byte) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If addrs Is Nothing OrElse addrs.Length = 0 OrElse addrs.Any(Function(a) a > &H7F) Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            CountRequest()
            Dim asked() As Byte = CType(addrs.Clone(), Byte())
            Dim values(asked.Length - 1) As Byte
            Dim regs() As Byte = NeoConfig.etxRegisters
            SyncLock regs
                For i As Integer = 0 To asked.Length - 1
                    values(i) = regs(asked(i))
                Next
            End SyncLock
            Threading.ThreadPool.QueueUserWorkItem(Sub(s) RaiseEvent evCommToolRegValReceived(asked, values))
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

#End Region

#Region "Runtime statistics"

        ''' <summary>Counts one request the device handled, and its answer.</summary>
        Private Sub CountRequest()
            If Not _connected Then Return
            lastRequest = Date.Now
            Dim cfg As NEO_CONFIG = NeoConfig
            SyncLock cfg.etxPortCounters
                cfg.etxPortCounters(ETX_COMM_PORTS.PORT_X).rx_packets += 1UI
                cfg.etxPortCounters(ETX_COMM_PORTS.PORT_X).tx_packets += 1UI
                cfg.etxPortCounters(ETX_COMM_PORTS.MCU).tx_packets += 1UI
                cfg.etxPortCounters(ETX_COMM_PORTS.MCU).rx_packets += 1UI
                cfg.etxMcuCounters.rxIrqCount += 1UI
                cfg.etxMcuCounters.rx_mac_packets += 1UI
                cfg.etxMcuCounters.rx_fw_packets += 1UI
            End SyncLock
        End Sub

        ''' <summary>Requests the switch counters; evSwitchRuntimeStatsReceived brings them, from another thread.</summary>
        Public Function foGetSwitchRuntimeStats() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            CountRequest()
            Dim cfg As NEO_CONFIG = NeoConfig
            Dim stats As New stSWITCH_RUNTIME_STATS
            SyncLock cfg.etxPortCounters
                stats.tickstamp_ms = CUInt((Date.Now - cfg.bootTime).TotalMilliseconds Mod UInteger.MaxValue)
                stats.ports = CType(cfg.etxPortCounters.Clone(), stSWITCH_RUNTIME_STATS_SINGLE_PORT())
                stats.mcu = cfg.etxMcuCounters
                ' The per-request drop counts start again after each read.
                For i As Integer = 0 To 4
                    cfg.etxPortCounters(i).tx_drops = 0
                    cfg.etxPortCounters(i).rx_drops = 0
                Next
            End SyncLock
            Threading.ThreadPool.QueueUserWorkItem(Sub(s) RaiseEvent evSwitchRuntimeStatsReceived(stats))
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

#End Region

#Region "Remote UDP clients"

        ' This link, as the device sees it among its clients.
        Private clientTag As String
        Private clientStart As Date
        Private lastRequest As Date
        Private clientEndPoint As IPEndPoint
        Private clientRuntime As Boolean
        Private clientExclusive As Boolean
        ''' <summary>Access level the device grants this client (3 unless UDP password access is on).</summary>
        Friend clientLevel As Byte

        ''' <summary>A new link: the device takes it into its client list.</summary>
        Private Sub TakeClient(ByVal clientName As String)
            clientTag = If(clientName, String.Empty)
            clientStart = Date.Now
            lastRequest = clientStart
            clientRuntime = False
            clientExclusive = False
            clientLevel = If(NeoConfig.deviceInfo.enableUdpPassAccess, CByte(1), CByte(3))
            clientEndPoint = Nothing
            ' The address and port this machine reaches the device from.
            Try
                Dim parts() As String = deviceKey.Split(":"c)
                Using probe As New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
                    probe.Connect(IPAddress.Parse(parts(0)), CInt(parts(1)))
                    clientEndPoint = CType(probe.LocalEndPoint, IPEndPoint)
                End Using
            Catch ex As Exception
            End Try
            If clientEndPoint Is Nothing Then clientEndPoint = New IPEndPoint(IPAddress.Loopback, 0)
        End Sub

        ''' <summary>Reads the device's list of UDP clients into NeoConfig.remoteAppInfo.</summary>
        Public Function foGetRemoteAppStatus() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            CountRequest()
            Dim clients As New List(Of sNEO240EN_UDP_CLIENT_INFO)
            Dim local As SByte = -1
            Dim links() As NEO240EN
            SyncLock devices
                links = NeoConfig.links.ToArray()
            End SyncLock
            For Each l As NEO240EN In links
                If l Is Me Then local = CSByte(clients.Count)
                clients.Add(New sNEO240EN_UDP_CLIENT_INFO With {
                    .clientIndex = CByte(clients.Count), .ip = l.clientEndPoint.Address.GetAddressBytes(),
                    .port = l.clientEndPoint.Port, .levelAccess = l.clientLevel, .runtime = l.clientRuntime,
                    .exclusive = l.clientExclusive, .connectionStart = l.clientStart,
                    .lastCom = CInt(Math.Floor((Date.Now - l.lastRequest).TotalSeconds)), .tag = l.clientTag})
            Next
            NeoConfig.remoteAppInfo = New sNEO240EN_REMOTE_APP_INFO With {.udpClients = clients.ToArray(), .localIndex = local}
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Runtime mode for this client (the device sends it runtime data only).</summary>
        Public Function foSetUdpClientRuntimeMode(ByVal runtime As Boolean) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            clientRuntime = runtime
            Changed(NEO_DATA_VERSIONS.REMOTE_APPS)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Asks for (or gives up) exclusive access; refused while another client holds it.</summary>
        Public Function foSetUdpClientExclusiveRequest(ByVal exclusive As Boolean) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If exclusive Then
                SyncLock devices
                    If NeoConfig.links.Any(Function(l) l IsNot Me AndAlso l.clientExclusive) Then Return Result(NEO_RESULT.NEO_ERROR)
                    clientExclusive = True
                End SyncLock
            Else
                clientExclusive = False
            End If
            Changed(NEO_DATA_VERSIONS.REMOTE_APPS)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

#End Region

    End Class
End Namespace

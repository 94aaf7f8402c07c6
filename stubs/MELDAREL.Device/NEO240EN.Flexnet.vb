' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): FLEXNET extensions, ACSI local bus and ACSINet.
' FLEXNET: a master keeps the table of its extensions (flexnetSlaves). Each extension is a device
' of its own on the network (the device program started with --extension 1 --master 0 on its own
' address, port 60000): discovery, adding and the link monitor reach it with the connect probe,
' and linking writes the extension's own state (flexnetSlaveConfig), which a NEO240EN connected to
' the extension then reads. ACSI: the local bus holds the microphones installed in the devices
' table (an installed microphone is plugged in; one uninstalled stays on the bus and shows when
' plug and play is on). ACSINet: the domain configuration and the receiver's runtime view of it.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports MELDAREL.Tools

Namespace MELDAREL.Device
    Partial Public Class NEO240EN

#Region "FLEXNET types and state"

        ''' <summary>UDP port of every FLEXNET extension (the program connects to them there).</summary>
        Public Const FLEXNET_PORT As Integer = 60000
        ''' <summary>Most extensions one master handles (the link monitor's widest table).</summary>
        Public Const FLEXNET_MAX_SLAVES As Integer = 60
        ''' <summary>How long a discovery waits for the extensions' answers.</summary>
        Private Const FLEXNET_DISCOVER_WINDOW_MS As Integer = 800
        ''' <summary>How long one link monitor round waits for the extensions' answers.</summary>
        Private Const FLEXNET_PING_WINDOW_MS As Integer = 200
        ''' <summary>Loop supervision token counter with no token missing, and its limit.</summary>
        Private Const LOOP_TOKEN_BASELINE As UInteger = &H29UI
        Private Const LOOP_TOKEN_MISSING_LIMIT As UInteger = &H14UI
        Private Const LOOP_STATUS_RUNNING As UInteger = &H1UI
        Private Const LOOP_STATUS_BROKEN_RING As UInteger = &H2UI
        Private Const LOOP_STATUS_MISSING_LINK As UInteger = &H4UI
        Private Const LOOP_STATUS_HALTED As UInteger = &H8UI
        ''' <summary>File tags of the two FLEXNET configuration encodings.</summary>
        Private Const FLEXNET_FILE_TAG As String = "FLEX"
        Private Const FLEXNET_FLASH_FILE_TAG As String = "FLXF"

        ''' <summary>One extension in the master's table.</summary>
        Public Structure sNEO240EN_FLEXNET_SLAVES_INFO
            Dim id As Byte
            Dim modelCode As NEO_DEVICE_MODELS
            Dim meldarelDeviceCode As MELDAREL_DEVICE_MODELS
            Dim modelo As String
            Dim serial As String
            Dim so_ver As String
            Dim ap_ver As String
            Dim IP() As Byte
            Dim Submask() As Byte
            Dim Gateway() As Byte
            Dim MAC() As Byte
            Dim firstOutputId As UInt16
            Dim outputsCount As Byte
            ''' <summary>The extension did not answer the last discovery or check.</summary>
            Dim missing As Boolean
        End Structure

        ''' <summary>An extension's own view of its master.</summary>
        Public Structure sNEO240EN_FLEXNET_SLAVE_CONFIG
            Dim linkedToAMaster As Boolean
            Dim masterIP() As Byte
            Dim linkActive As Boolean
        End Structure

        ''' <summary>Link monitor counters of one extension (master side: tx and ping errors; extension side: rx).</summary>
        Public Structure sNEO240EN_FLEXNET_LINK_MONITOR_NODE
            Dim ip() As Byte
            ''' <summary>Pings the extension missed in the last round.</summary>
            Dim pingErr As UInt16
            Dim txUni As UInteger
            Dim txBro As UInteger
            Dim rxUni As UInteger
            Dim rxBro As UInteger
        End Structure

        ''' <summary>The master's loop (ring) supervision counters.</summary>
        Public Structure sNEO240EN_LOOP_SUPERVISION_MONITOR
            Dim status As UInteger
            Dim sentTokens As UInteger
            Dim recvTokens As UInteger
            Dim currentTokenCount As UInteger
            Dim tokenCountMax As UInteger
            Dim openBackupCount As UInteger
            Dim stormDetectedCount As UInteger
            Dim sendFailCount As UInteger
        End Structure

        Partial Public Class NEO_CONFIG
            ''' <summary>A master's extensions (factory: none).</summary>
            Public flexnetSlaves() As sNEO240EN_FLEXNET_SLAVES_INFO = New sNEO240EN_FLEXNET_SLAVES_INFO() {}
            ''' <summary>An extension's link to its master (factory: not linked).</summary>
            Public flexnetSlaveConfig As sNEO240EN_FLEXNET_SLAVE_CONFIG
            ''' <summary>Master: one node per extension, in table order.</summary>
            Friend flexLinkMonitor() As sNEO240EN_FLEXNET_LINK_MONITOR_NODE = New sNEO240EN_FLEXNET_LINK_MONITOR_NODE() {}
            ''' <summary>Extension: what it received from its master.</summary>
            Friend flexRxMonitor As sNEO240EN_FLEXNET_LINK_MONITOR_NODE
            Friend flexLoopMonitor As sNEO240EN_LOOP_SUPERVISION_MONITOR = New sNEO240EN_LOOP_SUPERVISION_MONITOR With {.currentTokenCount = LOOP_TOKEN_BASELINE}
            Friend flexDiscoverRunning As Boolean
            Friend flexMonitorRunning As Boolean
            ''' <summary>Master backup addresses start as 0.0.0.0 (deviceInfo has no initializer of its own).</summary>
            Private ReadOnly masterBackupDefaultsSet As Boolean = SetMasterBackupDefaults()

            Private Function SetMasterBackupDefaults() As Boolean
                deviceInfo.masterBkpConfig.MainMasterIP = New Byte(3) {}
                deviceInfo.masterBkpConfig.BackupMasterIP = New Byte(3) {}
                Return True
            End Function
        End Class

        ''' <summary>Guards the FLEXNET tables, which discovery and monitor rounds change from worker threads.</summary>
        Private Shared ReadOnly flexLock As New Object

#End Region

#Region "FLEXNET: discovery, add, unlink"

        ''' <summary>Discovers extensions on the master's subnet.</summary>
        Public Function foSetLaunchFlexnetDiscover() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            Dim ip() As Byte = NeoConfig.ethConfig.ip
            Dim mask() As Byte = NeoConfig.ethConfig.mask
            If ip Is Nothing OrElse mask Is Nothing Then Return Result(NEO_RESULT.NEO_ERROR)
            Dim net As UInteger = ToUInt(ip) And ToUInt(mask)
            Dim hosts As UInteger = Not ToUInt(mask)
            ' Larger subnets are scanned on their first 1024 addresses.
            If hosts > 1025UI Then hosts = 1025UI
            If hosts < 2UI Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            Return LaunchFlexnetDiscover(net + 1UI, net + hosts - 1UI)
        End Function

        ''' <summary>Discovers extensions between two addresses (both included, at most 1024).</summary>
        Public Function foSetLaunchFlexnetDiscover(ByVal ipFrom As String, ByVal ipTo As String) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            Dim a As UInteger, b As UInteger
            If Not TryParseIPv4(ipFrom, a) OrElse Not TryParseIPv4(ipTo, b) Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            If b < a OrElse b - a >= 1024UI Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            Return LaunchFlexnetDiscover(a, b)
        End Function

        Private Function LaunchFlexnetDiscover(ByVal first As UInteger, ByVal last As UInteger) As Collection
            If Not NeoConfig.deviceInfo.master Then Return Result(NEO_RESULT.NEO_ERROR)
            Dim cfg As NEO_CONFIG = NeoConfig
            SyncLock flexLock
                If cfg.flexDiscoverRunning Then Return Result(NEO_RESULT.NEO_ERROR)
                cfg.flexDiscoverRunning = True
            End SyncLock
            Threading.ThreadPool.QueueUserWorkItem(
                Sub(state)
                    Try
                        Dim targets As New List(Of String)
                        For v As UInteger = first To last
                            targets.Add(FromUInt(v))
                        Next
                        Dim answers As Dictionary(Of String, Dictionary(Of String, String)) = FlexnetScan(targets, FLEXNET_DISCOVER_WINDOW_MS)
                        TakeFlexnetAnswers(cfg, answers, first, last, True)
                    Finally
                        cfg.flexDiscoverRunning = False
                    End Try
                End Sub)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Adds an extension by address and model; it is checked on the network afterwards.</summary>
        Public Function foSetAddFlexnetDevice(ByVal ip As String, ByVal model As NEO_DEVICE_MODELS) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            Dim addr As UInteger
            If Not NeoConfig.deviceInfo.master OrElse Not TryParseIPv4(ip, addr) Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            Dim outputs As Byte = FlexnetModelOutputs(model)
            If outputs = 0 Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            Dim cfg As NEO_CONFIG = NeoConfig
            SyncLock flexLock
                Dim list As New List(Of sNEO240EN_FLEXNET_SLAVES_INFO)(cfg.flexnetSlaves)
                If list.Count >= FLEXNET_MAX_SLAVES Then Return Result(NEO_RESULT.NEO_ERROR)
                If list.Exists(Function(s) ToUInt(s.IP) = addr) OrElse ToUInt(cfg.ethConfig.ip) = addr Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
                Dim info As sNEO240EN_FLEXNET_SLAVES_INFO = NewFlexnetSlave(cfg, list, addr, model)
                info.missing = True
                list.Add(info)
                cfg.flexnetSlaves = list.ToArray()
            End SyncLock
            Changed(NEO_DATA_VERSIONS.FLEXNET, NEO_DATA_VERSIONS.DATA_VERSION_NEO_240_FLEX)
            CheckFlexnetSlaves(cfg, {FromUInt(addr)})
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Unlinks the extensions with these ids.</summary>
        Public Function foSetUnlinkFlexnetDevice(ByVal ids() As Byte) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If ids Is Nothing OrElse ids.Length = 0 OrElse Not NeoConfig.deviceInfo.master Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            Dim removed As New List(Of sNEO240EN_FLEXNET_SLAVES_INFO)
            SyncLock flexLock
                Dim list As New List(Of sNEO240EN_FLEXNET_SLAVES_INFO)
                For Each s As sNEO240EN_FLEXNET_SLAVES_INFO In NeoConfig.flexnetSlaves
                    If Array.IndexOf(ids, s.id) >= 0 Then removed.Add(s) Else list.Add(s)
                Next
                If removed.Count = 0 Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
                NeoConfig.flexnetSlaves = list.ToArray()
            End SyncLock
            For Each s As sNEO240EN_FLEXNET_SLAVES_INFO In removed
                LinkExtension(FromUInt(ToUInt(s.IP)), Nothing, Nothing)
            Next
            Changed(NEO_DATA_VERSIONS.FLEXNET, NEO_DATA_VERSIONS.DATA_VERSION_NEO_240_FLEX)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        Public Function foSetUnlinkAllFlexnetDevices() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If Not NeoConfig.deviceInfo.master Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            Dim removed() As sNEO240EN_FLEXNET_SLAVES_INFO
            SyncLock flexLock
                removed = NeoConfig.flexnetSlaves
                NeoConfig.flexnetSlaves = New sNEO240EN_FLEXNET_SLAVES_INFO() {}
            End SyncLock
            For Each s As sNEO240EN_FLEXNET_SLAVES_INFO In removed
                LinkExtension(FromUInt(ToUInt(s.IP)), Nothing, Nothing)
            Next
            Changed(NEO_DATA_VERSIONS.FLEXNET, NEO_DATA_VERSIONS.DATA_VERSION_NEO_240_FLEX)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Outputs of an extension model; 0 for a model that is no FLEXNET extension.</summary>
        Private Shared Function FlexnetModelOutputs(ByVal model As NEO_DEVICE_MODELS) As Byte
            Select Case model
                Case NEO_DEVICE_MODELS.NEOX_4CH, NEO_DEVICE_MODELS.NEOX_4CH_EXT, NEO_DEVICE_MODELS.NEOX_4CH_PLUS, NEO_DEVICE_MODELS.NEOX_4CH_PLUS_EXT,
                     NEO_DEVICE_MODELS.MODEL_NEO4250E, NEO_DEVICE_MODELS.MODEL_NEO4500E, NEO_DEVICE_MODELS.MODEL_NEO4500LE
                    Return 4
                Case NEO_DEVICE_MODELS.NEOX_8CH_EXT, NEO_DEVICE_MODELS.NEOX_8CH_PLUS_EXT, NEO_DEVICE_MODELS.MODEL_NEO8120E, NEO_DEVICE_MODELS.MODEL_NEO8250E
                    Return 8
                Case Else
                    Return 0
            End Select
        End Function

        ''' <summary>A new table entry: the next free id and the outputs after the last ones in use.</summary>
        Private Shared Function NewFlexnetSlave(ByVal cfg As NEO_CONFIG, ByVal list As List(Of sNEO240EN_FLEXNET_SLAVES_INFO), ByVal addr As UInteger, ByVal model As NEO_DEVICE_MODELS) As sNEO240EN_FLEXNET_SLAVES_INFO
            Dim nextId As Integer = 2
            Dim nextOutput As Integer = If(cfg.deviceInfo.outputsCount > 0, cfg.deviceInfo.outputsCount, 8) + 1
            For Each s As sNEO240EN_FLEXNET_SLAVES_INFO In list
                nextId = Math.Max(nextId, s.id + 1)
                nextOutput = Math.Max(nextOutput, s.firstOutputId + s.outputsCount)
            Next
            Dim outputs As Byte = FlexnetModelOutputs(model)
            Dim info As New sNEO240EN_FLEXNET_SLAVES_INFO With {
                .id = CByte(Math.Min(nextId, 255)), .modelCode = model, .outputsCount = outputs,
                .firstOutputId = CUShort(Math.Min(nextOutput, UShort.MaxValue)), .IP = FromUIntBytes(addr),
                .Submask = CType(cfg.ethConfig.mask.Clone(), Byte()), .Gateway = CType(cfg.ethConfig.gateway.Clone(), Byte()),
                .MAC = New Byte(5) {}, .serial = String.Empty, .so_ver = String.Empty, .ap_ver = String.Empty,
                .modelo = fsGetNeoDeviceModelsString(model, cfg.deviceInfo.oemDevice, cfg.deviceInfo.isNeoPlus),
                .meldarelDeviceCode = If(Not cfg.deviceInfo.isNeoPlus, MELDAREL_DEVICE_MODELS.NEOX_4CH, If(outputs = 8, MELDAREL_DEVICE_MODELS.NEOX_8CH_EXT, MELDAREL_DEVICE_MODELS.NEOX_4CH_EXT))}
            Return info
        End Function

        ''' <summary>
        ''' Takes the answers of a scan of first..last: new extensions are added, known ones get their
        ''' identity and are found again, known ones in the range that did not answer are missing.
        ''' Every answering extension is linked to this master.
        ''' </summary>
        Private Shared Sub TakeFlexnetAnswers(ByVal cfg As NEO_CONFIG, ByVal answers As Dictionary(Of String, Dictionary(Of String, String)), ByVal first As UInteger, ByVal last As UInteger, ByVal addNew As Boolean)
            Dim ownIp As UInteger = ToUInt(cfg.ethConfig.ip)
            Dim linked As New List(Of KeyValuePair(Of String, Dictionary(Of String, String)))
            SyncLock flexLock
                Dim list As New List(Of sNEO240EN_FLEXNET_SLAVES_INFO)(cfg.flexnetSlaves)
                For i As Integer = 0 To list.Count - 1
                    Dim s As sNEO240EN_FLEXNET_SLAVES_INFO = list(i)
                    Dim addr As UInteger = ToUInt(s.IP)
                    If addr < first OrElse addr > last Then Continue For
                    Dim answer As Dictionary(Of String, String) = Nothing
                    s.missing = Not (answers.TryGetValue(FromUInt(addr), answer) AndAlso answer("EXTENSION") = "1")
                    If Not s.missing Then
                        TakeIdentity(s, answer)
                        linked.Add(New KeyValuePair(Of String, Dictionary(Of String, String))(FromUInt(addr), answer))
                    End If
                    list(i) = s
                Next
                If addNew Then
                    ' New extensions take ids and outputs in address order.
                    For Each kv As KeyValuePair(Of String, Dictionary(Of String, String)) In answers.OrderBy(Function(a) ToUInt(IPAddress.Parse(a.Key).GetAddressBytes()))
                        Dim addr As UInteger = 0
                        If kv.Value("EXTENSION") <> "1" OrElse Not TryParseIPv4(kv.Key, addr) OrElse addr = ownIp Then Continue For
                        If list.Exists(Function(s) ToUInt(s.IP) = addr) OrElse list.Count >= FLEXNET_MAX_SLAVES Then Continue For
                        Dim model As NEO_DEVICE_MODELS = CType(CInt(kv.Value("MODELCODE")), NEO_DEVICE_MODELS)
                        Dim info As sNEO240EN_FLEXNET_SLAVES_INFO = NewFlexnetSlave(cfg, list, addr, model)
                        If info.outputsCount = 0 Then info.outputsCount = If(model = NEO_DEVICE_MODELS.NEOX_4CH, CByte(4), CByte(8))
                        info.modelo = kv.Value("MODEL")
                        TakeIdentity(info, kv.Value)
                        list.Add(info)
                        linked.Add(kv)
                    Next
                End If
                cfg.flexnetSlaves = list.ToArray()
            End SyncLock
            For Each kv As KeyValuePair(Of String, Dictionary(Of String, String)) In linked
                LinkExtension(kv.Key, kv.Value, cfg.ethConfig.ip)
            Next
            ChangedOn(cfg, NEO_DATA_VERSIONS.FLEXNET, NEO_DATA_VERSIONS.DATA_VERSION_NEO_240_FLEX)
        End Sub

        ''' <summary>Checks the given extensions on the network (in the background) and links those that answer.</summary>
        Private Shared Sub CheckFlexnetSlaves(ByVal cfg As NEO_CONFIG, ByVal ips As IEnumerable(Of String))
            Dim targets As New List(Of String)(ips)
            If targets.Count = 0 Then Return
            Threading.ThreadPool.QueueUserWorkItem(
                Sub(state)
                    Dim answers As Dictionary(Of String, Dictionary(Of String, String)) = FlexnetScan(targets, FLEXNET_DISCOVER_WINDOW_MS)
                    For Each ip As String In targets
                        Dim a As UInteger = 0
                        TryParseIPv4(ip, a)
                        TakeFlexnetAnswers(cfg, answers, a, a, False)
                    Next
                End Sub)
        End Sub

        Private Shared Sub TakeIdentity(ByRef s As sNEO240EN_FLEXNET_SLAVES_INFO, ByVal answer As Dictionary(Of String, String))
            s.serial = answer("SERIAL")
            s.MAC = answer("MAC").Split(":"c).Select(Function(h) Convert.ToByte(h, 16)).ToArray()
            Dim etx As Integer = CInt(answer("FWVER"))
            s.ap_ver = "v" & (etx \ 100).ToString("00") & "." & (etx Mod 100).ToString("00") & "." & CInt(answer("FRONTFW")).ToString("00") & "." & CInt(answer("ETXBUILD")).ToString("00")
            s.so_ver = "v" & CInt(answer("FRONTFW")).ToString("00") & "." & CInt(answer("FRONTBUILD")).ToString("00")
        End Sub

        ''' <summary>
        ''' Writes an extension's link to its master in the extension's own state (kept by this
        ''' process for that device, as for every linked device). masterIp Nothing unlinks it.
        ''' </summary>
        Private Shared Sub LinkExtension(ByVal ip As String, ByVal answer As Dictionary(Of String, String), ByVal masterIp() As Byte)
            Dim ext As NEO_CONFIG = ExtensionState(ip, answer)
            If ext Is Nothing Then Return
            If masterIp Is Nothing Then
                ext.flexnetSlaveConfig = New sNEO240EN_FLEXNET_SLAVE_CONFIG()
            Else
                ext.flexnetSlaveConfig = New sNEO240EN_FLEXNET_SLAVE_CONFIG With {.linkedToAMaster = True, .masterIP = CType(masterIp.Clone(), Byte()), .linkActive = True}
            End If
            ChangedOn(ext, NEO_DATA_VERSIONS.FLEXNET, NEO_DATA_VERSIONS.DATA_VERSION_EXTENSION_ZM)
        End Sub

        ''' <summary>
        ''' The state this process keeps for the extension at ip: the one of its last link when the
        ''' device still has that configuration, else a new one (when its answer is known).
        ''' </summary>
        Private Shared Function ExtensionState(ByVal ip As String, ByVal answer As Dictionary(Of String, String)) As NEO_CONFIG
            Dim key As String = ip & ":" & FLEXNET_PORT
            SyncLock devices
                Dim cfg As NEO_CONFIG = Nothing
                If devices.TryGetValue(key, cfg) AndAlso (answer Is Nothing OrElse cfg.generation = answer("CFGGEN")) Then Return cfg
                If answer Is Nothing Then Return Nothing
                Dim fresh As New NEO_CONFIG()
                fresh.generation = answer("CFGGEN")
                If cfg IsNot Nothing Then
                    fresh.links.AddRange(cfg.links)
                    For Each other As NEO240EN In fresh.links
                        other.NeoConfig = fresh
                    Next
                End If
                devices(key) = fresh
                Return fresh
            End SyncLock
        End Function

        ''' <summary>The data of a device changed: as Changed, for a device's state this driver is not linked to.</summary>
        Private Shared Sub ChangedOn(ByVal cfg As NEO_CONFIG, ByVal ParamArray areas() As NEO_DATA_VERSIONS)
            Dim link As NEO240EN = Nothing
            SyncLock devices
                If cfg.links.Count > 0 Then link = cfg.links(0)
            End SyncLock
            If link IsNot Nothing Then
                link.Changed(areas)
            Else
                For Each a As NEO_DATA_VERSIONS In areas
                    cfg.versions(a) += 1S
                Next
                cfg.versions(NEO_DATA_VERSIONS.NEO_CFG_VERSION) += 1S
            End If
        End Sub

        ''' <summary>
        ''' Sends the connect probe to every address (FLEXNET port) and collects the answers that
        ''' come within the window, by address. A failed send counts in sendFails.
        ''' </summary>
        Private Shared Function FlexnetScan(ByVal ips As List(Of String), ByVal windowMs As Integer, Optional ByRef sendFails As Integer = 0) As Dictionary(Of String, Dictionary(Of String, String))
            Dim answers As New Dictionary(Of String, Dictionary(Of String, String))
            Using udp As New UdpClient(New IPEndPoint(IPAddress.Any, 0))
                Dim request() As Byte = Encoding.ASCII.GetBytes(MELDAREL_Discover.HEADER & ";CMD=PROBE")
                For Each ip As String In ips
                    Try
                        udp.Send(request, request.Length, New IPEndPoint(IPAddress.Parse(ip), FLEXNET_PORT))
                    Catch ex As SocketException
                        sendFails += 1
                    End Try
                Next
                Dim wanted As New HashSet(Of String)(ips)
                Dim until As Date = Date.Now.AddMilliseconds(windowMs)
                Do While Date.Now < until AndAlso answers.Count < wanted.Count
                    Dim left As Integer = CInt((until - Date.Now).TotalMilliseconds)
                    If left <= 0 Then Exit Do
                    udp.Client.ReceiveTimeout = left
                    Try
                        Dim from As New IPEndPoint(IPAddress.Any, 0)
                        Dim f As Dictionary(Of String, String) = MELDAREL_Discover.ParseMessage(Encoding.ASCII.GetString(udp.Receive(from)))
                        If f Is Nothing OrElse Not f.ContainsKey("CMD") OrElse f("CMD") <> "DEVICE" Then Continue Do
                        Dim ip As String = from.Address.ToString()
                        If wanted.Contains(ip) Then answers(ip) = f
                    Catch ex As SocketException
                        ' Timeout, or an ICMP "port unreachable" from an address where nothing listens.
                    End Try
                Loop
            End Using
            Return answers
        End Function

        Private Shared Function TryParseIPv4(ByVal text As String, ByRef value As UInteger) As Boolean
            Dim a As IPAddress = Nothing
            If text Is Nothing OrElse text.Trim().Split("."c).Length <> 4 Then Return False
            If Not IPAddress.TryParse(text.Trim(), a) OrElse a.AddressFamily <> AddressFamily.InterNetwork Then Return False
            value = ToUInt(a.GetAddressBytes())
            Return True
        End Function

        Private Shared Function ToUInt(ByVal b() As Byte) As UInteger
            If b Is Nothing OrElse b.Length < 4 Then Return 0UI
            Return (CUInt(b(0)) << 24) Or (CUInt(b(1)) << 16) Or (CUInt(b(2)) << 8) Or CUInt(b(3))
        End Function

        Private Shared Function FromUIntBytes(ByVal v As UInteger) As Byte()
            Return New Byte() {CByte(v >> 24), CByte((v >> 16) And &HFFUI), CByte((v >> 8) And &HFFUI), CByte(v And &HFFUI)}
        End Function

        Private Shared Function FromUInt(ByVal v As UInteger) As String
            Return String.Join(".", FromUIntBytes(v).Select(Function(x) x.ToString()))
        End Function

#End Region

#Region "FLEXNET: configuration file"

        ''' <summary>Writes a FLEXNET table to a file (plain encoding); False when the table is not valid.</summary>
        Public Function fEncodeFlexnetConfig(ByVal slaves() As sNEO240EN_FLEXNET_SLAVES_INFO, ByVal fileName As String) As Boolean
            Return WriteFlexnetFile(slaves, fileName, False)
        End Function

        ''' <summary>Writes a FLEXNET table to a file in the flash encoding (Neo-Plus: it also holds the MELDAREL model codes).</summary>
        Public Function fEncodeFlashFlexnetConfig(ByVal slaves() As sNEO240EN_FLEXNET_SLAVES_INFO, ByVal fileName As String) As Boolean
            Return WriteFlexnetFile(slaves, fileName, True)
        End Function

        ''' <summary>Loads a FLEXNET configuration file (either encoding) as the master's table; the extensions are checked afterwards.</summary>
        Public Function foImportFlexnetConfiguration(ByVal fileName As String) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If Not NeoConfig.deviceInfo.master Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            If fileName Is Nothing OrElse Not IO.File.Exists(fileName) Then Return Result(NEO_RESULT.RESUL_FILE_NOT_EXISTS)
            Dim table() As sNEO240EN_FLEXNET_SLAVES_INFO
            Try
                table = DecodeFlexnetConfig(IO.File.ReadAllBytes(fileName))
            Catch ex As IO.IOException
                table = Nothing
            End Try
            If table Is Nothing Then Return Result(NEO_RESULT.RESUL_INVALID_FILE)
            Dim cfg As NEO_CONFIG = NeoConfig
            Dim old() As sNEO240EN_FLEXNET_SLAVES_INFO
            SyncLock flexLock
                old = cfg.flexnetSlaves
                For i As Integer = 0 To table.Length - 1
                    table(i).missing = True
                Next
                cfg.flexnetSlaves = table
            End SyncLock
            For Each s As sNEO240EN_FLEXNET_SLAVES_INFO In old
                If Not table.Any(Function(t) ToUInt(t.IP) = ToUInt(s.IP)) Then LinkExtension(FromUInt(ToUInt(s.IP)), Nothing, Nothing)
            Next
            Changed(NEO_DATA_VERSIONS.FLEXNET, NEO_DATA_VERSIONS.DATA_VERSION_NEO_240_FLEX)
            CheckFlexnetSlaves(cfg, table.Select(Function(t) FromUInt(ToUInt(t.IP))))
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>
        ''' A table is valid with at most FLEXNET_MAX_SLAVES entries, ids from 2 up and unique, 1 to 8
        ''' outputs each from output 1 up, no two output ranges overlapping, and 4-byte addresses.
        ''' </summary>
        Private Shared Function ValidFlexnetTable(ByVal slaves() As sNEO240EN_FLEXNET_SLAVES_INFO) As Boolean
            If slaves Is Nothing OrElse slaves.Length > FLEXNET_MAX_SLAVES Then Return False
            For i As Integer = 0 To slaves.Length - 1
                With slaves(i)
                    If .id < 2 OrElse .outputsCount < 1 OrElse .outputsCount > 8 OrElse .firstOutputId < 1 Then Return False
                    If .IP Is Nothing OrElse .IP.Length <> 4 Then Return False
                    For j As Integer = 0 To i - 1
                        If slaves(j).id = .id Then Return False
                        If .firstOutputId < slaves(j).firstOutputId + slaves(j).outputsCount AndAlso slaves(j).firstOutputId < .firstOutputId + .outputsCount Then Return False
                    Next
                End With
            Next
            Return True
        End Function

        Private Shared Function WriteFlexnetFile(ByVal slaves() As sNEO240EN_FLEXNET_SLAVES_INFO, ByVal fileName As String, ByVal flash As Boolean) As Boolean
            If String.IsNullOrEmpty(fileName) OrElse Not ValidFlexnetTable(slaves) Then Return False
            Try
                IO.File.WriteAllBytes(fileName, EncodeFlexnetConfig(slaves, flash))
                Return True
            Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is NotSupportedException
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Encoding: tag (4 ASCII), count, then per extension id, model code, [flash: MELDAREL model
        ''' code], outputs count, first output (2 bytes, LE), IP, mask, gateway (4 each), MAC (6),
        ''' model name and serial (length + ASCII); last the 16-bit sum of all bytes before it (LE).
        ''' </summary>
        Private Shared Function EncodeFlexnetConfig(ByVal slaves() As sNEO240EN_FLEXNET_SLAVES_INFO, ByVal flash As Boolean) As Byte()
            Dim b As New List(Of Byte)(Encoding.ASCII.GetBytes(If(flash, FLEXNET_FLASH_FILE_TAG, FLEXNET_FILE_TAG)))
            b.Add(CByte(slaves.Length))
            For Each s As sNEO240EN_FLEXNET_SLAVES_INFO In slaves
                b.Add(s.id)
                b.Add(CByte(s.modelCode))
                If flash Then b.Add(CByte(s.meldarelDeviceCode))
                b.Add(s.outputsCount)
                b.AddRange(BitConverter.GetBytes(s.firstOutputId))
                b.AddRange(Fixed(s.IP, 4))
                b.AddRange(Fixed(s.Submask, 4))
                b.AddRange(Fixed(s.Gateway, 4))
                b.AddRange(Fixed(s.MAC, 6))
                AddText(b, s.modelo)
                AddText(b, s.serial)
            Next
            Dim sum As UShort = CUShort(b.Sum(Function(x) CInt(x)) And &HFFFF)
            b.AddRange(BitConverter.GetBytes(sum))
            Return b.ToArray()
        End Function

        ''' <summary>Reads back either encoding; Nothing when the bytes are not a valid FLEXNET configuration.</summary>
        Private Shared Function DecodeFlexnetConfig(ByVal data() As Byte) As sNEO240EN_FLEXNET_SLAVES_INFO()
            If data Is Nothing OrElse data.Length < 7 Then Return Nothing
            Dim tag As String = Encoding.ASCII.GetString(data, 0, 4)
            If tag <> FLEXNET_FILE_TAG AndAlso tag <> FLEXNET_FLASH_FILE_TAG Then Return Nothing
            Dim flash As Boolean = (tag = FLEXNET_FLASH_FILE_TAG)
            Dim sum As Integer = 0
            For i As Integer = 0 To data.Length - 3
                sum += data(i)
            Next
            If CUShort(sum And &HFFFF) <> BitConverter.ToUInt16(data, data.Length - 2) Then Return Nothing
            Try
                Dim p As Integer = 4
                Dim table(data(p) - 1) As sNEO240EN_FLEXNET_SLAVES_INFO
                p += 1
                For i As Integer = 0 To table.Length - 1
                    With table(i)
                        .id = data(p) : p += 1
                        .modelCode = CType(CInt(data(p)), NEO_DEVICE_MODELS) : p += 1
                        If flash Then .meldarelDeviceCode = CType(data(p), MELDAREL_DEVICE_MODELS) : p += 1
                        .outputsCount = data(p) : p += 1
                        .firstOutputId = BitConverter.ToUInt16(data, p) : p += 2
                        .IP = Slice(data, p, 4) : p += 4
                        .Submask = Slice(data, p, 4) : p += 4
                        .Gateway = Slice(data, p, 4) : p += 4
                        .MAC = Slice(data, p, 6) : p += 6
                        .modelo = ReadText(data, p)
                        .serial = ReadText(data, p)
                        .so_ver = String.Empty
                        .ap_ver = String.Empty
                    End With
                Next
                If p <> data.Length - 2 OrElse Not ValidFlexnetTable(table) Then Return Nothing
                Return table
            Catch ex As Exception When TypeOf ex Is IndexOutOfRangeException OrElse TypeOf ex Is ArgumentException
                Return Nothing
            End Try
        End Function

        Private Shared Function Fixed(ByVal b() As Byte, ByVal n As Integer) As Byte()
            Dim r(n - 1) As Byte
            If b IsNot Nothing Then Array.Copy(b, r, Math.Min(n, b.Length))
            Return r
        End Function

        Private Shared Function Slice(ByVal data() As Byte, ByVal p As Integer, ByVal n As Integer) As Byte()
            If p + n > data.Length Then Throw New IndexOutOfRangeException()
            Dim r(n - 1) As Byte
            Array.Copy(data, p, r, 0, n)
            Return r
        End Function

        Private Shared Sub AddText(ByVal b As List(Of Byte), ByVal text As String)
            Dim t() As Byte = Encoding.ASCII.GetBytes(If(text, String.Empty))
            If t.Length > 255 Then ReDim Preserve t(254)
            b.Add(CByte(t.Length))
            b.AddRange(t)
        End Sub

        Private Shared Function ReadText(ByVal data() As Byte, ByRef p As Integer) As String
            Dim n As Integer = data(p)
            Dim t As String = Encoding.ASCII.GetString(Slice(data, p + 1, n))
            p += 1 + n
            Return t
        End Function

#End Region

#Region "FLEXNET: link and loop monitor"

        ''' <summary>Clears the link monitor counters (and the loop supervision counters of a master).</summary>
        Public Function foClearFlexnetPingMonitor() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            SyncLock flexLock
                Dim nodes() As sNEO240EN_FLEXNET_LINK_MONITOR_NODE = NeoConfig.flexLinkMonitor
                For i As Integer = 0 To nodes.Length - 1
                    nodes(i) = New sNEO240EN_FLEXNET_LINK_MONITOR_NODE With {.ip = nodes(i).ip}
                Next
                NeoConfig.flexRxMonitor = New sNEO240EN_FLEXNET_LINK_MONITOR_NODE With {.ip = NeoConfig.flexRxMonitor.ip}
                Dim status As UInteger = NeoConfig.flexLoopMonitor.status
                NeoConfig.flexLoopMonitor = New sNEO240EN_LOOP_SUPERVISION_MONITOR With {.status = status, .currentTokenCount = LOOP_TOKEN_BASELINE, .tokenCountMax = LOOP_TOKEN_BASELINE}
            End SyncLock
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>
        ''' Asks for a link monitor round. A master pings each extension once (unicast) and sends
        ''' one broadcast token round; the answers come in the background and update the counters
        ''' read by foGetFlexLinkMonitorReadback. An extension has nothing to send.
        ''' </summary>
        Public Function foGetFlexLinkMonitor() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If Not NeoConfig.deviceInfo.master Then Return Result(NEO_RESULT.NEO_SUCCESS)
            Dim cfg As NEO_CONFIG = NeoConfig
            SyncLock flexLock
                If cfg.flexMonitorRunning Then Return Result(NEO_RESULT.NEO_SUCCESS)
                cfg.flexMonitorRunning = True
            End SyncLock
            Threading.ThreadPool.QueueUserWorkItem(
                Sub(state)
                    Try
                        FlexnetMonitorRound(cfg)
                    Finally
                        cfg.flexMonitorRunning = False
                    End Try
                End Sub)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        Private Shared Sub FlexnetMonitorRound(ByVal cfg As NEO_CONFIG)
            Dim slaves() As sNEO240EN_FLEXNET_SLAVES_INFO = cfg.flexnetSlaves
            Dim ips As New List(Of String)
            For Each s As sNEO240EN_FLEXNET_SLAVES_INFO In slaves
                ips.Add(FromUInt(ToUInt(s.IP)))
            Next
            Dim fails As Integer = 0
            Dim answers As Dictionary(Of String, Dictionary(Of String, String)) = FlexnetScan(ips, FLEXNET_PING_WINDOW_MS, fails)
            Dim reached As New List(Of KeyValuePair(Of String, Dictionary(Of String, String)))
            SyncLock flexLock
                Dim nodes(slaves.Length - 1) As sNEO240EN_FLEXNET_LINK_MONITOR_NODE
                For i As Integer = 0 To slaves.Length - 1
                    ' Counters follow the extension (by address) when the table changed.
                    For Each old As sNEO240EN_FLEXNET_LINK_MONITOR_NODE In cfg.flexLinkMonitor
                        If ToUInt(old.ip) = ToUInt(slaves(i).IP) Then nodes(i) = old
                    Next
                    nodes(i).ip = Fixed(slaves(i).IP, 4)
                    nodes(i).txUni += 1UI
                    nodes(i).txBro += 1UI
                    Dim answer As Dictionary(Of String, String) = Nothing
                    If answers.TryGetValue(ips(i), answer) Then
                        nodes(i).pingErr = 0US
                        reached.Add(New KeyValuePair(Of String, Dictionary(Of String, String))(ips(i), answer))
                    Else
                        nodes(i).pingErr = 1US
                    End If
                Next
                cfg.flexLinkMonitor = nodes
                With cfg.flexLoopMonitor
                    .sentTokens += 1UI
                    .sendFailCount += CUInt(fails)
                    Dim wasBroken As Boolean = (.status And LOOP_STATUS_BROKEN_RING) <> 0
                    If slaves.Length = 0 Then
                        .status = LOOP_STATUS_MISSING_LINK
                    ElseIf reached.Count = slaves.Length Then
                        .recvTokens += 1UI
                        .currentTokenCount = LOOP_TOKEN_BASELINE
                        .status = LOOP_STATUS_RUNNING
                    Else
                        .currentTokenCount = Math.Min(Math.Max(.currentTokenCount, LOOP_TOKEN_BASELINE) + 1UI, LOOP_TOKEN_BASELINE + LOOP_TOKEN_MISSING_LIMIT)
                        .status = LOOP_STATUS_RUNNING Or LOOP_STATUS_BROKEN_RING
                        If Not wasBroken Then .openBackupCount += 1UI
                    End If
                    If cfg.deviceInfo.masterBkpConfig.enable AndAlso cfg.deviceInfo.masterBkpConfig.iAmBackup Then .status = .status Or LOOP_STATUS_HALTED
                    .tokenCountMax = Math.Max(.tokenCountMax, .currentTokenCount)
                End With
            End SyncLock
            ' What each reached extension received from its master.
            For Each kv As KeyValuePair(Of String, Dictionary(Of String, String)) In reached
                Dim ext As NEO_CONFIG = ExtensionState(kv.Key, kv.Value)
                SyncLock flexLock
                    ext.flexRxMonitor.ip = FromUIntBytes(ToUInt(cfg.ethConfig.ip))
                    ext.flexRxMonitor.rxUni += 1UI
                    ext.flexRxMonitor.rxBro += 1UI
                    ext.flexnetSlaveConfig.linkActive = ext.flexnetSlaveConfig.linkedToAMaster
                End SyncLock
            Next
        End Sub

        ''' <summary>A master's counters, one node per extension; an extension's own receive counters as one node.</summary>
        Public Function foGetFlexLinkMonitorReadback(ByRef nodes() As sNEO240EN_FLEXNET_LINK_MONITOR_NODE) As Collection
            If Not _connected Then
                nodes = Nothing
                Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            End If
            SyncLock flexLock
                If NeoConfig.deviceInfo.master Then
                    nodes = CType(NeoConfig.flexLinkMonitor.Clone(), sNEO240EN_FLEXNET_LINK_MONITOR_NODE())
                Else
                    nodes = New sNEO240EN_FLEXNET_LINK_MONITOR_NODE() {NeoConfig.flexRxMonitor}
                End If
            End SyncLock
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>The master's loop supervision counters; valid only on a linked master.</summary>
        Public Function foGetFlexLoopSupervisionMonitorReadback(ByRef readback As sNEO240EN_LOOP_SUPERVISION_MONITOR, ByRef valid As Boolean) As Collection
            valid = _connected AndAlso NeoConfig.deviceInfo.master
            If Not valid Then
                readback = New sNEO240EN_LOOP_SUPERVISION_MONITOR()
                Return Result(If(_connected, NEO_RESULT.NEO_ERROR, NEO_RESULT.NEO_NOT_CONNECTED))
            End If
            SyncLock flexLock
                readback = NeoConfig.flexLoopMonitor
            End SyncLock
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

#End Region

#Region "FLEXNET: master settings"

        ''' <summary>Subnet broadcast of FLEXNET traffic (ETX firmware 126 build 6 and later).</summary>
        Public Function foSetFlexnetSubnetBroadcastEnable(ByVal enable As Boolean) As Collection
            With NeoConfig.deviceInfo
                Dim Valid As Boolean = .etxFwVer > 126 OrElse (.etxFwVer = 126 AndAlso .etxBuildNum >= 6)
                Dim r As Collection = Checked(Valid)
                If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
                .enableFlexnetSubnetBroadcast = enable
            End With
            Changed(NEO_DATA_VERSIONS.deviceInfo, NEO_DATA_VERSIONS.FLEXNET)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>
        ''' Master backup (Neo-Plus masters): the main and the backup master's addresses. The unit
        ''' whose address is the backup's is the backup; it stays in hibernation while the main
        ''' master answers on the network.
        ''' </summary>
        Public Function foSetMasterBackupModeConfig(ByVal enable As Boolean, ByVal mainMasterIp As String, ByVal backupMasterIp As String) As Collection
            Dim main As UInteger, backup As UInteger
            Dim valid As Boolean = TryParseIPv4(mainMasterIp, main) AndAlso TryParseIPv4(backupMasterIp, backup) AndAlso
                                   NeoConfig.deviceInfo.isNeoPlus AndAlso NeoConfig.deviceInfo.master AndAlso Not (enable AndAlso main = backup)
            Dim r As Collection = Checked(valid)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            Dim cfg As NEO_CONFIG = NeoConfig
            Dim iAmBackup As Boolean = enable AndAlso ToUInt(cfg.ethConfig.ip) = backup
            cfg.deviceInfo.masterBkpConfig = New sMASTER_BACKUP_CONFIG With {
                .enable = enable, .iAmBackup = iAmBackup, .modeHibernationActive = False,
                .MainMasterIP = FromUIntBytes(main), .BackupMasterIP = FromUIntBytes(backup)}
            RebuildAcsinetRuntime(cfg)
            Changed(NEO_DATA_VERSIONS.deviceInfo, NEO_DATA_VERSIONS.FLEXNET, NEO_DATA_VERSIONS.ACSINET_RUNTIME)
            If iAmBackup Then
                Dim port As Integer = CInt(deviceKey.Substring(deviceKey.LastIndexOf(":"c) + 1))
                Threading.ThreadPool.QueueUserWorkItem(
                    Sub(state)
                        Dim mainAnswers As Boolean = (Probe(FromUInt(main), port) IsNot Nothing)
                        If cfg.deviceInfo.masterBkpConfig.iAmBackup Then
                            cfg.deviceInfo.masterBkpConfig.modeHibernationActive = mainAnswers
                            ChangedOn(cfg, NEO_DATA_VERSIONS.deviceInfo)
                        End If
                    End Sub)
            End If
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>
        ''' The unit whose ECI (fire panel) input is the system's general entry: 0 none, 1 the
        ''' master, n the extension with id n.
        ''' persist: ignored, the stand-in's device keeps every setting.
        ''' </summary>
        Public Function foSetGeneralECIEntryPoint(ByVal entryPoint As Integer, ByVal persist As Boolean) As Collection
            Dim r As Collection = Checked(entryPoint >= 0 AndAlso entryPoint <= 1 + NeoConfig.flexnetSlaves.Length)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.eci.generalEciEntryPoint = CByte(entryPoint)
            Changed(NEO_DATA_VERSIONS.ECI, NEO_DATA_VERSIONS.FLEXNET)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Whether this program may run maintenance actions (firmware updates) during an emergency.</summary>
        Public Property ActionsInEMGEnabled As Boolean = False

#End Region

#Region "ACSI local bus"

        ''' <summary>Models on the ACSI bus, numbered as the device reports them.</summary>
        Public Enum ACSI_DEVICE_TYPES As Byte
            NONE = 0
            MIC_MPS8 = 1
            MIC_VAP1 = 2
            IK_NEO = 3
            IK_ONE = 4
            IK_NEXO = 5
            MIC_VAP1_FES = 6
            MIC_MPS8_PLUS = 7
        End Enum

        Public Enum ACSI_BUS_MODES As Byte
            ACSI_BUS_AUTODETECT = 0
            ACSI_BUS_V1 = 1
            ACSI_BUS_V2 = 2
        End Enum

        ''' <summary>One address of the ACSI devices table: local bus settings and its ACSINet profile.</summary>
        Public Structure sNEO240EN_ACSI2_DEVICES_TABLE_INFO
            Dim addr As Byte
            Dim installed As Boolean
            Dim supervision As Boolean
            Dim type As ACSI_DEVICE_TYPES
            Dim description As String
            Dim customPrio As Byte
            Dim volPA As SByte
            Dim volVA As SByte
            Dim btnInGroupMode() As Boolean
            Dim btnAssignation() As Byte
        End Structure

        ''' <summary>A device that answers on the local bus.</summary>
        Public Structure sNEO240EN_ACSI_DISCOVERED_INFO
            Dim addr As Byte
            Dim type As ACSI_DEVICE_TYPES
            Dim fwVer As String
            ''' <summary>Version being written by a firmware update; empty when none runs.</summary>
            Dim fwNextVer As String
            Dim fwProgress As Byte
            ''' <summary>The microphone is talking.</summary>
            Dim word As Boolean
            Dim errorFlags As UInt16
        End Structure

        Public Structure sNEO240EN_ACSI_CONFIG
            Dim busConfiguredMode As ACSI_BUS_MODES
            Dim busRuntimeMode As ACSI_BUS_MODES
            ''' <summary>Plug and play: devices on the bus that are not installed are shown too.</summary>
            Dim discoverEnabled As Boolean
            Dim devicesV2() As sNEO240EN_ACSI2_DEVICES_TABLE_INFO
            Dim discovered() As sNEO240EN_ACSI_DISCOVERED_INFO
        End Structure

        ''' <summary>Firmware version of a microphone as it leaves the factory.</summary>
        Private Const ACSI_FACTORY_FW_VERSION As String = "1.00"
        ''' <summary>ACSI firmware file: tag, model, version (length + ASCII), image, 16-bit sum (LE).</summary>
        Private Const ACSI_FW_FILE_TAG As String = "ACSIFW"

        Partial Public Class NEO_CONFIG
            Public acsi As sNEO240EN_ACSI_CONFIG = New sNEO240EN_ACSI_CONFIG With {
                .busConfiguredMode = ACSI_BUS_MODES.ACSI_BUS_AUTODETECT, .busRuntimeMode = ACSI_BUS_MODES.ACSI_BUS_AUTODETECT,
                .discoverEnabled = True, .devicesV2 = New sNEO240EN_ACSI2_DEVICES_TABLE_INFO() {},
                .discovered = New sNEO240EN_ACSI_DISCOVERED_INFO() {}}
            ''' <summary>Every device plugged on the bus (a device is plugged in when it is installed).</summary>
            Friend acsiOnBus As New List(Of sNEO240EN_ACSI_DISCOVERED_INFO)
            ''' <summary>Address told to identify itself (blink), 0 none.</summary>
            Friend acsiIdentifyAddr As Byte
        End Class

        Private Shared ReadOnly acsiLock As New Object

        ''' <summary>New ACSI configuration: bus mode, plug and play and the devices table (addresses 1 to 32).</summary>
        Public Function foSetNewAcsi2Config(ByVal busMode As ACSI_BUS_MODES, ByVal plugAndPlay As Boolean, ByVal table() As sNEO240EN_ACSI2_DEVICES_TABLE_INFO) As Collection
            Dim valid As Boolean = busMode <= ACSI_BUS_MODES.ACSI_BUS_V2 AndAlso table IsNot Nothing AndAlso table.Length <= 32
            If valid Then
                Dim seen As New HashSet(Of Byte)
                For Each d As sNEO240EN_ACSI2_DEVICES_TABLE_INFO In table
                    If d.addr < 1 OrElse d.addr > 32 OrElse Not seen.Add(d.addr) OrElse d.type > ACSI_DEVICE_TYPES.MIC_MPS8_PLUS OrElse
                       d.customPrio > 100 OrElse d.volPA < -100 OrElse d.volPA > 100 OrElse d.volVA < -100 OrElse d.volVA > 100 OrElse
                       (d.installed AndAlso d.type = ACSI_DEVICE_TYPES.NONE) OrElse (d.description IsNot Nothing AndAlso d.description.Length > 32) Then
                        valid = False
                        Exit For
                    End If
                Next
            End If
            Dim r As Collection = Checked(valid)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            Dim copy(table.Length - 1) As sNEO240EN_ACSI2_DEVICES_TABLE_INFO
            For i As Integer = 0 To table.Length - 1
                copy(i) = table(i)
                copy(i).description = If(table(i).description, String.Empty)
                copy(i).btnInGroupMode = If(table(i).btnInGroupMode Is Nothing, New Boolean() {}, CType(table(i).btnInGroupMode.Clone(), Boolean()))
                copy(i).btnAssignation = If(table(i).btnAssignation Is Nothing, New Byte() {}, CType(table(i).btnAssignation.Clone(), Byte()))
            Next
            Array.Sort(copy, Function(a, b) a.addr.CompareTo(b.addr))
            SyncLock acsiLock
                NeoConfig.acsi.busConfiguredMode = busMode
                NeoConfig.acsi.discoverEnabled = plugAndPlay
                NeoConfig.acsi.devicesV2 = copy
                ' Installing a device plugs it on the bus; a new model at an address replaces the old one.
                For Each d As sNEO240EN_ACSI2_DEVICES_TABLE_INFO In copy
                    If Not d.installed Then Continue For
                    Dim i As Integer = NeoConfig.acsiOnBus.FindIndex(Function(x) x.addr = d.addr)
                    If i >= 0 AndAlso NeoConfig.acsiOnBus(i).type = d.type Then Continue For
                    If i >= 0 Then NeoConfig.acsiOnBus.RemoveAt(i)
                    NeoConfig.acsiOnBus.Add(New sNEO240EN_ACSI_DISCOVERED_INFO With {.addr = d.addr, .type = d.type, .fwVer = ACSI_FACTORY_FW_VERSION, .fwNextVer = String.Empty})
                Next
                RefreshAcsiBus(NeoConfig)
            End SyncLock
            Changed(NEO_DATA_VERSIONS.ACSI_DEVICES_TABLE, NEO_DATA_VERSIONS.ACSI_LOCAL_BUS, NEO_DATA_VERSIONS.SYSTEM_STATUS)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>
        ''' What the bus shows: the installed devices plugged on it, and with plug and play the other
        ''' plugged ones. Autodetect runs ACSI v2 once a device answers.
        ''' </summary>
        Private Shared Sub RefreshAcsiBus(ByVal cfg As NEO_CONFIG)
            Dim shown As New List(Of sNEO240EN_ACSI_DISCOVERED_INFO)
            For Each d As sNEO240EN_ACSI_DISCOVERED_INFO In cfg.acsiOnBus.OrderBy(Function(x) x.addr)
                If cfg.acsi.discoverEnabled OrElse cfg.acsi.devicesV2.Any(Function(t) t.addr = d.addr AndAlso t.installed) Then shown.Add(d)
            Next
            cfg.acsi.discovered = shown.ToArray()
            If cfg.acsi.busConfiguredMode <> ACSI_BUS_MODES.ACSI_BUS_AUTODETECT Then
                cfg.acsi.busRuntimeMode = cfg.acsi.busConfiguredMode
            Else
                cfg.acsi.busRuntimeMode = If(shown.Count > 0, ACSI_BUS_MODES.ACSI_BUS_V2, ACSI_BUS_MODES.ACSI_BUS_AUTODETECT)
            End If
            cfg.systemStatus.ACSI_Mode = CByte(cfg.acsi.busRuntimeMode)
        End Sub

        ''' <summary>Makes the device at addr identify itself (ACSI v2 bus only).</summary>
        Public Function foSetAcsiIdentifyDevice(ByVal addr As Byte) As Collection
            Dim valid As Boolean = NeoConfig.acsi.busRuntimeMode = ACSI_BUS_MODES.ACSI_BUS_V2 AndAlso
                                   NeoConfig.acsi.discovered.Any(Function(d) d.addr = addr)
            Dim r As Collection = Checked(valid)
            If r("state") = NEO_RESULT.NEO_SUCCESS Then NeoConfig.acsiIdentifyAddr = addr
            Return r
        End Function

        ''' <summary>
        ''' Checks an ACSI firmware file; gives its version and model (0: any MPS/VAP microphone).
        ''' Format: "ACSIFW", model, version length, version (ASCII), image (1 byte or more), 16-bit sum of all bytes before it (LE).
        ''' </summary>
        Public Shared Function CheckValidAcsiFirmwareFile(ByVal fileName As String, ByRef version As String, ByRef model As Byte) As Boolean
            Try
                If fileName Is Nothing OrElse Not IO.File.Exists(fileName) Then Return False
                Dim data() As Byte = IO.File.ReadAllBytes(fileName)
                Dim tagLen As Integer = ACSI_FW_FILE_TAG.Length
                If data.Length < tagLen + 5 OrElse Encoding.ASCII.GetString(data, 0, tagLen) <> ACSI_FW_FILE_TAG Then Return False
                Dim verLen As Integer = data(tagLen + 1)
                If verLen = 0 OrElse tagLen + 2 + verLen + 1 + 2 > data.Length Then Return False
                Dim sum As Integer = 0
                For i As Integer = 0 To data.Length - 3
                    sum += data(i)
                Next
                If CUShort(sum And &HFFFF) <> BitConverter.ToUInt16(data, data.Length - 2) Then Return False
                model = data(tagLen)
                version = Encoding.ASCII.GetString(data, tagLen + 2, verLen)
                Return True
            Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is ArgumentException
                Return False
            End Try
        End Function

        ''' <summary>
        ''' True when a device at one of the addresses is of another model than the firmware's
        ''' (model 0 fits every MPS/VAP microphone); gives the first such address and its model.
        ''' </summary>
        Public Function fbCheckAcsiFirmwareModelConflict(ByVal addrs() As Byte, ByVal fwModel As Byte, ByRef conflictAddr As Byte, ByRef conflictModel As Byte) As Boolean
            If addrs Is Nothing Then Return False
            For Each a As Byte In addrs
                For Each d As sNEO240EN_ACSI_DISCOVERED_INFO In NeoConfig.acsi.discovered
                    If d.addr <> a Then Continue For
                    Dim fits As Boolean
                    If fwModel = 0 Then
                        fits = d.type = ACSI_DEVICE_TYPES.MIC_MPS8 OrElse d.type = ACSI_DEVICE_TYPES.MIC_MPS8_PLUS OrElse d.type = ACSI_DEVICE_TYPES.MIC_VAP1 OrElse d.type = ACSI_DEVICE_TYPES.MIC_VAP1_FES
                    Else
                        fits = (CByte(d.type) = fwModel)
                    End If
                    If Not fits Then
                        conflictAddr = d.addr
                        conflictModel = CByte(d.type)
                        Return True
                    End If
                Next
            Next
            Return False
        End Function

        ''' <summary>
        ''' Sends a firmware file to the devices at the addresses: each shows the new version and its
        ''' progress until the update ends (about 1.5 s) or is cancelled. waitEnd: return when it ends.
        ''' </summary>
        Public Function foSendAcsiFirmware(ByVal fileName As String, ByVal addrs() As Byte, ByVal waitEnd As Boolean) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            Dim version As String = Nothing
            Dim model As Byte
            If Not CheckValidAcsiFirmwareFile(fileName, version, model) Then Return Result(NEO_RESULT.RESUL_INVALID_FILE)
            If addrs Is Nothing OrElse addrs.Length = 0 Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            Dim cfg As NEO_CONFIG = NeoConfig
            SyncLock acsiLock
                For Each a As Byte In addrs
                    If Not cfg.acsi.discovered.Any(Function(d) d.addr = a AndAlso String.IsNullOrEmpty(d.fwNextVer)) Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
                Next
                SetAcsiUpdate(cfg, addrs, Function(d) New sNEO240EN_ACSI_DISCOVERED_INFO With {.addr = d.addr, .type = d.type, .fwVer = d.fwVer, .fwNextVer = version, .fwProgress = 0, .word = d.word, .errorFlags = d.errorFlags})
            End SyncLock
            Changed(NEO_DATA_VERSIONS.ACSI_LOCAL_BUS)
            Dim done As New Threading.ManualResetEvent(False)
            Threading.ThreadPool.QueueUserWorkItem(
                Sub(state)
                    For stepN As Integer = 1 To 10
                        Threading.Thread.Sleep(150)
                        Dim running As Boolean
                        Dim progress As Integer = stepN * 10
                        SyncLock acsiLock
                            ' A cancelled device no longer shows this version; it is left alone.
                            running = cfg.acsiOnBus.Any(Function(d) addrs.Contains(d.addr) AndAlso d.fwNextVer = version)
                            SetAcsiUpdate(cfg, addrs, Function(d)
                                                          If d.fwNextVer <> version Then Return d
                                                          If progress = 100 Then
                                                              d.fwVer = version
                                                              d.fwNextVer = String.Empty
                                                              d.fwProgress = 0
                                                          Else
                                                              d.fwProgress = CByte(progress)
                                                          End If
                                                          Return d
                                                      End Function)
                        End SyncLock
                        If Not running Then Exit For
                        ChangedOn(cfg, NEO_DATA_VERSIONS.ACSI_LOCAL_BUS)
                    Next
                    done.Set()
                End Sub)
            If waitEnd Then done.WaitOne()
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Cancels the firmware update of the devices at the addresses.</summary>
        Public Function foSetAcsiCancelFwUpdate(ByVal addrs() As Byte) As Collection
            Dim r As Collection = Checked(addrs IsNot Nothing AndAlso addrs.Length > 0)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            SyncLock acsiLock
                SetAcsiUpdate(NeoConfig, addrs, Function(d)
                                                    d.fwNextVer = String.Empty
                                                    d.fwProgress = 0
                                                    Return d
                                                End Function)
            End SyncLock
            Changed(NEO_DATA_VERSIONS.ACSI_LOCAL_BUS)
            Return r
        End Function

        ''' <summary>Applies change to the bus devices at the addresses and refreshes what the bus shows (caller holds acsiLock).</summary>
        Private Shared Sub SetAcsiUpdate(ByVal cfg As NEO_CONFIG, ByVal addrs() As Byte, ByVal change As Func(Of sNEO240EN_ACSI_DISCOVERED_INFO, sNEO240EN_ACSI_DISCOVERED_INFO))
            For i As Integer = 0 To cfg.acsiOnBus.Count - 1
                If addrs.Contains(cfg.acsiOnBus(i).addr) Then cfg.acsiOnBus(i) = change(cfg.acsiOnBus(i))
            Next
            RefreshAcsiBus(cfg)
        End Sub

#End Region

#Region "ACSINet"

        ''' <summary>ACSINet domain configuration (UID 0 or no senders: ACSINet off).</summary>
        Public Structure stACSINET_CONFIG
            Dim domainUID As UInt32
            Dim domainName As String
            Dim senderCount As Byte
            ''' <summary>0: not set, the channel follows the domain UID.</summary>
            Dim acsinetChannel As Byte
            Dim concurrency As Byte
            ''' <summary>Sender locked to a device UID; 0 takes any.</summary>
            Dim senderUIDList() As UInt32
            ''' <summary>Bit 0: supervised.</summary>
            Dim senderCfgFlagsList() As Byte
        End Structure

        ''' <summary>What the receiver sees of one sender.</summary>
        Public Structure stACSINET_SENDER_STATUS
            Dim supervisionEnabled As Boolean
            Dim lock As Boolean
            Dim linkError As Boolean
            Dim deviceModel As MELDAREL_DEVICE_MODELS
            Dim deviceUID As UInt32
            Dim micsCount As Byte
            Dim talking As Boolean
            Dim sourceId As UInt16
            Dim talkingMicModel As MELDAREL_DEVICE_MODELS
            Dim talkingMicAddr As Byte
            Dim statusFlags As Byte
        End Structure

        Public Structure stACSINET_RUNTIME_INFO
            Dim paramVersion As Short
            Dim receiverModelCode As MELDAREL_DEVICE_MODELS
            Dim receiverUID As UInt32
            Dim receiverHasBackupConfiguration As Boolean
            Dim receiverBackupModelCode As MELDAREL_DEVICE_MODELS
            Dim receiverBackupUID As UInt32
            Dim acsinetSenderStatusList() As stACSINET_SENDER_STATUS
        End Structure

        Public Structure stACSINET_SENDER_IP
            Dim ip() As Byte
        End Structure

        Public Structure stACSINET_SENDERS_IP_LIST
            Dim paramVer As Byte
            Dim list() As stACSINET_SENDER_IP
        End Structure

        Partial Public Class NEO_CONFIG
            Public acsinetConfig As stACSINET_CONFIG = New stACSINET_CONFIG With {
                .domainUID = 0, .domainName = "ACSNet Domain", .senderCount = 0, .acsinetChannel = 0, .concurrency = 1,
                .senderUIDList = New UInt32() {}, .senderCfgFlagsList = New Byte() {}}
            Public acsinetRuntime As stACSINET_RUNTIME_INFO = New stACSINET_RUNTIME_INFO With {.acsinetSenderStatusList = New stACSINET_SENDER_STATUS() {}}
            Public acsinetSendersIpList As stACSINET_SENDERS_IP_LIST = New stACSINET_SENDERS_IP_LIST With {.list = New stACSINET_SENDER_IP() {}}
            ''' <summary>Senders told to identify themselves: one bit per sender (16 bytes).</summary>
            Friend acsinetIdentifyMask() As Byte = New Byte(15) {}
        End Class

        Public Function foSetACSINetConfig(ByVal newConfig As stACSINET_CONFIG) As Collection
            Dim n As Integer = newConfig.senderCount
            Dim valid As Boolean = newConfig.domainUID <= 128UI AndAlso n <= 128 AndAlso
                                   Not (newConfig.domainUID > 0UI AndAlso n < 1) AndAlso
                                   newConfig.concurrency >= 1 AndAlso newConfig.concurrency <= 16 AndAlso
                                   newConfig.acsinetChannel <= 128 AndAlso
                                   newConfig.domainName IsNot Nothing AndAlso newConfig.domainName.Length <= 32 AndAlso
                                   newConfig.senderUIDList IsNot Nothing AndAlso newConfig.senderUIDList.Length = n AndAlso
                                   newConfig.senderCfgFlagsList IsNot Nothing AndAlso newConfig.senderCfgFlagsList.Length = n
            Dim r As Collection = Checked(valid)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            newConfig.senderUIDList = CType(newConfig.senderUIDList.Clone(), UInt32())
            newConfig.senderCfgFlagsList = CType(newConfig.senderCfgFlagsList.Clone(), Byte())
            NeoConfig.acsinetConfig = newConfig
            RebuildAcsinetRuntime(NeoConfig)
            Changed(NEO_DATA_VERSIONS.ACSINET_CONFIG, NEO_DATA_VERSIONS.ACSINET_RUNTIME)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>
        ''' The receiver's view of its domain: this device as receiver (and its backup master), one
        ''' status per configured sender. No sender has linked yet, so each shows a link error.
        ''' </summary>
        Private Shared Sub RebuildAcsinetRuntime(ByVal cfg As NEO_CONFIG)
            Dim n As Integer = cfg.acsinetConfig.senderCount
            Dim senders(n - 1) As stACSINET_SENDER_STATUS
            Dim ips(n - 1) As stACSINET_SENDER_IP
            For i As Integer = 0 To n - 1
                senders(i).supervisionEnabled = (cfg.acsinetConfig.senderCfgFlagsList(i) And 1) <> 0
                senders(i).lock = cfg.acsinetConfig.senderUIDList(i) <> 0UI
                senders(i).linkError = True
                ips(i).ip = New Byte(3) {}
            Next
            Dim rt As stACSINET_RUNTIME_INFO = cfg.acsinetRuntime
            rt.paramVersion = CShort((rt.paramVersion + 1) And &H7FFF)
            rt.receiverModelCode = MeldarelModelOf(cfg.deviceInfo)
            rt.receiverUID = cfg.deviceInfo.deviceUID
            rt.receiverHasBackupConfiguration = cfg.deviceInfo.masterBkpConfig.enable
            rt.acsinetSenderStatusList = senders
            cfg.acsinetRuntime = rt
            cfg.acsinetSendersIpList = New stACSINET_SENDERS_IP_LIST With {.paramVer = CByte((cfg.acsinetSendersIpList.paramVer + 1) And &HFF), .list = ips}
        End Sub

        ''' <summary>The device's model in the MELDAREL numbering (by name; NEO when it has none).</summary>
        Private Shared Function MeldarelModelOf(ByVal info As sNEO240EN_DEVICE_INFO) As MELDAREL_DEVICE_MODELS
            Dim name As String = [Enum].GetName(GetType(NEO_DEVICE_MODELS), info.modelCode)
            Dim m As MELDAREL_DEVICE_MODELS
            If name IsNot Nothing Then
                name = name.Replace("NEO_DEVICE_", If(info.isNeoPlus, "NEOPLUS_", "NEO_"))
                If [Enum].TryParse(name, m) Then Return m
            End If
            Return MELDAREL_DEVICE_MODELS.NEO
        End Function

        ''' <summary>Makes the senders whose bits are set (sender n: bit (n-1) And 7 of byte (n-1) >> 3) identify themselves.</summary>
        Public Function foSetRunAcsinetIdentify(ByVal senderMask() As Byte) As Collection
            Dim valid As Boolean = senderMask IsNot Nothing AndAlso senderMask.Length = 16 AndAlso senderMask.Any(Function(b) b <> 0)
            If valid Then
                For s As Integer = NeoConfig.acsinetConfig.senderCount To 127
                    If (senderMask(s >> 3) And (1 << (s And 7))) <> 0 Then valid = False
                Next
            End If
            Dim r As Collection = Checked(valid)
            If r("state") = NEO_RESULT.NEO_SUCCESS Then NeoConfig.acsinetIdentifyMask = CType(senderMask.Clone(), Byte())
            Return r
        End Function

        ''' <summary>A device model's name; embedded (OEM) devices show the EX names.</summary>
        Public Shared Function foGetDeviceModelString(ByVal model As MELDAREL_DEVICE_MODELS, ByVal embeddedDevice As Boolean) As String
            Dim name As String = [Enum].GetName(GetType(MELDAREL_DEVICE_MODELS), model)
            If name Is Nothing Then Return "DEVICE " & CInt(model).ToString()
            name = name.Replace("NEOPLUS_", "NEO+ ").Replace("_", " ")
            If embeddedDevice Then name = name.Replace("NEO", "EX")
            Return name
        End Function

#End Region

    End Class
End Namespace

Namespace NEO240

    ''' <summary>System data ids (indexes of the data versions) and ACSI bus modes, as the ACSI screens name them.</summary>
    Public NotInheritable Class NeoSystem
        Public Enum enumSYSTEM_DATA_ID As UShort
            ''' <summary>ACSI configuration: bus mode, plug and play, devices table.</summary>
            acsi_bus_mode_config = MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.ACSI_DEVICES_TABLE
            ''' <summary>ACSI runtime: bus mode in use, devices answering, firmware updates.</summary>
            acsi_bus_mode_runtime = MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.ACSI_LOCAL_BUS
        End Enum
        Public Const ACSI_BUS_AUTODETECT As MELDAREL.Device.NEO240EN.ACSI_BUS_MODES = MELDAREL.Device.NEO240EN.ACSI_BUS_MODES.ACSI_BUS_AUTODETECT
        Public Const ACSI_BUS_V1 As MELDAREL.Device.NEO240EN.ACSI_BUS_MODES = MELDAREL.Device.NEO240EN.ACSI_BUS_MODES.ACSI_BUS_V1
        Public Const ACSI_BUS_V2 As MELDAREL.Device.NEO240EN.ACSI_BUS_MODES = MELDAREL.Device.NEO240EN.ACSI_BUS_MODES.ACSI_BUS_V2
    End Class

    ''' <summary>Data versions by area, as the ACSI screens name them.</summary>
    Public NotInheritable Class NeoDataVersions
        Public NotInheritable Class acsi
            Public Const devicesConfigV1 As MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS = MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.ACSI_DEVICES_TABLE
            Public Const busConfiguredModeV1 As MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS = MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.ACSI_DEVICES_TABLE
            Public Const busRuntimeModeV1 As MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS = MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.ACSI_LOCAL_BUS
        End Class
    End Class

End Namespace

' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): AES67 module (configuration, runtime information, PTP).
' The module (MIPAUD) is played in memory: its PTP clock locks a few seconds after each (re)start,
' its audio slots count packets by the time that passes between requests, and its counters are
' zeroed by a statistics reset or a hardware reset.
Namespace MELDAREL.Device
    Partial Public Class NEO240EN

#Region "Types"

        Public Structure stAES_NET_CONFIG
            ''' <summary>Addresses as IPAddress.Address keeps them: the first octet in the low byte.</summary>
            Dim staticIp As UInteger
            Dim submask As UInteger
            Dim gateway As UInteger
            Dim dhcp As Boolean
            Dim broadcastFilter As Boolean
        End Structure

        Public Structure stAES_PTP_CONFIG
            Dim multicastAddr As UInteger
            Dim domainNumber As Byte
            Dim priority1 As Byte
            Dim priority2 As Byte
            Dim slaveOnly As Boolean
            Dim disableDelayRequest As Boolean
        End Structure

        Public Structure stAES_MODULE_GENERAL_CONFIG
            Dim net As stAES_NET_CONFIG
            Dim ptp As stAES_PTP_CONFIG
        End Structure

        Public Structure stAES67_RX_SLOT_INFO
            Dim linked As Boolean
            Dim encrypted As Boolean
            ''' <summary>Jitter score, 0-100, over the last second.</summary>
            Dim qorj As Byte
            ''' <summary>Synchronization score, 0-100, over the last second.</summary>
            Dim qors As Byte
            Dim lost As UInteger
            Dim playerOutOfTime As UInteger
        End Structure

        Public Structure stAES67_TX_SLOT_INFO
            Dim trasmitting As Boolean
            Dim outOfTime As UInteger
            Dim sendFails As UInteger
        End Structure

        Public Structure stAES67_RUNTIME_INFO
            Dim structVersion As Byte
            Dim errorsFlags As UInteger
            ''' <summary>Per second: interrupts in the low 16 bits, packets the firmware received in the high 16.</summary>
            Dim aliveTime As UInteger
            ''' <summary>Per second: task drops in the high 16 bits, firewall drops in the low 16.</summary>
            Dim debugValue As UInteger
            Dim rxSlots() As stAES67_RX_SLOT_INFO
            Dim txSlots() As stAES67_TX_SLOT_INFO
        End Structure

        Public Structure stAES_PTP_INFO
            ''' <summary>1 initializing, 2 faulty, 3 disabled, 4 listening, 5 pre-master, 6 master, 7 passive, 8 uncalibrated, 9 slave.</summary>
            Dim status As Byte
            Dim clockIdentity() As Byte
            Dim masterIdentity() As Byte
            Dim offset As Integer
            Dim delay As Integer
            Dim resetCount As UInteger
        End Structure

        Public Structure stAES_STREAM
            ''' <summary>Above 255: no stream.</summary>
            Dim Id As UShort
            Dim ip() As Byte
            Dim port As UShort
        End Structure

        Public Structure stAES_RX_SLOT_CONFIG
            Dim stream As stAES_STREAM
            Dim channelId As Byte
        End Structure

        Public Structure stAES_TX_SLOT_CONFIG
            Dim stream As stAES_STREAM
            Dim encrypt As Boolean
            Dim sapAnnoucement As Boolean
            ''' <summary>Per stream channel, the device channel routed to it (0: none).</summary>
            Dim channelRouting() As Byte
        End Structure

        Public Structure stAES_AUDIO_SLOTS_CONFIG
            Dim rxSlots() As stAES_RX_SLOT_CONFIG
            Dim txSlots() As stAES_TX_SLOT_CONFIG
        End Structure

#End Region

#Region "State"

        Friend Const AES_RX_SLOTS As Integer = 8
        Friend Const AES_TX_SLOTS As Integer = 2
        Friend Const AES_NO_STREAM As UShort = &HFFFF
        ''' <summary>Packets per second of one stream (1 ms packet time).</summary>
        Friend Const AES_PACKETS_PER_SECOND As Integer = 1000
        ''' <summary>One packet in this many is lost on the network.</summary>
        Friend Const AES_LOSS_ONE_IN As Integer = 10000
        Friend Const PTP_INITIALIZING As Byte = 1
        Friend Const PTP_LISTENING As Byte = 4
        Friend Const PTP_MASTER As Byte = 6
        ''' <summary>After a (re)start the clock initializes for 1 s and listens for announces for 2 s more.</summary>
        Friend Const PTP_INIT_MS As Integer = 1000
        Friend Const PTP_LOCK_MS As Integer = 3000
        Friend Const AES_ERROR_LINK_AES_RX As UInteger = 1UI << 18
        Friend Const AES_ERROR_LINK_PTP As UInteger = 1UI << 19
        Friend Const AES_ERROR_DHCP As UInteger = 1UI << 20
        Friend Const AES_ERROR_LINK_AES_RX_ALL As UInteger = 1UI << 21

        ''' <summary>The module's clock and the packet totals its counters come from.</summary>
        Friend Class AesModuleState
            ''' <summary>When the PTP stack last (re)started.</summary>
            Public ptpStart As Date = Date.Now
            ''' <summary>Up to when the counters have been advanced.</summary>
            Public lastUpdate As Date = Date.Now
            ''' <summary>Packets received per rx slot since the last reset (the loss is taken from them).</summary>
            Public rxPackets(AES_RX_SLOTS - 1) As ULong
            Public identitySet As Boolean
        End Class

        Partial Public Class NEO_CONFIG
            Public aesModuleConfig As stAES_MODULE_GENERAL_CONFIG = FactoryAesModuleConfig()
            Public aesAudioSlotsConfig As stAES_AUDIO_SLOTS_CONFIG = FactoryAesAudioSlotsConfig()
            Public aesRuntimeInfo As stAES67_RUNTIME_INFO = FactoryAesRuntimeInfo()
            Public aesPtpInfo As stAES_PTP_INFO = New stAES_PTP_INFO With {
                .status = PTP_INITIALIZING, .clockIdentity = New Byte(7) {}, .masterIdentity = New Byte(7) {}}
            ''' <summary>The module's own clock and totals; also fills in the module's identity.</summary>
            Friend aesModule As AesModuleState = StartAesModule(Me)
        End Class

        Private Shared Function IpToUInt(ByVal ParamArray octets() As Byte) As UInteger
            Return BitConverter.ToUInt32(octets, 0)
        End Function

        Private Shared Function FactoryAesModuleConfig() As stAES_MODULE_GENERAL_CONFIG
            Dim c As New stAES_MODULE_GENERAL_CONFIG
            c.net.staticIp = IpToUInt(192, 168, 0, 8)
            c.net.submask = IpToUInt(255, 255, 255, 0)
            c.net.gateway = IpToUInt(192, 168, 0, 1)
            c.net.dhcp = False
            c.net.broadcastFilter = True
            c.ptp.multicastAddr = IpToUInt(224, 0, 1, 129)
            c.ptp.domainNumber = 0
            c.ptp.priority1 = 254
            c.ptp.priority2 = 140
            Return c
        End Function

        ''' <summary>The tx slot 1 sends the device's stream (8 channels); rx slot n receives stream n.</summary>
        Private Shared Function FactoryAesAudioSlotsConfig() As stAES_AUDIO_SLOTS_CONFIG
            Dim c As New stAES_AUDIO_SLOTS_CONFIG
            ReDim c.rxSlots(AES_RX_SLOTS - 1)
            For i As Integer = 0 To AES_RX_SLOTS - 1
                c.rxSlots(i).stream.Id = CUShort(i + 1)
                c.rxSlots(i).stream.ip = New Byte() {239, 69, 0, CByte(i + 1)}
                c.rxSlots(i).stream.port = 5004
                c.rxSlots(i).channelId = 1
            Next
            ReDim c.txSlots(AES_TX_SLOTS - 1)
            For i As Integer = 0 To AES_TX_SLOTS - 1
                c.txSlots(i).stream.Id = AES_NO_STREAM
                c.txSlots(i).stream.ip = New Byte() {0, 0, 0, 0}
                c.txSlots(i).channelRouting = New Byte(7) {}
            Next
            c.txSlots(0).stream.Id = 1
            c.txSlots(0).stream.ip = New Byte() {239, 69, 0, 1}
            c.txSlots(0).stream.port = 5004
            c.txSlots(0).sapAnnoucement = True
            For ch As Integer = 0 To 7
                c.txSlots(0).channelRouting(ch) = CByte(ch + 1)
            Next
            Return c
        End Function

        Private Shared Function FactoryAesRuntimeInfo() As stAES67_RUNTIME_INFO
            Dim r As New stAES67_RUNTIME_INFO
            r.structVersion = 2
            ReDim r.rxSlots(AES_RX_SLOTS - 1)
            ReDim r.txSlots(AES_TX_SLOTS - 1)
            Return r
        End Function

        ''' <summary>Fills in the module's identity (its MAC follows once the device's is known) and starts its clock.</summary>
        Private Shared Function StartAesModule(ByVal cfg As NEO_CONFIG) As AesModuleState
            cfg.deviceInfo.mipaudInfo = New sMIPAUD_INFO With {
                .modelCode = MELDAREL_DEVICE_MODELS.MIPAUD, .fwVer = "v01.01.01.01", .fwVerNum = 1010101,
                .blVer = "v01.00.00.00", .mac = New Byte(5) {},
                .effectiveIp = BitConverter.GetBytes(cfg.aesModuleConfig.net.staticIp)}
            Return New AesModuleState()
        End Function

        ''' <summary>
        ''' Once linked, the module's MAC is the device's plus one and its PTP clock identity comes
        ''' from it (EUI-64); a device that is not the master takes the extension's PTP priority 2.
        ''' </summary>
        Private Sub AesModuleIdentity() Handles Me.data_On_Date
            Dim cfg As NEO_CONFIG = NeoConfig
            If cfg.aesModule.identitySet OrElse cfg.deviceInfo.mac Is Nothing OrElse cfg.deviceInfo.mac.Length < 6 Then Return
            SyncLock cfg.aesModule
                If cfg.aesModule.identitySet Then Return
                Dim mac() As Byte = CType(cfg.deviceInfo.mac.Clone(), Byte())
                mac(5) = CByte((mac(5) + 1) And 255)
                cfg.deviceInfo.mipaudInfo.mac = mac
                cfg.aesPtpInfo.clockIdentity = New Byte() {mac(0), mac(1), mac(2), &HFF, &HFE, mac(3), mac(4), mac(5)}
                If Not cfg.deviceInfo.master Then cfg.aesModuleConfig.ptp.priority2 = 130
                cfg.aesModule.identitySet = True
            End SyncLock
        End Sub

        ''' <summary>
        ''' Brings the module's state up to now: the PTP state from the time since its start, and
        ''' for the time that passed since the last update, the packets of every configured slot
        ''' (received or sent while the clock is locked, out of time while it is not).
        ''' </summary>
        Private Sub AdvanceAesModule()
            Dim cfg As NEO_CONFIG = NeoConfig
            Dim m As AesModuleState = cfg.aesModule
            Dim now As Date = Date.Now
            Dim lockAt As Date = m.ptpStart.AddMilliseconds(PTP_LOCK_MS)
            Dim canLock As Boolean = Not cfg.aesModuleConfig.ptp.slaveOnly   ' no other master on the network
            Dim locked As Boolean = canLock AndAlso now >= lockAt
            Dim totalMs As Long = CLng(Math.Max(0, (now - m.lastUpdate).TotalMilliseconds))
            Dim lockedMs As Long = If(canLock, CLng(Math.Max(0, (now - If(m.lastUpdate > lockAt, m.lastUpdate, lockAt)).TotalMilliseconds)), 0)
            lockedMs = Math.Min(lockedMs, totalMs)
            Dim unlockedMs As Long = totalMs - lockedMs
            Dim seconds As Double = Math.Max(0.001, totalMs / 1000.0)

            ' PTP
            Dim ptp As stAES_PTP_INFO = cfg.aesPtpInfo
            If locked Then
                ptp.status = PTP_MASTER
            ElseIf (now - m.ptpStart).TotalMilliseconds < PTP_INIT_MS Then
                ptp.status = PTP_INITIALIZING
            Else
                ptp.status = PTP_LISTENING
            End If
            ptp.masterIdentity = If(locked, CType(ptp.clockIdentity.Clone(), Byte()), New Byte(7) {})
            ' The device is its own grandmaster: no offset from it, no path to it.
            ptp.offset = 0
            ptp.delay = 0
            cfg.aesPtpInfo = ptp

            ' Slots: a new array each time, as a new answer of the module
            Dim info As stAES67_RUNTIME_INFO = cfg.aesRuntimeInfo
            Dim rx(AES_RX_SLOTS - 1) As stAES67_RX_SLOT_INFO
            Dim rxPps As Long = 0
            Dim configured As Integer = 0
            Dim linked As Integer = 0
            For i As Integer = 0 To AES_RX_SLOTS - 1
                rx(i) = info.rxSlots(i)
                Dim slot As stAES_RX_SLOT_CONFIG = cfg.aesAudioSlotsConfig.rxSlots(i)
                If slot.stream.Id > 255 Then
                    rx(i).linked = False
                    rx(i).qorj = 0
                    rx(i).qors = 0
                    Continue For
                End If
                configured += 1
                Dim packets As Long = lockedMs * AES_PACKETS_PER_SECOND \ 1000
                Dim lostNow As Long = CLng((m.rxPackets(i) + CULng(packets)) \ AES_LOSS_ONE_IN - m.rxPackets(i) \ AES_LOSS_ONE_IN)
                m.rxPackets(i) += CULng(packets)
                rx(i).lost += CUInt(lostNow)
                rx(i).playerOutOfTime += CUInt(unlockedMs * AES_PACKETS_PER_SECOND \ 1000)
                rx(i).linked = locked
                rx(i).encrypted = False
                rx(i).qors = CByte(If(locked, 100, 0))
                rx(i).qorj = CByte(If(locked, 100 - Math.Min(100, lostNow * 100 \ Math.Max(1, packets)), 0))
                If locked Then linked += 1
                rxPps += AES_PACKETS_PER_SECOND
            Next
            Dim tx(AES_TX_SLOTS - 1) As stAES67_TX_SLOT_INFO
            Dim txPps As Long = 0
            For i As Integer = 0 To AES_TX_SLOTS - 1
                tx(i) = info.txSlots(i)
                Dim slot As stAES_TX_SLOT_CONFIG = cfg.aesAudioSlotsConfig.txSlots(i)
                If slot.stream.Id > 255 Then
                    tx(i).trasmitting = False
                    Continue For
                End If
                tx(i).trasmitting = locked
                tx(i).outOfTime += CUInt(unlockedMs * AES_PACKETS_PER_SECOND \ 1000)
                If locked Then txPps += AES_PACKETS_PER_SECOND
            Next
            info.rxSlots = rx
            info.txSlots = tx

            Dim flags As UInteger = 0
            If Not locked Then flags = flags Or AES_ERROR_LINK_PTP
            If linked < configured Then flags = flags Or AES_ERROR_LINK_AES_RX
            If configured > 0 AndAlso linked = 0 Then flags = flags Or AES_ERROR_LINK_AES_RX_ALL
            If cfg.deviceInfo.mipaudInfo.dhcpError Then flags = flags Or AES_ERROR_DHCP
            info.errorsFlags = flags
            ' Packets the firmware took in: the streams it receives, plus the PTP messages.
            Dim fwRx As Long = Math.Min(&HFFFF, rxPps + If(locked, 0, 1))
            Dim irqs As Long = Math.Min(&HFFFF, fwRx + txPps)
            info.aliveTime = CUInt((fwRx << 16) Or irqs)
            info.debugValue = 0
            cfg.aesRuntimeInfo = info
            m.lastUpdate = now
        End Sub

        ''' <summary>Restarts the PTP stack: the clock initializes and listens again before it locks.</summary>
        Private Sub RestartAesPtp()
            NeoConfig.aesModule.ptpStart = Date.Now
            NeoConfig.aesPtpInfo.resetCount += 1UI
        End Sub

#End Region

#Region "Requests"

        ''' <summary>Asks the module for its runtime information and PTP state; they are in NeoConfig on return.</summary>
        Public Function foGetAesRuntimeInfo() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            SyncLock NeoConfig.aesModule
                AdvanceAesModule()
            End SyncLock
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Zeroes the module's statistics (lost, out of time, send fails, PTP resets).</summary>
        Public Function foSetAesResetStats() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            SyncLock NeoConfig.aesModule
                AdvanceAesModule()
                ZeroAesStats()
            End SyncLock
            Changed(NEO_DATA_VERSIONS.AES_RUNTIME)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        Private Sub ZeroAesStats()
            Dim info As stAES67_RUNTIME_INFO = NeoConfig.aesRuntimeInfo
            Dim rx() As stAES67_RX_SLOT_INFO = CType(info.rxSlots.Clone(), stAES67_RX_SLOT_INFO())
            For i As Integer = 0 To rx.Length - 1
                rx(i).lost = 0
                rx(i).playerOutOfTime = 0
            Next
            Dim tx() As stAES67_TX_SLOT_INFO = CType(info.txSlots.Clone(), stAES67_TX_SLOT_INFO())
            For i As Integer = 0 To tx.Length - 1
                tx(i).outOfTime = 0
                tx(i).sendFails = 0
            Next
            info.rxSlots = rx
            info.txSlots = tx
            NeoConfig.aesRuntimeInfo = info
            NeoConfig.aesModule.rxPackets = New ULong(AES_RX_SLOTS - 1) {}
            NeoConfig.aesPtpInfo.resetCount = 0
        End Sub

        ''' <summary>Restarts the AES module: its statistics start from zero and its PTP clock locks again.</summary>
        Public Function foSetMipaudHardwareReset() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            SyncLock NeoConfig.aesModule
                ZeroAesStats()
                Dim info As stAES67_RUNTIME_INFO = FactoryAesRuntimeInfo()
                NeoConfig.aesRuntimeInfo = info
                NeoConfig.aesModule.ptpStart = Date.Now
                NeoConfig.aesModule.lastUpdate = Date.Now
                AdvanceAesModule()
            End SyncLock
            Changed(NEO_DATA_VERSIONS.AES_RUNTIME)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>
        ''' Stores the module's network and PTP configuration. The PTP address must be multicast
        ''' and the network addresses set; a changed PTP configuration restarts the PTP clock.
        ''' </summary>
        Public Function foSetMipaudConfig(ByVal config As stAES_MODULE_GENERAL_CONFIG) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            Dim firstOctet As Integer = CInt(config.ptp.multicastAddr And &HFFUI)
            Dim valid As Boolean = firstOctet >= 224 AndAlso firstOctet <= 239 AndAlso
                config.net.staticIp <> 0 AndAlso config.net.submask <> 0 AndAlso config.net.gateway <> 0
            If Not valid Then Return Checked(False)
            Dim netChanged As Boolean
            SyncLock NeoConfig.aesModule
                AdvanceAesModule()
                netChanged = Not config.net.Equals(NeoConfig.aesModuleConfig.net)
                Dim ptpChanged As Boolean = Not config.ptp.Equals(NeoConfig.aesModuleConfig.ptp)
                NeoConfig.aesModuleConfig = config
                ' No DHCP server answers the module here: with DHCP on it keeps its static address and reports the error.
                NeoConfig.deviceInfo.mipaudInfo.dhcpError = config.net.dhcp
                NeoConfig.deviceInfo.mipaudInfo.effectiveIp = BitConverter.GetBytes(config.net.staticIp)
                If ptpChanged Then RestartAesPtp()
            End SyncLock
            If netChanged Then
                Changed(NEO_DATA_VERSIONS.NEO_DATA_VER_MIPAUD_GENERAL_CONFIG, NEO_DATA_VERSIONS.NEO_DATA_VER_IP_ADDRESS)
            Else
                Changed(NEO_DATA_VERSIONS.NEO_DATA_VER_MIPAUD_GENERAL_CONFIG)
            End If
            Return Checked(True)
        End Function

#End Region

    End Class
End Namespace

' STAND-IN: the device's Slink service (its AES67 module's statistics, PTP settings, restart and
' push-fail traces) on UDP port 14570 of the device's address, or the port of --slink-port.
' It answers from its own state: per-channel and per-slot counters that advance with time (one
' packet per millisecond) and are zeroed by RESET_STATS, PTP settings stored from SET_PTP_CONFIG
' and reported back in every stats reply. Replies are laid out as NEOAPP's Slink.vb reads them:
' an 8-byte header (dataLen in network order) and the records in the module's own (little-endian) order.
Module SlinkService

    Public Const DEFAULT_SLINK_PORT As Integer = 14570

    ' Command codes (Slink.Protocol.Commands) and the header version
    Private Const SLINK_CMD_GET_SOUND_STATS As Byte = 5
    Private Const SLINK_CMD_SET_RESET_STATS As Byte = 7
    Private Const SLINK_CMD_SET_PTP_CONFIG As Byte = 9
    Private Const SLINK_CMD_SET_RESTART_DEVICE As Byte = 11
    Private Const SLINK_CMD_DEBUG As Byte = 13
    Private Const SLINK_HEADER_VERSION As Byte = 1
    Private Const HEADER_LEN As Integer = 8

    Private Const CHANNELS As Integer = 8
    Private Const TX_SLOTS As Integer = 2
    Private Const TRACES As Integer = 50
    ''' <summary>One packet in this many is lost on the network.</summary>
    Private Const LOSS_ONE_IN As Long = 10000
    Private Const PTP_CONFIG_MAGIC As Integer = &HE920
    Private Const PTP_CONFIG_VERSION As Integer = 1
    Private Const PTP_CONFIG_DATA_SIZE As Integer = 8
    Private Const PTP_CONFIG_LEN As Integer = 16
    Private Const PTP_INITIALIZING As Byte = 1
    Private Const PTP_LISTENING As Byte = 4
    Private Const PTP_MASTER As Byte = 6
    ''' <summary>After a (re)start the PTP clock initializes for 1 s, then listens for announces.</summary>
    Private Const PTP_INIT_MS As Integer = 1000
    Private Const PTP_MAX_LISTEN_MS As Integer = 10000

    Private sock As Socket
    Private ReadOnly gate As New Object()
    Private ReadOnly serviceStart As Date = Date.Now

    ' PTP settings (SET_PTP_CONFIG)
    Private domainNumber As Byte = 0
    Private slaveOnly As Byte = 0
    Private priority1 As Byte = 254
    Private priority2 As Byte = 140
    Private logSyncInterval As SByte = -3
    Private logAnnounceInterval As SByte = 0
    Private logMinDelayReqInterval As SByte = -3
    Private announceRxTimeout As Byte = 3

    ' PTP runtime
    Private clockIdentity(7) As Byte
    Private ptpStart As Date = Date.Now
    Private ptpState As Byte = PTP_INITIALIZING
    Private resetCount As Integer
    Private masterChangeCount As Integer
    Private lastFollowUp As Date

    ' Time each channel and slot spent with the clock locked / not locked since the last reset
    Private chLockedMs(CHANNELS - 1) As Long
    Private chUnlockedMs(CHANNELS - 1) As Long
    Private txLockedMs(TX_SLOTS - 1) As Long
    Private txUnlockedMs(TX_SLOTS - 1) As Long
    Private ReadOnly txEnabled() As Boolean = {True, False}
    Private recorderMs As Long
    Private lastAdvance As Date = Date.Now

    ' Push-fail traces: a ring of the last TRACES fails, the second adjustment at the last lock
    Private traceSend(TRACES - 1) As Date
    Private traceStatus(TRACES - 1) As Byte
    Private tracePtr As Integer = TRACES - 1
    Private traceCount As Integer
    Private secAdjPre As Date
    Private secAdjPost As Date
    Private secAdjStamp As UInteger

    ''' <summary>Binds the service on the device's address and answers in the background.</summary>
    Public Sub Start()
        Dim port As Integer = DEFAULT_SLINK_PORT
        If Identity.ContainsKey("slink-port") Then port = CInt(Identity("slink-port"))
        Dim hex() As String = Identity("mac").Split(":"c)
        Dim mac(5) As Byte
        For i As Integer = 0 To 5
            mac(i) = Convert.ToByte(hex(i), 16)
        Next
        ' The AES67 module's MAC is the device's plus one; its clock identity is the EUI-64 of it.
        mac(5) = CByte((mac(5) + 1) And 255)
        clockIdentity = New Byte() {mac(0), mac(1), mac(2), &HFF, &HFE, mac(3), mac(4), mac(5)}
        If Identity("master") <> "1" Then priority2 = 130
        Try
            sock = New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
            sock.Bind(New IPEndPoint(IPAddress.Parse(Identity("ip")), port))
        Catch ex As SocketException
            Log("SLINK not started on port " & port & ": " & ex.Message)
            Return
        End Try
        Log("SLINK on " & Identity("ip") & ":" & port)
        Dim t As New Threading.Thread(AddressOf Serve)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub Serve()
        Dim buf(1500) As Byte
        Do
            Dim from As EndPoint = New IPEndPoint(IPAddress.Any, 0)
            Dim n As Integer
            Try
                n = sock.ReceiveFrom(buf, from)
            Catch ex As SocketException
                Threading.Thread.Sleep(50)
                Continue Do
            End Try
            If n < HEADER_LEN OrElse buf(2) <> SLINK_HEADER_VERSION Then Continue Do
            Dim request(n - 1) As Byte
            Array.Copy(buf, request, n)
            Dim reply() As Byte
            SyncLock gate
                reply = Handle(request)
            End SyncLock
            If reply IsNot Nothing Then sock.SendTo(reply, from)
        Loop
    End Sub

    Private Function Handle(ByVal request() As Byte) As Byte()
        Dim code As Byte = request(3)
        Dim dataLen As Integer = request(4) * 256 + request(5)
        ' dataLen is in network order: a frame whose dataLen is not its body's length is dropped.
        If dataLen <> request.Length - HEADER_LEN Then
            Log("SLINK frame refused: dataLen " & dataLen & " for a " & (request.Length - HEADER_LEN) & "-byte body")
            Return Nothing
        End If
        Dim body(dataLen - 1) As Byte
        Array.Copy(request, HEADER_LEN, body, 0, dataLen)
        Advance()
        Select Case code
            Case SLINK_CMD_GET_SOUND_STATS
                Return Frame(code + 1, SoundStats())
            Case SLINK_CMD_SET_RESET_STATS
                Array.Clear(chLockedMs, 0, CHANNELS) : Array.Clear(chUnlockedMs, 0, CHANNELS)
                Array.Clear(txLockedMs, 0, TX_SLOTS) : Array.Clear(txUnlockedMs, 0, TX_SLOTS)
                recorderMs = 0
                resetCount = 0
                masterChangeCount = 0
                Log("SLINK RESET_STATS")
                Return Frame(code + 1, Nothing)
            Case SLINK_CMD_SET_PTP_CONFIG
                If body.Length < PTP_CONFIG_LEN OrElse body(0) * 256 + body(1) <> PTP_CONFIG_MAGIC OrElse
                        body(2) * 256 + body(3) <> PTP_CONFIG_VERSION OrElse body(4) <> PTP_CONFIG_DATA_SIZE Then
                    Log("SLINK SET_PTP_CONFIG refused: not a version 1 PTP configuration")
                    Return Nothing
                End If
                slaveOnly = body(5)
                domainNumber = body(6)
                priority1 = body(7)
                priority2 = body(8)
                logAnnounceInterval = CSByte(If(body(9) > 127, CInt(body(9)) - 256, body(9)))
                logSyncInterval = CSByte(If(body(10) > 127, CInt(body(10)) - 256, body(10)))
                logMinDelayReqInterval = CSByte(If(body(11) > 127, CInt(body(11)) - 256, body(11)))
                announceRxTimeout = body(12)
                ' New settings restart the PTP stack.
                ptpStart = Date.Now
                resetCount += 1
                Advance()
                Log("SLINK SET_PTP_CONFIG domain " & domainNumber & " slaveOnly " & slaveOnly & " priority " & priority1 & "/" & priority2 &
                    " logAnnounce " & logAnnounceInterval & " logSync " & logSyncInterval & " logMinDelayReq " & logMinDelayReqInterval &
                    " announceRxTimeout " & announceRxTimeout)
                Return Frame(code + 1, Nothing)
            Case SLINK_CMD_SET_RESTART_DEVICE
                ' The module restarts: its counters and traces start from zero, its clock locks again; the PTP settings stay.
                Array.Clear(chLockedMs, 0, CHANNELS) : Array.Clear(chUnlockedMs, 0, CHANNELS)
                Array.Clear(txLockedMs, 0, TX_SLOTS) : Array.Clear(txUnlockedMs, 0, TX_SLOTS)
                recorderMs = 0
                resetCount = 0
                masterChangeCount = 0
                traceCount = 0
                tracePtr = TRACES - 1
                ptpStart = Date.Now
                ptpState = PTP_INITIALIZING
                lastAdvance = Date.Now
                Log("SLINK RESTART_DEVICE")
                Return Frame(code + 1, Nothing)
            Case SLINK_CMD_DEBUG
                Dim action As Byte = If(body.Length > 0, body(0), CByte(0))
                Log("SLINK DEBUG " & action)
                Select Case action
                    Case 1
                        Return Frame(code + 1, PushFailTraces(action))
                    Case 2
                        traceCount = 0
                        tracePtr = TRACES - 1
                        Return Frame(code + 1, New Byte() {action, 0, 0, 0})
                    Case Else
                        Return Frame(code + 1, New Byte() {action, 0, 0, 0})
                End Select
        End Select
        Return Nothing
    End Function

    ''' <summary>Header (crc 0, version, code, dataLen in network order, 2 spare bytes) and body.</summary>
    Private Function Frame(ByVal code As Integer, ByVal body() As Byte) As Byte()
        Dim len As Integer = If(body Is Nothing, 0, body.Length)
        Dim f(HEADER_LEN + len - 1) As Byte
        f(2) = SLINK_HEADER_VERSION
        f(3) = CByte(code)
        f(4) = CByte(len >> 8)
        f(5) = CByte(len And 255)
        If len > 0 Then Array.Copy(body, 0, f, HEADER_LEN, len)
        Return f
    End Function

    ''' <summary>How long the clock listens for a better master before it becomes the master.</summary>
    Private Function ListenMs() As Double
        Return Math.Min(PTP_MAX_LISTEN_MS, announceRxTimeout * Math.Pow(2, logAnnounceInterval) * 1000)
    End Function

    ''' <summary>
    ''' Brings the module up to now: the PTP state from the time since its start (a slave-only
    ''' clock finds no master and keeps listening), and the time every channel and slot spent
    ''' with the clock locked or not since the last update. Pushes while not locked fail and are traced.
    ''' </summary>
    Private Sub Advance()
        Dim now As Date = Date.Now
        Dim canLock As Boolean = slaveOnly = 0
        Dim lockAt As Date = ptpStart.AddMilliseconds(PTP_INIT_MS + ListenMs())
        Dim locked As Boolean = canLock AndAlso now >= lockAt
        Dim totalMs As Long = CLng(Math.Max(0, (now - lastAdvance).TotalMilliseconds))
        Dim lockedMs As Long = 0
        If canLock Then lockedMs = Math.Min(totalMs, CLng(Math.Max(0, (now - If(lastAdvance > lockAt, lastAdvance, lockAt)).TotalMilliseconds)))
        Dim unlockedMs As Long = totalMs - lockedMs

        Dim newState As Byte
        If locked Then
            newState = PTP_MASTER
        ElseIf (now - ptpStart).TotalMilliseconds < PTP_INIT_MS Then
            newState = PTP_INITIALIZING
        Else
            newState = PTP_LISTENING
        End If
        If newState = PTP_MASTER AndAlso ptpState <> PTP_MASTER Then
            ' It became its own grandmaster: the clock was set at that moment.
            masterChangeCount += 1
            secAdjPre = lockAt
            secAdjPost = lockAt
            secAdjStamp = CUInt((lockAt - serviceStart).TotalMilliseconds) And &HFFFFFFFFUI
        End If
        ptpState = newState
        If locked Then
            Dim syncMs As Double = Math.Pow(2, logSyncInterval) * 1000
            lastFollowUp = now.AddMilliseconds(-((now - lockAt).TotalMilliseconds Mod syncMs))
        End If

        For ch As Integer = 0 To CHANNELS - 1
            chLockedMs(ch) += lockedMs
            chUnlockedMs(ch) += unlockedMs
        Next
        For s As Integer = 0 To TX_SLOTS - 1
            If Not txEnabled(s) Then Continue For
            txLockedMs(s) += lockedMs
            txUnlockedMs(s) += unlockedMs
        Next
        recorderMs += lockedMs
        If unlockedMs > 0 Then
            tracePtr = (tracePtr + 1) Mod TRACES
            traceSend(tracePtr) = now
            traceStatus(tracePtr) = ptpState
            traceCount = Math.Min(TRACES, traceCount + 1)
        End If
        lastAdvance = now
    End Sub

    Private Sub WriteTime(ByVal w As IO.BinaryWriter, ByVal t As Date)
        Dim since As TimeSpan = TimeSpan.Zero
        If t <> Date.MinValue Then since = t.ToUniversalTime() - New Date(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc)
        w.Write(CInt(Math.Floor(since.TotalSeconds)))
        w.Write(CInt((since.Ticks Mod TimeSpan.TicksPerSecond) * 100))
    End Sub

    ''' <summary>Stats header, 8 channel records, the PTP record, the recorder record, 2 tx slot records.</summary>
    Private Function SoundStats() As Byte()
        Dim locked As Boolean = ptpState = PTP_MASTER
        Using ms As New IO.MemoryStream(), w As New IO.BinaryWriter(ms)
            w.Write(New Byte() {SLINK_HEADER_VERSION, CHANNELS, TX_SLOTS, 0})
            For ch As Integer = 0 To CHANNELS - 1
                Dim packets As Long = chLockedMs(ch) + chUnlockedMs(ch)
                Dim lost As Long = packets \ LOSS_ONE_IN
                w.Write(New Byte() {CByte(ch + 1), 0, 0, 0, 1, 0, 0, 0})     ' id, linked to its AES slot
                w.Write(CUInt(chUnlockedMs(ch)))                            ' pushFail: no clock to play them on
                w.Write(CUInt(packets - lost))                              ' rxCounter
                w.Write(CUInt(lost))                                        ' skipLoss
                w.Write(CUInt(lost))                                        ' totalLost
                w.Write(0UI) : w.Write(0UI) : w.Write(0UI) : w.Write(0UI)   ' sampleOverflow, sampleLack, badLength, unwantedRtpFrames
                Dim q As Byte = CByte(If(locked, 100, 0))
                w.Write(New Byte() {q, q, q, 0})                            ' qorsMean 1-3
                w.Write(New Byte() {CByte(If(locked, 1, 0)), 0, 0, 0})      ' active
                w.Write(CUInt(chLockedMs(ch) - chLockedMs(ch) \ LOSS_ONE_IN)) ' pushCounter
                w.Write(0UI) : w.Write(0UI)                                 ' empty, overflow
                w.Write(0UI) : w.Write(0UI) : w.Write(0UI) : w.Write(0UI)   ' timeLate, timeAdvance, outLate, outAdvance
                w.Write(CUInt(chLockedMs(ch) \ 1000))                       ' syncCounter
                w.Write(CUInt(chUnlockedMs(ch) \ 1000))                     ' syncFail
            Next
            ' PTP
            w.Write(clockIdentity)
            w.Write(New Byte() {domainNumber, slaveOnly, priority1, priority2})
            w.Write(logSyncInterval) : w.Write(logAnnounceInterval) : w.Write(logMinDelayReqInterval)
            w.Write(announceRxTimeout)
            w.Write(ptpState)
            w.Write(If(locked, clockIdentity, New Byte(7) {}))            ' grandmaster: itself once master
            w.Write(CByte(If(locked, priority1, 0))) : w.Write(CByte(If(locked, priority2, 0)))
            w.Write(CByte(0))                                              ' padding
            w.Write(0) : w.Write(0) : w.Write(0) : w.Write(0)              ' offset, mean path delay, drift, adjPid: it is the master
            w.Write(resetCount)
            w.Write(0)                                                     ' discarded packets
            w.Write(masterChangeCount)
            WriteTime(w, If(locked, lastFollowUp, Date.MinValue))          ' last follow-up sent
            WriteTime(w, Date.MinValue)                                    ' none received by a master
            w.Write(0UI) : w.Write(0UI)                                    ' tx timestamp capture fails, long
            ' Recorder
            w.Write(CUInt(recorderMs)) : w.Write(0UI)
            ' Tx slots
            For s As Integer = 0 To TX_SLOTS - 1
                w.Write(New Byte() {CByte(s + 1), 0, 0, 0, CByte(If(txEnabled(s), 1, 0)), 0, 0, 0})
                w.Write(CUInt(txLockedMs(s)))                               ' txCounter
                w.Write(CUInt(txUnlockedMs(s)))                             ' outOfTime
                w.Write(0UI)                                                ' txFails
            Next
            w.Flush()
            Return ms.ToArray()
        End Using
    End Function

    ''' <summary>
    ''' DEBUG action 1: the push-fail traces between their markers ("pushFlt", "PUSHFLT"), the
    ''' index of the last one and the second adjustment; with no trace kept the markers are blank.
    ''' </summary>
    Private Function PushFailTraces(ByVal action As Byte) As Byte()
        Using ms As New IO.MemoryStream(), w As New IO.BinaryWriter(ms)
            w.Write(New Byte() {action, 0, 0, 0})
            Dim any As Boolean = traceCount > 0
            w.Write(If(any, Encoding.ASCII.GetBytes("pushFlt" & ChrW(0)), New Byte(7) {}))
            For i As Integer = 0 To TRACES - 1
                Dim kept As Boolean = any AndAlso (traceCount = TRACES OrElse ((tracePtr - i + TRACES) Mod TRACES) < traceCount)
                Dim t As Date = If(kept, traceSend(i), Date.MinValue)
                WriteTime(w, t)                                            ' sent
                WriteTime(w, t)                                            ' received
                w.Write(0) : w.Write(0)                                    ' offset: none from itself
                w.Write(New Byte() {If(kept, traceStatus(i), CByte(0)), 0, 0, 0})
            Next
            w.Write(CUInt(tracePtr))
            WriteTime(w, secAdjPre)
            WriteTime(w, secAdjPost)
            w.Write(secAdjStamp)
            w.Write(If(any, Encoding.ASCII.GetBytes("PUSHFLT"), New Byte(6) {}))
            w.Flush()
            Return ms.ToArray()
        End Using
    End Function

End Module

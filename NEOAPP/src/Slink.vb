' Keeps a UDP link to one device at a fixed port, polls it for statistics on a timer and decodes
' its binary replies into public stats arrays. The nested Protocol class builds outgoing frames
' (an 8-byte header followed by an optional payload) and parses incoming ones. A background thread
' opens the socket and reopens it while it is down. Each received datagram flows from
' ReceiveAsyncData through ProcessReceivedCommand into Protocol.DecodeCommand, which fills the
' payload fields and then hands the stats event or the debug windows to the UI thread
' synchronously. The socketIsConnected flag is shared by the timer, the receive callback and the
' reconnect thread, and it decides whether sends and new receives happen.
Imports System.Threading
Imports System.Net.Sockets
Imports System.Net
Imports System.Text
Imports System.Runtime.InteropServices


''' <summary>
''' Made from a dotted IP string. Construction starts the reconnect thread and the poll timer at
''' once, so the device is contacted without further calls; Close stops the thread and drops the
''' socket.
''' </summary>
Public Class Slink
    ''' <summary>
    ''' The device's UDP port. It is used both as the connect target and as the remote endpoint for
    ''' receives.
    ''' </summary>
    Private Const DEFAULT_SLINK_UDP_PORT As UShort = 14570
    ''' <summary>
    ''' dataBuffer is declared with this as its upper bound, so it holds 1501 bytes; the largest
    ''' reply decoded here (the debug trace dump) needs about 1451.
    ''' </summary>
    Private Const SLINK_MAX_FRAME_LENGTH As Integer = 1500
    ''' <summary>
    ''' Used twice: as the seconds a dead link waits before another connect attempt, and times 100
    ''' as the reconnect loop's sleep, 5 * 100 = 500 ms.
    ''' </summary>
    Private Const SOCKET_RECONNECT_INTERVAL As Integer = 5
    ''' <summary>
    ''' Stats polling: the first poll fires 250 ms after construction, then every 5000 ms, which
    ''' matches the 5-second default in timerStatsIntervalSec.
    ''' </summary>
    Private Const TIMER_INTERVAL_MS As Integer = 5000
    Private Const TIMER_STARTUP_MS As Integer = 250

    Public ReadOnly ipString As String
    Private ipAddress As IPAddress
    Private udpSocket As Socket
    Private socketRxCallback As AsyncCallback
    Private socketRxResult As IAsyncResult
    Private udpSocketIpEndpoint As IPEndPoint
    ''' <summary>
    ''' Shared receive buffer for every BeginReceiveFrom. ReceiveAsyncData copies out each datagram
    ''' before the next receive is started, so decoding never reads bytes that a new receive is
    ''' overwriting.
    ''' </summary>
    Private dataBuffer(SLINK_MAX_FRAME_LENGTH) As Byte
    ''' <summary>
    ''' Set only after Connect and the first BeginReceiveFrom both succeed. It is cleared on any
    ''' receive error or disconnect. sendCommand refuses to send while it is False, and SlinkThread
    ''' reconnects while it stays False.
    ''' </summary>
    Private socketIsConnected As Boolean
    Private slinkThreadHandler As Thread
    Private abortThread As Boolean
    Private statsTimer As Timer
    ''' <summary>
    ''' Poll period in seconds, kept only so resetStatsTimer() without arguments and
    ''' getStatsTimerPeriod can reuse it.
    ''' </summary>
    Private timerStatsIntervalSec As UShort = 5
    ''' <summary>
    ''' Owns the decoded stats arrays and the UpdatedSoundStatsEvent. It is created on the
    ''' constructing thread, which fixes which thread the event is raised on.
    ''' </summary>
    Public protocolHandler As Protocol
    ''' <summary>
    ''' Pre-built frames, serialized once in the constructor and resent unchanged on each timer tick
    ''' or call. A field left as Nothing makes sendCommand return False.
    ''' </summary>
    Private command_SLINK_CMD_GET_AES67_STATS As Object
    Private command_SLINK_CMD_GET_SOUND_STATS As Object
    Private command_SLINK_CMD_SET_RESET_STATS As Object
    Private command_SLINK_CMD_SET_RESTART_DEVICE As Object

    Private command_SLINK_CMD_DEBUG_1 As Object
    Public ENABLE_DEBUG_COMMAND As Boolean = False
    Public ENABLE_TIMEOUT_COUNTER As Boolean = False
    Public AES_CALCULATE_QORS As Boolean = False
    Public PTP_ENABLE_TIMESTAMP_STATS As Boolean = False

    ''' <summary>
    ''' Throws from IPAddress.Parse if ipStr is not a valid address. Protocol is created here, so
    ''' its uiContext is the constructor's thread.
    ''' </summary>
    Public Sub New(ipStr As String)
        ipString = ipStr
        ipAddress = IPAddress.Parse(ipStr)
        socketIsConnected = False
        abortThread = False
        protocolHandler = New Protocol
        command_SLINK_CMD_GET_SOUND_STATS = protocolHandler.BuildCommand(Slink.Protocol.Commands.SLINK_CMD_GET_SOUND_STATS)
        command_SLINK_CMD_SET_RESET_STATS = protocolHandler.BuildCommand(Slink.Protocol.Commands.SLINK_CMD_SET_RESET_STATS)
        command_SLINK_CMD_SET_RESTART_DEVICE = protocolHandler.BuildCommand(Slink.Protocol.Commands.SLINK_CMD_SET_RESTART_DEVICE)
        udpSocketIpEndpoint = New IPEndPoint(ipAddress, DEFAULT_SLINK_UDP_PORT)
        socketRxCallback = New AsyncCallback(AddressOf ReceiveAsyncData)
        slinkThreadHandler = New Thread(AddressOf SlinkThread)
        slinkThreadHandler.Start()
        ' Started after the thread, so early ticks may find no connection yet; those sends just
        ' return False until connectSocket succeeds.
        statsTimer = New Timer(New TimerCallback(AddressOf statsTimerCallback), New Object, TIMER_STARTUP_MS, TIMER_INTERVAL_MS)
        ENABLE_DEBUG_COMMAND = True
        ENABLE_TIMEOUT_COUNTER = False
        AES_CALCULATE_QORS = True
        PTP_ENABLE_TIMESTAMP_STATS = True
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread every timer period. It only sends requests; the replies come
    ''' back through ReceiveAsyncData.
    ''' </summary>
    Private Sub statsTimerCallback()
        sendCommand(command_SLINK_CMD_GET_AES67_STATS)
        sendCommand(command_SLINK_CMD_GET_SOUND_STATS)
    End Sub

    Public Sub resetStats()
        sendCommand(command_SLINK_CMD_SET_RESET_STATS)
    End Sub

    ''' <summary>
    ''' Restarts polling almost at once (10 ms), keeping the stored period.
    ''' </summary>
    Public Sub resetStatsTimer()
        statsTimer.Change(10, timerStatsIntervalSec * 1000)
    End Sub

    ''' <summary>
    ''' For example, a periodSec of 10 gives a first poll in 10 ms and then one every 10000 ms. The
    ''' period is stored for later calls to the parameterless overload and getStatsTimerPeriod.
    ''' </summary>
    Public Sub resetStatsTimer(periodSec As UShort)
        statsTimer.Change(10, periodSec * 1000)
        timerStatsIntervalSec = periodSec
    End Sub

    Public Sub restartDevice()
        sendCommand(command_SLINK_CMD_SET_RESTART_DEVICE)
    End Sub

    ''' <summary>
    ''' Builds a fresh debug frame on each call: the header with dataLen 4, then a DebugCmdHeader
    ''' carrying actionCode. The reply is handled in the SLINK_CMD_DEBUG_ACK branch of DecodeBody.
    ''' </summary>
    Public Sub sendDebug(actionCode As Byte)
        sendCommand(protocolHandler.BuildCommand(Slink.Protocol.Commands.SLINK_CMD_DEBUG, Nothing, actionCode))
    End Sub

    ''' <summary>
    ''' Returns the stored period in seconds, not milliseconds.
    ''' </summary>
    Public Function getStatsTimerPeriod()
        Return timerStatsIntervalSec
    End Function

    Private Sub disconnectSocket()
        ' Cleared before closing so that the receive callback, which the close aborts, does not
        ' start another receive on the closed socket.
        socketIsConnected = False
        If udpSocket IsNot Nothing Then
            ' After a 'port unreachable' reply the socket may refuse the shutdown; it is closed all the same.
            Try
                udpSocket.Shutdown(SocketShutdown.Both)
            Catch ex As SocketException
            End Try
            udpSocket.Close()
            udpSocket = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Always drops any old socket first, so a retry never leaves two sockets open.
    ''' </summary>
    Private Sub connectSocket()
        disconnectSocket()
        udpSocket = New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
        udpSocket.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        Try
            ' Connecting a UDP socket only fixes the default remote endpoint. Send can then be
            ' used without an address, and datagrams from other sources are filtered out.
            udpSocket.Connect(udpSocketIpEndpoint)
            ' The first receive is started before the flag is set, so the flag is True only once a
            ' receive is pending. The socket is passed as state but read from the field in the
            ' callback.
            socketRxResult = udpSocket.BeginReceiveFrom(dataBuffer, 0, dataBuffer.Length, 0, udpSocketIpEndpoint, socketRxCallback, udpSocket)
            socketIsConnected = True
        Catch ex As SocketException
            ' An unreachable network or an address that can't be connected: the flag stays False
            ' and SlinkThread tries again later.
        End Try
    End Sub

    ''' <summary>
    ''' Reconnect loop that runs until Close sets abortThread. It checks roughly every 500 ms and
    ''' tries a new connect only when the link is down and the window has passed.
    ''' </summary>
    Private Sub SlinkThread()
        Dim startTime As DateTime = New DateTime()
        connectSocket()
        startTime = DateTime.Now
        While abortThread = False
            Dim elapsedTime As TimeSpan = DateTime.Now - startTime
            ' Compares the Seconds component of the elapsed span. For example, 6 s after the last
            ' attempt gives 6 > 5, so it reconnects and restarts the clock.
            If (socketIsConnected = False And elapsedTime.Seconds > SOCKET_RECONNECT_INTERVAL) Then
                startTime = DateTime.Now
                connectSocket()
            End If
            Thread.Sleep(SOCKET_RECONNECT_INTERVAL * 100)
        End While
    End Sub

    ''' <summary>
    ''' Runs on an I/O thread, not the UI thread. Decoding runs from here; the stats event and the
    ''' debug windows are passed to the UI thread (Protocol.uiContext) and waited for.
    ''' </summary>
    Private Sub ReceiveAsyncData(ByVal iar As IAsyncResult)
        Dim count As Integer = 0
        If udpSocket IsNot Nothing Then
            Try
                ' EndReceiveFrom is called with the stored result of the last BeginReceiveFrom. It
                ' overwrites udpSocketIpEndpoint with the sender's endpoint, and that same
                ' endpoint object is later reused by connectSocket and by the next receive.
                count = udpSocket.EndReceiveFrom(socketRxResult, udpSocketIpEndpoint)
                ' Copies the datagram out of the shared buffer before decoding, so a reply is
                ' parsed from its own array.
                Dim receiveData(count) As Byte
                Array.Copy(dataBuffer, receiveData, count)
                ProcessReceivedCommand(receiveData)
            Catch ex As ObjectDisposedException ' Will be called if the socket is closed
                socketIsConnected = False
            Catch ex As System.Net.Sockets.SocketException
                socketIsConnected = False
            Catch ex As Exception
                socketIsConnected = False
            Finally
                ' Re-arms only while the link is up. After any exception the chain of receives
                ' stops here, and SlinkThread brings it back through connectSocket.
                If (socketIsConnected) Then
                    ' continue waiting for more data
                    socketRxResult = udpSocket.BeginReceiveFrom(dataBuffer, 0, dataBuffer.Length, 0, udpSocketIpEndpoint, socketRxCallback, udpSocket)
                End If
            End Try
        End If
    End Sub

    ' Process a command buffer
    Private Sub ProcessReceivedCommand(commandBytes As Byte())
        ' The decoded result is discarded; callers read the Protocol payload fields or handle
        ' UpdatedSoundStatsEvent instead.
        Dim outObject As New Object
        ' Pass byte array to the protocol to parse
        protocolHandler.DecodeCommand(commandBytes, outObject)
    End Sub

    ' Close the socket and stop the read thread 
    Public Sub Close()
        ' The reconnect thread notices the flag on its next loop, within about 500 ms; closing the
        ' socket ends the pending receive through ObjectDisposedException.
        abortThread = True
        disconnectSocket()
    End Sub

    ' Send a byte array to the slink port
    Public Function sendCommand(commandBytes As Byte())
        ' Returns False when there is no connection or the frame is empty or Nothing. Otherwise it
        ' returns True only if Send reports that every byte went out.
        If socketIsConnected = False Then Return False
        If commandBytes Is Nothing Then Return False
        If commandBytes.Length <= 0 Then Return False
        Dim txBytes As Integer = -1
        txBytes = udpSocket.Send(commandBytes)
        Return txBytes.Equals(commandBytes.Length)
    End Function

    Partial Public Class Protocol
#Region "Properties"
        ''' <summary>
        ''' Raised after a sound-stats reply is decoded, on the thread that made this protocol (the
        ''' UI thread of the view that made the link), while the receive thread waits.
        ''' </summary>
        Public Event UpdatedSoundStatsEvent()


        ''' <summary>
        ''' Capacities of the local stats arrays. Replies that announce more channels or slots than
        ''' these are read only up to these counts.
        ''' </summary>
        Public Const SOUND_CHANNELS As Integer = 8
        Public Const AES_TX_SLOTS As Integer = 2
        ''' <summary>
        ''' Filled in place by DecodeBody, one entry per received channel. Entries beyond the count
        ''' in a reply keep their earlier values.
        ''' </summary>
        Public payloadSoundStats(SOUND_CHANNELS - 1) As SoundChannelStats
        Public payloadPtpStats As PtpStats
        Public payloadRecorderStats As RecorderStats
        Public payloadAesTxStats(AES_TX_SLOTS - 1) As AesTxSlotStats
        Private AES_CALCULATE_QOS As Boolean = True
        ''' <summary>
        ''' The UI thread that made this protocol: the stats event and the debug windows run there, as
        ''' windows and controls (under Mono above all) must not be used from the receive thread.
        ''' </summary>
        Private ReadOnly uiContext As SynchronizationContext = If(SynchronizationContext.Current, New SynchronizationContext())

#End Region
        ''' <summary>
        ''' Frame layout: protocolHeader with version 1, the command code and the payload length,
        ''' then the payload. Both are passed to RawSerialize in that order.
        ''' </summary>
        Public Function BuildCommand(cmdCode As Commands, Optional data As Byte() = Nothing, Optional ByVal param As Byte = 0) As Byte()
            Dim dataLength As UShort = 0
            If data IsNot Nothing Then dataLength = data.Length
            ' The cmdCode field is a single byte, so the UShort enum value is narrowed here; every
            ' listed code is 15 or less.
            Dim commandHeader As New protocolHeader() With {.cmdCode = cmdCode, .cmdVersion = CommandVersion.SLINK_CMD_HEADER_VERSION, .dataLen = dataLength}
            Dim commandBytes As Byte()

            Select Case cmdCode
                'serializa una structure para incrustar una sola en la trama.
                Case Commands.SLINK_CMD_SET_RESTART_DEVICE
                    ' The restart request always carries a zero length, whatever data is passed.
                    commandHeader.dataLen = 0
                    commandHeader.ConvertEndianness()
                    commandBytes = RawSerialize(New Object() {commandHeader, data})
                Case Commands.SLINK_CMD_DEBUG
                    Dim DebugHeader As New DebugCmdHeader()
                    DebugHeader.actionCode = param
                    ' The debug payload is DebugCmdHeader, four bytes, so dataLen is 4 and the
                    ' frame is 8 + 4 = 12 bytes.
                    commandHeader.dataLen = Marshal.SizeOf(GetType(DebugCmdHeader))
                    commandHeader.ConvertEndianness()
                    commandBytes = RawSerialize(New Object() {commandHeader, DebugHeader})
                Case Else
                    commandHeader.ConvertEndianness()
                    commandBytes = RawSerialize(New Object() {commandHeader, data})
            End Select

            Return commandBytes
        End Function
        ''' <summary>
        ''' Runs on the receive thread. It fails if the header cannot be read or has the wrong
        ''' version, or if the command code is not one handled in DecodeBody.
        ''' </summary>
        Public Function DecodeCommand(Of T)(commandBytes As Byte(), ByRef outObject As T) As Boolean
            Dim cmdHeader As New protocolHeader
            If DecodeHeader(commandBytes, cmdHeader) = False Then Return False
            If DecodeBody(commandBytes, cmdHeader, outObject) = False Then Return False
            Return True
        End Function
        Private Function DecodeBody(commandBytes As Byte(), commandHeader As protocolHeader, ByRef outObject As Object) As Boolean
            Dim offset As Integer = 0
            ' Frames without a payload, and frames with a version other than 1, count as handled
            ' but carry no data.
            If (commandHeader.dataLen <= 0) Then
                outObject = Nothing
                Return True
            End If
            If (commandHeader.cmdVersion <> CommandVersion.SLINK_CMD_GET_SOUND_STATS_ACK) Then
                outObject = Nothing
                Return True
            End If
            Select Case commandHeader.cmdCode
                Case Commands.SLINK_CMD_GET_SOUND_STATS_ACK
                    ' Skips the 8-byte protocolHeader. The stats reply then has a 4-byte
                    ' GetStatsCmdHeader, so channel records start at offset 12.
                    offset += Marshal.SizeOf(GetType(protocolHeader))
                    Dim soundStatsHeader As New GetStatsCmdHeader
                    ' Gives the rx channel and tx slot counts that follow. A version other than 1
                    ' inside this sub-header drops the rest of the reply.
                    DeserializeToObject(commandBytes, offset, offset + Marshal.SizeOf(GetType(GetStatsCmdHeader)), soundStatsHeader)
                    If soundStatsHeader.cmdVersion <> CommandVersion.SLINK_CMD_GET_SOUND_STATS_ACK Then
                        outObject = Nothing
                        Return True
                    End If
                    offset += Marshal.SizeOf(GetType(GetStatsCmdHeader))
                    ' Each SoundChannelStats record is 84 bytes. With 8 channels the records span
                    ' offsets 12 to 696, so PtpStats starts at 684 + 12 = 696.
                    For i As Integer = 0 To Math.Min(CInt(soundStatsHeader.channelRxNum), payloadSoundStats.Length) - 1
                        DeserializeToObject(commandBytes, offset, offset + Marshal.SizeOf(GetType(SoundChannelStats)), payloadSoundStats(i))
                        offset += Marshal.SizeOf(GetType(SoundChannelStats))
                    Next

                    ' PtpStats (80 bytes) and RecorderStats (8 bytes) follow the channels, then
                    ' 20-byte AesTxSlotStats per tx slot. For 8 channels and 2 slots the reply
                    ' ends at 696 + 80 + 8 + 40 = 824. Any slice past the reply's end leaves that
                    ' field as it was.
                    DeserializeToObject(commandBytes, offset, offset + Marshal.SizeOf(GetType(PtpStats)), payloadPtpStats)
                    offset += Marshal.SizeOf(GetType(PtpStats))

                    DeserializeToObject(commandBytes, offset, offset + Marshal.SizeOf(GetType(RecorderStats)), payloadRecorderStats)
                    offset += Marshal.SizeOf(GetType(RecorderStats))

                    ' As with the rx channels, the count comes from the reply but is capped at the
                    ' two local slots.
                    For i As Integer = 0 To Math.Min(CInt(soundStatsHeader.channelTxNum), payloadAesTxStats.Length) - 1
                        DeserializeToObject(commandBytes, offset, offset + Marshal.SizeOf(GetType(AesTxSlotStats)), payloadAesTxStats(i))
                        offset += Marshal.SizeOf(GetType(AesTxSlotStats))
                    Next

                    ' Send is synchronous: the receive thread blocks until every event handler has
                    ' finished on the UI thread, and no new receive is started meanwhile.
                    uiContext.Send(Sub(state) RaiseEvent UpdatedSoundStatsEvent(), Nothing)

                Case Commands.SLINK_CMD_SET_RESET_STATS_ACK
                    outObject = Nothing
                    Return True
                Case Commands.SLINK_CMD_SET_RESTART_DEVICE_ACK
                    outObject = Nothing
                    Return True
                Case Commands.SLINK_CMD_DEBUG_ACK
                    ' The debug reply repeats the 4-byte DebugCmdHeader after the protocol header,
                    ' so its actionCode decides how the rest is read; its data starts at offset
                    ' 12.
                    offset += Marshal.SizeOf(GetType(protocolHeader))
                    Dim debugHeader As New DebugCmdHeader
                    DeserializeToObject(commandBytes, offset, offset + Marshal.SizeOf(GetType(DebugCmdHeader)), debugHeader)
                    offset += Marshal.SizeOf(GetType(DebugCmdHeader))

                    uiContext.Send(Sub(state)
                    ' Action 1 dumps a firmware trace buffer and action 2 only confirms a reset;
                    ' other codes show nothing.
                    Select Case debugHeader.actionCode
                        Case 1
                            Dim traces(49) As PushFailsTrace
                            Dim secAdj As PushFailsSecAdj
                            Dim ptr As UInteger = 0
                            Dim strTimeSt As String = Nothing

                            Dim stringBegin() As Byte = Nothing
                            Dim stringEnd() As Byte = Nothing
                            stringBegin = New Byte(6) {}
                            stringEnd = New Byte(6) {}

                            ' The dump is framed by two 7-byte text markers. The opening one sits
                            ' at offset 12, in an 8-byte slot.
                            Array.Copy(commandBytes, offset, stringBegin, 0, 7)
                            ' offset is captured by the lambda, so advancing it here moves the
                            ' read position for the traces that follow.
                            offset += 8
                            ' The closing marker follows 50 traces of 28 bytes each, a 4-byte ptr
                            ' and a 20-byte PushFailsSecAdj: 20 + 1400 + 4 + 20 = offset 1444.
                            Array.Copy(commandBytes, offset + 50 * Marshal.SizeOf(GetType(PushFailsTrace)) + 4 + Marshal.SizeOf(GetType(PushFailsSecAdj)), stringEnd, 0, 7)

                            Dim str1 As String = System.Text.Encoding.ASCII.GetString(stringBegin)
                            Dim str2 As String = System.Text.Encoding.ASCII.GetString(stringEnd)

                            ' Both markers must match before the block is trusted; otherwise only
                            ' a message box appears.
                            If str1 = "pushFlt" And str2 = "PUSHFLT" Then
                                'Copiamos de RAM Fw el ARRAY traza, el secAdj y el ptr de circBffer.
                                For i As Integer = 0 To 49 Step +1
                                    DeserializeToObject(commandBytes, offset, offset + Marshal.SizeOf(GetType(PushFailsTrace)), traces(i))
                                    offset += Marshal.SizeOf(GetType(PushFailsTrace))
                                Next
                                ' ptr is the firmware's write index into the 50-slot ring.
                                DeserializeToObject(commandBytes, offset, offset + 4, ptr)
                                offset += 4
                                DeserializeToObject(commandBytes, offset, offset + Marshal.SizeOf(GetType(PushFailsSecAdj)), secAdj)

                                'Traza completa
                                Dim frm As New debugView()
                                Dim cnt As UInteger = 0
                                ' Rows are semicolon-separated: send, receive and offset times as
                                ' seconds and zero-padded-width nanoseconds, then the PTP state
                                ' name.
                                frm.TextBox1.AppendText("SendTime_s;SendTime_ns; RecvTime_s;RecvTime_ns;Offset_s;Offset_ns;Status;")
                                frm.TextBox1.AppendText(Environment.NewLine)
                                ' ptr is advanced one slot, and rows are printed from there to the
                                ' end of the array, then from the start up to the slot before it: the 50 slots in circular
                                ' buffer order. A ptr of 49 wraps to 0.
                                ptr += 1
                                ' For example, a ptr of 17 becomes 18: rows 18 to 49 print first
                                ' (32 rows), then rows 0 to 17 (18 rows). Any value above 49 after
                                ' the increment starts at 0.
                                If ptr > 49 Then ptr = 0
                                For i As UInteger = ptr To 49 Step +1
                                    ' cnt counts the rows printed across both loops, so a blank
                                    ' line separates the first 25 rows from the last 25.
                                    If cnt = 25 Then
                                        frm.TextBox1.AppendText(Environment.NewLine)
                                    End If
                                    frm.TextBox1.AppendText(traces(i).sendTime.second.ToString & ";" & traces(i).sendTime.nano.ToString().PadLeft(9) & ";")
                                    frm.TextBox1.AppendText(traces(i).recvTime.second.ToString & ";" & traces(i).recvTime.nano.ToString().PadLeft(9) & ";")
                                    frm.TextBox1.AppendText(traces(i).offset.second.ToString & ";" & traces(i).offset.nano.ToString().PadLeft(9) & ";")
                                    ' Maps the status byte to a PtpState name, and to "UNKNOW" for
                                    ' any other value.
                                    Select Case traces(i).status
                                        Case PtpState.INITIALIZING
                                            strTimeSt = "INITIALIZING"
                                        Case PtpState.PTP_FAULTY
                                            strTimeSt = "PTP_FAULTY"
                                        Case PtpState.PTP_DISABLED
                                            strTimeSt = "PTP_DISABLED"
                                        Case PtpState.PTP_LISTENING
                                            strTimeSt = "PTP_LISTENING"
                                        Case PtpState.PTP_PRE_MASTER
                                            strTimeSt = "PTP_PRE_MASTER"
                                        Case PtpState.PTP_MASTER
                                            strTimeSt = "PTP_MASTER"
                                        Case PtpState.PTP_PASSIVE
                                            strTimeSt = "PTP_PASSIVE"
                                        Case PtpState.PTP_UNCALIBRATED
                                            strTimeSt = "PTP_UNCALIBRATED"
                                        Case PtpState.PTP_SLAVE
                                            strTimeSt = "PTP_SLAVE"
                                        Case Else
                                            strTimeSt = "UNKNOW"
                                    End Select
                                    frm.TextBox1.AppendText(strTimeSt & ";")

                                    frm.TextBox1.AppendText(Environment.NewLine)
                                    cnt += 1
                                Next

                                ' Prints the wrapped part of the ring, slots 0 to ptr − 1; this
                                ' loop does not write the state column.
                                For i As Integer = 0 To CInt(ptr) - 1 Step +1
                                    If cnt = 25 Then
                                        frm.TextBox1.AppendText(Environment.NewLine)
                                    End If
                                    frm.TextBox1.AppendText(traces(i).sendTime.second.ToString & ";" & traces(i).sendTime.nano.ToString().PadLeft(9) & ";")
                                    frm.TextBox1.AppendText(traces(i).recvTime.second.ToString & ";" & traces(i).recvTime.nano.ToString().PadLeft(9) & ";")
                                    frm.TextBox1.AppendText(traces(i).offset.second.ToString & ";" & traces(i).offset.nano.ToString().PadLeft(9) & ";")
                                    frm.TextBox1.AppendText(Environment.NewLine)
                                    cnt += 1
                                Next

                                'Segundo adjunto
                                frm.TextBox1.AppendText("Second Adjust:")
                                frm.TextBox1.AppendText(Environment.NewLine)

                                ' Lists the second-adjust record after the traces, one field per
                                ' line.
                                frm.TextBox1.AppendText("timeGetPre_s: " + secAdj.timeGetPre.second.ToString())
                                frm.TextBox1.AppendText(Environment.NewLine)
                                frm.TextBox1.AppendText("timeGetPre_ns: " + secAdj.timeGetPre.nano.ToString())
                                frm.TextBox1.AppendText(Environment.NewLine)
                                frm.TextBox1.AppendText("timeGetPost_s: " + secAdj.timeGetPost.second.ToString())
                                frm.TextBox1.AppendText(Environment.NewLine)
                                frm.TextBox1.AppendText("timeGetPost_ns: " + secAdj.timeGetPost.nano.ToString())
                                frm.TextBox1.AppendText(Environment.NewLine)
                                frm.TextBox1.AppendText("timeStamp: " + secAdj.timeStamp.ToString())

                                ' Modal on the UI thread while the receive thread waits in Send, so no
                                ' further reply is processed until the window is closed.
                                frm.ShowDialog(Form.ActiveForm)
                            Else
                                ' Also modal, so receiving waits for OK.
                                MessageBox.Show(Form.ActiveForm, "No hay trazas.", "Debug", MessageBoxButtons.OK)
                            End If
                        ' Confirms a trace reset. This box is also modal, so receiving waits until
                        ' it is dismissed.
                        Case 2
                            MessageBox.Show(Form.ActiveForm, "Trazas reseteadas.", "Debug", MessageBoxButtons.OK)
                    End Select
                                   End Sub, Nothing)

                    outObject = Nothing
                    Return True
                ' Unrecognized command codes make DecodeCommand return False.
                Case Else
                    outObject = Nothing
                    Return False
            End Select
            Return True
        End Function
        ''' <summary>
        ''' Reads the first 8 bytes as protocolHeader. Multi-byte fields stay in the byte order they
        ''' arrived in; only the version byte is checked.
        ''' </summary>
        Private Function DecodeHeader(commandBytes As Byte(), ByRef header As protocolHeader) As Boolean
            header = New protocolHeader
            header.BuildStructItems()
            If DeserializeToObject(commandBytes, header) = False Then Return False
            ' Only header version 1 is accepted, so frames with any other version are dropped
            ' before the body is read.
            If header.cmdVersion.Equals(CommandVersion.SLINK_CMD_HEADER_VERSION) = False Then Return False
            Return True
        End Function

        Private Function DeserializeToObject(Of T)(byteBuffer As Byte(), ByRef outObject As T) As Boolean
            Return DeserializeToObject(byteBuffer, 0, outObject)
        End Function

        ''' <summary>
        ''' Copies the buffer from startPos and maps the start of that copy onto T's sequential
        ''' layout. It fails when the buffer is Nothing or too short for T.
        ''' </summary>
        Private Function DeserializeToObject(Of T)(byteBuffer As Byte(), startPos As Integer, ByRef outObject As T) As Boolean
            If byteBuffer Is Nothing Then Return False
            If byteBuffer.Length + startPos < Marshal.SizeOf(GetType(T)) Then Return False
            ' The slice is copied and pinned so that PtrToStructure reads from a fixed address;
            ' the handle is freed right after the read.
            Dim pinnedHandle As GCHandle = GCHandle.Alloc(byteBuffer.Skip(startPos).ToArray(), GCHandleType.Pinned)
            outObject = CType(Marshal.PtrToStructure(pinnedHandle.AddrOfPinnedObject(), GetType(T)), T)
            pinnedHandle.Free()
            Return True
        End Function
        ''' <summary>
        ''' Bounded form used for each body field. It fails, leaving outObject unchanged, if the
        ''' slice is smaller than T, starts before 0 or ends past the buffer.
        ''' </summary>
        Private Function DeserializeToObject(Of T)(byteBuffer As Byte(), startPos As Integer, endPos As Integer, ByRef outObject As T) As Boolean
            If byteBuffer Is Nothing Then Return False
            ' For example, a 12-byte reply asked for a SoundChannelStats at offset 12 fails on the
            ' third check, since 12 + 84 > 12.
            If endPos - startPos < Marshal.SizeOf(GetType(T)) Then Return False
            If startPos < 0 OrElse endPos > byteBuffer.Length Then Return False
            Dim pinnedHandle As GCHandle = GCHandle.Alloc(byteBuffer.Skip(startPos).ToArray(), GCHandleType.Pinned)
            outObject = CType(Marshal.PtrToStructure(pinnedHandle.AddrOfPinnedObject(), GetType(T)), T)
            pinnedHandle.Free()
            Return True
        End Function
        ''' <summary>
        ''' Codes are numbered from 1 in order, so SLINK_CMD_GET_SOUND_STATS is 5, its ACK 6,
        ''' SLINK_CMD_DEBUG 13 and its ACK 14. Inserting a member shifts every later value on the
        ''' wire.
        ''' </summary>
        Public Enum Commands As UShort
            SLINK_CMD_ALIVE = 1
            SLINK_CMD_SET_REGISTER
            SLINK_CMD_GET_REGISTER
            SLINK_CMD_SET_REGISTER_ACK
            SLINK_CMD_GET_SOUND_STATS
            SLINK_CMD_GET_SOUND_STATS_ACK
            SLINK_CMD_SET_RESET_STATS
            SLINK_CMD_SET_RESET_STATS_ACK
            SLINK_CMD_SET_PTP_CONFIG
            SLINK_CMD_SET_PTP_CONFIG_ACK
            SLINK_CMD_SET_RESTART_DEVICE
            SLINK_CMD_SET_RESTART_DEVICE_ACK
            SLINK_CMD_DEBUG
            'SLINK_CMD_DEBUG with data defined in DebugCmdHeader Struct
            SLINK_CMD_DEBUG_ACK
            SLINK_CMD_TOTAL_COUNT
        End Enum

        ''' <summary>
        ''' Four bytes: the action code and three padding bytes that keep the layout aligned.
        ''' </summary>
        Public Structure DebugCmdHeader
            Public actionCode As Byte
            Public dummy_0 As Byte
            Public dummy_1 As Byte
            Public dummy_2 As Byte
        End Structure

        ''' <summary>
        ''' 84 bytes in sequential layout: byte groups padded to four, then 32-bit counters,
        ''' matching the reply's channel record.
        ''' </summary>
        Public Structure SoundChannelStats
            Public id As Byte
            Public dummy_0 As Byte
            Public dummy_1 As Byte
            Public dummy_3 As Byte
            Public aesSlotLinked As Byte
            Public dummy_4 As Byte
            Public dummy_5 As Byte
            Public dummy_6 As Byte
            Public pushFail As UInteger                 ' circ buffer push fail
            Public rxCounter As UInteger                ' total frame received
            Public skipLoss As UInteger                 ' frame loss inside sequence 
            Public totalLost As UInteger                ' frames loss by seq number correlation
            Public sampleOverflow As UInteger           ' easy audio sample overflow
            Public sampleLack As UInteger               ' Insert Easy data
            Public badLength As UInteger                ' frame length error received
            Public unwantedRtpFrames As UInteger        ' unattended RTP frames error   
            Public qorsMean_1 As Byte
            Public qorsMean_2 As Byte
            Public qorsMean_3 As Byte
            Public dummy_7 As Byte
            Public active As Byte
            Public dummy_8 As Byte
            Public dummy_9 As Byte
            Public dummy_10 As Byte
            Public pushCounter As UInteger
            Public empty As UInteger              ' Number of Frame with DataLen= 0
            Public overflow As UInteger
            Public timeLate As UInteger
            Public timeAdvance As UInteger
            Public outLate As UInteger
            Public outAdvance As UInteger
            Public syncCounter As UInteger
            Public syncFail As UInteger

            ''' <summary>
            ''' On little-endian hosts it swaps every 32-bit counter to network order; the
            ''' single-byte fields need no swap.
            ''' </summary>
            Public Sub ConvertEndianness()
                If BitConverter.IsLittleEndian Then
                    pushFail = CUInt(IPAddress.HostToNetworkOrder(CInt(pushFail)))
                    rxCounter = CUInt(IPAddress.HostToNetworkOrder(CInt(rxCounter)))
                    skipLoss = CUInt(IPAddress.HostToNetworkOrder(CInt(skipLoss)))
                    totalLost = CUInt(IPAddress.HostToNetworkOrder(CInt(totalLost)))
                    sampleOverflow = CUInt(IPAddress.HostToNetworkOrder(CInt(sampleOverflow)))
                    sampleLack = CUInt(IPAddress.HostToNetworkOrder(CInt(sampleLack)))
                    badLength = CUInt(IPAddress.HostToNetworkOrder(CInt(badLength)))
                    unwantedRtpFrames = CUInt(IPAddress.HostToNetworkOrder(CInt(unwantedRtpFrames)))

                    pushCounter = CUInt(IPAddress.HostToNetworkOrder(CInt(pushCounter)))
                    empty = CUInt(IPAddress.HostToNetworkOrder(CInt(empty)))
                    overflow = CUInt(IPAddress.HostToNetworkOrder(CInt(overflow)))
                    timeAdvance = CUInt(IPAddress.HostToNetworkOrder(CInt(timeAdvance)))
                    timeLate = CUInt(IPAddress.HostToNetworkOrder(CInt(timeLate)))
                    outLate = CUInt(IPAddress.HostToNetworkOrder(CInt(outLate)))
                    outAdvance = CUInt(IPAddress.HostToNetworkOrder(CInt(outAdvance)))

                    syncCounter = CUInt(IPAddress.HostToNetworkOrder(CInt(syncCounter)))
                    syncFail = CUInt(IPAddress.HostToNetworkOrder(CInt(syncFail)))

                End If
            End Sub
        End Structure
        ''' <summary>
        ''' 20 bytes per tx slot: two padded byte groups and three 32-bit counters.
        ''' </summary>
        Public Structure AesTxSlotStats
            Public id As Byte
            Public dummy_0 As Byte
            Public dummy_1 As Byte
            Public dummy_2 As Byte
            Public enable As Byte
            Public dummy_3 As Byte
            Public dummy_4 As Byte
            Public dummy_5 As Byte
            Public txCounter As UInteger
            Public outOfTime As UInteger
            Public txFails As UInteger
        End Structure
#Region "MSG DEBUG PUSHFAILS"
        ''' <summary>
        ''' 20 bytes: two 8-byte times and a 32-bit stamp. This size is used when finding the
        ''' closing marker of the trace dump.
        ''' </summary>
        Public Structure PushFailsSecAdj
            Public timeGetPre As TimeInternal
            Public timeGetPost As TimeInternal
            Public timeStamp As UInteger
        End Structure
        ''' <summary>
        ''' 28 bytes per trace entry: three 8-byte times and a status byte with padding.
        ''' </summary>
        Public Structure PushFailsTrace
            Public sendTime As TimeInternal
            Public recvTime As TimeInternal
            Public offset As TimeInternal
            Public status As Byte
            Public dummy_1 As Byte
            Public dummy_2 As Byte
            Public dummy_3 As Byte
        End Structure
        ''' <summary>
        ''' Contains arrays, so it cannot be marshaled as a fixed block; DecodeBody reads the dump
        ''' field by field instead.
        ''' </summary>
        Structure PushFailsTraces
            Public beginSeparator() As Byte
            Public traces() As PushFailsTrace
            Public ptr As UInteger
            Public secondAdj As PushFailsSecAdj
            Public endSeparator() As Byte
        End Structure
#End Region
        ''' <summary>
        ''' A time as signed 32-bit seconds and nanoseconds.
        ''' </summary>
        Public Structure TimeInternal
            Public second As Integer
            Public nano As Integer
        End Structure
        Public Structure RecorderStats
            Public pushCounter As UInteger
            Public overflow As UInteger
        End Structure

        ''' <summary>
        ''' 80 bytes: 27 bytes of identity and settings, one padding byte so the signed 32-bit
        ''' statistics start at offset 28, then two unsigned counters.
        ''' </summary>
        Public Structure PtpStats
            Public clockIdentity_1 As Byte
            Public clockIdentity_2 As Byte
            Public clockIdentity_3 As Byte
            Public clockIdentity_4 As Byte
            Public clockIdentity_5 As Byte
            Public clockIdentity_6 As Byte
            Public clockIdentity_7 As Byte
            Public clockIdentity_8 As Byte
            Public domainNumber As Byte
            Public slaveOnly As Byte
            Public priority1 As Byte
            Public priority2 As Byte
            Public logSyncInterval As SByte
            Public logAnnounceInterval As SByte
            Public logMinDelayReqInterval As SByte
            Public announceRxTimeout As Byte
            Public ptpState As Byte
            Public grandmasterIdentity_1 As Byte
            Public grandmasterIdentity_2 As Byte
            Public grandmasterIdentity_3 As Byte
            Public grandmasterIdentity_4 As Byte
            Public grandmasterIdentity_5 As Byte
            Public grandmasterIdentity_6 As Byte
            Public grandmasterIdentity_7 As Byte
            Public grandmasterIdentity_8 As Byte
            Public grandmasterPriority1 As Byte
            Public grandmasterPriority2 As Byte
            Public offsetFromMasterNs As Integer
            Public meanPathDelayNs As Integer
            Public observedDrift As Integer
            Public adjPid As Integer
            Public resetCount As Integer
            Public discardedPacketCount As Integer
            Public masterChangeCount As Integer
            Public tsFollowUpSendSecs As Integer
            Public tsFollowUpSendNano As Integer
            Public tsFollowUpRecvSecs As Integer
            Public tsFollowUpRecvNano As Integer
            Public txTimestampCaptureFails As UInteger
            Public txTimestampCaptureLong As UInteger
        End Structure
        ''' <summary>
        ''' On the wire: CRC, version, command code, payload length and two padding bytes. The field
        ''' order must match the device's header exactly.
        ''' </summary>
        Private Structure protocolHeader ' size = 8 bytes
            Private Const DUMMY_LEN As Integer = 2
            Public crc As UShort
            Public cmdVersion As Byte
            Public cmdCode As Byte
            Public dataLen As UShort
            Private dummy As UShort
            Public Sub BuildStructItems()
                dummy = 0
            End Sub
            ''' <summary>
            ''' Swaps only the two 16-bit fields on little-endian hosts; the version and code are
            ''' single bytes.
            ''' </summary>
            Public Sub ConvertEndianness()
                If BitConverter.IsLittleEndian Then
                    crc = CUShort(IPAddress.HostToNetworkOrder(CShort(crc)))
                    dataLen = CUShort(IPAddress.HostToNetworkOrder(CShort(dataLen)))
                End If
            End Sub

        End Structure
        ''' <summary>
        ''' Sub-header of the stats reply giving the rx channel and tx slot counts that follow.
        ''' </summary>
        Private Structure GetStatsCmdHeader
            Public cmdVersion As Byte
            Public channelRxNum As Byte
            Public channelTxNum As Byte
            Public dummy_0 As Byte
        End Structure
        ''' <summary>
        ''' Every listed version is 1, so header and stats-reply version checks all compare against
        ''' 1.
        ''' </summary>
        Public Structure CommandVersion ' slink protocol versions
            Public Const SLINK_CMD_HEADER_VERSION As Byte = 1
            Public Const SLINK_CMD_ALIVE As Byte = 1
            Public Const SLINK_CMD_SET_REGISTER As Byte = 1
            Public Const SLINK_CMD_GET_REGISTER As Byte = 1
            Public Const SLINK_CMD_SET_REGISTER_ACK As Byte = 1
            Public Const SLINK_CMD_GET_SOUND_STATS As Byte = 1
            Public Const SLINK_CMD_GET_SOUND_STATS_ACK As Byte = 1
        End Structure

    End Class

End Class

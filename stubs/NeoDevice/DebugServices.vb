' STAND-IN (device side) for the NEO's debug services: trace lines to the logged-in ports, trace
' ping, debug tests, and the answers to the link monitor's test packets on UDP 62000.
' Trace datagrams: the device's IP padded to 16 characters, then the line (each line the device
' logs). A trace login (MELDAREL;CMD=TRACELOGIN;PORT=n) lasts TRACE_LOGIN_LIFETIME_S unless renewed.
' Link test packets: command 1 (LE16), sequence (LE16), payload length (LE16), CRC16 (LE16),
' payload; the device answers each with the same packet.
Imports MELDAREL.Tools

Module DebugServices

    Public Const LINK_MONITOR_PORT As Integer = 62000
    Public Const TRACE_LOGIN_LIFETIME_S As Integer = 30
    Private Const LINK_HEADER_SIZE As Integer = 8

    ''' <summary>Logged-in trace ports ("ip:port") and when each last logged in.</summary>
    Private ReadOnly traceLogins As New Dictionary(Of String, Date)
    Private ReadOnly traceSock As New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)

    ''' <summary>Starts answering the link monitor on the device's address.</summary>
    Public Sub Start()
        Dim link As New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
        Try
            link.Bind(New IPEndPoint(IPAddress.Parse(Identity("ip")), LINK_MONITOR_PORT))
        Catch ex As SocketException
            Log("Link monitor port " & LINK_MONITOR_PORT & " not available: " & ex.Message)
            Return
        End Try
        Dim t As New Threading.Thread(Sub() AnswerLinkTests(link))
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub AnswerLinkTests(ByVal link As Socket)
        Dim buf(65535) As Byte
        Do
            Dim from As EndPoint = New IPEndPoint(IPAddress.Any, 0)
            Dim n As Integer
            Try
                n = link.ReceiveFrom(buf, from)
            Catch ex As SocketException
                Threading.Thread.Sleep(50)
                Continue Do
            End Try
            ' Only command 1 (link test) is answered; the packet goes back as it came.
            If n >= LINK_HEADER_SIZE AndAlso buf(0) = 1 AndAlso buf(1) = 0 Then
                Try
                    link.SendTo(buf, n, SocketFlags.None, from)
                Catch ex As SocketException
                End Try
            End If
        Loop
    End Sub

    ''' <summary>The debug commands that come on the device's port.</summary>
    Public Sub Handle(ByVal f As Dictionary(Of String, String), ByVal from As IPEndPoint)
        Select Case f("CMD")
            Case "TRACELOGIN"
                Dim port As Integer
                If Not f.ContainsKey("PORT") OrElse Not Integer.TryParse(f("PORT"), port) OrElse port < 1 OrElse port > 65535 Then Return
                Dim key As String = from.Address.ToString() & ":" & port
                Dim isNew As Boolean
                SyncLock traceLogins
                    isNew = Not traceLogins.ContainsKey(key)
                    traceLogins(key) = Date.Now
                End SyncLock
                If isNew Then Log("TRACE LOGIN " & key)
            Case "TRACEPING"
                Log("TRACE PING from " & from.Address.ToString())
            Case "DEBUGTEST"
                If f.ContainsKey("TEST") AndAlso f.ContainsKey("VALUE") Then Log("DEBUG TEST " & f("TEST") & " value " & f("VALUE"))
        End Select
    End Sub

    ''' <summary>Sends a line the device logs to every logged-in trace port; expired logins are dropped.</summary>
    Public Sub Trace(ByVal text As String)
        Dim targets As New List(Of String)
        SyncLock traceLogins
            For Each k As String In New List(Of String)(traceLogins.Keys)
                If (Date.Now - traceLogins(k)).TotalSeconds > TRACE_LOGIN_LIFETIME_S Then traceLogins.Remove(k) Else targets.Add(k)
            Next
        End SyncLock
        If targets.Count = 0 Then Return
        Dim bytes() As Byte = Encoding.ASCII.GetBytes(Identity("ip").PadRight(16).Substring(0, 16) & text)
        For Each k As String In targets
            Dim sep As Integer = k.LastIndexOf(":"c)
            Try
                traceSock.SendTo(bytes, New IPEndPoint(IPAddress.Parse(k.Substring(0, sep)), CInt(k.Substring(sep + 1))))
            Catch ex As SocketException
            End Try
        Next
    End Sub

End Module

' STAND-IN: plays one NEO device on this machine (the real device is hardware and can't be had).
' It answers the discovery tool (discover, identify, set IP, factory reset) and the driver's
' connect probe on its UDP port, and logs each command it handles on standard output.
' Trace, debug tests and the link monitor's answers: DebugServices.vb.
' Usage: NeoDevice [--ip 127.0.0.1] [--port 60000] [--model NEO8060plus] [--model-code 2]
'                  [--serial 12345] [--mac 00:50:C2:00:00:01] [--etxfw 306] [--etxbuild 1]
'                  [--frontfw 6] [--frontbuild 1] [--master 1] [--extension 0] [--plus 1]
'                  [--slink-port 14570]   (the AES67 module's Slink service: SlinkService.vb)
Imports MELDAREL.Tools

Module Program

    ''' <summary>The device's identity: the command line's values, by option name.</summary>
    Public Identity As New Dictionary(Of String, String) From {
        {"ip", "127.0.0.1"}, {"port", "60000"}, {"model", "NEO8060plus"}, {"model-code", "2"},
        {"serial", "12345"}, {"mac", "00:50:C2:00:00:01"}, {"etxfw", "306"}, {"etxbuild", "1"},
        {"frontfw", "6"}, {"frontbuild", "1"}, {"master", "1"}, {"extension", "0"}, {"plus", "1"}}

    ''' <summary>Raised by a factory reset: the driver drops the configuration it holds for this device.</summary>
    Public ConfigGeneration As Integer = 1
    Private sock As Socket

    Sub Main(ByVal args() As String)
        For i As Integer = 0 To args.Length - 2 Step 2
            Identity(args(i).TrimStart("-"c).ToLower()) = args(i + 1)
        Next
        Bind(Identity("ip"))
        DebugServices.Start()
        SlinkService.Start()
        Log("NEO device " & Identity("model") & " on " & Identity("ip") & ":" & Identity("port"))
        Dim buf(1500) As Byte
        Do
            Dim from As EndPoint = New IPEndPoint(IPAddress.Any, 0)
            Dim n As Integer
            Try
                n = sock.ReceiveFrom(buf, from)
            Catch ex As SocketException
                Threading.Thread.Sleep(50)
                Continue Do
            Catch ex As ObjectDisposedException
                Continue Do
            End Try
            Handle(Encoding.ASCII.GetString(buf, 0, n), CType(from, IPEndPoint))
        Loop
    End Sub

    Private Sub Bind(ByVal ip As String)
        Dim old As Socket = sock
        Dim s As New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
        s.EnableBroadcast = True
        s.Bind(New IPEndPoint(IPAddress.Parse(ip), CInt(Identity("port"))))
        sock = s
        If old IsNot Nothing Then old.Close()
    End Sub

    Public Sub Log(ByVal text As String)
        Console.WriteLine(text)
        Console.Out.Flush()
        DebugServices.Trace(text)
    End Sub

    Private Function Reply(ByVal cmd As String, ByVal ParamArray pairs() As String) As String
        Dim msg As New StringBuilder(MELDAREL_Discover.HEADER & ";CMD=" & cmd)
        For i As Integer = 0 To pairs.Length - 2 Step 2
            msg.Append(";" & pairs(i) & "=" & pairs(i + 1))
        Next
        Return msg.ToString()
    End Function

    Private Function DeviceAnswer() As String
        Return Reply("DEVICE", "IP", Identity("ip"), "MAC", Identity("mac"), "MODEL", Identity("model"),
                     "SERIAL", Identity("serial"), "FWVER", Identity("etxfw"), "MODELCODE", Identity("model-code"),
                     "ETXBUILD", Identity("etxbuild"), "FRONTFW", Identity("frontfw"), "FRONTBUILD", Identity("frontbuild"),
                     "MASTER", Identity("master"), "EXTENSION", Identity("extension"), "PLUS", Identity("plus"),
                     "CFGGEN", ConfigGeneration.ToString())
    End Function

    Private Sub Handle(ByVal text As String, ByVal from As IPEndPoint)
        Dim f As Dictionary(Of String, String) = MELDAREL_Discover.ParseMessage(text)
        If f Is Nothing OrElse Not f.ContainsKey("CMD") Then Return
        ' Commands for one device name it by MAC; the others are ignored.
        If f.ContainsKey("MAC") AndAlso String.Compare(f("MAC"), Identity("mac"), True) <> 0 Then Return
        Select Case f("CMD")
            Case "DISCOVER"
                Dim answer() As Byte = Encoding.ASCII.GetBytes(DeviceAnswer())
                If f.ContainsKey("REPLY") AndAlso f("REPLY") = "B" Then
                    sock.SendTo(answer, New IPEndPoint(IPAddress.Broadcast, CInt(Identity("port"))))
                Else
                    sock.SendTo(answer, from)
                End If
            Case "PROBE"
                sock.SendTo(Encoding.ASCII.GetBytes(DeviceAnswer()), from)
            Case "IDENTIFY"
                Log("IDENTIFY " & f("SECS") & " s")
            Case "HARDRESET"
                ConfigGeneration += 1
                Log("HARDRESET: factory configuration loaded")
            Case "SETIP"
                Dim newIp As IPAddress = Nothing
                If f.ContainsKey("IP") AndAlso IPAddress.TryParse(f("IP"), newIp) Then
                    Try
                        Bind(newIp.ToString())
                        Identity("ip") = newIp.ToString()
                        Log("SETIP " & Identity("ip"))
                    Catch ex As SocketException
                        Log("SETIP refused: " & ex.Message)
                    End Try
                End If
            Case Else
                DebugServices.Handle(f, from)
        End Select
    End Sub
End Module

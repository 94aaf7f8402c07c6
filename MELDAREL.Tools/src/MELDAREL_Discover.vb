Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Text

''' <summary>
''' Finds MELDAREL devices on the network and sends them the discovery tools' commands
''' (identify, factory reset, new IP). Requests go out by broadcast on the device port or, in
''' unicast mode, to the configured address. Devices answer either to the request's source
''' (unicast response) or by broadcast on the device port.
''' Messages are ASCII: "MELDAREL;CMD=name;KEY=value;...".
''' </summary>
Public Class MELDAREL_Discover
    Implements IDisposable

    Public Structure sMELDAREL_DEVICE
        Dim ip As String
        Dim mac As String
        Dim model As String
        Dim serial As String
        Dim fwVer As String
    End Structure

    Public Const HEADER As String = "MELDAREL"
    ''' <summary>How long Discover listens for answers before it returns.</summary>
    Public Const DISCOVER_WINDOW_MS As Integer = 800

    Private WithEvents bcast As UDPBroadcast
    Private WithEvents ucast As UDP
    Private devicePort As Integer
    Private unicastIp As String = String.Empty
    Private unicastPort As Integer
    Private found As New List(Of sMELDAREL_DEVICE)

    ''' <param name="port">UDP port the devices listen on (requests and broadcast answers)</param>
    ''' <param name="localPort">local port for unicast requests and their answers</param>
    Public Sub New(ByVal port As Integer, ByVal localPort As Integer)
        devicePort = port
        unicastPort = port
        bcast = New UDPBroadcast()
        bcast.Bind(port)
        ucast = New UDP()
        ucast.LocalPort = localPort
        ucast.Bind()
    End Sub

    Public Sub ConfigUnicast(ByVal ip As String, ByVal port As Integer)
        unicastIp = ip
        unicastPort = port
    End Sub

    ''' <summary>Asks every device to announce itself and collects the answers of the window.</summary>
    Public Sub Discover(ByVal unicastSend As Boolean, ByVal unicastResponse As Boolean)
        SyncLock found
            found.Clear()
        End SyncLock
        Send("DISCOVER", unicastSend, "REPLY", If(unicastResponse, "U", "B"))
        Threading.Thread.Sleep(DISCOVER_WINDOW_MS)
    End Sub

    Public Function GetFoundDevices() As sMELDAREL_DEVICE()
        SyncLock found
            If found.Count = 0 Then Return Nothing
            Return found.ToArray()
        End SyncLock
    End Function

    Public Sub Identify(ByVal secs As Integer, ByVal mac As String, ByVal unicast As Boolean)
        Send("IDENTIFY", unicast, "MAC", mac, "SECS", secs.ToString())
    End Sub

    Public Sub HardReset(ByVal mac As String, ByVal unicast As Boolean)
        Send("HARDRESET", unicast, "MAC", mac)
    End Sub

    Public Sub SetIP(ByVal mac As String, ByVal newIp As String, ByVal unicast As Boolean)
        Send("SETIP", unicast, "MAC", mac, "IP", newIp)
    End Sub

    ''' <summary>Builds "MELDAREL;CMD=cmd;K1=V1;..." from the key/value pairs and sends it.</summary>
    Private Sub Send(ByVal cmd As String, ByVal unicast As Boolean, ByVal ParamArray pairs() As String)
        Dim msg As New StringBuilder(HEADER & ";CMD=" & cmd)
        For i As Integer = 0 To pairs.Length - 2 Step 2
            msg.Append(";" & pairs(i) & "=" & pairs(i + 1))
        Next
        If unicast Then
            ' The listener overwrites the remote end with each sender, so it is set before each send.
            ucast.RemoteHost = unicastIp
            ucast.RemotePort = unicastPort
            ucast.SendData(msg.ToString())
        Else
            bcast.SendData(msg.ToString())
        End If
    End Sub

    ''' <summary>Parses "MELDAREL;CMD=...;K=V" into its fields; Nothing when it is not such a message.</summary>
    Public Shared Function ParseMessage(ByVal text As String) As Dictionary(Of String, String)
        Dim parts() As String = text.Split(";"c)
        If parts.Length < 2 OrElse parts(0) <> HEADER Then Return Nothing
        Dim fields As New Dictionary(Of String, String)
        For i As Integer = 1 To parts.Length - 1
            Dim kv() As String = parts(i).Split(New Char() {"="c}, 2)
            If kv.Length = 2 Then fields(kv(0)) = kv(1)
        Next
        Return fields
    End Function

    Private Sub AddAnswer(ByVal text As String)
        Dim f As Dictionary(Of String, String) = ParseMessage(text)
        If f Is Nothing OrElse Not f.ContainsKey("CMD") OrElse f("CMD") <> "DEVICE" Then Return
        Dim dev As New sMELDAREL_DEVICE
        f.TryGetValue("IP", dev.ip)
        f.TryGetValue("MAC", dev.mac)
        f.TryGetValue("MODEL", dev.model)
        f.TryGetValue("SERIAL", dev.serial)
        f.TryGetValue("FWVER", dev.fwVer)
        SyncLock found
            found.RemoveAll(Function(d) d.mac = dev.mac)
            found.Add(dev)
        End SyncLock
    End Sub

    Private Sub bcast_DataArrival(ByVal IP As String, ByVal bytesTotal As UShort) Handles bcast.DataArrival
        Dim text As String = String.Empty
        bcast.GetData(text)
        AddAnswer(text)
    End Sub

    Private Sub ucast_DataArrival(ByVal bytesTotal As UShort) Handles ucast.DataArrival
        Dim text As String = String.Empty
        ucast.GetData(text)
        AddAnswer(text)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If bcast IsNot Nothing Then bcast.Close()
        If ucast IsNot Nothing Then ucast.Close()
        bcast = Nothing
        ucast = Nothing
    End Sub
End Class

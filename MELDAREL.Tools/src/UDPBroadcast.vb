Option Explicit On

Imports System
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Public Class UDPBroadcast
    Const MaxBufferSize As UInt16 = 1500
    Dim BufferUDP() As Byte = New Byte(MaxBufferSize) {}
    Dim sckUDP As Socket
    Dim t As Threading.Thread
    Dim LocalPoint As New Net.IPEndPoint(Net.IPAddress.Any, 0)
    Dim EndPoint As New Net.IPEndPoint(Net.IPAddress.Broadcast, 0)
    Dim Fin As Boolean = False
    Dim tamBufferUDP As UInt16 = 0

    Event DataArrival(ByVal IP As String, ByVal bytesTotal As UInt16)

    '''<summary>
    '''Constructor por defecto
    '''</summary>
    Public Sub New()
        On Error Resume Next
        sckUDP = New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
    End Sub

    '''<summary>
    '''Método para enviar datos tipo string al destinatario por broadcast
    '''</summary>
    '''<remarks>Los mensajes se esperan en formato ASCII</remarks>
    '''<param name="Data">Mensaje tipo string a enviar por broadcast</param>
    Sub SendData(ByVal Data As String)
        On Error Resume Next
        Dim Encoder As New ASCIIEncoding()
        Dim msj() As Byte = Encoder.GetBytes(Data)
        sckUDP.SendTo(msj, msj.Length, SocketFlags.None, EndPoint)
        msj = Nothing : Encoder = Nothing
    End Sub

    '''<summary>
    '''Método para enviar datos tipo byte[] al destinatario por broadcast
    '''</summary>
    '''<param name="Data">Mensaje tipo byte[] a enviar por broadcast</param>
    Sub SendData(ByVal Data() As Byte)
        On Error Resume Next
        If Not (Data Is Nothing) Then
            sckUDP.SendTo(Data, Data.Length, SocketFlags.None, EndPoint)
        End If
    End Sub


    '''<summary>
    '''Captura data de tipo string y vacía el buffer del socket UDP
    '''</summary>
    '''<remarks>Los mensajes se esperan en formato ASCII</remarks>
    '''<param name="Data">Buffer del socket UDP con data estring recibida</param>
    Public Sub GetData(ByRef Data As String)
        On Error Resume Next
        Data = System.Text.Encoding.ASCII.GetString(BufferUDP, 0, tamBufferUDP)
        tamBufferUDP = 0
    End Sub

    '''<summary>
    '''Captura data de tipo byte[] y vacía el buffer del socket UDP
    '''</summary>
    '''<param name="Data">Buffer del socket UDP con data byte[] recibida</param>
    Public Sub GetData(ByRef Data() As Byte)
        On Error Resume Next
        Buffer.BlockCopy(BufferUDP, 0, Data, 0, tamBufferUDP)
        tamBufferUDP = 0
    End Sub

    '''<summary>
    '''Liga el socket al puerto pasado por parámetro
    '''</summary>
    '''<param name="Port">Puerto que será ligado</param>
    '''<remarks>También crea un thread que constantemente verifica la llegada de datos</remarks>
    Public Sub Bind(ByVal Port As Integer)
        On Error Resume Next
        LocalPoint.Port = Port
        ' The same port is bound locally and used as the broadcast destination, so peers must send
        ' and listen on one shared port.
        EndPoint.Port = Port
        sckUDP.Bind(LocalPoint)
        ' This option is required to send to IPAddress.Broadcast. Without it each SendTo fails and
        ' the error is skipped.
        sckUDP.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.Broadcast, True)

        If t Is Nothing Then
            t = New Threading.Thread(AddressOf listener)
            t.Start()
        End If
    End Sub

    '''<summary>
    '''Restablece a sus valores iniciales la instancia del servidor UDP
    '''</summary>
    Public Sub Restart()
        On Error Resume Next
        sckUDP.Shutdown(SocketShutdown.Both)
        sckUDP.Close()
        sckUDP = Nothing
        sckUDP = New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
        sckUDP.Bind(New Net.IPEndPoint(Net.IPAddress.Any, EndPoint.Port))
        sckUDP.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.Broadcast, True)
    End Sub

    '''<summary>Cierre de socket y liberación de la memoria usada por el servidor UDP</summary>
    Public Sub Close()
        On Error Resume Next
        ' There are no null checks here. Each failing step is skipped, so Close also works before
        ' Bind has started the thread.
        t.Abort()
        Threading.Thread.Sleep(5)
        sckUDP.Shutdown(SocketShutdown.Both)
        sckUDP.Close()

        sckUDP = Nothing
        LocalPoint = Nothing
        EndPoint = Nothing
        t = Nothing
    End Sub

    '''<summary>Thread encargado de verificar que exista data en el buffer del socket. Si lo hay dispara el evento DataArrival()</summary>
    Private Sub listener()
        Dim bytesRecibidos() As Byte = New Byte(MaxBufferSize) {}
        Dim bytesProcesados As Integer
        Static comError As Boolean = False

        Do While Not comError
            Try
                Threading.Thread.Sleep(5)
                If Not (sckUDP Is Nothing) Then
                    ' ReceiveFrom stores the sender in LocalPoint, so it holds the last sender's
                    ' address and port rather than the local binding.
                    bytesProcesados = sckUDP.ReceiveFrom(bytesRecibidos, bytesRecibidos.Length, 0, LocalPoint)
                    If bytesProcesados > 0 Then
                        ' Datagrams sent from any address of this machine are dropped, including
                        ' its own broadcasts.
                        If Not isMyIP(LocalPoint.Address.ToString) Then
                            tamBufferUDP = CType(bytesProcesados, UInt16)
                            ' BufferUDP becomes this same array, so GetData must read inside the
                            ' DataArrival handler, before the next datagram overwrites it.
                            BufferUDP = bytesRecibidos
                            ' The IP argument is passed in address:port form, not as the bare
                            ' address.
                            RaiseEvent DataArrival(LocalPoint.ToString, tamBufferUDP)
                        End If
                    End If
                End If
            Catch ex_Socket As Sockets.SocketException
                ' This also catches a failed host lookup in isMyIP, so that datagram is dropped
                ' and the loop pauses 100 ms.
                Threading.Thread.Sleep(100)
            Catch ex_Thread As Threading.ThreadAbortException
                comError = True
            Catch Un_ex As Exception
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' Compara el ip pasado por parámetro con las ip's de la máquina local
    ''' </summary>
    ''' <param name="ip">IP a comparar</param>
    ''' <returns>TRUE si es alguna de las ip de las tarjetas de red y FALSE en caso contrario.</returns>
    Private Function isMyIP(ByVal ip As String) As Boolean
        ' The host name is resolved again for every received datagram. Addresses are compared by
        ' their text form, so only the same notation matches.
        Dim miHost As IPHostEntry = Dns.GetHostEntry(Dns.GetHostName)
        Dim miIPHost() As IPAddress = miHost.AddressList
        Dim res As Boolean = False
        For i = 0 To miIPHost.Length - 1
            If miIPHost(i).ToString = ip Then
                res = True
                Exit For
            End If
        Next
        Return res
    End Function
End Class

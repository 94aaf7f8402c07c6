Option Explicit On

Imports System
Imports System.Net.Sockets
Imports System.Text

Public Class UDP
    ''' <summary>
    ''' The buffer holds 1501 bytes, since New Byte(MaxBufferSize) gives indices 0 to 1500.
    ''' </summary>
    Const MaxBufferSize As UInt16 = 1500
    Dim BufferUDP() As Byte = New Byte(MaxBufferSize) {}
    Dim sckUDP As Socket
    Dim t As Threading.Thread
    Dim EndPoint As New Net.IPEndPoint(Net.IPAddress.Any, 0)
    Dim LocalPoint As New Net.IPEndPoint(Net.IPAddress.Any, 0)
    Dim Fin As Boolean = False
    Dim tamBufferUDP As UInt16 = 0

    Public Event DataArrival(ByVal bytesTotal As UInt16)


    Property LocalPort() As Integer
        Get
            On Error Resume Next
            Return LocalPoint.Port
        End Get
        Set(ByVal Value As Integer)
            On Error Resume Next
            LocalPoint.Port = Value
        End Set
    End Property

    Property RemoteHost() As String
        Get
            On Error Resume Next
            Return EndPoint.Address.ToString()
        End Get
        Set(ByVal Value As String)
            On Error Resume Next
            EndPoint.Address = Net.IPAddress.Parse(Trim$(Value))
        End Set
    End Property

    Property RemotePort() As Integer
        Get
            On Error Resume Next
            Return EndPoint.Port
        End Get
        Set(ByVal Value As Integer)
            On Error Resume Next
            EndPoint.Port = Value
        End Set
    End Property

    '''<summary>
    '''Constructor por defecto
    '''</summary>
    Public Sub New()
        On Error Resume Next
        sckUDP = New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
    End Sub

    '''<summary>
    '''Método que envía data string al destinatario
    '''</summary>
    '''<remarks>Los mensajes se esperan en formato ASCII</remarks>
    '''<param name="Data">Variable Data tipo string que se enviará por el socket UDP</param>
    Sub SendData(ByVal Data As String)
        On Error Resume Next
        Dim Encoder As New ASCIIEncoding()
        Dim msj() As Byte = Encoder.GetBytes(Data)
        sckUDP.SendTo(msj, msj.Length, SocketFlags.None, EndPoint)
        msj = Nothing : Encoder = Nothing
    End Sub

    '''<summary>
    '''Método que envía data byte[] al destinatario
    '''</summary>
    '''<param name="Data">Variable Data tipo byte[] que se enviará por el socket UDP</param>
    Sub SendData(ByVal Data() As Byte)
        On Error Resume Next
        If Not (Data Is Nothing) And Not (EndPoint Is Nothing) Then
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
        ' Only the bytes of the last datagram are read. Clearing the count makes a second call
        ' return an empty string.
        Data = System.Text.Encoding.ASCII.GetString(BufferUDP, 0, tamBufferUDP)
        tamBufferUDP = 0
    End Sub

    '''<summary>
    '''Captura data de tipo byte[] y vacía el buffer del socket UDP
    '''</summary>
    '''<param name="Data">Buffer del socket UDP con data byte[] recibida</param>
    Public Sub GetData(ByRef Data() As Byte)
        On Error Resume Next
        ' Data must already be an array at least tamBufferUDP long. Otherwise nothing is copied,
        ' and the count is still cleared.
        Buffer.BlockCopy(BufferUDP, 0, Data, 0, tamBufferUDP)
        tamBufferUDP = 0
    End Sub

    '''<summary>
    '''Asocia un socket a un determinado puerto
    '''</summary>
    '''<remarks>También crea el thread encargado de verifica la llegada de data</remarks>
    Public Sub Bind()
        On Error Resume Next
        sckUDP.Bind(LocalPoint)
        ' The listener starts only once. It reads sckUDP on every pass, so after Restart it picks
        ' up the new socket.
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
        sckUDP.Bind(LocalPoint)
    End Sub

    '''<summary>Cierre de socket y liberación de la memoria usada por el servidor UDP</summary>
    Public Sub Close()
        On Error Resume Next
        If Not (t Is Nothing) Then
            ' The listener is aborted before the socket closes, and the 5 ms pause gives it time
            ' to leave its loop.
            t.Abort()
            Threading.Thread.Sleep(5)
        End If

        If Not sckUDP Is Nothing Then
            sckUDP.Shutdown(SocketShutdown.Both)
            sckUDP.Close()
            sckUDP = Nothing
        End If
        EndPoint = Nothing
        LocalPoint = Nothing
        t = Nothing
    End Sub

    '''<summary>Thread encargado de verificar que exista data en el buffer del socket. Si lo hay dispara el evento DataArrival()</summary>
    Private Sub listener()
        Dim bytesRecibidos() As Byte = New Byte(MaxBufferSize) {}
        Dim bytesProcesados As Integer
        ' Static locals in an instance method are kept per instance, so once this is set the
        ' listener of this instance stops for good.
        Static comError As Boolean = False

        Do While Not comError
            Try
                Threading.Thread.Sleep(5)
                If Not (sckUDP Is Nothing) Then
                    ' ReceiveFrom writes the sender into EndPoint. After any datagram, RemoteHost,
                    ' RemotePort and SendData point at the last sender, not the configured host.
                    bytesProcesados = sckUDP.ReceiveFrom(bytesRecibidos, EndPoint)
                    If bytesProcesados > 0 Then
                        tamBufferUDP = CType(bytesProcesados, UInt16)
                        ' BufferUDP becomes this same array, so GetData must read inside the
                        ' DataArrival handler, before the next datagram overwrites it.
                        BufferUDP = bytesRecibidos
                        RaiseEvent DataArrival(tamBufferUDP)
                    End If
                End If
            Catch ex_Socket As SocketException
                ' Socket errors pause the loop for 100 ms before it continues, so a closed or
                ' restarting socket does not spin this thread.
                Threading.Thread.Sleep(100)
            Catch ex_Thread As Threading.ThreadAbortException
                ' Only an Abort from Close ends the loop. Other exceptions are ignored.
                comError = True
            Catch Un_ex As Exception
            End Try
        Loop
    End Sub
End Class

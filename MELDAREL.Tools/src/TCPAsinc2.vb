Option Explicit On

Imports System
Imports System.Net.Sockets
Imports System.Text

Public Class TCPAsinc2
    Implements IDisposable

    ''' <summary>
    ''' New Byte(MaxBufferSize) makes indices 0 to 1500, so each buffer holds 1501 bytes. A single
    ''' read never returns more than that, so the count always fits in UInt16.
    ''' </summary>
    Const MaxBufferSize As UInt16 = 1500
    Dim BufferTCP() As Byte = New Byte(MaxBufferSize) {}
    Dim sckTCP As Socket
    Dim tReceive As Threading.Thread
    Dim tTransmit As Threading.Thread
    Dim EndPoint As New Net.IPEndPoint(Net.IPAddress.Any, 0)
    Dim LocalPoint As New Net.IPEndPoint(Net.IPAddress.Any, 0)
    Dim Fin As Boolean = False
    Dim tamBufferTCP As UInt16 = 0
    Dim tmrDisconnect As Timers.Timer
    ''' <summary>
    ''' This is the outgoing queue. Each byte array is keyed by its text or hex form, so a message
    ''' equal to one still pending is dropped, not queued twice.
    ''' </summary>
    Dim comandos As New Collection

    Public Event DataArrival(ByVal bytesTotal As UInt16)
    Public Event Disconnected()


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

    ReadOnly Property Connected() As Boolean
        Get
            ' When sckTCP is Nothing the error is skipped and the getter returns False.
            On Error Resume Next
            Return sckTCP.Connected
        End Get
    End Property

    '''<summary>
    '''Constructor por defecto
    '''</summary>
    '''<param name="timeOut">Tiempo que el socket estará escuchando por llegada de datos</param>
    Public Sub New(ByVal timeOut As Integer)
        On Error Resume Next
        sckTCP = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
        ' This is how many milliseconds a blocking receive in listener waits. A value of 0 means
        ' it waits without limit.
        sckTCP.ReceiveTimeout = timeOut
    End Sub

    '''<summary>
    '''Agrega la data string pedida para enviar por el socket TCP
    '''</summary>
    '''<remarks>Los mensajes se esperan en formato ASCII</remarks>
    '''<param name="Data">Variable Data tipo string que se enviará por el socket TCP</param>
    Public Sub SendData(ByVal Data As String)
        On Error Resume Next

        Dim Encoder As New ASCIIEncoding()
        Dim msj() As Byte = Encoder.GetBytes(Data)

        Threading.Monitor.Enter(comandos)
        If Not comandos.Contains(Data) Then
            comandos.Add(msj, Data)
        End If
        Threading.Monitor.Exit(comandos)

        msj = Nothing : Encoder = Nothing
    End Sub

    '''<summary>
    '''Agrega la data byte[] pedida para enviar por el socket TCP
    '''</summary>
    '''<param name="Data">Variable Data tipo byte[] que se enviará por el socket TCP</param>
    Public Sub SendData(ByVal Data() As Byte)
        On Error Resume Next
        If Not (Data Is Nothing) Then
            ' For example, bytes {1, 2, 10} get the key "01-02-0A". Strings and byte arrays share
            ' one key space, so SendData("01-02-0A") and those bytes count as duplicates.
            Threading.Monitor.Enter(comandos)
            If Not comandos.Contains(BitConverter.ToString(Data)) Then
                comandos.Add(Data, BitConverter.ToString(Data))
            End If
            Threading.Monitor.Exit(comandos)
        End If
    End Sub

    '''<summary>
    '''Captura y vacía el buffer del socket TCP
    '''</summary>
    '''<remarks>Los mensajes se esperan en formato ASCII</remarks>
    '''<param name="Data">Buffer del socket TCP con data estring recibida</param>
    Public Sub GetData(ByRef Data As String)
        On Error Resume Next
        ' Only the tamBufferTCP bytes of the last receive are read. Clearing the count makes a
        ' second call return an empty string.
        Data = System.Text.Encoding.ASCII.GetString(BufferTCP, 0, tamBufferTCP)
        tamBufferTCP = 0
    End Sub

    '''<summary>
    '''Captura y vacía el buffer del socket TCP
    '''</summary>
    '''<param name="Data">Buffer del socket TCP con data byte[] recibida</param>
    Public Sub GetData(ByRef Data() As Byte)
        On Error Resume Next
        ' Data must already be an array at least tamBufferTCP long. Otherwise the copy fails
        ' silently, Data stays as it was, and the count is still cleared.
        Buffer.BlockCopy(BufferTCP, 0, Data, 0, tamBufferTCP)
        tamBufferTCP = 0
    End Sub

    '''<summary>
    '''Asocia un socket a un determinado puerto
    '''</summary>
    Public Sub Bind()
        On Error Resume Next
        sckTCP.Bind(LocalPoint)
    End Sub

    '''<summary>
    '''Método encargado de inicializar el enlace TCP
    '''</summary>
    '''<remarks>Es recomendable agregar un condicion Handles si se está creando un ejecutable</remarks>
    Public Sub Connect()
        On Error Resume Next
        ' The result arrives in callBack. A failed connect is reported only through the
        ' Disconnected event.
        sckTCP.BeginConnect(EndPoint, New AsyncCallback(AddressOf callBack), sckTCP)
    End Sub

    '''<summary>
    '''Método interno utilizado para determinar si existe conexión con el ip destino
    '''</summary>
    '''<param name="ar">Resultado de BeginConnect()</param>
    Private Sub callBack(ByVal ar As IAsyncResult)
        On Error Resume Next
        Dim sckTCP2 As Socket = CType(ar.AsyncState, Socket)
        ' A failed connect throws here and the error is skipped, so the threads and timer below
        ' are set up either way.
        sckTCP2.EndConnect(ar)

        ' The threads are created here, and created again by a later Connect if they have already
        ' exited.
        If tReceive Is Nothing OrElse Not tReceive.IsAlive Then
            tReceive = New Threading.Thread(AddressOf listener)
            tReceive.Start()
        End If

        If tTransmit Is Nothing OrElse Not tTransmit.IsAlive Then
            tTransmit = New Threading.Thread(AddressOf sender)
            tTransmit.Start()
        End If

        If tmrDisconnect Is Nothing Then
            tmrDisconnect = New Timers.Timer
            ' Disconnected is raised about 1000 ms after the timer starts, on a timer thread.
            tmrDisconnect.Interval = 1000
            AddHandler tmrDisconnect.Elapsed, AddressOf initDisconnect
        End If

        ' This covers a connect that failed. The listener covers a link that drops later.
        If Not sckTCP.Connected Then
            tmrDisconnect.Start()
        End If

        sckTCP2 = Nothing
    End Sub

    ''' <summary>
    ''' Se genera un evento local cuando el socket se ha desconectado
    ''' </summary>
    Private Sub initDisconnect(ByVal sender As Object, ByVal e As Timers.ElapsedEventArgs)
        On Error Resume Next
        ' Stopping first means each start of the timer yields one Disconnected event.
        tmrDisconnect.Stop()
        RaiseEvent Disconnected()
    End Sub

    '''<summary>
    '''Cierre de socket y liberación de la memoria usada por el servidor TCP
    '''</summary>
    Public Sub Close()
        On Error Resume Next
        ' The timer is cleared before the socket closes, so a listener that exits because of Close
        ' finds it Nothing and raises no Disconnected.
        If Not tmrDisconnect Is Nothing Then
            tmrDisconnect.Stop()
            tmrDisconnect.Close()
            tmrDisconnect.Dispose()
            tmrDisconnect = Nothing
        End If

        ' The threads are not aborted. Both loops end once sckTCP is Nothing or no longer
        ' connected.
        If Not tReceive Is Nothing Then
            tReceive = Nothing
        End If

        If Not tTransmit Is Nothing Then
            tTransmit = Nothing
        End If

        If Not sckTCP Is Nothing Then
            sckTCP.Shutdown(SocketShutdown.Both)
            sckTCP.Close()
            sckTCP = Nothing
        End If

        BufferTCP = Nothing
        comandos.Clear()
        comandos = Nothing
        EndPoint = Nothing
        LocalPoint = Nothing

        comandos = Nothing
        Dispose()

        MyBase.Finalize()
    End Sub

    '''<summary>Thread encargado de verificar que exista data en el buffer del socket. Si lo hay dispara el evento DataArrival()</summary>
    Private Sub listener()
        On Error Resume Next
        Dim bytesRecibidos() As Byte = New Byte(MaxBufferSize) {}
        Dim bytesProcesados As Integer

Escuchar:
        ' This runs on its own thread, so DataArrival handlers run here as well, not on the
        ' caller's thread.
        Threading.Thread.Sleep(1)
        If Not (sckTCP Is Nothing) Then
            If sckTCP.Connected Then
                bytesProcesados = -1
                bytesProcesados = sckTCP.ReceiveFrom(bytesRecibidos, EndPoint)
                If bytesProcesados > 0 Then
                    tamBufferTCP = CType(bytesProcesados, UInt16)
                    ' BufferTCP is now this very array, so GetData must be called inside the
                    ' DataArrival handler, before the next receive overwrites it.
                    BufferTCP = bytesRecibidos
                    RaiseEvent DataArrival(tamBufferTCP)
                End If
                If bytesProcesados <> 0 Then GoTo Escuchar
            End If
        End If
        bytesRecibidos = Nothing

        ' This is reached when the socket is gone, disconnected or closed by the peer. Starting the timer reports
        ' the loss through Disconnected.
        If Not (tmrDisconnect Is Nothing) Then
            tmrDisconnect.Start()
        End If
    End Sub

    '''<summary>Thread encargado de enviar secuencialmente los requerimentos tipo byte[] solicitados con SendData()</summary>
    Private Sub sender()
        On Error Resume Next
Enviar:
        If Not (sckTCP Is Nothing) Then
            If sckTCP.Connected Then
                ' Collection indices start at 1, so item 1 is the oldest message and the queue is
                ' sent first in, first out. The item is removed right after SendTo, whether or not
                ' the send succeeded.
                Threading.Monitor.Enter(comandos)
                If comandos.Count > 0 Then
                    sckTCP.SendTo(CType(comandos(1), Byte()), comandos(1).Length, SocketFlags.None, EndPoint)
                    comandos.Remove(1)
                End If
                Threading.Monitor.Exit(comandos)
                GoTo Enviar
            End If
        End If
    End Sub

    ''' <summary>
    ''' This only suppresses finalization. Resources are released by Close, which calls it.
    ''' </summary>
    Private Sub Dispose() Implements IDisposable.Dispose
        GC.SuppressFinalize(Me)
    End Sub
End Class

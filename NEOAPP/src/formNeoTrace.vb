' Shows, in a grid, the trace messages that a device sends over UDP. The constructor asks the
' device to send traces to local port TRACE_PORT and binds a UDP socket on that port. Each
' datagram is split into a 16-character source field and the message text, then queued under a
' mutex. Timer1 drains that queue on the UI thread into rows of dgTraces. A second timer repeats
' the trace login while the device is connected, sockets are closed when the form closes, and
' resizing stretches the trace group box using margins measured in the constructor.
Option Strict Off
Option Explicit On

Partial Public Class formNeoTrace
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One queued datagram: ip holds its first 16 characters and text holds the rest.
    ''' </summary>
    Private Structure stTraceMessage
        Dim ip As String
        Dim text As String
    End Structure

    Private Const TRACE_PORT As UShort = 10000

    Private WithEvents neo As MELDAREL.Device.NEO240EN

    Private parentLoc As Point = New Point(0, 0)
    Private Iniciado As Boolean = False
    Private Automatico As Boolean = False

    Private updateScreen As Boolean = True

    ''' <summary>
    ''' DataArrivalEventHandler reads from every socket held here, and DestroySockets closes each of
    ''' them.
    ''' </summary>
    Private sockets() As MELDAREL.Tools.UDP = New MELDAREL.Tools.UDP() {}

    ''' <summary>
    ''' Guards messageList, which DataArrivalEventHandler fills and Timer1_Tick empties.
    ''' </summary>
    Private _mutex As New System.Threading.Mutex
    Private messageList As List(Of stTraceMessage) = New List(Of stTraceMessage)

    ''' <summary>
    ''' Distance from the group box's right and bottom edges to the form's edges, kept constant on
    ''' resize.
    ''' </summary>
    Private boxRightMargin As Short = 0
    Private boxDownMargin As Short = 0

    Private embedded_mode As Boolean

    Private Declare Function DestroyIcon Lib "user32" (ByVal hIcon As IntPtr) As Boolean

    Private Sub DestroySockets()
        For i As Integer = 0 To sockets.Length - 1
            If sockets(i) IsNot Nothing Then
                sockets(i).Close()
                sockets(i) = Nothing
            End If
        Next
        ' Leaves an empty array rather than Nothing, so later loops over sockets run zero times.
        sockets = New MELDAREL.Tools.UDP() {}
    End Sub

    Public Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN, ByVal loc As Point, Optional ByVal embedded As Boolean = False)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' GetHicon makes an unmanaged handle, so the icon is cloned before DestroyIcon frees that
        ' handle.
        Dim hIcon As IntPtr = My.Resources.LOGO_MELDAREL64X.GetHicon
        Using tmpIcon As System.Drawing.Icon = System.Drawing.Icon.FromHandle(hIcon)
            Me.Icon = tmpIcon.Clone()
        End Using
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hIcon)

        BrandTextHelper.BrandTextControl(Me)

        parentLoc = loc

        neo = neoRef
        neo.foSetTraceLogin(TRACE_PORT)

        Me.embedded_mode = embedded
        btnBack.Visible = Not embedded

        Dim ip As String = String.Empty
        ReDim sockets(0)
        sockets(0) = New MELDAREL.Tools.UDP
        For i As Integer = 0 To 3
            ip += neo.NeoConfig.ethConfig.ip(i).ToString
            If i < 3 Then ip += "."
        Next
        With sockets(sockets.Length - 1)
            ' TRACE_PORT is the port the device was told to send traces to.
            .LocalPort = TRACE_PORT
            .RemoteHost = ip
            .RemotePort = 60000
            AddHandler .DataArrival, AddressOf DataArrivalEventHandler
            .Bind()
        End With

        ' E.g. a 600-wide form with a box at X 10 and 570 wide gives a right margin of 20.
        boxRightMargin = Me.Width - (groupBoxTraces.Location.X + groupBoxTraces.Size.Width)
        boxDownMargin = Me.Height - (groupBoxTraces.Location.Y + groupBoxTraces.Size.Height)

        ' Set last, so a SizeChanged raised during construction does not use margins that are
        ' still zero.
        Iniciado = True
    End Sub

    Private Sub formLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterToParent()
        Me.BringToFront()

    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    Private Sub form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form only when it is not embedded, matching the hidden back button.
        If e.KeyCode = Keys.Escape And Not embedded_mode Then Me.Close()

    End Sub

    Private Sub _OnFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        DestroySockets()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next

        _mutex.WaitOne()
        ' Rows are added in arrival order while the lock is held, so no message is added
        ' mid-drain.
        While messageList.Count > 0
            AddTrace(messageList.ElementAt(0).ip, messageList.ElementAt(0).text)
            messageList.RemoveAt(0)
        End While
        _mutex.ReleaseMutex()

        If updateScreen Then
            updateScreen = False
        End If

    End Sub

    Private Sub EventDataOnDate() Handles neo.data_On_Date
        updateScreen = True
    End Sub

    Private Sub AddTrace(ByVal ip As String, ByVal trace As String)

        ' One more than the current row count, so numbering restarts at 1 after a reset.
        Dim trace_num As UShort = dgTraces.RowCount + 1

        Dim t As DateTime = DateTime.Now
        Dim str_date As String = t.ToString("h:mm:ss") + ", " + t.Millisecond.ToString("D3") + " ms"

        dgTraces.Rows.Add(trace_num, str_date, ip, trace)

        ' The new row's index is trace_num - 1, so this scrolls it into view.
        dgTraces.FirstDisplayedScrollingRowIndex = trace_num - 1

    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click

        dgTraces.Rows.Clear()

    End Sub

    Private Sub btnPing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPing.Click

        neo.foSetTracePing()

    End Sub

    Private Sub btnAddDevice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddDevice.Click

        ' Grows the array by one slot and keeps the existing sockets, e.g. length 1 becomes 2.
        ReDim Preserve sockets(sockets.Length)
        sockets(sockets.Length - 1) = New MELDAREL.Tools.UDP
        With sockets(sockets.Length - 1)
            .LocalPort = TRACE_PORT
            .RemoteHost = "192.168.1.30"
            .RemotePort = 60000
            AddHandler .DataArrival, AddressOf DataArrivalEventHandler
            .Bind()
        End With

    End Sub

    Private Sub DataArrivalEventHandler(ByVal totalBytes As UShort)

        Dim stData As String = String.Empty

        ' Every socket raises this event, so the datagram is read from the socket that holds it.
        For Each socket As MELDAREL.Tools.UDP In sockets
            ' Stops at the first socket that yields a non-empty string.
            socket.GetData(stData)
            If stData.Length > 0 Then Exit For
        Next

        ' Only datagrams longer than 16 characters are kept, e.g. 20 characters give a
        ' 16-character ip and 4 characters of text.
        If stData.Length > 16 Then

            _mutex.WaitOne()

            Dim trace As stTraceMessage
            trace.ip = stData.Substring(0, 16)
            trace.text = stData.Substring(16, stData.Length - 16)
            ' While reception is unchecked, the message is dropped instead of queued.
            If checkRxEnabled.Checked Then messageList.Add(trace)

            _mutex.ReleaseMutex()

        End If

    End Sub


    Private Sub TimerSuscriptionReminder_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerSuscriptionReminder.Tick
        ' Repeats the login with the same port only while the device is connected.
        If Not neo Is Nothing Then
            If neo.Connected Then
                neo.foSetTraceLogin(TRACE_PORT)
            End If
        End If
    End Sub

    Private Sub formNeoTrace_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        If Iniciado Then
            ' E.g. a 600-wide form with the box at X 10 and a right margin of 20 gives a box width
            ' of 570.
            groupBoxTraces.Size = New Size(Me.Width - (groupBoxTraces.Location.X + boxRightMargin), Me.Height - (groupBoxTraces.Location.Y + boxDownMargin))
            btnBack.Location = New Point(groupBoxTraces.Location.X + groupBoxTraces.Size.Width - btnBack.Size.Width, btnBack.Location.Y)
            btnAddDevice.Location = New Point(groupBoxTraces.Location.X + groupBoxTraces.Size.Width - btnAddDevice.Size.Width, btnAddDevice.Location.Y)
        End If
    End Sub

End Class

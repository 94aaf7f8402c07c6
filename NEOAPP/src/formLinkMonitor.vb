' Measures a UDP link to a NEO240EN device by sending one random-payload packet per timer tick and
' matching the packets that come back by their sequence number. TimerRefresco_Tick drives
' everything: it opens the socket once the device is connected, sends through SendCommand, closes
' an interval after about one second's worth of sends, and pushes the totals and the recent
' intervals into dgStats. socket_DataArrival checks each returned packet and records it in the
' shared LinkMonitorControl, whose semaphore both paths hold while they touch the counters. Each
' closed interval is also appended as a semicolon-separated row to a CSV file, which is created
' when a test starts and closed when it stops or the form closes.
Imports System.IO
Imports MELDAREL.Device
Imports MELDAREL.Device.NEO240EN
Imports MELDAREL.Tools

Public Class formLinkMonitor

    Private neo As NEO240EN
    Private parentLoc As Point = New Point(0, 0)
    ''' <summary>
    ''' Gates the handlers, the timer and FormClosing so they do nothing before the constructor has
    ''' filled dgStats and initialised monitor.
    ''' </summary>
    Private Iniciado As Boolean = False
    Private embedded_mode As Boolean = False
    ''' <summary>
    ''' The timer tick creates this once the device is connected; while it is Nothing, the tick
    ''' tries to open a socket and does nothing else.
    ''' </summary>
    Private socket As UDP = Nothing
    Private rnd As Random = New Random
    Private logsDirectory As String = String.Empty
    ''' <summary>
    ''' Open only between StartNewLogSession and EndLogSession; UpdateLog writes nothing while it is
    ''' Nothing.
    ''' </summary>
    Private logFile As FileStream = Nothing

    ''' <summary>
    ''' Counters for one test run, kept as totals, the interval in progress and the last closed
    ''' interval. Init must run before Lock or TellSentNewCommand, because it creates the semaphore
    ''' and the ring buffers. Because monitor is a field, calls through it change the stored
    ''' structure rather than a copy.
    ''' </summary>
    Private Structure LinkMonitorControl
        ''' <summary>
        ''' Initial and maximum count of one, so it works as a mutual-exclusion lock between the
        ''' receive handler and the timer tick.
        ''' </summary>
        Private Semaphore As System.Threading.Semaphore
        'Grupo de variables que muestran los totales
        Public testIsRunning As Boolean
        Public testBegin As DateTime
        Public sentTotal As Integer
        Public recvTotal As Integer
        Public corrTotal As Integer
        'Grupo de variables que muestran los valores del ultimo intervalo
        Public sentLastInterval As Integer
        Public recvLastInterval As Integer
        Public corrLastInterval As Integer
        'Grupo de variables que muestran los valores del intervalo en progreso
        Public sentInterval As Integer
        Public recvInterval As Integer
        Public corrInterval As Integer
        'Delays
        Public maxDelayTotal As Integer
        Public maxDelayInterval As Integer 'Delay maximo en el intervalo en progreso
        Public maxDelayLastInterval As Integer
        Public meanDelayTotal As Integer
        Public meanDelayLastInterval As Integer
        Private acumDelayInterval As Integer
        Private acumDelayItems As Integer
        'Relaciona comandos recibidos con comandos enviados
        Private sentCommandNums() As UInt16
        Private sentTimestamps() As DateTime
        Private lastSentCmdPos As UInt16
        Public Sub [Init]()
            Semaphore = New System.Threading.Semaphore(1, 1)
            ReDim sentCommandNums(4)
            ReDim sentTimestamps(4)
            ResetStats()
        End Sub
        ''' <summary>
        ''' A timeout of zero or less waits without limit. Otherwise the result is False if the
        ''' semaphore is not obtained in time, and callers then skip their work without calling
        ''' Unlock.
        ''' </summary>
        Public Function Lock(Optional ByVal timeout_ms As Integer = 0)
            If (timeout_ms > 0) Then
                Return Semaphore.WaitOne(timeout_ms)
            Else
                Return Semaphore.WaitOne()
            End If
        End Function
        Public Sub Unlock()
            Semaphore.Release()
        End Sub
        ''' <summary>
        ''' Clears every counter but leaves the ring buffers, testIsRunning and testBegin as they
        ''' are, so a reply to a packet sent before the reset can still be matched.
        ''' </summary>
        Public Sub ResetStats()
            sentTotal = 0
            recvTotal = 0
            corrTotal = 0
            sentLastInterval = 0
            recvLastInterval = 0
            corrLastInterval = 0
            sentInterval = 0
            recvInterval = 0
            corrInterval = 0
            lastSentCmdPos = 0
            maxDelayTotal = 0
            maxDelayInterval = 0
            maxDelayLastInterval = 0
            meanDelayTotal = 0
            meanDelayLastInterval = 0
            acumDelayInterval = 0
            acumDelayItems = 0
        End Sub
        ''' <summary>
        ''' Moves the in-progress counts into the last-interval fields and starts a new interval.
        ''' The total mean is not an average over all packets: each interval's mean is averaged with
        ''' the running value, so interval means of 10, 20 and 30 ms give 10, then 15, then 22 (22.5
        ''' rounded to even).
        ''' </summary>
        Public Sub CloseInterval()
            sentLastInterval = sentInterval
            recvLastInterval = recvInterval
            corrLastInterval = corrInterval
            sentInterval = 0
            recvInterval = 0
            corrInterval = 0

            If (acumDelayItems > 0) Then
                meanDelayLastInterval = CType(acumDelayInterval / acumDelayItems, Integer)
            Else
                meanDelayLastInterval = 0
            End If

            maxDelayLastInterval = maxDelayInterval
            If (maxDelayTotal < maxDelayLastInterval) Then
                maxDelayTotal = maxDelayLastInterval
            End If

            ' A running value of zero is treated as no data yet, so the next interval's mean is
            ' taken as it is rather than halved.
            If (meanDelayTotal = 0) Then
                meanDelayTotal = meanDelayLastInterval
            Else
                meanDelayTotal = CType((meanDelayTotal + meanDelayLastInterval) / 2, Integer)
            End If

            maxDelayInterval = 0
            acumDelayItems = 0
            acumDelayInterval = 0
        End Sub
        ''' <summary>
        ''' Advances before writing, so after Init the first command lands in slot 1 and the sixth
        ''' overwrites the first one written; only the last five sends can be matched.
        ''' </summary>
        Public Sub TellSentNewCommand(ByVal cmdNum As UInt16)
            lastSentCmdPos += 1
            If (lastSentCmdPos >= sentCommandNums.Length) Then : lastSentCmdPos = 0 : End If
            sentCommandNums(lastSentCmdPos) = cmdNum
            sentTimestamps(lastSentCmdPos) = DateTime.Now
            sentTotal += 1
            sentInterval += 1
        End Sub
        ''' <summary>
        ''' Scans all five slots for the sequence number; if several slots match, the last one in
        ''' array order sets the delay. A reply whose number has already left the buffer still
        ''' counts as received but adds nothing to the delay figures.
        ''' </summary>
        Public Sub TellRecvNewCommand(ByVal cmdNum As UInt16, ByVal corrupt As Boolean)
            Dim delay As Integer = -1
            For Cont As Integer = 0 To sentCommandNums.Length - 1
                If (sentCommandNums(Cont) = cmdNum) Then
                    delay = CType((DateTime.Now - sentTimestamps(Cont)).TotalMilliseconds, Integer)
                End If
            Next
            recvTotal += 1
            recvInterval += 1
            If (corrupt) Then
                corrTotal += 1
                corrInterval += 1
            End If
            ' Only a positive delay is averaged; a match measured as 0 ms takes the same branch as
            ' a missing one.
            If (delay > 0) Then
                If (maxDelayInterval < delay) Then maxDelayInterval = delay
                acumDelayInterval += delay
                acumDelayItems += 1
                Console.WriteLine("Delay = " + delay.ToString)
            Else
                'delay lost
                Console.WriteLine("COMMAND NUM NOT FOUND!! ")
            End If
        End Sub
    End Structure
    Private monitor As LinkMonitorControl
    ''' <summary>
    ''' Number of sends that make up one interval, set by StartNewLogSession. With a 50 ms test
    ''' interval it is 1000 / 50 = 20, so one interval spans about one second.
    ''' </summary>
    Private logUpdatePeriod As Integer = 0
    ''' <summary>
    ''' Row indices in dgStats; column 0 holds the row label and column 1 the totals.
    ''' </summary>
    Private Const ROW_SENT As Integer = 0
    Private Const ROW_RECV As Integer = 1
    Private Const ROW_LOST As Integer = 2
    Private Const ROW_CORR As Integer = 3
    Private Const ROW_DELAY As Integer = 4
    Private Const ROW_DELAY_MAX As Integer = 5

    ''' <summary>
    ''' Creates the log folder under the device working path and fills the grid labels. It then sets
    ''' Iniciado before calling the two handlers, because both return early while Iniciado is False.
    ''' The timer starts here, before any test, so the socket gets opened and the totals are shown
    ''' while idle.
    ''' </summary>
    Public Sub New(ByRef neoRef As NEO240EN, ByVal loc As System.Drawing.Point, Optional ByVal embedded As Boolean = False, Optional ByVal accessLevel As Byte = 3)
        InitializeComponent()
        parentLoc = loc
        neo = neoRef
        embedded_mode = embedded
        btnBack.Visible = Not embedded_mode
        logsDirectory = Path.Combine(Path.GetFullPath(neo.NEOLDAWorkingPath), "link monitor logs")
        If Not Directory.Exists(logsDirectory) Then : Directory.CreateDirectory(logsDirectory) : End If
        labelLinkToFolder.Text = logsDirectory
        monitor.Init()
        ' Six rows, matching ROW_SENT through ROW_DELAY_MAX.
        dgStats.Rows.Add(6)
        dgStats.Rows(ROW_SENT).Cells(0).Value = "Sent"
        dgStats.Rows(ROW_RECV).Cells(0).Value = "Received"
        dgStats.Rows(ROW_LOST).Cells(0).Value = "Lost packets"
        dgStats.Rows(ROW_CORR).Cells(0).Value = "Corrupt packets"
        dgStats.Rows(ROW_DELAY).Cells(0).Value = "Mean delay (ms)"
        dgStats.Rows(ROW_DELAY_MAX).Cells(0).Value = "Max delay (ms)"
        Iniciado = True

        numTestInterval_ValueChanged(Nothing, Nothing)

        btnReset_Click(Nothing, Nothing)
        TimerRefresco.Start()
    End Sub

    ''' <summary>
    ''' Stops the timer first so that no tick sends on a socket or writes to a log while they are
    ''' being closed.
    ''' </summary>
    Private Sub formLinkMonitor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If (Iniciado) Then
            TimerRefresco.Stop()
            CloseSocket()
            EndLogSession()
        End If
    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles Me.Load
        ' Offsets the window from the position the caller passed in.
        Me.Location = Point.Add(parentLoc, New Size(20, 40))
        Me.BringToFront()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Outside embedded mode, Escape turns the SYNC parameter off on the device and then closes
        ' the form.
        If e.KeyCode = Keys.Escape And Not embedded_mode Then
            Dim data_Version As NEO_DATA_VERSIONS = NEO_DATA_VERSIONS.SYNC
            Dim val As Boolean = False
            neo.SetParameterSyncEnable(data_Version, val)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Replaces any existing socket with one aimed at port 62000 on the device's configured
    ''' address, built as a dotted string from its four bytes. Does nothing if the device is absent
    ''' or disconnected.
    ''' </summary>
    Private Sub OpenSocket()
        If (Not neo Is Nothing) Then
            If (neo.Connected) Then
                CloseSocket()
                socket = New UDP()
                socket.RemoteHost = neo.NeoConfig.ethConfig.ip(0).ToString + "." + neo.NeoConfig.ethConfig.ip(1).ToString + "." + neo.NeoConfig.ethConfig.ip(2).ToString + "." + neo.NeoConfig.ethConfig.ip(3).ToString
                socket.RemotePort = 62000
                socket.LocalPort = 0
                socket.Bind()
                ' Replies are delivered to socket_DataArrival through this handler.
                AddHandler socket.DataArrival, AddressOf socket_DataArrival
            End If
        End If
    End Sub

    Private Sub CloseSocket()
        If (Not socket Is Nothing) Then
            socket.Close()
            socket = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Builds one packet of numPacketSize bytes: an 8-byte little-endian header holding command
    ''' code 1, the sequence number, the payload length and the CRC, followed by a random payload.
    ''' </summary>
    Private Sub SendCommand()
        ' Static, so the sequence carries over between calls. It is incremented before use, so the
        ' numbers run from 2 to 65535 and then wrap to 1.
        Static cont As UInt16 = 1
        If (Not socket Is Nothing) Then
            Dim data(numPacketSize.Value - 1) As Byte
            rnd.NextBytes(data)
            If (cont < UInt16.MaxValue) Then : cont += 1 : Else : cont = 1 : End If
            Dim len As UInt16 = CType(numPacketSize.Value - 8, UInt16)
            ' The CRC reads only bytes 8 onward, so computing it before the header is written
            ' gives the same value. With a packet size of 8 the length is 0 and the CRC is 0.
            Dim crc16 As UInt16 = crc16_ccitt(data, len, 8)
            data(0) = 1 : data(1) = 0 'Command 1
            data(2) = cont And &HFF : data(3) = (cont >> 8) And &HFF 'Command number
            data(4) = len And &HFF : data(5) = (len >> 8) And &HFF 'Length
            data(6) = crc16 And &HFF : data(7) = (crc16 >> 8) And &HFF 'CRC16
            socket.SendData(data)
            ' The timer tick calls SendCommand while it holds the monitor lock, so this update
            ' does not race the receive handler.
            monitor.TellSentNewCommand(cont)
        End If
    End Sub

    ''' <summary>
    ''' Checks a returned packet in order: the command code must be 1, the byte count must equal 8
    ''' plus the declared length, and the CRC over the payload must match. Any failure marks the
    ''' packet corrupt, but it still counts as received. Packets under 8 bytes are dropped without
    ''' being counted.
    ''' </summary>
    Private Sub socket_DataArrival(ByVal byteCount As UShort)
        If (monitor.Lock()) Then
            Dim data(byteCount - 1) As Byte
            socket.GetData(data)
            If (data.Length >= 8) Then
                ' Fields are read little-endian to match SendCommand; cmdData holds the sequence
                ' number from bytes 2 and 3.
                Dim cmdNumber As Integer = (CType(data(1), UInt16) << 8) Or data(0)
                Dim cmdData As UInt16 = (CType(data(3), UInt16) << 8) Or CType(data(2), UInt16)
                Dim cmdLen As UInt16 = (CType(data(5), UInt16) << 8) Or CType(data(4), UInt16)
                Dim cmdCrc16 As UInt16 = (CType(data(7), UInt16) << 8) Or CType(data(6), UInt16)
                Dim corrupt As Boolean = False
                If (cmdNumber <> 1) Then
                    corrupt = True
                ElseIf (byteCount <> (8 + cmdLen)) Then
                    corrupt = True
                Else
                    ' Reached only after the length check has passed, so the CRC loop stays inside
                    ' the buffer.
                    corrupt = (crc16_ccitt(data, cmdLen, 8) <> cmdCrc16)
                End If
                monitor.TellRecvNewCommand(cmdData, corrupt)
            End If
            monitor.Unlock()
        End If
    End Sub

    ''' <summary>
    ''' Builds the 256-entry lookup table for the MSB-first CRC with polynomial 0x1021. Each byte
    ''' value is shifted through eight steps, and the polynomial is XORed in whenever the top bit
    ''' falls out.
    ''' </summary>
    Private Shared Sub crc16GenerateTable(ByRef hexTable() As UInt16)
        ReDim hexTable(255)
        Dim crc As UInt16
        For byteCont As Integer = 0 To 255
            crc = byteCont << 8
            For subbyteCalc As Integer = 0 To 7
                Dim res As Integer = crc And &H8000
                crc <<= 1
                If res Then
                    crc = crc Xor &H1021
                End If
            Next
            hexTable(byteCont) = crc
        Next
    End Sub

    ''' <summary>
    ''' Table-driven CRC over len bytes starting at offset, with an initial value of 0 and no final
    ''' XOR; the table is rebuilt on every call. Nothing, empty data and a zero length all return 0.
    ''' </summary>
    Private Shared Function crc16_ccitt(ByVal data() As Byte, ByVal len As UInt32, ByVal offset As UInt32) As UInt16
        Dim hexTable() As UInt16 = Nothing
        Dim index As UInt32 = 0
        Dim crc16 As UInt16 = 0
        If (data Is Nothing) Then : Return 0 : End If
        If (data.Length <= 0) Then : Return 0 : End If
        If (len <= 0) Then : Return 0 : End If
        crc16GenerateTable(hexTable)
        For mainCounter As UInt32 = 0 To len - 1
            ' The high byte of the running CRC is XORed with the next data byte to pick the table
            ' entry, and the low byte is shifted up.
            index = ((crc16 >> 8) Xor data(mainCounter + offset)) And &HFF
            crc16 = (crc16 << 8) Xor hexTable(index)
        Next
        Return crc16
    End Function

    ''' <summary>
    ''' Creates a new CSV file named from the current time (two-digit year, month and day, a dash,
    ''' then hour, minute and second) and writes the header row. It also resets the counters and
    ''' sets logUpdatePeriod, so it must run before testIsRunning is set. The file is created even
    ''' when logging is unchecked; UpdateLog then writes no rows to it.
    ''' </summary>
    Private Sub StartNewLogSession()
        Dim headerRow() As Byte = System.Text.Encoding.ASCII.GetBytes("Hour;Min;Sec;Packet size;Period;Packets Sent;Packets Recv;Packets Lost;Packets Corrupt;Mean Delay (ms);Max Delay (ms);" + Chr(13) + Chr(10))
        Dim LogName As String = ""
        If (Not Directory.Exists(logsDirectory)) Then
            Directory.CreateDirectory(logsDirectory)
        End If
        LogName = (DateTime.Now.Year - 2000).ToString("D2") + DateTime.Now.Month.ToString("D2") + DateTime.Now.Day.ToString("D2") + "-"
        LogName = LogName + DateTime.Now.Hour.ToString("D2") + DateTime.Now.Minute.ToString("D2") + DateTime.Now.Second.ToString("D2")
        LogName = LogName + " link log.csv"
        labelFileName.Text = LogName
        ' The result is rounded, so a 300 ms interval gives 1000 / 300 = 3 sends per interval.
        logUpdatePeriod = CType((1000 / numTestInterval.Value), Integer)
        monitor.ResetStats()
        logFile = File.Create(Path.Combine(logsDirectory, LogName))
        logFile.Write(headerRow, 0, headerRow.Length)
    End Sub

    ''' <summary>
    ''' Appends one row for the interval just closed, using the last-interval fields; the lost count
    ''' is sent minus received. The Static flag drops a call that arrives while an earlier one is
    ''' still running, and write errors are swallowed so the timer keeps going.
    ''' </summary>
    Private Sub UpdateLog()
        Static locado As Boolean = False
        If (locado) Then : Exit Sub : End If
        locado = True
        Try
            If (checkLogEnabled.Checked And logFile IsNot Nothing) Then
                Dim newRow As String = String.Empty
                Dim newRowBytes() As Byte = New Byte() {}
                Dim timeNow As DateTime = DateTime.Now
                newRow = newRow + timeNow.Hour.ToString + ";"
                newRow = newRow + timeNow.Minute.ToString + ";"
                newRow = newRow + timeNow.Second.ToString + ";"
                newRow = newRow + numPacketSize.Value.ToString + " bytes;"
                newRow = newRow + numTestInterval.Value.ToString + " ms;"
                newRow = newRow + monitor.sentLastInterval.ToString + ";"
                newRow = newRow + monitor.recvLastInterval.ToString + ";"
                newRow = newRow + (monitor.sentLastInterval - monitor.recvLastInterval).ToString + ";"
                newRow = newRow + monitor.corrLastInterval.ToString + ";"
                newRow = newRow + monitor.meanDelayLastInterval.ToString + ";"
                newRow = newRow + monitor.maxDelayLastInterval.ToString + ";"
                newRow = newRow + Chr(13) + Chr(10)
                newRowBytes = System.Text.Encoding.ASCII.GetBytes(newRow)
                logFile.Write(newRowBytes, 0, newRowBytes.Length)
                newRow = Nothing : newRowBytes = Nothing
            End If
        Catch ex As Exception

        End Try
        locado = False
    End Sub

    ''' <summary>
    ''' Closes the log file and sets it to Nothing; a second call does nothing.
    ''' </summary>
    Private Sub EndLogSession()
        If Not (logFile Is Nothing) Then
            logFile.Close()
            logFile.Dispose()
            logFile = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Runs on every TimerRefresco interval, and the Static flag skips a tick that starts before
    ''' the previous one has finished. Until a socket exists, a tick only tries to open one and
    ''' returns, so the stats start on the following tick. Each later tick, under the monitor lock,
    ''' updates the elapsed time, closes the interval once logUpdatePeriod sends have gone out,
    ''' refreshes the grid and sends one packet while the test runs.
    ''' </summary>
    Private Sub TimerRefresco_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRefresco.Tick
        Static bLockTimer As Boolean = False
        Dim testDuration As TimeSpan
        Dim logUpdateEnabled As Boolean = False

        If (Not bLockTimer) Then : bLockTimer = True
            If (Not (Iniciado)) Then : GoTo EndTIMER : End If
            If (neo Is Nothing) Then : GoTo EndTIMER : End If
            If (Not neo.Connected()) Then : GoTo EndTIMER : End If
            If (socket Is Nothing) Then
                ' The socket is opened only while neo.OnDate returns True for
                ' PHASOR_2023_GENERAL_STATUS.
                If (Not neo.OnDate(NEO_DATA_VERSIONS.PHASOR_2023_GENERAL_STATUS)) Then : GoTo EndTIMER : End If
                OpenSocket()
                GoTo EndTIMER
            End If
            ' If the lock is not obtained, the tick ends without calling Unlock.
            If (Not monitor.Lock()) Then : GoTo EndTIMER : End If
            If (monitor.testIsRunning) Then
                testDuration = (DateTime.Now - monitor.testBegin)
                labelTestDuration.Text = "Elapsed: "
                ' TimeSpan.Hours leaves out whole days, so after 24 h the hours shown start again
                ' from 0.
                If (testDuration.Hours > 0) Then
                    labelTestDuration.Text += testDuration.Hours.ToString + " h, " + testDuration.Minutes.ToString + " m, " + testDuration.Seconds.ToString + " s"
                ElseIf (testDuration.Minutes > 0) Then
                    labelTestDuration.Text += testDuration.Minutes.ToString + " min, " + testDuration.Seconds.ToString + " sec"
                Else
                    labelTestDuration.Text += testDuration.Seconds.ToString + " seconds"
                End If

                ' An interval is measured in sends, not in time, so its size stays fixed even when
                ' ticks run late.
                If (monitor.sentInterval >= logUpdatePeriod) Then
                    logUpdateEnabled = True
                    monitor.CloseInterval()
                    UpdateLog()
                End If
            End If
            dgStats.Rows(ROW_SENT).Cells(1).Value = monitor.sentTotal.ToString
            dgStats.Rows(ROW_RECV).Cells(1).Value = monitor.recvTotal.ToString
            dgStats.Rows(ROW_LOST).Cells(1).Value = (monitor.sentTotal - monitor.recvTotal).ToString
            dgStats.Rows(ROW_CORR).Cells(1).Value = monitor.corrTotal.ToString
            dgStats.Rows(ROW_DELAY).Cells(1).Value = monitor.meanDelayTotal.ToString
            dgStats.Rows(ROW_DELAY_MAX).Cells(1).Value = monitor.maxDelayTotal.ToString
            If (logUpdateEnabled) Then
                ' Shifts the interval columns one place to the right, from colInterval10 down to
                ' colInterval2, so the oldest value falls off and colInterval1 is free for the
                ' interval just closed. This relies on those columns having consecutive indices.
                For Col As Integer = colInterval10.Index To colInterval2.Index Step -1
                    For Row As Integer = 0 To dgStats.RowCount - 1 Step 1
                        dgStats.Rows(Row).Cells(Col).Value = dgStats.Rows(Row).Cells(Col - 1).Value
                    Next
                Next
                dgStats.Rows(ROW_SENT).Cells(colInterval1.Index).Value = monitor.sentLastInterval.ToString
                dgStats.Rows(ROW_RECV).Cells(colInterval1.Index).Value = monitor.recvLastInterval.ToString
                dgStats.Rows(ROW_LOST).Cells(colInterval1.Index).Value = (monitor.sentLastInterval - monitor.recvLastInterval).ToString
                dgStats.Rows(ROW_CORR).Cells(colInterval1.Index).Value = monitor.corrLastInterval.ToString
                dgStats.Rows(ROW_DELAY).Cells(colInterval1.Index).Value = monitor.meanDelayLastInterval.ToString
                dgStats.Rows(ROW_DELAY_MAX).Cells(colInterval1.Index).Value = monitor.maxDelayLastInterval.ToString
            End If
            ' One packet per tick, so the send rate follows numTestInterval.
            If (monitor.testIsRunning) Then : SendCommand() : End If
            monitor.Unlock()
EndTIMER:
            bLockTimer = False
        End If
    End Sub

    ''' <summary>
    ''' Zeros the counters and every grid column except the labels in column 0.
    ''' </summary>
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        If (Iniciado) Then
            monitor.ResetStats()
            For Col As Integer = 1 To dgStats.ColumnCount - 1 Step 1
                For Row As Integer = 0 To dgStats.RowCount - 1 Step 1
                    dgStats.Rows(Row).Cells(Col).Value = "0"
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Starting resets everything, sets the timer period to the test interval and opens a log
    ''' before setting testIsRunning, so the first tick that sends already has logUpdatePeriod.
    ''' Stopping closes the log. The config panel and the log checkbox are disabled while a test
    ''' runs, which keeps the packet size and interval fixed for the whole log.
    ''' </summary>
    Private Sub btnStartStop_Click(sender As Object, e As EventArgs) Handles btnStartStop.Click
        If (Iniciado) Then
            If (monitor.testIsRunning) Then
                monitor.testIsRunning = False
                btnStartStop.Text = "START"
                btnStartStop.ForeColor = Color.Green
                labelStatus.Text = "Test stopped"
                labelStatus.ForeColor = Color.DarkRed
                labelStatus.Font = New Font(labelStatus.Font, FontStyle.Regular)
                EndLogSession()
            Else
                'GO! Start the test
                btnReset.PerformClick()
                TimerRefresco.Interval = numTestInterval.Value
                btnStartStop.Text = "STOP"
                btnStartStop.ForeColor = Color.DarkRed
                labelStatus.Text = "Test running"
                labelStatus.ForeColor = Color.Green
                labelStatus.Font = New Font(labelStatus.Font, FontStyle.Bold)
                monitor.testBegin = DateTime.Now
                StartNewLogSession()
                labelTestDuration.Text = "Elapsed: 0 seconds"
                monitor.testIsRunning = True
            End If
            panetTestConfig.Enabled = Not monitor.testIsRunning
            checkLogEnabled.Enabled = Not monitor.testIsRunning
            labelTestDuration.Visible = monitor.testIsRunning
        End If
    End Sub

    ''' <summary>
    ''' Handles both numeric controls and shows the nominal rate for one packet per interval: bits
    ''' per packet times packets per second, divided by 1000. For 100 bytes every 10 ms that is 800
    ''' × 100 / 1000 = 80 Kbps.
    ''' </summary>
    Private Sub numTestInterval_ValueChanged(sender As Object, e As EventArgs) Handles numTestInterval.ValueChanged, numPacketSize.ValueChanged
        Dim speed As Decimal
        If (Iniciado) Then
            speed = (((numPacketSize.Value * 8) * (1000 / numTestInterval.Value)) / 1000)
            labelSpeed.Text = "Throughput: " + speed.ToString("#.##") + " Kbps"
        End If
    End Sub

    ''' <summary>
    ''' Opens the log folder through the shell; any failure is ignored.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles labelLinkToFolder.LinkClicked
        Try
            Process.Start(logsDirectory)
        Catch ex As Exception

        End Try
    End Sub

End Class

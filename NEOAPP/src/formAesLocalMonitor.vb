' Shows live AES67 monitoring data for one NEO240EN device: a timer asks the device for runtime
' information, then redraws three grids (PTP clock, receive slots, the first transmit slot), an
' error list and three counters from the device's NeoConfig. Grid rows are created once, the first
' time receive slots are reported, and after that only their cells are rewritten on each tick. For
' each receive slot, two qorMean_t running averages smooth the QOR-S and QOR-J scores. They
' restart whenever that slot's link state changes or the user resets statistics. Nothing refreshes
' until Load sets Iniciado, and refreshes and commands are skipped while the device is not
' connected.
Imports NEO240_DLL


Public Class formAesLocalMonitor

    '*************************************************************************************************
#Region " Private data "
    ''' <summary>
    ''' Device handle passed in by the caller. Every refresh and button handler reads its NeoConfig
    ''' or sends a command through it.
    ''' </summary>
    Private WithEvents neo As MELDAREL.Device.NEO240EN
    ''' <summary>
    ''' Running mean over the last 24 one-byte samples, kept as a ring buffer plus a running sum.
    ''' After a reset it ignores its first 4 samples, returning 0 for each of them, so values taken
    ''' just after a link change do not enter the average.
    ''' </summary>
    Private Structure qorMean_t
        ''' <summary>
        ''' The Boolean argument is never read. It exists because a VB structure cannot declare a
        ''' parameterless constructor, and without this constructor the array would stay Nothing.
        ''' </summary>
        Public Sub New(ByVal dummy As Boolean)
            values = New Byte(MEAN_WINDOW - 1) {}
            acc = 0
            ptr = 0
            full = False
            offset = MEAN_WINDOW_OFFSET
        End Sub
        ''' <summary>
        ''' Stores one sample and returns the mean of all samples stored so far, up to the newest
        ''' 24, using integer division. Example after a reset: four calls return 0 and are
        ''' discarded. Then 80 gives 80/1 = 80, and 91 gives 171\2 = 85. From the 25th stored sample
        ''' on, the oldest value leaves the sum as each new one enters.
        ''' </summary>
        Public Function getMean(ByVal lastQorS As Byte) As Byte
            ' Warm-up: the sample is dropped and not stored.
            If offset > 0 Then
                offset -= 1
                Return 0
            End If
            ' Once the buffer has wrapped, the slot about to be overwritten holds the oldest
            ' sample, so its value is taken out of the sum first.
            If full Then
                acc -= values(ptr)
            End If
            values(ptr) = lastQorS
            ' Remembers the write position before ptr advances, because the divisor below needs it
            ' while the buffer is still filling.
            Dim pv As Byte = ptr
            ptr += 1
            If ptr >= values.Length Then
                ptr = 0
            End If
            acc += values(pv)
            ' While filling, the divisor is the count written so far (pv + 1). Once full it is 24.
            ' A mean of byte values cannot exceed 255, so CByte cannot overflow.
            Dim total As Byte = CByte(acc \ If(full, values.Length, CInt(pv) + 1))
            ' ptr returns to 0 right after the 24th sample is written. Only from the next call on
            ' is the buffer treated as full.
            If ptr = 0 Then
                full = True
            End If
            Return total
        End Function
        ''' <summary>
        ''' Zeroes the samples and the sum and restores the 4-sample warm-up, so the next getMean
        ''' starts a new average.
        ''' </summary>
        Public Sub reset()
            For idx As Integer = 0 To values.Length - 1
                values(idx) = 0
            Next
            ptr = 0
            acc = 0
            full = False
            offset = MEAN_WINDOW_OFFSET
        End Sub
        Private Const MEAN_WINDOW As Integer = 24
        ''' <summary>
        ''' Integer division gives 4 discarded samples.
        ''' </summary>
        Private Const MEAN_WINDOW_OFFSET As Integer = MEAN_WINDOW \ 6
        Private values() As Byte
        ''' <summary>
        ''' Largest possible sum is 24 × 255 = 6120, well inside UInt16.
        ''' </summary>
        Private acc As UInt16
        Private ptr As Byte
        Private full As Boolean
        Private offset As Byte
    End Structure
    ''' <summary>
    ''' One running average per receive slot, for the QOR-S and QOR-J scores. Both arrays are sized
    ''' from the first non-empty receive slot list and are not resized later.
    ''' </summary>
    Private qorMeanS(), qorMeanJ() As qorMean_t
    ''' <summary>
    ''' Link state of each receive slot at the previous refresh, used to detect link changes. All
    ''' slots start as False.
    ''' </summary>
    Private lastRxLink() As Boolean

    ''' <summary>
    ''' Numeric PTP port states. UpdateAesMonitor looks up the reported status code here by name.
    ''' </summary>
    Private Enum PTP_STATES As Integer
        INITIALIZING = &H1
        FAULTY = &H2
        DISABLED = &H3
        LISTENING = &H4
        PRE_MASTER = &H5
        MASTER = &H6
        PASSIVE = &H7
        UNCALIBRATED = &H8
        [SLAVE] = &H9
    End Enum
    ''' <summary>
    ''' Single-bit error codes reported by the device. Bits 0 to 5 and 16 to 22 are defined. The
    ''' name of each set bit is listed in txtErrors.
    ''' </summary>
    Private Enum ERRORS_FLAGS As UInteger
        ERROR_ETHERNET_MODULE = 1 << 0
        ERROR_WATCHDOG_RESET = 1 << 1
        ERROR_I2C_DAC = 1 << 2
        ERROR_I2C_READING_MAC = 1 << 3
        ERROR_FPGA = 1 << 4
        ERROR_SOUND_MODULE = 1 << 5
        ERROR_ETHERNET_LINK = 1 << 16
        ERROR_LINK_SLINK = 1 << 17
        ERROR_LINK_AES_RX = 1 << 18
        ERROR_LINK_PTP = 1 << 19
        ERROR_DHCP = 1 << 20
        ERROR_LINK_AES_RX_ALL = 1 << 21
        ERROR_ENET_WITHOUT_RX = 1 << 22
    End Enum
    Private parentLoc As Point = New Point(0, 0)
    Private Iniciado As Boolean = False
    Private Automatico As Boolean = False
    Private UserLevelAccess As Byte = 0
    Private embeddedMode As Boolean = False
    ''' <summary>
    ''' Every ERRORS_FLAGS value, gathered once so each refresh can test all the bits in one loop.
    ''' </summary>
    Private errorsFlags As System.Array = [Enum].GetValues(GetType(ERRORS_FLAGS))
#End Region
    '*************************************************************************************************


    '*************************************************************************************************
#Region " Class creation "
    ''' <summary>
    ''' When neoRef is Nothing, the constructor returns right after storing it. The access level,
    ''' embedded mode and grid double-buffering are then left at their defaults, and the form is not
    ''' centered.
    ''' </summary>
    Public Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN, ByVal loc As Point,
                   Optional ByVal embedded As Boolean = False,
                   Optional ByVal accessLevel As Byte = 3)

        ' This call is required by the designer.
        InitializeComponent()
        parentLoc = loc
        neo = neoRef
        If neoRef Is Nothing Then
            Return
        End If
        UserLevelAccess = accessLevel
        embeddedMode = embedded

        ' Add any initialization after the InitializeComponent() call.
        MainForm.ControlEnableDoubleBuffered(dgPtp)
        MainForm.ControlEnableDoubleBuffered(dgTxSlots)
        MainForm.ControlEnableDoubleBuffered(dgRxSlots)
        CenterToParent()

    End Sub

    ''' <summary>
    ''' In embedded mode the Back button is hidden, and Escape is ignored as well, so closing is
    ''' left to whatever hosts the form.
    ''' </summary>
    Private Sub formAesLocalMonitor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnBack.Visible = Not embeddedMode
        Iniciado = True
        ' Sets Iniciado before drawing, then forces one refresh right away so the grids fill
        ' without waiting for the first timer tick.
        TimerAesMonitorRequest_Tick(Nothing, Nothing)
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Close()
    End Sub

    Private Sub form_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
        Handles Me.KeyDown
        If e.KeyCode = Keys.Escape And (Not embeddedMode) Then
            Me.Close()
        End If
    End Sub

#End Region
    '*************************************************************************************************

    Private Sub TimerAesMonitorRequest_Tick(sender As Object, e As EventArgs) Handles TimerAesMonitorRequest.Tick
        ' Ticks that arrive before Load has run are ignored.
        If Not Iniciado Then Exit Sub
        neo.foGetAesRuntimeInfo()

        ' Display
        UpdateAesMonitor()
    End Sub

    Private Sub btnResetStats_Click(sender As Object, e As EventArgs) Handles btnResetStats.Click

        If (Iniciado = False) Then Return
        ' if in raltime there is no user connected, no sense nothing to be done
        If neo.Connected = False Then Return

        ' Clears the local 24-sample averages as well as asking the device to reset. This way the
        ' averaged columns restart together with the device counters. Either array is still
        ' Nothing if no receive slots have been reported yet.
        If qorMeanJ IsNot Nothing Then
            For ch As Integer = 0 To qorMeanJ.Length - 1
                qorMeanJ(ch).reset()
            Next
        End If
        If qorMeanS IsNot Nothing Then
            For ch As Integer = 0 To qorMeanS.Length - 1
                qorMeanS(ch).reset()
            Next
        End If

        neo.foSetAesResetStats()
    End Sub

    Private Sub btnHwReset_Click(sender As Object, e As EventArgs) Handles btnHwReset.Click
        If (Iniciado = False) Then Return
        ' if in raltime there is no user connected, no sense nothing to be done
        If neo.Connected = False Then Return

        neo.foSetMipaudHardwareReset()
    End Sub

    Private Sub dgPtp_SelectionChanged(sender As Object, e As EventArgs) _
        Handles dgPtp.SelectionChanged, dgRxSlots.SelectionChanged, dgTxSlots.SelectionChanged
        ' Clearing every selection change keeps rows in all three grids from ever showing as
        ' highlighted. The call is late-bound on sender.
        sender.ClearSelection()
    End Sub

    Private Sub UpdateAesMonitor()

        ' Static, so the value survives between calls. It stays False until a refresh finds
        ' receive slots, and then stays True. From then on the rows added below are reused and
        ' never rebuilt.
        Static idle As Boolean = False

        Dim success As Boolean = True
        Dim status As String = ""
        ' Si no hay conexión, salimos
        If neo.Connected = False Then
            Return
        End If
        ' Setup pass: rows are created only once receive slots are reported. Until then every call
        ' just clears the grids and txtErrors and draws nothing.
        If Not idle Then
            dgPtp.Rows.Clear()
            dgRxSlots.Rows.Clear()
            dgTxSlots.Rows.Clear()
            If (neo.NeoConfig.aesRuntimeInfo.rxSlots IsNot Nothing) AndAlso (neo.NeoConfig.aesRuntimeInfo.rxSlots.Length <> 0) Then
                dgPtp.Rows.Add()
                ' One row per receive slot, with the count fixed at this moment.
                dgRxSlots.Rows.Add(neo.NeoConfig.aesRuntimeInfo.rxSlots.Length)
                dgTxSlots.Rows.Add()
                idle = True
            End If
            txtErrors.Clear()
        End If

        If idle Then
            With dgPtp.Rows(0)

                ' PTP status
                success = neo.NeoConfig.aesPtpInfo.status > 1 ' LOS or FAULTY
                If success Then
                    Try
                        status = [Enum].GetName(GetType(PTP_STATES), neo.NeoConfig.aesPtpInfo.status)
                    Catch
                        success = False
                    End Try
                End If
                .Cells(ColPtpStatus.Index).Value = If(success, status, "UNKNOW")

                ' PTP Identity
                If (neo.NeoConfig.aesPtpInfo.clockIdentity IsNot Nothing) Then
                    .Cells(colIdentity.Index).Value = ""
                    ' Each identity byte becomes two upper-case hex digits followed by a dash. The
                    ' substring below removes the final dash, for example bytes 00 1A FF give
                    ' "00-1A-FF".
                    For Each b As Byte In neo.NeoConfig.aesPtpInfo.clockIdentity
                        .Cells(colIdentity.Index).Value += b.ToString("X2")
                        .Cells(colIdentity.Index).Value += "-"
                    Next
                    .Cells(colIdentity.Index).Value = .Cells(colIdentity.Index).Value.subString(0, .Cells(colIdentity.Index).Value.Length - 1)
                End If

                ' PTP Master Identity
                If (neo.NeoConfig.aesPtpInfo.masterIdentity IsNot Nothing) Then
                    .Cells(colMasterIdentity.Index).Value = ""
                    For Each b As Byte In neo.NeoConfig.aesPtpInfo.masterIdentity
                        .Cells(colMasterIdentity.Index).Value += b.ToString("X2")
                        .Cells(colMasterIdentity.Index).Value += "-"
                    Next
                    .Cells(colMasterIdentity.Index).Value = .Cells(colMasterIdentity.Index).Value.subString(0, .Cells(colMasterIdentity.Index).Value.Length - 1)
                End If

                ' PTP Offset
                .Cells(colOffset.Index).Value = neo.NeoConfig.aesPtpInfo.offset.ToString("N0")

                ' PTP Delay
                .Cells(colDelay.Index).Value = neo.NeoConfig.aesPtpInfo.delay.ToString("N0")

                ' PTP reset count
                .Cells(colPtpResetCount.Index).Value = neo.NeoConfig.aesPtpInfo.resetCount.ToString()

            End With

            ' Receive-slot cells and the running averages are updated only when the device reports
            ' at least one receive slot.
            If (neo.NeoConfig.aesRuntimeInfo.rxSlots IsNot Nothing) AndAlso (neo.NeoConfig.aesRuntimeInfo.rxSlots.Length <> 0) Then

                ' Se mantiene las tasas de paquetes por segundo en media móvil
                ' para tener un valor promedio más realista durante 24 periodos de 1 segundo
                If qorMeanS Is Nothing Then
                    ' Sized to the slot count seen now. Later refreshes reuse the same arrays.
                    ReDim qorMeanS(neo.NeoConfig.aesRuntimeInfo.rxSlots.Length - 1)
                    For idx As Integer = 0 To neo.NeoConfig.aesRuntimeInfo.rxSlots.Length - 1
                        qorMeanS(idx) = New qorMean_t(True)
                    Next
                End If
                If qorMeanJ Is Nothing Then
                    ReDim qorMeanJ(neo.NeoConfig.aesRuntimeInfo.rxSlots.Length - 1)
                    For idx As Integer = 0 To neo.NeoConfig.aesRuntimeInfo.rxSlots.Length - 1
                        qorMeanJ(idx) = New qorMean_t(True)
                    Next
                End If
                If lastRxLink Is Nothing Then
                    ReDim lastRxLink(neo.NeoConfig.aesRuntimeInfo.rxSlots.Length - 1)
                End If

                ' Rx slots
                For idx As Integer = 0 To neo.NeoConfig.aesRuntimeInfo.rxSlots.Length - 1
                    ' On firmware number 1000105 or lower, the QOR-S columns are hidden and their
                    ' cells are never written below.
                    If neo.NeoConfig.deviceInfo.mipaudInfo.fwVerNum <= 1000105 Then
                        dgRxSlots.Columns(colQors1.Index).Visible = False
                        dgRxSlots.Columns(colQors24.Index).Visible = False
                    End If
                    With dgRxSlots.Rows(idx)
                        ' Slot Id
                        .Cells(colId.Index).Value = (idx + 1).ToString()

                        ' stream ID
                        .Cells(colStreamId.Index).Value = If((neo.NeoConfig.aesAudioSlotsConfig.rxSlots(idx).stream.Id > 255), "-",
                                                            neo.NeoConfig.aesAudioSlotsConfig.rxSlots(idx).stream.Id.ToString())
                        ' ip
                        If (neo.NeoConfig.aesAudioSlotsConfig.rxSlots(idx).stream.ip IsNot Nothing) Then
                            .Cells(colIP.Index).Value = neo.NeoConfig.aesAudioSlotsConfig.rxSlots(idx).stream.ip(0).ToString() + "." +
                                                             neo.NeoConfig.aesAudioSlotsConfig.rxSlots(idx).stream.ip(1).ToString() + "." +
                                                             neo.NeoConfig.aesAudioSlotsConfig.rxSlots(idx).stream.ip(2).ToString() + "." +
                                                             neo.NeoConfig.aesAudioSlotsConfig.rxSlots(idx).stream.ip(3).ToString()
                        End If

                        ' port
                        .Cells(colPort.Index).Value = neo.NeoConfig.aesAudioSlotsConfig.rxSlots(idx).stream.port.ToString()

                        ' channel
                        .Cells(colChannel.Index).Value = neo.NeoConfig.aesAudioSlotsConfig.rxSlots(idx).channelId.ToString()

                        ' Link
                        .Cells(colLink.Index).Value = neo.NeoConfig.aesRuntimeInfo.rxSlots(idx).linked

                        ' encrypted
                        .Cells(colEncrypted.Index).Value = neo.NeoConfig.aesRuntimeInfo.rxSlots(idx).encrypted

                        ' A link going up or down restarts both averages, including the 4-sample
                        ' warm-up, so scores from before the change are not mixed with later ones.
                        If neo.NeoConfig.aesRuntimeInfo.rxSlots(idx).linked <> lastRxLink(idx) Then
                            qorMeanS(idx).reset()
                            qorMeanJ(idx).reset()
                        End If
                        lastRxLink(idx) = neo.NeoConfig.aesRuntimeInfo.rxSlots(idx).linked
                        ' QOR-J
                        .Cells(colQorj1.Index).Value = neo.NeoConfig.aesRuntimeInfo.rxSlots(idx).qorj.ToString()
                        If neo.NeoConfig.deviceInfo.mipaudInfo.fwVerNum > 1000105 Then
                            ' QOR-S
                            .Cells(colQors1.Index).Value = neo.NeoConfig.aesRuntimeInfo.rxSlots(idx).qors.ToString()

                        End If
                        ' The averages take a new sample only while the slot is linked. While
                        ' unlinked, the 24-sample cells keep the last value written.
                        If neo.NeoConfig.aesRuntimeInfo.rxSlots(idx).linked Then
                            If neo.NeoConfig.deviceInfo.mipaudInfo.fwVerNum > 1000105 Then
                                ' QOR-S
                                .Cells(colQors24.Index).Value = If(qorMeanS.Length <= idx,
                                                            0, qorMeanS(idx).getMean(neo.NeoConfig.aesRuntimeInfo.rxSlots(idx).qors).ToString())
                            End If
                            ' QOR-J
                            .Cells(colQorj24.Index).Value = If(qorMeanJ.Length <= idx,
                                                        0, qorMeanJ(idx).getMean(neo.NeoConfig.aesRuntimeInfo.rxSlots(idx).qorj).ToString())

                        End If

                        ' perdidos
                        .Cells(colLost.Index).Value = neo.NeoConfig.aesRuntimeInfo.rxSlots(idx).lost.ToString()
                        ' fuera de hora
                        .Cells(colOutOfTime.Index).Value = neo.NeoConfig.aesRuntimeInfo.rxSlots(idx).playerOutOfTime.ToString()
                    End With
                Next
            End If
            ' add tooltips to the headers
            dgRxSlots.Columns(colQorj1.Index).HeaderCell.ToolTipText = _
                "Jitter score (0–100) affecting AES67 packet timing." & vbCrLf & _
                "Reflects inter-packet timing precision over a 1s average."
            dgRxSlots.Columns(colQorj24.Index).HeaderCell.ToolTipText = _
                "Jitter score (0–100) affecting AES67 packet timing." & vbCrLf & _
                "Reflects inter-packet timing precision over a 24s average."
            dgRxSlots.Columns(colQors1.Index).HeaderCell.ToolTipText = _
                "Synchronization score (0–100) of received AES67 packets relative to the PTP clock." & vbCrLf & _
                "1s average"
            dgRxSlots.Columns(colQors24.Index).HeaderCell.ToolTipText = _
                "Synchronization score (0–100) of received AES67 packets relative to the PTP clock." & vbCrLf & _
                "24s average"
            dgRxSlots.Columns(colLost.Index).HeaderCell.ToolTipText = _
                "Lost packets detected by RTP sequence gaps."
            dgRxSlots.Columns(colOutOfTime.Index).HeaderCell.ToolTipText = _
                "Discarded packets due to PTP clock misalignment."


            ' Tx Slots
            If neo.NeoConfig.deviceInfo.mipaudInfo.fwVerNum > 1000105 Then
                ' erase stats
                dgTxSlots.Columns(colTxOutOfTime.Index).Visible = False
            End If
            With dgTxSlots.Rows(0)
                ' Link
                .Cells(colTxLink.Index).Value = neo.NeoConfig.aesRuntimeInfo.txSlots(0).trasmitting

                ' stream Id
                .Cells(colTxStreamId.Index).Value = neo.NeoConfig.aesAudioSlotsConfig.txSlots(0).stream.Id

                ' ip
                If (neo.NeoConfig.aesAudioSlotsConfig.txSlots(0).stream.ip IsNot Nothing) Then
                    .Cells(colTxIp.Index).Value = neo.NeoConfig.aesAudioSlotsConfig.txSlots(0).stream.ip(0).ToString() + "." +
                                                      neo.NeoConfig.aesAudioSlotsConfig.txSlots(0).stream.ip(1).ToString() + "." +
                                                      neo.NeoConfig.aesAudioSlotsConfig.txSlots(0).stream.ip(2).ToString() + "." +
                                                      neo.NeoConfig.aesAudioSlotsConfig.txSlots(0).stream.ip(3).ToString()
                End If

                ' port
                .Cells(colTxPort.Index).Value = neo.NeoConfig.aesAudioSlotsConfig.txSlots(0).stream.port

                ' active options for tx
                If neo.NeoConfig.aesRuntimeInfo.txSlots(0).trasmitting Then
                    ' Encrypted
                    .Cells(colTxEncrypted.Index).Value = neo.NeoConfig.aesAudioSlotsConfig.txSlots(0).encrypt

                    ' Sap announcement
                    .Cells(colTxSap.Index).Value = neo.NeoConfig.aesAudioSlotsConfig.txSlots(0).sapAnnoucement
                Else
                    ' Encrypted
                    .Cells(colTxEncrypted.Index).Value = False

                    ' Sap announcement
                    .Cells(colTxSap.Index).Value = False
                End If

                ' channels
                Dim channels As Byte = 0
                If (neo.NeoConfig.aesAudioSlotsConfig.txSlots(0).channelRouting IsNot Nothing) Then
                    ' The channel count is the highest routed channel, not the number of routed
                    ' entries. Scanning from the end, the first nonzero entry sets it. For
                    ' example, routing {3, 0, 5, 0} gives 3. A missing routing array gives 0.
                    For ch As Integer = neo.NeoConfig.aesAudioSlotsConfig.txSlots(0).channelRouting.Length - 1 To 0 Step -1
                        If neo.NeoConfig.aesAudioSlotsConfig.txSlots(0).channelRouting(ch) <> 0 Then
                            channels = CByte(ch + 1)
                            Exit For
                        End If
                    Next
                End If
                .Cells(colTxChNum.Index).Value = channels

                ' no Tx Count

                .Cells(ColTxCounter.Index).Value = "-"

                ' Out of time
                .Cells(colTxOutOfTime.Index).Value = neo.NeoConfig.aesRuntimeInfo.txSlots(0).outOfTime

                ' Send fails
                .Cells(colTxSendFails.Index).Value = neo.NeoConfig.aesRuntimeInfo.txSlots(0).sendFails
            End With

            ' Module errors
            txtErrors.Clear()
            ' Each flag is ANDed with the reported bitmask, and the names of set bits are listed
            ' one per line. For example, &H50001 lists ERROR_ETHERNET_MODULE, ERROR_ETHERNET_LINK
            ' and ERROR_LINK_AES_RX.
            For Each errorFlag As Object In errorsFlags
                ' errorFlag is an Object, so this And is resolved at run time. A nonzero result
                ' counts as True.
                If (errorFlag And neo.NeoConfig.aesRuntimeInfo.errorsFlags) Then
                    txtErrors.AppendText(errorFlag.ToString())
                    txtErrors.AppendText(ControlChars.NewLine)
                End If
            Next
            ' Two counters are packed into aliveTime: the low 8 bits go here and the bits from 16
            ' up go to the next label. For example, &H30012 shows 18 here and 3 in lblErrorsValue.
            lblDroppedValue.Text = neo.NeoConfig.aesRuntimeInfo.aliveTime And 255
            lblErrorsValue.Text = neo.NeoConfig.aesRuntimeInfo.aliveTime >> 16
            lblRxValue.Text = neo.NeoConfig.aesRuntimeInfo.debugValue

        End If
    End Sub

End Class

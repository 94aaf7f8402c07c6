' Polls the device object on each timer tick and mirrors its state onto the form: connection text,
' firmware transfer progress, remote maintenance, form layout, extension link, audio test mode,
' error list and status lamps. A two-pass reconnect sequence is driven by reconnect and
' reconnectStep across ticks. Static locals carry state from one tick to the next, including a
' flag that stops ticks from overlapping. Device event handlers store the latest transfer, reset
' or firmware outcome in last_event once Iniciado is set. The IP textbox, the address validator
' and the config file routines share fbCheckValidIp, and SaveConfig runs each time the device goes
' from disconnected to connected.
Option Explicit On
Imports System.Net
Imports System.IO
Imports MELDAREL.Device

Partial Public Class MainFormOld
    Inherits System.Windows.Forms.Form

    Private Sub TimerRefresco_Tick(sender As Object, e As EventArgs) Handles TimerRefresco.Tick
        ' Any runtime error jumps to ExitTick, which only clears the reentrancy flag, so the rest
        ' of that tick is skipped and the next tick starts over.
        On Error GoTo ExitTick
        ' Holds the Connected value seen on the previous tick; the comparison near the end uses it
        ' to act once per connect or disconnect change.
        Static ultimaConexion As Boolean = False

        ' Set for the whole tick. MessageBox.Show runs a message loop, so ticks can fire while the
        ' time dialog is open; this flag makes them return at once.
        Static periodSemaphore As Boolean = False
        ' Last error vector shown in the list. Nothing means nothing is cached, which forces a
        ' rebuild on the next read.
        Static lastErrrorVector() As Boolean = Nothing
        Dim newErrrorsAvailable As Boolean = False

        ' While audio test mode is on this is refilled to 5, so the off command is sent on the
        ' five ticks after it is switched off.
        Static tickCount As Byte = 0
        ' Outputs-over-4 layout chosen last, so the layout is switched again only when the count
        ' crosses 4.
        Static lastOutputsOver4 As Boolean = False
        ' Starts at DateTime's default, the minimum value, so the first remote maintenance request
        ' goes out immediately.
        Static lastRemoteControlUpdate As DateTime = New DateTime
        Dim neoDateTime As DateTime

        If periodSemaphore = True Then Exit Sub
        periodSemaphore = True

        UpdateButtonsEnabled()

        ' The first pass calls the connect button handler with its text set to Disconnect and
        ' reports Disconnected. The next pass sets the text to Connect, calls it again, reports
        ' Reconnecting and ends the sequence.
        If reconnect Then
            If reconnectStep = 0 Then
                Me.btnConectar.Text = "Disconnect"
                Me.btnConectar_Click(sender, e)
                Me.labelConnected.Text = "Disconnected"
                Me.labelConnected.ForeColor = Color.Red

                addMessage("Disconnected")
                reconnectStep += 1
            Else
                Me.btnConectar.Text = "Connect"
                Me.btnConectar_Click(sender, e)
                addMessage("Reconnecting")
                reconnect = False
                ' Clearing this makes the next Connected=True count as a new connection, which
                ' queues the device info printout and saves the config.
                ultimaConexion = False
            End If
        Else

            ' With no device object the form returns to its disconnected look and the timer is
            ' stopped, so no further ticks run until it is started again.
            If neo Is Nothing Then
                sending_firmware_file = False
                ProgressBar1.Visible = False
                Me.btnConectar.Text = "Connect"
                Me.labelConnected.Text = "Disconnected"
                Me.labelConnected.ForeColor = Color.Red
                textIP.Enabled = True
                chkBroadcastMode.Enabled = True
                addMessage("Disconnected")
                TimerRefresco.Stop()
                ultimaConexion = False
                LabelStatusEMG.ForeColor = Color.Silver
                LabelStatusFLT.ForeColor = Color.Silver
                LabelStatusDIS.ForeColor = Color.Silver
                listBoxErrors.Items.Clear()
                If Me.form_Master_Mode = False Then SwitchFormMode(True, False, False)
            Else

                ' Once bound but not yet connected, the ARP cache is cleared a single time, and
                ' only after more than a second has passed since LastBindReq. ArpCleanDone blocks
                ' any repeat.
                If neo.Connected = False And Bound = True And ArpCleanDone = False Then
                    If (DateTime.Now - LastBindReq).TotalSeconds > 1 Then
                        ClearArpCache()
                        ArpCleanDone = True
                    End If
                End If

                ' While EnableEMGCommands is set, this call is repeated on every tick.
                If EnableEMGCommands Then neo.EnableAllActionsWhenEMGActive("<EMG_PASSWORD>", 5)

                ' sending_firmware_file is cleared here as soon as the device reports no transfer,
                ' and the progress bar and firmware button follow it.
                If neo.FileTransferStatus.sending = False Then sending_firmware_file = False

                ProgressBar1.Visible = sending_firmware_file


                If sending_firmware_file Then
                    ' The value goes straight into ProgressBar1.Value, so it must lie within the
                    ' bar's Minimum..Maximum; otherwise the assignment throws and the tick ends at
                    ' ExitTick.
                    ProgressBar1.Value = neo.FileTransferStatus.progress
                    btnFirmware.Text = "Abort"
                    btnFirmware.ForeColor = Color.DarkRed
                Else
                    btnFirmware.Text = "Files / Firmware"
                    btnFirmware.ForeColor = Color.Black
                End If

                ' verificar si al conectar la hora esta fuera de rango.
                If neo.Connected And timeCheckDone = False Then
                    Dim timeDiffMessage As String = String.Empty
                    ' timeCheckDone is set only when the read returns EJECUTADO under the "state"
                    ' key, so a failed read is tried again on the next tick.
                    If neo.foGetDeviceTime(neoDateTime, 1000)("state") = MELDAREL.Device.NEO240EN.NEO_RESULT.EJECUTADO Then
                        timeCheckDone = True
                        ' A gap of 60 seconds or more in either direction triggers the prompt.
                        ' Example: device 10:00:30 against local 10:01:45 is 75 s and prompts; a
                        ' 45 s gap does not.
                        If System.Math.Abs((neoDateTime - DateTime.Now).TotalSeconds) >= 60 Then
                            timeDiffMessage += "Date-time mismatch:" + vbCrLf + vbCrLf
                            timeDiffMessage += "Device = " + neoDateTime.ToString("HH:mm:ss MM/dd/yyyy ") + vbCrLf
                            timeDiffMessage += "Local = " + DateTime.Now.ToString("HH:mm:ss MM/dd/yyyy") + vbCrLf + vbCrLf
                            timeDiffMessage += "Update?"

                            ' On Yes the device clock is set and its automatic time update is
                            ' turned on. On No nothing is sent, and the check does not run again
                            ' because timeCheckDone is already set.
                            If MessageBox.Show(timeDiffMessage, "Date-time mismatch", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                                neo.foSetTime()
                                neo.foSetTimeAutoUpdateEnable(True)
                            End If
                        End If


                    End If
                End If

                ' The remote maintenance box is disabled and cleared with no device, when
                ' disconnected, or when etxFwVer is below 125. VB's Or evaluates both operands, so
                ' NeoConfig is read even when disconnected.
                If neo Is Nothing Then

                    chkRemoteMaintenance.Enabled = False
                    chkRemoteMaintenance.Checked = False
                ElseIf Not neo.Connected Or neo.NeoConfig.deviceInfo.etxFwVer < 125 Then

                    chkRemoteMaintenance.Enabled = False
                    chkRemoteMaintenance.Checked = False
                Else
                    chkRemoteMaintenance.Enabled = True
                    ' An active emergency clears the box, which stops the periodic requests below.
                    If neo.NeoConfig.systemStatus.EMG_Active Then
                        chkRemoteMaintenance.Checked = False

                    Else
                        ' While the box is checked, the request is sent again once more than 5 s
                        ' have passed since the last one. Example: last sent at 12:00:00, a tick
                        ' at 12:00:04 skips and a tick at 12:00:06 sends.
                        If chkRemoteMaintenance.Checked And Date.Compare(DateTime.Now, lastRemoteControlUpdate.AddSeconds(5)) > 0 Then
                            neo.foSetRemoteMaintenance(True)
                            lastRemoteControlUpdate = DateTime.Now
                        End If
                    End If
                End If


                ' Disconnected devices and masters get the master layout. Other devices choose
                ' their layout from the output count and model.
                If neo.Connected = False Or neo.NeoConfig.deviceInfo.master = True Then
                    If Me.form_Master_Mode = False Then SwitchFormMode(True, False, False)

                Else
                    ' Live sources apply only to the X6 USB workstation model code.
                    Dim liveSources = neo.NeoConfig.deviceInfo.modelCode = MELDAREL.Device.NEO240EN.NEO_DEVICE_MODELS.NEO240_EN_USB_WORKSTATION_X6
                    ' Only for device data on or after the named version. Leaving master mode
                    ' always switches; after that a switch happens only when outputs>4 flips or
                    ' the live-sources flag changes. Example: outputs change from 4 to 6, so 6>4
                    ' is True against a stored False and the layout switches.
                    If neo.OnDate(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.VER_1_24_SISTEMAS_MULTIOUTPUT_INPUT_PER_OUTPUT_CONFIG) Then
                        If Me.form_Master_Mode = True Then
                            SwitchFormMode(False, neo.NeoConfig.deviceInfo.outputsCount > 4, liveSources)
                            lastOutputsOver4 = neo.NeoConfig.deviceInfo.outputsCount > 4
                        Else
                            If (neo.NeoConfig.deviceInfo.outputsCount > 4) <> lastOutputsOver4 Then
                                SwitchFormMode(False, neo.NeoConfig.deviceInfo.outputsCount > 4, liveSources)
                                lastOutputsOver4 = neo.NeoConfig.deviceInfo.outputsCount > 4
                            Else
                                If Me.form_Mode_Live_Sources <> liveSources Then
                                    SwitchFormMode(False, neo.NeoConfig.deviceInfo.outputsCount > 4, liveSources)
                                End If
                            End If

                        End If
                    End If

                    ' The extension panel shows the master link. masterIP is printed as four
                    ' dotted bytes, so it needs at least four elements when it is not Nothing.
                    Dim slavesCfg As MELDAREL.Device.NEO240EN.sNEO240EN_FLEXNET_SLAVES_CONFIG
                    slavesCfg = neo.NeoConfig.flexnetSlaveConfig
                    LabelExtensionConnection.Visible = slavesCfg.linkedToAMaster
                    labelExtensionUnlink.Visible = slavesCfg.linkedToAMaster
                    LabelExtensionInfo.Text = "NEO Extension"
                    If slavesCfg.linkedToAMaster Then
                        If Not (slavesCfg.masterIP Is Nothing) Then
                            LabelExtensionInfo.Text += " (linked to master " + slavesCfg.masterIP(0).ToString + "." + slavesCfg.masterIP(1).ToString + "." + slavesCfg.masterIP(2).ToString + "." + slavesCfg.masterIP(3).ToString + ")"
                        Else
                            LabelExtensionInfo.Text += " (master linked, unknown IP)"
                        End If
                        If slavesCfg.linkActive = True Then
                            LabelExtensionConnection.Text = "Connected"
                            LabelExtensionConnection.ForeColor = Color.DarkGreen
                        Else
                            LabelExtensionConnection.Text = "Not Connected"
                            LabelExtensionConnection.ForeColor = Color.OrangeRed
                        End If

                    Else
                        LabelExtensionInfo.Text += " (no master link)"
                    End If
                    slavesCfg = Nothing

                End If

                ' On extensions, the on command is sent with numTestRxBundle on every tick while
                ' ON is selected. After it is switched off, tickCount counts 5 down to 0 and one
                ' off command goes out per tick.
                If neo.Connected And neo.NeoConfig.deviceInfo.extension Then
                    If rbAudioTestModeON.Checked Then
                        neo.foSetAudioTestMode(True, numTestRxBundle.Value, 1)
                        tickCount = 5
                    Else
                        If tickCount > 0 Then
                            neo.foSetAudioTestMode(False, numTestRxBundle.Value, 1)
                            tickCount -= 1

                        End If

                    End If
                End If

                ' Errors are polled only while the errors tab is visible and etxFwVer is 118 or
                ' more.
                If tabInfoPanel.SelectedTab.Equals(tabPageErrors) Then

                    If neo.NeoConfig.deviceInfo.etxFwVer >= 118 Then

                        ' A Nothing result leaves the list as it is. Otherwise the vector counts
                        ' as new when nothing is cached, the lengths differ, or any element
                        ' differs. Example: cached [F,T,F] against read [F,T,T] differs at index
                        ' 2.
                        Dim errorsTemp() As Boolean = neo.foGetErrorsVector(200)
                        newErrrorsAvailable = False
                        If Not (errorsTemp Is Nothing) Then
                            If lastErrrorVector Is Nothing Then
                                newErrrorsAvailable = True
                            ElseIf lastErrrorVector.Length <> errorsTemp.Length Then
                                newErrrorsAvailable = True
                            Else
                                For i = 0 To lastErrrorVector.Length - 1
                                    If lastErrrorVector(i) <> errorsTemp(i) Then
                                        newErrrorsAvailable = True
                                        Exit For
                                    End If
                                Next
                            End If
                        End If

                        If newErrrorsAvailable Then
                            listBoxErrors.Items.Clear()
                            ' Each True index i becomes GetLocalErrorText(i), so active errors are
                            ' listed in index order.
                            For i As Integer = 0 To errorsTemp.Length - 1
                                If errorsTemp(i) Then
                                    listBoxErrors.Items.Add(MELDAREL.Device.NEO240EN.GetLocalErrorText(i))
                                End If
                            Next
                            lastErrrorVector = errorsTemp
                        End If
                    Else
                        ' The placeholder is added only to an empty list, so it is not duplicated
                        ' on every tick.
                        If listBoxErrors.Items.Count <= 0 Then
                            listBoxErrors.Items.Add("< not available >")
                        End If
                    End If

                Else
                    ' Leaving the tab clears both the list and the cache, so returning to the tab
                    ' forces a fresh rebuild.
                    If listBoxErrors.Items.Count > 0 Or Not (lastErrrorVector Is Nothing) Then
                        lastErrrorVector = Nothing
                        listBoxErrors.Items.Clear()
                    End If
                End If


                If neo.Connected = False Then
                    ' Lamps turn grey when disconnected. On masters, EMG shows red and FLT and DIS
                    ' show orange when active, silver otherwise. Extensions hide the lamps, and
                    ' other devices keep their previous lamp state.
                    LabelStatusEMG.ForeColor = Color.DarkGray
                    LabelStatusFLT.ForeColor = Color.DarkGray
                    LabelStatusDIS.ForeColor = Color.DarkGray
                Else
                    If neo.NeoConfig.deviceInfo.master = True Then

                        LabelStatusEMG.Visible = True
                        LabelStatusFLT.Visible = True
                        LabelStatusDIS.Visible = True

                        If neo.NeoConfig.systemStatus.EMG_Active Then LabelStatusEMG.ForeColor = Color.Red Else LabelStatusEMG.ForeColor = Color.Silver
                        If neo.NeoConfig.systemStatus.FLT_Active Then LabelStatusFLT.ForeColor = Color.Orange Else LabelStatusFLT.ForeColor = Color.Silver
                        If neo.NeoConfig.systemStatus.DIS_Active Then LabelStatusDIS.ForeColor = Color.Orange Else LabelStatusDIS.ForeColor = Color.Silver

                    ElseIf neo.NeoConfig.deviceInfo.extension Then
                        LabelStatusEMG.Visible = False
                        LabelStatusFLT.Visible = False
                        LabelStatusDIS.Visible = False
                    End If

                End If

                If neo.Connected Then

                    'Note en 1-23 Hay problemas de sincronización (timing) en el Connected del NEO
                    If neo.OnDate(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.VER_1_24) Then

                        ' Ready appears only for device data at VER_1_24 or later. The device
                        ' details print once per connection, controlled by showDeviceInfoPending,
                        ' which is set at the connect transition.
                        labelConnected.Text = "Ready"
                        labelConnected.ForeColor = Color.Green
                        If showDeviceInfoPending Then
                            addMessage("Connected To: ")
                            addMessage("   Model: " + neo.NeoConfig.deviceInfo.modelo)
                            addMessage("   AP Ver: " + neo.NeoConfig.deviceInfo.ap_ver)
                            addMessage("   SO Ver: " + neo.NeoConfig.deviceInfo.so_ver)
                            addMessage("   Serial: " + neo.NeoConfig.deviceInfo.serial)
                            If Not (neo.NeoConfig.deviceInfo.mac Is Nothing) Then
                                ' MAC is printed as six two-digit uppercase hex bytes separated by
                                ' colons, so it needs at least six elements.
                                addMessage("   MAC: " + neo.NeoConfig.deviceInfo.mac(0).ToString("X2") + ":" + neo.NeoConfig.deviceInfo.mac(1).ToString("X2") + ":" + neo.NeoConfig.deviceInfo.mac(2).ToString("X2") + ":" + neo.NeoConfig.deviceInfo.mac(3).ToString("X2") + ":" + neo.NeoConfig.deviceInfo.mac(4).ToString("X2") + ":" + neo.NeoConfig.deviceInfo.mac(5).ToString("X2"))
                            End If
                            addMessage("   Place: " + neo.NeoConfig.deviceInfo.place)

                            showDeviceInfoPending = False
                        End If


                    Else
                        ' Older data animates the label. Any text not starting with W becomes
                        ' "Working" (7 chars), and each tick adds a dot. At 16 chars, after nine
                        ' dots, it resets, so at most eight dots are shown.
                        labelConnected.ForeColor = Color.Chocolate
                        If labelConnected.Text.Chars(0) = "W" Then
                            labelConnected.Text += "."
                            If labelConnected.Text.Length > 15 Then
                                labelConnected.Text = "Working"
                            End If
                        Else
                            labelConnected.Text = "Working"
                        End If

                    End If


                Else
                    labelConnected.Text = "Disconnected"
                    labelConnected.ForeColor = Color.Red

                End If

                ' Runs once per change of Connected. On connect it sets the button text, queues
                ' the device printout, restarts the timer and saves the IP and time settings. On
                ' disconnect it only logs the change.
                If neo.Connected <> ultimaConexion Then
                    ultimaConexion = neo.Connected
                    If neo.Connected Then
                        Me.btnConectar.Text = "Disconnect"

                        showDeviceInfoPending = True
                        TimerRefresco.Start()
                    Else

                        addMessage("Disconnected")

                    End If

                    If neo.Connected = True Then
                        SaveConfig()
                    End If

                End If

                If neo.Connected Then

                    ' The UDP clients button needs etxFwVer 140 or more. Flexnet is enabled only
                    ' for the two listed model codes.
                    btnUdpClientsInfo.Enabled = neo.NeoConfig.deviceInfo.etxFwVer >= 140

                    btnFlexnet.Enabled = neo.NeoConfig.deviceInfo.modelCode = MELDAREL.Device.NEO240EN.NEO_DEVICE_MODELS.MERGING_ANUBIS_MK2 Or neo.NeoConfig.deviceInfo.modelCode = MELDAREL.Device.NEO240EN.NEO_DEVICE_MODELS.NEO240_FIBER

                End If


                ' A full RefrescaPantalla runs only after more than 2 s without SetLastActionTime
                ' updating lastControlChangued, so controls the user just changed are not
                ' refreshed while in use.
                Dim idleTime As TimeSpan = DateTime.Now - lastControlChangued
                If neo.Connected And idleTime.TotalSeconds > 2 Then
                    RefrescaPantalla()
                End If

                ' The address and broadcast mode can be edited only while neither bound nor
                ' connected.
                Me.textIP.Enabled = Not Bound And Not neo.Connected
                Me.chkBroadcastMode.Enabled = Not Bound And Not neo.Connected

            End If
        End If

ExitTick:
        ' Reached both by normal completion and by any error, so the next tick is never blocked.
        periodSemaphore = False
    End Sub

    Private Sub SetLastActionTime()
        ' Stamps the time the idle check in the tick compares against.
        Me.lastControlChangued = DateTime.Now
    End Sub

    Private Sub FileTransferOk() Handles neo.udp_file_transfer_ok
        ' Transfer events are ignored before Iniciado and while a log read is in progress, so they
        ' do not overwrite last_event.
        If Iniciado Then
            If Not readingLogInProgress Then last_event = NEO_EVENTS.TRANSFER_SUCCESS

        End If
    End Sub

    Private Sub FileTransferError() Handles neo.udp_file_transfer_error
        If Iniciado Then
            If Not readingLogInProgress Then last_event = NEO_EVENTS.TRANSFER_ERROR

        End If
    End Sub

    Private Sub FileTransferDenied(reason As MELDAREL.Device.NEO240EN.UDP_TRANSFER_DENIED_REASONS) Handles neo.udp_file_transfer_denied
        If Iniciado Then
            If Not readingLogInProgress Then

                ' ERROR_BUCLE_LECTURA_ARCHIVOS, and any reason not listed, leaves last_event
                ' unchanged.
                Select Case reason

                    Case MELDAREL.Device.NEO240EN.UDP_TRANSFER_DENIED_REASONS.ERROR_BUCLE_LECTURA_ARCHIVOS

                    Case MELDAREL.Device.NEO240EN.UDP_TRANSFER_DENIED_REASONS.FILE_NO_EXIST
                        last_event = NEO_EVENTS.TRANSFER_DENIED_NOEXIST
                    Case MELDAREL.Device.NEO240EN.UDP_TRANSFER_DENIED_REASONS.FILE_READING_ERROR
                        last_event = NEO_EVENTS.TRANSFER_DENIED_READ_ERROR
                    Case MELDAREL.Device.NEO240EN.UDP_TRANSFER_DENIED_REASONS.LOADER_BUSY_TRY_AGAIN_LATER
                        last_event = NEO_EVENTS.TRANSFER_DENIED_BUSY

                    Case MELDAREL.Device.NEO240EN.UDP_TRANSFER_DENIED_REASONS.UNESPECIFIED
                        last_event = NEO_EVENTS.TRANSFER_DENIED_UNESPECIFIED
                End Select
            End If

        End If
    End Sub

    Private Sub FileTransferAborted() Handles neo.udp_file_transfer_aborted
        If Iniciado Then
            If Not readingLogInProgress Then last_event = NEO_EVENTS.TRANSFER_ABORTED

        End If
    End Sub

    Private Sub UnplugNeoEvent() Handles neo.unplug_to_finish_fw_update
        ' Unlike the transfer handlers, this one and the reset and firmware result handlers ignore
        ' readingLogInProgress.
        If Iniciado Then
            last_event = NEO_EVENTS.TRANSFER_OK_UNPLUG_NEO

        End If
    End Sub


    Private Sub ResetOccurred() Handles neo.device_reset_occurred
        If Iniciado Then

            last_event = NEO_EVENTS.RESET_OCCURED

        End If
    End Sub


    Private Sub FirmwareUpdateResult(ok As Boolean) Handles neo.firmware_update_result
        If Iniciado Then
            ' The boolean result maps to the success or error event.
            If ok Then
                last_event = NEO_EVENTS.FIRMWARE_UPDATE_SUCCESS
            Else
                last_event = NEO_EVENTS.FIRMWARE_UPDATE_ERROR

            End If
        End If


    End Sub
    Private Sub textIP_TextChanged(sender As Object, e As EventArgs) Handles textIP.TextChanged
        If Not Me.textIP.Text Is Nothing Then
            If Me.textIP.Text.Length >= 7 Then
                If Me.textIP.Text.Split(".").Length - 1 = 3 Then
                    If fbCheckValidIp(Me.textIP.Text) Then
                        Me.textIP.ForeColor = Color.Black
                        Me.btnConectar.Enabled = True
                        Exit Sub
                    End If
                End If
            End If
        End If
        Me.textIP.ForeColor = Color.Red
        Me.btnConectar.Enabled = False
    End Sub


    Private Function fbCheckValidIp(ip As String) As Boolean

        Dim my_ip As System.Net.IPAddress = Nothing
        Dim my_port As UShort
        Dim ipItems(-1) As String

        ' Splits on colon. One part must parse as an IPAddress; two parts need an address plus a
        ' UInt16 port (0 to 65535). Three or more parts, as in "::1", return False.
        ipItems = ip.Split(":")
        If ipItems.Length <= 0 Or ipItems.Length > 2 Then
            Return False
        Else
            If ipItems.Length = 1 Then
                If System.Net.IPAddress.TryParse(ipItems(0), my_ip) = False Then Return False
            ElseIf ipItems.Length = 2 Then
                If System.Net.IPAddress.TryParse(ipItems(0), my_ip) = False Then Return False
                If System.UInt16.TryParse(ipItems(1), my_port) = False Then Return False
            End If
        End If
        Return True
    End Function


    ''' <summary>
    ''' Writes tag=value lines, with the boolean lowercased. Any line containing a tag is replaced,
    ''' and the scan stops once both tags are found, so later duplicates stay. A missing tag is
    ''' appended by growing the array by one. With no existing file, exactly two lines are written.
    ''' </summary>
    Private Sub SaveConfig()
        Dim currentConfig() As String = Nothing
        Dim my_item As String = TAG_IP + "=" + textIP.Text
        Dim my_item2 As String = TAG_AUTO_TIME_UPDATE + "=" + ENABLE_TIME_AUTO_UPDATE.ToString.ToLower

        If System.IO.File.Exists(Me.CONFIG_FILENAME) Then
            currentConfig = System.IO.File.ReadAllLines(Me.CONFIG_FILENAME)
            Dim encontradoIP As Boolean = False
            Dim encontradoTimeAUTO As Boolean = False
            For i = 0 To currentConfig.Length - 1
                If currentConfig(i).Contains(TAG_IP) Then
                    encontradoIP = True
                    currentConfig(i) = my_item
                End If

                If currentConfig(i).Contains(TAG_AUTO_TIME_UPDATE) Then
                    encontradoTimeAUTO = True
                    currentConfig(i) = my_item2
                End If

                If encontradoIP And encontradoTimeAUTO Then Exit For
            Next
            If encontradoIP = False Then
                ReDim Preserve currentConfig(currentConfig.Length)
                currentConfig(currentConfig.Length - 1) = my_item
            End If

            If encontradoTimeAUTO = False Then
                ReDim Preserve currentConfig(currentConfig.Length)
                currentConfig(currentConfig.Length - 1) = my_item2
            End If

        Else
            ReDim currentConfig(1)
            currentConfig(0) = my_item
            currentConfig(1) = my_item2
        End If
        System.IO.File.WriteAllLines(Me.CONFIG_FILENAME, currentConfig)
    End Sub


    Private Sub LoadConfig()
        If System.IO.File.Exists(Me.CONFIG_FILENAME) Then
            Dim currentConfig() As String
            Dim str_temp As String
            Dim myLine As String
            currentConfig = System.IO.File.ReadAllLines(Me.CONFIG_FILENAME)
            For i = 0 To currentConfig.Length - 1
                myLine = currentConfig(i)

                ' The time tag is checked first, so a line containing both tags is read only as
                ' the time setting. The setting is true only when what remains after removing the
                ' tag and every "=" trims to TRUE, case-insensitively.
                If myLine.Contains(TAG_AUTO_TIME_UPDATE) Then
                    str_temp = myLine.Replace(TAG_AUTO_TIME_UPDATE, "").Replace("=", "")
                    If str_temp.Trim.ToUpper = "TRUE" Then
                        ENABLE_TIME_AUTO_UPDATE = True
                    Else
                        ENABLE_TIME_AUTO_UPDATE = False
                    End If
                ElseIf myLine.Contains(TAG_IP) Or fbCheckValidIp(myLine) Then
                    str_temp = myLine.Replace(TAG_IP, "").Replace("=", "")
                    If fbCheckValidIp(str_temp) Then
                        Me.textIP.Text = str_temp
                    End If
                End If
            Next
        Else
            ' With no config file, only the working directory under the application base is
            ' created; the defaults already on the form stay.
            Dim current_path As String = System.IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, DEFAULT_WORKING_DIR)
            Dim workDir As New DirectoryInfo(current_path)
            If Not workDir.Exists Then
                Directory.CreateDirectory(current_path)
            End If
        End If
    End Sub

End Class

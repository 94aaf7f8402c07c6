' Provides the main form's connection and log handling. It connects and disconnects the device
' object held in neo, opens tool windows that are created once and reused, and draws the
' input/output routing matrix. It also loads error logs from the device or from dropped files,
' sends reset, debug and maintenance commands, and starts firmware transfers from files dropped on
' the firmware button. Several form fields are shared across these handlers: neo is rebuilt on
' every connect click, Bound records a live connection, and Iniciado and Automatico block handlers
' while controls change in code. TimerRefresco is started and re-timed by the connect and reset
' handlers, and addMessage reports progress in textMensajes.
Imports MELDAREL.Device
Imports MELDAREL.Device.NEO240EN
Partial Public Class MainFormOld
    Inherits System.Windows.Forms.Form

    Private Sub btnSerialPorts_Click(sender As Object, e As System.EventArgs) Handles btnSerialPorts.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            ' A window the user has closed leaves a disposed reference, so it is cleared and a new
            ' instance is created instead of calling Show on a disposed form; an open window is
            ' only brought to the front.
            If (Not serialPortsForm Is Nothing) AndAlso (serialPortsForm.IsDisposed) Then serialPortsForm = Nothing

            If serialPortsForm Is Nothing Then
                serialPortsForm = New formSerialPorts(neo, Me.Location, False, userAccessLevel)
                serialPortsForm.Show()
            End If
            serialPortsForm.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Shows the discover dialog modally, reads the address it chose, and then connects to it by
    ''' clicking btnConectar, which reads its target from textIP.
    ''' </summary>
    Private Sub MELDARELDiscoverTool_Item_Click(sender As System.Object, e As System.EventArgs) Handles MELDARELDiscoverToolToolStripMenuItem.Click
        Dim neoMELDARELDiscoverForm As New formMELDARELDiscover(True)
        Dim connectedIP As String
        neoMELDARELDiscoverForm.EnablePortConfiguration()
        neoMELDARELDiscoverForm.ShowDialog()
        connectedIP = neoMELDARELDiscoverForm.DirectConnectIp.Trim
        neoMELDARELDiscoverForm.Dispose()
        ' Results of five characters or fewer after trimming, including an empty string, are
        ' treated as no selection and leave the current connection alone.
        If connectedIP.Length > 5 Then
            btnConectar.Focus()
            ' When already bound, the first PerformClick runs btnConectar_Click's disconnect
            ' branch. One refresh tick then runs at once and the UI thread blocks for a second
            ' before the second click connects.
            If Bound Then
                addMessage("Closing connection with " & textIP.Text)
                btnConectar.PerformClick()
                TimerRefresco_Tick(Nothing, Nothing)
                Threading.Thread.Sleep(1000)
            End If
            addMessage("Connecting to " & connectedIP & " from discover tool")
            ' textIP must hold the new address before the click, because btnConectar_Click splits
            ' textIP.Text to get host and port.
            textIP.Text = connectedIP
            btnConectar.PerformClick()
        End If
    End Sub

    Private Sub btnDelays_Click(sender As Object, e As EventArgs) Handles btnDelays.Click
        ' Same create-once pattern as the serial ports window, but opened even when no device is
        ' connected.
        If (Not formDelays Is Nothing) AndAlso (formDelays.IsDisposed) Then formDelays = Nothing
        If formDelays Is Nothing Then
            formDelays = New formDelays(neo, Me.Location, False)
            formDelays.Show()
        End If
        formDelays.BringToFront()
    End Sub

    Private Sub btnUdpClientsInfo_Click(sender As Object, e As EventArgs) Handles btnUdpClientsInfo.Click
        If (Not formUdpClientsInfo Is Nothing) AndAlso (formUdpClientsInfo.IsDisposed) Then formUdpClientsInfo = Nothing
        If formUdpClientsInfo Is Nothing Then
            formUdpClientsInfo = New formUdpClientsInfo(neo, Me.Location, False)
            formUdpClientsInfo.Show()
        End If
        formUdpClientsInfo.BringToFront()
    End Sub

    ''' <summary>
    ''' Handles the 16 input radio buttons: when one becomes selected, every output routed to it is
    ''' checked and its line drawn in colorOn, and all other outputs are cleared.
    ''' </summary>
    Private Sub matrixInputSelectionChanged(sender As Object, e As EventArgs) Handles rbInput1.CheckedChanged, rbInput2.CheckedChanged, rbInput3.CheckedChanged, rbInput4.CheckedChanged, rbInput5.CheckedChanged, rbInput6.CheckedChanged, rbInput7.CheckedChanged, rbInput8.CheckedChanged, rbInput9.CheckedChanged, rbInput10.CheckedChanged, rbInput11.CheckedChanged, rbInput12.CheckedChanged, rbInput13.CheckedChanged, rbInput14.CheckedChanged, rbInput15.CheckedChanged, rbInput16.CheckedChanged
        Dim indexView As Byte

        ' The event fires for both the radio being unchecked and the one being checked; only the
        ' newly checked one continues, and nothing runs before Iniciado is set.
        If ((Not Iniciado) Or Not sender.Checked) Then Exit Sub
        ' Automatico stays False while this loop sets output checkboxes, so
        ' matrixOutputSelectionChanged ignores those changes instead of treating them as new
        ' routings.
        Automatico = False
        SetLastActionTime()
        indexView = CByte(entradas.IndexOf(sender))
        For i As Byte = 0 To CByte(salidas.Count - 1)
            ' conexiones holds, per output, the index of its input. For example, selecting the
            ' third input (index 2) with conexiones starting {2, 5, 2} lights outputs 1 and 3 and
            ' clears output 2.
            If conexiones(i) = indexView Then
                lineas.Item(i).BorderColor = colorOn
                salidas.Item(i).Checked = True
            Else
                lineas.Item(i).BorderColor = colorOff
                salidas.Item(i).Checked = False
            End If
        Next i
        Automatico = True
    End Sub

    ''' <summary>
    ''' Handles the 10 output checkboxes: routes the clicked output to the currently selected input
    ''' and records it in conexiones.
    ''' </summary>
    Private Sub matrixOutputSelectionChanged(sender As Object, e As EventArgs) Handles chkOutput1.CheckedChanged, chkOutput2.CheckedChanged, chkOutput3.CheckedChanged, chkOutput4.CheckedChanged, chkOutput5.CheckedChanged, chkOutput6.CheckedChanged, chkOutput7.CheckedChanged, chkOutput8.CheckedChanged, chkOutput9.CheckedChanged, chkOutput10.CheckedChanged
        Dim indexInputSelected As Byte
        Dim indexOutputSelected As Byte
        Dim lineConnexionOld As SByte

        If Not Automatico Then Exit Sub

        SetLastActionTime()

        indexOutputSelected = CByte(salidas.IndexOf(sender))

        ' If no input radio is checked, indexInputSelected keeps its default 0 and the first input
        ' is used.
        For i As Byte = 0 To 15
            If entradas(i).Checked = True Then
                indexInputSelected = i
                Exit For
            End If
        Next
        ' Only the line's start point is moved, to the input control's location offset by
        ' margenInput; its end point is left as it is.
        lineas(indexOutputSelected).StartPoint = CType(entradas(indexInputSelected).Location, Point) + margenInput
        lineas(indexOutputSelected).Visible = True
        lineas(indexOutputSelected).BorderColor = colorOn
        lineas(indexOutputSelected).BringToFront()
        ' An uncheck by the user is reverted here. This raises CheckedChanged once more and
        ' re-enters the handler with the same result.
        sender.Checked = True
        lineConnexionOld = conexiones(indexOutputSelected)
        conexiones(indexOutputSelected) = CSByte(indexInputSelected)
    End Sub

    ''' <summary>
    ''' Accepts only a drag of exactly one file whose extension, lower-cased, is .bin, .log or .bkp;
    ''' anything else shows the no-drop cursor.
    ''' </summary>
    Private Sub textLogs_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles textLogs.DragEnter, listBoxErrors.DragEnter, textMensajes.DragEnter
        Dim filePaths() As String

        filePaths = e.Data.GetData(DataFormats.FileDrop)
        If filePaths Is Nothing Then
            e.Effect = DragDropEffects.None
        ElseIf filePaths.Length <> 1 Then
            e.Effect = DragDropEffects.None
        ElseIf Not ((String.Compare(System.IO.Path.GetExtension(filePaths(0)).ToLower(), ".bin") = 0) Or (String.Compare(System.IO.Path.GetExtension(filePaths(0)).ToLower(), ".log") = 0) Or (String.Compare(System.IO.Path.GetExtension(filePaths(0)).ToLower(), ".bkp") = 0)) Then
            e.Effect = DragDropEffects.None
        Else
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    ''' <summary>
    ''' Repeats the DragEnter checks, then switches the info panel to its second tab before showing
    ''' the file.
    ''' </summary>
    Private Sub textLogs_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles textLogs.DragDrop, listBoxErrors.DragDrop, textMensajes.DragDrop
        Dim filePaths() As String

        filePaths = e.Data.GetData(DataFormats.FileDrop)
        If filePaths IsNot Nothing Then
            If filePaths.Length = 1 Then
                If ((String.Compare(System.IO.Path.GetExtension(filePaths(0)).ToLower(), ".bin") = 0) Or (String.Compare(System.IO.Path.GetExtension(filePaths(0)).ToLower(), ".log") = 0) Or (String.Compare(System.IO.Path.GetExtension(filePaths(0)).ToLower(), ".bkp") = 0)) Then
                    tabInfoPanel.SelectedIndex = 1
                    writeLogFile2Screen(filePaths(0))
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' The Static flag lives across calls and prevents a second run from starting while one is in
    ''' progress. readingLogInProgress exposes the same state to the rest of the form.
    ''' </summary>
    Private Sub btnReadErrorLog_Click(sender As Object, e As EventArgs) Handles btnReadErrorLog.Click
        Static readLogBusy As Boolean = False
        Dim logCollection As Collection
        logCollection = Nothing
        If Not readLogBusy Then
            readLogBusy = True
            readingLogInProgress = True
            ' The viewer is built with False and never shown; it is used only to fetch entries
            ' from the device, and nothing is written when the fetch fails.
            Dim neoLogForm As New formLogViewer(neo, Me.Location, False)
            Dim errorCode As String = Nothing
            If neoLogForm.GetLogEntries(logCollection, errorCode) Then
                writeLogEntries2Screen(logCollection)
            End If
            logCollection = Nothing
            neoLogForm.Dispose()
            readingLogInProgress = False
            readLogBusy = False
        End If
    End Sub

    Private Sub btnClearErrorLog_Click(sender As Object, e As EventArgs) Handles btnClearErrorLog.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            SetLastActionTime()
            ' borrado de log remoto
            Dim neoLogForm As New formLogViewer(neo, Me.Location, True)
            neoLogForm.ShowDialog()
            neoLogForm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Writes the text of textLogs unchanged; cancelling the dialog writes nothing, and the dialog
    ''' is disposed either way.
    ''' </summary>
    Private Sub btnSaveLog_Click(sender As Object, e As EventArgs) Handles btnSaveErrorLog.Click
        Dim saveFileDialog1 As New SaveFileDialog()
        saveFileDialog1.Filter = "Log files (*.txt)|*.txt|All files (*.*)|*.*"
        saveFileDialog1.FilterIndex = 1

        If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If Not textLogs.Text Is Nothing Then
                System.IO.File.WriteAllText(saveFileDialog1.FileName, textLogs.Text)
            End If
        End If
        saveFileDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Files with a .log extension are shown as plain text. Any other existing file is decoded by
    ''' neo into log entries and passed to writeLogEntries2Screen with localLog set to False.
    ''' </summary>
    Private Sub writeLogFile2Screen(logFileName As String)
        Dim unDecodedlogEntriesCollection As Collection = Nothing
        Dim lines() As String = Nothing

        If (Not logFileName Is Nothing) AndAlso System.IO.File.Exists(logFileName) Then
            If (String.Compare(System.IO.Path.GetExtension(logFileName), ".log") = 0) Then
                textLogs.Text = ""
                lines = System.IO.File.ReadAllLines(logFileName)
                ' Lines are numbered from 1 with three digits, e.g. the third line becomes "#003
                ' -> " followed by its text.
                For lg = 1 To lines.Length
                    textLogs.AppendText("#" & lg.ToString("000") & " -> " & lines(lg - 1) & vbCrLf)
                Next
            Else

                ' Changes the process's current directory to the file's folder and keeps only the
                ' bare name; the directory change stays in effect after this method returns.
                If logFileName.Contains("\") Then
                    Dim logFileDirectory As String = logFileName.Substring(0, logFileName.LastIndexOf("\"))
                    logFileName = logFileName.Substring(logFileName.LastIndexOf("\") + 1)
                    System.IO.Directory.SetCurrentDirectory(logFileDirectory)
                End If

                If (Not logFileName Is Nothing) And System.IO.File.Exists(logFileName) Then
                    ' Names containing "logcon" in any letter case use the connection-log decoder;
                    ' all others use the general log decoder.
                    If logFileName.ToLower.Contains("logcon") Then
                        unDecodedlogEntriesCollection = neo.foLogConnectionDecode(logFileName)
                    Else
                        unDecodedlogEntriesCollection = neo.foLogDecode(logFileName)
                    End If
                End If
                writeLogEntries2Screen(unDecodedlogEntriesCollection, False)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Writes a header built by neo, then one line per entry. The device-read path uses the default
    ''' localLog True; the file path passes False.
    ''' </summary>
    Private Sub writeLogEntries2Screen(entradas As Collection, Optional ByRef localLog As Boolean = True)
        Dim unDecodedEntry As stNEO_LOG_ENTRY
        ' Cargando los logs
        Dim logId As Byte = 0
        Dim textHeader() As String = Nothing

        ' The log type is taken from the first entry only when there are at least two entries; a
        ' single-entry log uses type 0.
        If entradas.Count > 1 Then
            logId = neo.foSetLogType(CType(entradas.Item(1), stNEO_LOG_ENTRY))
        Else
            logId = 0
        End If

        ' The caption must contain "(" at index 2 or later; the name is the text before it, less
        ' the two characters just before the bracket.
        Dim deviceName As String = Mid(Text, 1, Text.IndexOf("(") - 2)

        neo.neoBuildLogHeader(textHeader, deviceName, localLog, logId)

        ' The header replaces whatever textLogs held; without a header, the entries are appended
        ' to the existing text.
        If Not textHeader Is Nothing Then
            textLogs.Text = Nothing
            For i = 0 To textHeader.Length - 1
                textLogs.AppendText(textHeader(i))
            Next

        End If

        If entradas Is Nothing Then
            textLogs.AppendText("  <file error>")
            Exit Sub
        End If

        If entradas.Count <= 0 Then
            textLogs.AppendText("  <log is empty>")
            Exit Sub
        End If

        ' Collection is 1-based, so numbering and indexing both start at 1, giving lines like
        ' "#001 -> <fecha> -> <text>".
        For i As Integer = 1 To entradas.Count
            unDecodedEntry = CType(entradas.Item(i), stNEO_LOG_ENTRY)
            textLogs.AppendText("#" & i.ToString("000") & " -> " & (unDecodedEntry.fecha.ToString & " -> " & unDecodedEntry.text & vbCrLf))
        Next
    End Sub

    ''' <summary>
    ''' Works as a toggle. Every call closes and discards any existing neo, closes subforms and
    ''' creates a fresh device object. With Bound set, that teardown is the whole disconnect;
    ''' otherwise the address in textIP is parsed and a connection is opened.
    ''' </summary>
    Private Sub btnConectar_Click(sender As Object, e As EventArgs) Handles btnConectar.Click
        Dim port As UShort
        Dim infoIP() As String = New String() {}
        Dim stateIP As Collection
        Dim ip As String
        Dim logFileName As String
        If Not neo Is Nothing Then
            neo.pClose()
            neo = Nothing
            ' Mouse clicks and PerformClick pass btnConectar and reset the UDP password to &HFFFF;
            ' the Enter key in textIP passes Nothing and keeps the previous password.
            If sender Is btnConectar Then
                UdpAccessPassword = &HFFFF
            End If
        End If

        CloseAllSubforms()

        neo = New MELDAREL.Device.NEO240EN

        ' Reset on every call, whether connecting or disconnecting.
        timeCheckDone = ENABLE_TIME_AUTO_UPDATE

        If Bound = True Then
            btnConectar.Text = "Connect"
            Bound = False
        Else
            ' ponemos desactivada la actualización de tiempo automático.
            neo.foSetTimeAutoUpdateEnable(ENABLE_TIME_AUTO_UPDATE)

            ' Parses "host:port". For example, "host:61000" uses port 61000, while "host",
            ' "host:abc" or "host:70000" fall back to 60000 because UShort.TryParse fails or there
            ' is no port part.
            infoIP = textIP.Text.Split(New Char() {CChar(":")})
            ip = infoIP(0)

            If infoIP.Length = 2 Then
                If UShort.TryParse(infoIP(1), port) = False Then
                    port = 60000
                End If
            Else
                port = 60000
            End If
            logFileName = Me.Text.Substring(0, Me.Text.IndexOf("(") - 2)
            stateIP = neo.foConnect(ip, CInt(port), False, logFileName)

            LastBindReq = DateTime.Now
            ArpCleanDone = False

            ' Only state 1 counts as success; on any other state Bound stays False, the timer is
            ' not started and the button keeps its "Connect" text.
            If stateIP("state") = 1 Then
                neo.pSetOnline(False, 0, 0, 140)
                neo.BroadcastMode = chkBroadcastMode.Checked
                TimerRefresco.Interval = 500
                TimerRefresco.Start()
                SetLastActionTime()
                Bound = True
                btnConectar.Text = "Disconnect"
                textIP.Enabled = False
                chkBroadcastMode.Enabled = False

                ' disable some safety options in extension disconect
                neo.disableVAEventsRestrictions = (userAccessLevel >= 5)

            End If
            ' Cleared after every connect attempt, successful or not.
            formUdpPassAccess = Nothing
        End If
        ' Runs on every path, so button states follow Bound after both connect and disconnect.
        UpdateButtonsEnabled()
    End Sub

    Private Sub btnDiscover_Click(sender As Object, e As System.EventArgs) Handles btnDiscLogo.Click
        ' Shares the menu item's discover-and-connect logic, then returns focus to the connect
        ' button.
        MELDARELDiscoverTool_Item_Click(sender, e)
        btnConectar.Focus()
    End Sub

    Private Sub txtIP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textIP.KeyPress
        ' Enter connects only when the connect button is enabled; Handled stops the carriage
        ' return from reaching the text box.
        If e.KeyChar = ControlChars.Cr Then
            If btnConectar.Enabled Then btnConectar_Click(Nothing, Nothing)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' After sending the software reset, the timer is stopped, slowed to 3000 ms and restarted with
    ''' reconnect set and reconnectStep at 0, while the status label shows "Working".
    ''' </summary>
    Private Sub NEOToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NEOToolStripMenuItem.Click
        If Iniciado Then
            If Not neo Is Nothing Then
                If neo.Connected Then
                    SetLastActionTime()
                    neo.foSetSoftwareReset()
                    TimerRefresco.Stop()
                    TimerRefresco.Interval = 3000
                    reconnect = True
                    reconnectStep = 0
                    labelConnected.ForeColor = Color.Chocolate
                    labelConnected.Text = "Working"
                    addMessage("Reset Command Sent")
                    TimerRefresco.Start()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as the device reset, but with the ETX reset command.
    ''' </summary>
    Private Sub ETXToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ETXToolStripMenuItem.Click
        If Iniciado Then
            If Not neo Is Nothing Then
                If neo.Connected Then
                    SetLastActionTime()
                    neo.foSetResetETX()
                    TimerRefresco.Stop()
                    TimerRefresco.Interval = 3000
                    reconnect = True
                    reconnectStep = 0
                    labelConnected.ForeColor = Color.Chocolate
                    labelConnected.Text = "Working"
                    addMessage("Reset Command Sent To ETX")
                    TimerRefresco.Start()
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Unlike the other resets, this leaves TimerRefresco and the reconnect state untouched.
    ''' </summary>
    Private Sub FrontalToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FrontalToolStripMenuItem.Click
        If Iniciado Then
            If Not neo Is Nothing Then
                If neo.Connected Then
                    neo.foSetResetFrontal()
                    addMessage("Reset Command Sent To Frontal")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The MouseEnter, Leave, Down and Up handlers recolour the label so it behaves like a link.
    ''' </summary>
    Private Sub LabelExtensionUnlink_MouseEnter(sender As Object, e As EventArgs) Handles labelExtensionUnlink.MouseEnter
        sender.ForeColor = Color.DeepSkyBlue
    End Sub

    Private Sub LabelExtensionUnlink_MouseLeave(sender As Object, e As EventArgs) Handles labelExtensionUnlink.MouseLeave
        sender.ForeColor = Color.DodgerBlue
    End Sub

    Private Sub LabelExtensionUnlink_MouseDown(sender As Object, e As MouseEventArgs) Handles labelExtensionUnlink.MouseDown
        sender.ForeColor = Color.OrangeRed
    End Sub

    Private Sub LabelExtensionUnlink_MouseUp(sender As Object, e As MouseEventArgs) Handles labelExtensionUnlink.MouseUp
        sender.ForeColor = Color.DeepSkyBlue
        If Not neo Is Nothing Then
            If Iniciado Then
                If (neo.Connected) Then
                    ' The unlink command is sent only when the connected device reports itself as
                    ' an extension.
                    If neo.NeoConfig.deviceInfo.extension Then
                        If sender.Equals(labelExtensionUnlink) Then
                            neo.foSetUnlinkNeoExtension()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub ScreenCalibrationToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ScreenCalibrationToolStripMenuItem.Click
        If Iniciado Then
            If Not neo Is Nothing Then
                If neo.Connected Then
                    neo.foSetOrderCalibration()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' These menu items only set the flag; no command goes to the device here.
    ''' </summary>
    Private Sub EnableToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs) Handles EnableToolStripMenuItem.Click
        EnableEMGCommands = True
    End Sub

    Private Sub DisableToolStripMenuItem_Click_1(sender As System.Object, e As System.EventArgs) Handles DisableToolStripMenuItem.Click
        EnableEMGCommands = False
    End Sub

    ''' <summary>
    ''' Buffers typed letters in a Static string that lasts across keystrokes and checks it when
    ''' Enter is pressed.
    ''' </summary>
    Private Sub textMensajes_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles textMensajes.KeyDown
        Static strMELDAREL As String = String.Empty

        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Needs userAccessLevel 4 or higher and fewer than four tabs; it adds a silver "Debug
            ' Tools" tab, selects index 3 and moves panelHiddenFeatures into it at (5, 5).
            If (strMELDAREL.Contains("MELDAREL")) And (tabInfoPanel.TabPages.Count < 4) And userAccessLevel >= 4 Then
                tabInfoPanel.TabPages.Add("Debug Tools")
                tabInfoPanel.TabPages(tabInfoPanel.TabPages.Count - 1).BackColor = Color.Silver
                tabInfoPanel.SelectedIndex = 3
                panelHiddenFeatures.Parent = tabInfoPanel.TabPages(tabInfoPanel.TabPages.Count - 1)
                panelHiddenFeatures.Visible = True
                panelHiddenFeatures.Location = New Point(5, 5)
            End If
        ElseIf ((e.KeyCode >= Keys.A) And (e.KeyCode <= Keys.Z)) Or ((e.KeyCode >= Keys.A) And (e.KeyCode <= Keys.Z)) Then
            ' A letter key's name is its upper-case letter, e.g. Keys.M gives "M". The buffer then
            ' keeps only its last three characters, so "ABCD" becomes "BCD".
            strMELDAREL = strMELDAREL & e.KeyCode.ToString.ToUpper
            If strMELDAREL.Length > 3 Then
                strMELDAREL = strMELDAREL.Substring(strMELDAREL.Length - 3, 3)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends a three-byte debug payload: the button number (1, 2 or 3), then numTestValue1 as a
    ''' big-endian UInt16.
    ''' </summary>
    Private Sub ButtonDebug1_Click(sender As Object, e As System.EventArgs) Handles ButtonDebug1.Click, ButtonDebug2.Click, ButtonDebug3.Click
        Dim nDebugButton As Byte

        If neo.Connected Then
            Dim args() As Byte
            Dim testV1 As UInt16
            ReDim args(2)

            If sender.Equals(ButtonDebug1) Then
                nDebugButton = &H1
            ElseIf sender.Equals(ButtonDebug2) Then
                nDebugButton = &H2
            Else
                nDebugButton = &H3
            End If

            testV1 = CUShort(numTestValue1.Value)

            args(0) = nDebugButton
            ' The shift is applied before And, so 1000 (&H03E8) gives args {n, &H03, &HE8}.
            args(1) = CByte(testV1 >> 8 And &HFF)
            args(2) = CByte(testV1 And &HFF)
            neo.foSetEjecutaPruebaDebug(args)
        End If
    End Sub

    ''' <summary>
    ''' Has no Iniciado or Automatico check, so a change made in code also sends the command when
    ''' connected.
    ''' </summary>
    Private Sub chkRemoteMaintenance_CheckedChanged(sender As Object, e As EventArgs) Handles chkRemoteMaintenance.CheckedChanged
        If neo.Connected Then
            neo.foSetRemoteMaintenance(chkRemoteMaintenance.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Validates a dropped firmware file in stages, stopping at the first failure: file integrity,
    ''' frontal-versus-extension rules, then model match. It then asks neo to start the transfer.
    ''' </summary>
    Private Sub btnSendFirmware_DragDrop(sender As Object, e As DragEventArgs) Handles btnFirmware.DragDrop
        Dim filePaths() As String
        Dim errorCode As Collection
        Dim strModelEmbeded As String

        filePaths = e.Data.GetData(DataFormats.FileDrop)
        If (filePaths IsNot Nothing AndAlso filePaths.Length = 1) Then

            strModelEmbeded = NEO240EN.fGetNeoModelStringFromFirmwareFile(filePaths(0))
            ' is a frontal firmware file?

            Dim isFrontalFirmwareFile As Boolean = False

            isFrontalFirmwareFile = NEO240EN.fCheckValidFrontalFW(filePaths(0))

            If Not NEO240EN.fCheckValidFirmwareFile(filePaths(0)) Then
                Dim messageIncompatibleModel As String = "Selected firmware file is invalid or corrupted."
                MessageBox.Show(messageIncompatibleModel, "Invalid firmware file",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                Return
            End If

            ' A frontal file sent to a master skips every model check. A frontal file sent to an
            ' extension is refused. Every other combination must pass the model check.
            If Not (isFrontalFirmwareFile And neo.NeoConfig.deviceInfo.master) Then
                If isFrontalFirmwareFile And neo.NeoConfig.deviceInfo.extension Then
                    Dim messageIsExt As String = "Forbidden operation"
                    Dim currentMessage As String = "This is a NEO master frontal firmware file and"
                    currentMessage &= vbCrLf & " connected device is a NEO Extension."
                    MessageBox.Show(currentMessage, messageIsExt,
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)
                    Return
                Else
                    If Not neo.fCheckFirmwareModelIsValid(filePaths(0)) Then
                        Dim messageModelMissmatch As String = "Model Missmatch"
                        Dim messageIncompatibleModel As String
                        messageIncompatibleModel = "This firmware file is targeted for model " & strModelEmbeded & " and " &
                            "connected device is a " & neo.NeoConfig.deviceInfo.modelo
                        ' Suffixes are added to the device's model name in the message so the two
                        ' models can be compared.
                        If NEO_DEVICE_MODELS.NEO_240_24_L = neo.NeoConfig.deviceInfo.modelCode Then
                            messageIncompatibleModel &= "_L"
                        End If
                        If CInt(NEO_DEVICE_MODELS.NEO_240_24_STANDALONE) = neo.NeoConfig.deviceInfo.modelCode Then
                            messageIncompatibleModel &= "standalone"
                        End If
                        messageIncompatibleModel &= "."
                        ' Access level 5 or higher may override a model mismatch with OK; lower
                        ' levels are stopped with an error.
                        If userAccessLevel >= 5 Then
                            messageIncompatibleModel &= vbCrLf & vbCrLf & "Continue anyway?"
                            If DialogResult.OK <> MessageBox.Show(messageIncompatibleModel, messageModelMissmatch,
                                            MessageBoxButtons.OKCancel,
                                            MessageBoxIcon.Warning) Then
                                Exit Sub
                            End If
                        Else
                            MessageBox.Show(messageIncompatibleModel, messageModelMissmatch,
                                            MessageBoxButtons.OK,
                                            MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    End If
                End If
            End If

            errorCode = neo.foSetNEOFirmwareUpdate(filePaths(0), True, False)

            ' State 1 means the transfer started: the progress bar is reset and shown, and the
            ' button turns into a dark red "Abort". States 71 and 60 show errors; any other state
            ' shows nothing.
            If errorCode("state") = 1 Then
                sending_firmware_file = True
                ProgressBar1.Visible = True
                ProgressBar1.Value = 0
                btnFirmware.Text = "Abort"
                btnFirmware.ForeColor = Color.DarkRed
            ElseIf errorCode("state") = 71 Then
                Dim currentMessage As String
                currentMessage = "This device is not compatible with firmware bundle files." & vbCrLf &
                                 "Try to update via WEB or use independent files."
                MessageBox.Show(currentMessage, "Model incompatible",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            ElseIf errorCode("state") = 60 Then
                Dim currentMessage As String
                currentMessage = "Selected firmware file is invalid or corrupted."
                MessageBox.Show(currentMessage, "Invalid firmware file",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Allows a drop only for a single file while a device is connected; file contents are checked
    ''' on drop, not here.
    ''' </summary>
    Private Sub btnSendFirmware_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles btnFirmware.DragEnter
        Dim filePaths() As String

        filePaths = e.Data.GetData(DataFormats.FileDrop)
        If filePaths Is Nothing Then
            e.Effect = DragDropEffects.None
        ElseIf filePaths.Length <> 1 Then
            e.Effect = DragDropEffects.None
        ElseIf neo Is Nothing Then
            e.Effect = DragDropEffects.None
        ElseIf neo.Connected = False Then
            e.Effect = DragDropEffects.None
        Else
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub chkLiveSourceEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkLiveSourceEnable.CheckedChanged
        ' Sends only while Iniciado and Automatico are set, so checkbox changes made in code are
        ' not forwarded.
        If Iniciado AndAlso Automatico Then
            If Not neo Is Nothing AndAlso neo.Connected Then
                neo.foSetLiveSourceTest(chkLiveSourceEnable.Checked)
                SetLastActionTime()
            End If
        End If

    End Sub

    Private Sub addMessage(ByRef cad As String)
        ' Each message gets a long-time-format timestamp and its own line; cad is never changed
        ' despite ByRef.
        textMensajes.AppendText(DateTime.Now.ToLongTimeString & ": " & cad)
        textMensajes.AppendText(Environment.NewLine)
    End Sub

End Class

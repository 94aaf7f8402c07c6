' Drives a matrix-routing and status panel for the networked device held in the neo field, with
' TimerRefresco as the heartbeat. Each tick runs, in order: a two-tick disconnect/reconnect
' sequence after a reset command, cleanup when no device object exists, error-list polling,
' status-label colouring and connection-edge detection. Once the user has left the controls alone
' for over two seconds, the tick also redraws the matrix lines from the device configuration
' through RefrescaPantalla. RefrescaPantalla clears Automatico while it sets check boxes, so
' matrixOutputSelectionChanged does not send those programmatic changes back as matrix commands.
' SetLastActionTime stamps lastControlChangued after user actions to hold that redraw off. Log
' display turns either a plain .log text file or decoded device log entries into numbered lines in
' textLogs, and a successful connection saves the IP text to the config file.
Partial Public Class MainFormTALDEZA
    Inherits System.Windows.Forms.Form


#Region "Handlers for various other controls"

    ''' <summary>
    ''' Routes the first checked input to the output whose box changed. It finds the output index in
    ''' salidas, scans the inputs for the first checked one, draws the line from it, and sends a
    ''' command only when the stored route differs. For example, output box index 2 with input index
    ''' 4 checked sends foSetMatrix(5, 3), because the device counts inputs 1-16 and outputs 1-10.
    ''' </summary>
    Private Sub matrixOutputSelectionChanged(sender As Object, e As EventArgs) Handles chkOutput2.CheckedChanged, chkOutput1.CheckedChanged, chkOutput10.CheckedChanged, chkOutput9.CheckedChanged, chkOutput8.CheckedChanged, chkOutput7.CheckedChanged, chkOutput6.CheckedChanged, chkOutput5.CheckedChanged, chkOutput4.CheckedChanged, chkOutput3.CheckedChanged
        ' Automatico is False while RefrescaPantalla syncs the boxes from the device, so those
        ' changes stop here instead of echoing a command back.
        If Not Automatico Then Exit Sub

        ' Postpones the timer's next RefrescaPantalla by over two seconds, so device state read
        ' back does not overwrite this edit.
        SetLastActionTime()

        ' el número del canal de salida
        Dim canal_salida As Byte = CByte(salidas.IndexOf(sender))
        ' Stays 0 when no input is checked, so input 1 is routed in that case.
        Dim canal_entrada As Byte = 0
        ' The fixed bound assumes entradas holds at least 16 items.
        For i As Byte = 0 To 15
            If entradas(i).Checked Then
                canal_entrada = i
                Exit For
            End If
        Next

        ' Ponemos el extremo de la línea en la entrada
        lineas(canal_salida).StartPoint = CType(entradas(canal_entrada).Location, Point) + margenInput
        lineas(canal_salida).Visible = True
        lineas(canal_salida).BorderColor = colorOn
        lineas(canal_salida).BringToFront()

        ' Forces the box on even when the event came from unchecking it, so clicking an output
        ' always connects rather than toggling off. When the box was unchecked, this raises
        ' CheckedChanged again. That nested call runs to the end and updates conexiones first, so
        ' the outer comparison then finds them equal and the command is sent once.
        sender.Checked = True

        ' Skips the network command when this output already routes from this input, for example
        ' when an already connected output is clicked again.
        If conexiones(canal_salida) <> canal_entrada Then
            ' Manda el comando a configurar la matriz e la NEO
            neo.foSetMatrix(CByte(canal_entrada + 1), CByte(canal_salida + 1), False) ' La NEO va de 1-16 || 1-10
        End If

        ' RefrescaPantalla compares the device's routing against this array, so it only moves
        ' lines whose connection really changed.
        conexiones(canal_salida) = CSByte(canal_entrada)

    End Sub

#End Region

#Region "Pestanya Status"

    ''' <summary>
    ''' Reads the device log through a formLogViewer instance that is never passed to ShowDialog
    ''' here and prints the entries into textLogs. If GetLogEntries returns False, textLogs keeps
    ''' its previous contents.
    ''' </summary>
    Private Sub btnReadErrorLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadErrorLog.Click
        Dim logViewer As New formLogViewer(neo, MyBase.Location, False)

        Dim logEntries As Collection = Nothing

        ' A Static flag shared by all calls of this handler, so a second click while a read is in
        ' progress returns without starting another.
        Static gettingLog As Boolean = False

        If gettingLog Then Exit Sub
        gettingLog = True
        If logViewer.GetLogEntries(logEntries, Nothing) Then
            writeLogEntries2Screen(logEntries)
        End If
        logEntries = Nothing

        logViewer.Dispose()
        logViewer = Nothing

        gettingLog = False

    End Sub


    ''' <summary>
    ''' Unlike the read button, this opens the viewer modally, with True as its third argument, and
    ''' only when the device reports a connection.
    ''' </summary>
    Private Sub btnClearErrorLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearErrorLog.Click
        If neo.Connected Then
            SetLastActionTime()

            Dim logViewer As New formLogViewer(neo, MyBase.Location, True)
            logViewer.ShowDialog()

            logViewer.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Writes exactly what textLogs shows. Cancelling the dialog, or being disconnected, writes
    ''' nothing; the non-short-circuit And evaluates both connection and text checks.
    ''' </summary>
    Private Sub btnSaveLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveErrorLog.Click
        Dim cajaTexto As New SaveFileDialog

        cajaTexto.Filter = "Log files (*.txt)|*.txt|All files (*.*)|*.*"
        cajaTexto.FilterIndex = 1

        If (cajaTexto.ShowDialog() = DialogResult.OK) AndAlso (neo.Connected And (textLogs.Text IsNot Nothing)) Then
            IO.File.WriteAllText(cajaTexto.FileName, textLogs.Text)
        End If

        cajaTexto.Dispose()

    End Sub

    ''' <summary>
    ''' Shows a log file in two ways. A .log extension is printed line by line as raw text; any
    ''' other file is decoded by the device object, using the connection-log decoder when the name
    ''' contains "logcon" in any case.
    ''' </summary>
    Private Sub writeLogFile2Screen(ByVal logFileName As String)
        Dim logEntries As Collection = Nothing
        Dim contenidoFichero() As String = Nothing

        If logFileName Is Nothing Then Exit Sub

        If Not IO.File.Exists(logFileName) Then Exit Sub

        ' String.Compare is case-sensitive here, so ".LOG" takes the decode branch rather than the
        ' raw-text branch.
        If String.Compare(IO.Path.GetExtension(logFileName), ".log") = 0 Then
            Dim cadena As String
            textLogs.Text = ""

            contenidoFichero = IO.File.ReadAllLines(logFileName)

            ' Numbering is 1-based with three digits: the first line prints as "#001 -> " followed
            ' by its text.
            For i As Integer = 1 To contenidoFichero.Length
                cadena = "#" + i.ToString("000") + " -> " + contenidoFichero(i - 1) + vbNewLine

                textLogs.AppendText(cadena)
            Next
        Else
            ' Obtiene el directorio actual
            If logFileName.Contains("\") Then
                ' Splits at the last backslash and makes that folder the process's current
                ' directory. The bare name then resolves there, and the directory stays changed
                ' afterwards for every relative path the program uses.
                Dim directorio As String = logFileName.Substring(0, logFileName.LastIndexOf("\"))
                logFileName = logFileName.Substring(logFileName.LastIndexOf("\") + 1)

                IO.Directory.SetCurrentDirectory(directorio)
            End If

            If (logFileName IsNot Nothing) And (IO.File.Exists(logFileName)) Then

                If logFileName.ToLower.Contains("logcon") Then
                    logEntries = neo.foLogConnectionDecode(logFileName)
                Else
                    logEntries = neo.foLogDecode(logFileName)
                End If

            End If

            writeLogEntries2Screen(logEntries)
        End If

    End Sub

    Private Sub writeLogEntries2Screen(entradas As Collection)
        Dim logEntry As MELDAREL.Device.NEO240EN.stNEO_LOG_ENTRY
        Dim cadena As String

        If entradas Is Nothing Then
            textLogs.Text = "  <file error>"

            Exit Sub
        End If


        If entradas.Count <= 0 Then

            textLogs.Text = "  <log is empty>"

            Exit Sub
        End If


        textLogs.Text = Nothing
        For i As Integer = 1 To entradas.Count
            ' VB Collection indices start at 1, which is why the loop runs from 1 to Count and the
            ' numbering starts at #001.
            logEntry = CType(entradas.Item(i), MELDAREL.Device.NEO240EN.stNEO_LOG_ENTRY)

            cadena = "#" + i.ToString("000") + " -> " + logEntry.fecha.ToString + " -> " + logEntry.text + vbNewLine

            textLogs.AppendText(cadena)

        Next

    End Sub

#End Region

#Region "Conexion"

    ''' <summary>
    ''' The button text doubles as state: text starting with "C" opens a fresh connection, and
    ''' anything else closes it. After a close, the next timer tick sees neo as Nothing, resets the
    ''' UI and stops the timer.
    ''' </summary>
    Private Sub btnConectar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConectar.Click

        If btnConectar.Text(0) = "C"c Then
            If neo IsNot Nothing Then
                neo.pClose()
                neo = Nothing
            End If

            ' Any earlier object was closed above, so only one device connection is open at a
            ' time.
            neo = New MELDAREL.Device.NEO240EN

            neo.foConnect(textIP.Text, 60000, False, Nothing)
            neo.pSetOnline(False, 0, 0, 140)
            neo.BroadcastMode = chkBroadcastMode.Checked

            TimerRefresco.Interval = 500
            ' The tick handler, not this method, switches the button to "Disconnect" once
            ' Connected turns True.
            TimerRefresco.Start()

            SetLastActionTime()
        Else
            If neo IsNot Nothing Then
                neo.pClose()
                neo = Nothing
            End If
        End If
    End Sub

    Private Sub txtIP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textIP.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            ' Enter in the IP box acts like clicking the button, so it connects or disconnects
            ' depending on the button text.
            btnConectar_Click(Nothing, Nothing)
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Despite its name, this handles the EnableL2 item and passes True; its partner below handles
    ''' DisableL2 with False.
    ''' </summary>
    Private Sub DisableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableL2ToolStripMenuItem.Click
        If (Iniciado AndAlso (neo IsNot Nothing) AndAlso (neo.Connected = True)) Then
            neo.foSetPassL2Enable(True, False)
        End If
    End Sub

    Private Sub EnableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableL2ToolStripMenuItem.Click
        If (Iniciado AndAlso (neo IsNot Nothing) AndAlso (neo.Connected = True)) Then
            neo.foSetPassL2Enable(False, False)
        End If
    End Sub

    Private Sub EnableL3ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableL3ToolStripMenuItem1.Click
        If (Iniciado AndAlso (neo IsNot Nothing) AndAlso (neo.Connected = True)) Then
            neo.foSetPassL3Enable(True, False)
        End If
    End Sub

    Private Sub DisableL3ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableL3ToolStripMenuItem1.Click
        If (Iniciado AndAlso (neo IsNot Nothing) AndAlso (neo.Connected = True)) Then
            neo.foSetPassL3Enable(False, False)
        End If
    End Sub

    ''' <summary>
    ''' After the software reset, this arms the reconnect sequence. Slowing the timer to 3000 ms and
    ''' setting reconnectStep to 0 makes the next tick close the connection and the one after reopen
    ''' it, about 3 s apart.
    ''' </summary>
    Private Sub NEOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NEOToolStripMenuItem.Click
        If (Iniciado AndAlso (neo IsNot Nothing) AndAlso (neo.Connected = True)) Then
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
    End Sub

    ''' <summary>
    ''' Same reconnect sequence as the software reset, but after the ETX reset command.
    ''' </summary>
    Private Sub ETXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ETXToolStripMenuItem.Click
        If (Iniciado AndAlso (neo IsNot Nothing) AndAlso (neo.Connected = True)) Then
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
    End Sub

    ''' <summary>
    ''' Unlike the other resets, this one does not arm the reconnect sequence.
    ''' </summary>
    Private Sub FrontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrontalToolStripMenuItem.Click
        If (Iniciado AndAlso (neo IsNot Nothing) AndAlso (neo.Connected = True)) Then
            neo.foSetResetFrontal()
            addMessage("Reset Command Sent To Frontal")
        End If
    End Sub

    Private Sub ScreenCalibrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScreenCalibrationToolStripMenuItem.Click
        neo.foSetOrderCalibration()
    End Sub

    Private Sub EnableToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableToolStripMenuItem.Click
        ' Read on every timer tick, which then calls EnableAllActionsWhenEMGActive while this
        ' stays True.
        EnableEMGCommands = True
    End Sub

    Private Sub DisableToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableToolStripMenuItem.Click
        EnableEMGCommands = False
    End Sub

#End Region

    ''' <summary>
    ''' CByte throws OverflowException if either numeric box holds a value outside 0-255.
    ''' </summary>
    Private Sub ButtonTest_Click(sender As Object, e As EventArgs) Handles ButtonTest.Click
        Dim test(1) As Byte
        test(0) = CByte(numTestValue1.Value)
        test(1) = CByte(numTestValue2.Value)
        neo.foSetEjecutaPruebaDebug(test)
    End Sub

    ''' <summary>
    ''' Prefixes each message with the local long time and ends it with a newline.
    ''' </summary>
    Private Sub addMessage(ByRef cad As String)
        textMensajes.AppendText(DateTime.Now.ToLongTimeString + ": " + cad)
        textMensajes.AppendText(Environment.NewLine)
    End Sub

    ''' <summary>
    ''' Syncs the drawn matrix with the device's routing table. salida(i) holds 0 for an unrouted
    ''' output, otherwise the 1-based input number.
    ''' </summary>
    Private Sub RefrescaPantalla()
        Automatico = False

        Dim ultimaEntradaSeleccionada As Byte
        Dim conexion As Byte

        ' Obtenemos la última entrada seleccionada
        For indice As Byte = 0 To CByte(entradas.Count - 1)
            If entradas(indice).checked Then
                ultimaEntradaSeleccionada = indice
                Exit For
            End If
        Next

        ' Salidas del parámetro REMOTE_ADAU_MATRIX_OUT_CONNECTION_PARAM_ID
        For i As Byte = 0 To 9
            ' Salidas del 0 al 9
            If neo.NeoConfig.adau.matrix.salida(i) = 0 Then
                lineas(i).Visible = False
                lineas(i).SendToBack()
            Else
                ' Converts the device's 1-based input to an index, for example salida = 5 gives
                ' conexion 4.
                conexion = CByte(neo.NeoConfig.adau.matrix.salida(i) - 1)
                ' The upper bound keeps the index within the 16 inputs. Start point, check state
                ' and colour change only when the route changes, so an unchanged line keeps its
                ' colour.
                If (conexiones(i) <> conexion) And (conexion >= 0) And (conexion <= 15) Then
                    lineas(i).StartPoint = CType(entradas(conexion).Location, Point) + margenInput
                    conexiones(i) = CSByte(conexion)

                    ' Si es el preset seleccionado, lo chequeamos la entrada
                    If conexion = ultimaEntradaSeleccionada Then
                        ' Setting Checked raises matrixOutputSelectionChanged, which returns at
                        ' once because Automatico is False.
                        salidas(i).Checked = True
                        lineas(i).BorderColor = colorOn
                    Else
                        salidas(i).Checked = False
                        lineas(i).BorderColor = colorOff

                    End If
                End If

                lineas(i).Visible = True
                lineas(i).BringToFront()

            End If

        Next

        If neo IsNot Nothing Then
            Dim losOutputs As Byte = neo.NeoConfig.presets
        End If
        Automatico = True
    End Sub

    ''' <summary>
    ''' Called every 500 ms normally and every 3000 ms during a reset's reconnect sequence.
    ''' </summary>
    Private Sub TimerRefresco_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRefresco.Tick
        ' Static values persist across ticks: the last seen connection state, for edge detection,
        ' and the last error vector, for change detection.
        Static conectadoAnterior As Boolean = False
        Static erroresAnteriores() As Boolean = Nothing

        Dim tiempo As TimeSpan
        Dim errores() As Boolean
        Dim cambios As Boolean

        cambios = False

        If reconnect Then
            ' Step 0 sets the text to "Disconnect" so btnConectar_Click takes its close branch.
            ' The following tick sets "Connect" so the click opens a new connection and restores
            ' the 500 ms interval.
            If reconnectStep = 0 Then
                btnConectar.Text = "Disconnect"
                btnConectar_Click(sender, e)
                labelConnected.Text = "Disconnected"
                labelConnected.ForeColor = Color.Red
                addMessage("Disconnected")
                reconnectStep += 1
                Exit Sub
            End If

            btnConectar.Text = "Connect"
            btnConectar_Click(sender, e)
            addMessage("Reconnecting")
            reconnect = False
            ' Forcing the previous state to False makes the new connection register as a rising
            ' edge, so device info is printed again.
            conectadoAnterior = False
            Exit Sub
        End If

        ' After a manual disconnect, this resets the UI and stops the timer; only
        ' btnConectar_Click starts it again.
        If neo Is Nothing Then
            btnConectar.Text = "Connect"
            labelConnected.Text = "Disconnected"
            labelConnected.ForeColor = Color.Red
            textIP.Enabled = True
            chkBroadcastMode.Enabled = True
            addMessage("Disconnected")
            TimerRefresco.Stop()
            conectadoAnterior = False
            LabelStatusEMG.ForeColor = Color.Silver
            LabelStatusFLT.ForeColor = Color.Silver
            LabelStatusDIS.ForeColor = Color.Silver
            listBoxErrors.Items.Clear()
            Exit Sub
        End If

        If EnableEMGCommands Then
            neo.EnableAllActionsWhenEMGActive("PASSWORD_PLACEHOLDER", 1)
        End If

        ' Errors are polled only while the errors tab is selected. Leaving the tab clears both the
        ' list and the cached vector, so returning forces a full reload.
        If tabInfoPanel.SelectedTab.Equals(tabPageErrors) Then
            ' Below this firmware value the vector is not requested, and "< not available >" is
            ' added once.
            If neo.NeoConfig.deviceInfo.etxFwVer >= 118 Then
                errores = neo.foGetErrorsVector(200)
                cambios = False

                ' The list is rebuilt only when the length or any element differs from the
                ' previous vector, so it is not cleared and refilled each tick. If errores is
                ' Nothing, cambios stays False and the loop below is never reached.
                If errores IsNot Nothing Then
                    If erroresAnteriores Is Nothing Then
                        cambios = True
                    ElseIf erroresAnteriores.Length <> errores.Length Then
                        cambios = True
                    Else
                        For k As Integer = 0 To erroresAnteriores.Length - 1
                            If erroresAnteriores(k) <> errores(k) Then
                                cambios = True
                                Exit For
                            End If
                        Next
                    End If
                End If

                If cambios Then
                    listBoxErrors.Items.Clear()
                    For k As Integer = 0 To errores.Length - 1
                        If errores(k) Then
                            ' Each True position k is shown using the error text for index k.
                            listBoxErrors.Items.Add(MELDAREL.Device.NEO240EN.GetLocalErrorText(k))
                        End If
                    Next
                    erroresAnteriores = errores
                End If
            ElseIf listBoxErrors.Items.Count <= 0 Then
                listBoxErrors.Items.Add("< not available >")
            End If
        ElseIf (listBoxErrors.Items.Count > 0) Or (erroresAnteriores IsNot Nothing) Then
            erroresAnteriores = Nothing
            listBoxErrors.Items.Clear()
        End If

        ' DarkGray marks "device object present but not connected"; Silver alone means a flag is
        ' inactive or no device object exists.
        If Not neo.Connected Then
            LabelStatusEMG.ForeColor = Color.DarkGray
            LabelStatusFLT.ForeColor = Color.DarkGray
            LabelStatusDIS.ForeColor = Color.DarkGray
        Else
            If neo.NeoConfig.systemStatus.EMG_Active Then
                LabelStatusEMG.ForeColor = Color.Red
            Else
                LabelStatusEMG.ForeColor = Color.Silver
            End If

            If neo.NeoConfig.systemStatus.FLT_Active Then
                LabelStatusFLT.ForeColor = Color.Orange
            Else
                LabelStatusFLT.ForeColor = Color.Silver
            End If

            If neo.NeoConfig.systemStatus.DIS_Active Then
                LabelStatusDIS.ForeColor = Color.Orange
            Else
                LabelStatusDIS.ForeColor = Color.Silver
            End If
        End If

        If neo.Connected Then
            If neo.OnDate(CType(1234, MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS)) Then
                labelConnected.Text = "Ready"
                labelConnected.ForeColor = Color.Green

                ' Set on the rising edge of Connected, so device details print once, at the first
                ' tick that reaches "Ready".
                If showDeviceInfoPending Then
                    addMessage("Connected To: ")
                    addMessage("   Model: " + neo.NeoConfig.deviceInfo.modelo)
                    addMessage("   AP Ver: " + neo.NeoConfig.deviceInfo.ap_ver)
                    addMessage("   SO Ver: " + neo.NeoConfig.deviceInfo.so_ver)
                    addMessage("   Serial: " + neo.NeoConfig.deviceInfo.serial)
                    If neo.NeoConfig.deviceInfo.mac IsNot Nothing Then
                        ' Prints the first six bytes as two-digit hex pairs.
                        addMessage("   MAC: " + neo.NeoConfig.deviceInfo.mac(0).ToString("X2") + ":" + neo.NeoConfig.deviceInfo.mac(1).ToString("X2") + ":" + neo.NeoConfig.deviceInfo.mac(2).ToString("X2") + ":" + neo.NeoConfig.deviceInfo.mac(3).ToString("X2") + ":" + neo.NeoConfig.deviceInfo.mac(4).ToString("X2") + ":" + neo.NeoConfig.deviceInfo.mac(5).ToString("X2"))
                    End If
                    addMessage("   Place: " + neo.NeoConfig.deviceInfo.place)
                    showDeviceInfoPending = False
                End If
            Else
                labelConnected.ForeColor = Color.Chocolate
                ' "Working" has 7 characters and gains one dot per tick. At 15 characters the next
                ' dot makes 16, which resets the text, so at most 8 dots appear.
                If labelConnected.Text(0) = "W" Then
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

        ' Acts only on a change of Connected. A rising edge switches the button text, queues the
        ' device info and saves the IP; a falling edge only logs.
        If neo.Connected <> conectadoAnterior Then
            conectadoAnterior = neo.Connected

            If neo.Connected Then
                btnConectar.Text = "Disconnect"
                showDeviceInfoPending = True
                TimerRefresco.Start()
            Else
                addMessage("Disconnected")
            End If

            If neo.Connected Then
                ' Saving only after a successful connection means LoadConfig restores the last
                ' address that worked.
                SaveConfig()
            End If
        End If

        ' For example, a click at t=0 allows the first refresh at the first tick after t=2 s.
        tiempo = DateTime.Now - lastControlChangued
        If neo.Connected And (tiempo.TotalSeconds > 2) Then
            RefrescaPantalla()
        End If

        ' IP and broadcast mode can be edited only while disconnected, because both are applied
        ' when the connection is created.
        textIP.Enabled = Not neo.Connected
        chkBroadcastMode.Enabled = Not neo.Connected
    End Sub

    Private Sub SetLastActionTime()
        lastControlChangued = DateTime.Now
    End Sub

#Region " File Transfer Events "
    ''' <summary>
    ''' Each file-transfer handler has its own Static flag, so a repeat of the same event while its
    ''' message box is open returns without stacking another box.
    ''' </summary>
    Private Sub FileTransferOk() Handles neo.udp_file_transfer_ok

        Static alreadyFinished As Boolean = False

        If alreadyFinished Then Exit Sub
        alreadyFinished = True
        MessageBox.Show("File transfer success", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        alreadyFinished = False

    End Sub

    Private Sub FileTransferError() Handles neo.udp_file_transfer_error

        Static alreadyFinished As Boolean = False

        If alreadyFinished Then Exit Sub
        alreadyFinished = True
        MessageBox.Show("File transfer error", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        alreadyFinished = False

    End Sub

    Private Sub FileTransferDenied() Handles neo.udp_file_transfer_denied

        Static alreadyFinished As Boolean = False

        If alreadyFinished Then Exit Sub
        alreadyFinished = True
        MessageBox.Show("File transfer denied", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        alreadyFinished = False

    End Sub

    Private Sub FileTransferAborted() Handles neo.udp_file_transfer_aborted

        Static alreadyFinished As Boolean = False

        If alreadyFinished Then Exit Sub
        alreadyFinished = True
        MessageBox.Show("File transfer aborted", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        alreadyFinished = False

    End Sub

    ''' <summary>
    ''' Uses the same per-handler guard as the transfer messages above.
    ''' </summary>
    Private Sub UnplugNeoEvent() Handles neo.unplug_to_finish_fw_update

        Static alreadyFinished As Boolean = False

        If alreadyFinished Then Exit Sub
        alreadyFinished = True
        MessageBox.Show("File sent succesfully. Please, wait 30 seconds and then disconnect and connect NEO device from power supply to complete firmware update", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        alreadyFinished = False

    End Sub

#End Region

#Region "Save/Load config file"

    Private Sub SaveConfig()
        ' Overwrites the file with the raw IP text. A relative CONFIG_FILENAME resolves against
        ' the current directory, which writeLogFile2Screen can change.
        IO.File.WriteAllText(CONFIG_FILENAME, textIP.Text)
    End Sub

    Private Sub LoadConfig()
        If IO.File.Exists(CONFIG_FILENAME) Then
            Dim config As String = IO.File.ReadAllText(CONFIG_FILENAME)
            ' Accepts 1 to 19 characters; an empty or longer file leaves textIP unchanged.
            If (config.Length > 0) And (config.Length < 20) Then
                textIP.Text = config
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Asks the device object to abort UDP file transfers.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs)
        neo.foUdpFileAbortTransfers()
    End Sub
End Class

' Keeps the main form's routing diagram and controls in step with the connected NEO device.
' RefrescaPantalla reads the device configuration through neo and positions ten connector lines
' between input and output controls. It uses conexiones as a per-line cache and Static flags that
' carry state from one call to the next. UpdateButtonsEnabled switches the feature buttons and
' groups only when the connection state changes. TimerEventos_Tick polls for a pending UDP
' password request and for a stored device event, which it reports in a dialog or the message log.
Imports System.Threading
Imports MELDAREL.Device


Partial Public Class MainFormOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Device handle read by every method here. UpdateButtonsEnabled treats Nothing as
    ''' disconnected, but RefrescaPantalla dereferences it directly, so it must be set before a
    ''' refresh.
    ''' </summary>
    Private Property neo As NEO240EN

    Private Sub RefrescaPantalla()
        ' prioInput stays 0 when no entry is checked, so input slot 0 is then used as the priority
        ' input when colouring lines.
        Dim i, j, prioInput As Byte

        ' Holds the priority state from the previous call (saved after the loop), so the first
        ' refresh after priority mode ends can be recognised.
        Static PrioInputActive As Boolean

        ' Automatico stays False for the whole redraw and is set back to True only after the loop.
        Automatico = False
        chkLiveSourceEnable.Checked = neo.NeoConfig.zm_ex.liveSourcesTest

        'Vemos si hay alguna entrada con prioridad
        For j = 0 To entradas.Count - 1
            If entradas(j).checked Then
                prioInput = j
                Exit For
            End If
        Next

        Static secundario As Boolean
        ' One line per output, ten in all. On extension units, lines at or beyond outputsCount are
        ' hidden.
        For i = 0 To 9
            If neo.NeoConfig.deviceInfo.extension And i >= neo.NeoConfig.deviceInfo.outputsCount Then
                lineas(i).Visible = False
            Else
                ' In priority mode every drawn line starts at the priority input. conexiones is
                ' reset to -1 so that normal routing rewrites each start point afterwards.
                If secundario Or (neo.NeoConfig.deviceInfo.extension And neo.NeoConfig.zm_ex.prioInActive) Then
                    lineas(i).Visible = True
                    lineas(i).StartPoint = CType(entradas(prioInputLocation).Location, Point) + margenInput
                    conexiones(i) = -1
                ElseIf PrioInputActive And neo.NeoConfig.deviceInfo.extension Then
                    lineas(i).Visible = False
                    lineas(i).StartPoint = CType(entradas(i + 8).Location, Point) + margenInput
                Else
                    ' A missing matrix, an array too short for this output, or a 0 entry all mean
                    ' the output is unrouted: the line is hidden, sent behind other controls and
                    ' its cache cleared.
                    If neo.NeoConfig.adau.matrix.salida Is Nothing Then
                        lineas(i).Visible = False
                        lineas(i).SendToBack()
                        conexiones(i) = -1
                    ElseIf neo.NeoConfig.adau.matrix.salida.Length <= i Then
                        lineas(i).Visible = False
                        lineas(i).SendToBack()
                        conexiones(i) = -1
                    ElseIf neo.NeoConfig.adau.matrix.salida(i) = 0 Then
                        lineas(i).Visible = False
                        lineas(i).SendToBack()
                        conexiones(i) = -1
                    Else

                        ' salida values are 1-based. For example, salida(i)=3 gives j=2, which
                        ' becomes 2+firstInputLocation. Values of 9 or more give j of 8 or more,
                        ' which is used as the entradas index unchanged.
                        j = neo.NeoConfig.adau.matrix.salida(i) - 1
                        If j >= 0 And j < 8 Then
                            j += firstInputLocation
                        End If

                        ' conexiones caches the input each line was last drawn from, with -1
                        ' meaning none. The start point is rewritten only when that input
                        ' changes and is within 0 to 15.
                        If conexiones(i) <> j And (j >= 0 And j <= 15) Then
                            lineas(i).StartPoint = CType(entradas(j).Location, Point) + margenInput
                            conexiones(i) = j
                        End If
                        ' Compares the shifted index j, so an output is checked and drawn in
                        ' colorOn only when it is routed from the priority input slot.
                        If j = prioInput Then
                            salidas(i).Checked = True
                            lineas(i).BorderColor = colorOn
                        Else
                            salidas(i).Checked = False
                            lineas(i).BorderColor = colorOff

                        End If
                        lineas(i).Visible = True
                        lineas(i).BringToFront()

                    End If

                End If
            End If
        Next

        ' Saved for the next call's check of the just-ended priority mode.
        PrioInputActive = neo.NeoConfig.zm_ex.prioInActive Or secundario

        Automatico = True

    End Sub

    Private Sub UpdateButtonsEnabled()
        ' Enable all other buttons if connected
        Static PreviousConnected As Boolean
        ' The ?. operator yields Nothing when neo is Nothing, and If turns that into False.
        Dim Connected = If(neo?.Connected, False)

        ' Acts only on changes. PreviousConnected starts False, so a first call while disconnected
        ' leaves the controls in their designer state.
        If Connected = PreviousConnected Then Exit Sub

        btnSupervision.Enabled = Connected
        btnOpenVumeters.Enabled = Connected
        btnMeasurements.Enabled = Connected
        btnSerialPorts.Enabled = Connected
        btnAcsi.Enabled = Connected
        btnPresets.Enabled = Connected
        btnFirmware.Enabled = Connected
        btnGPIOConfig.Enabled = Connected
        btnEvents.Enabled = Connected
        btnFlexnet.Enabled = Connected
        btnZoneManager.Enabled = Connected
        btnETXComm.Enabled = Connected
        btnSystem.Enabled = Connected
        btnUdpClientsInfo.Enabled = Connected

        GroupBoxMeas.Enabled = Connected
        GroupMatrix.Enabled = Connected

        btnFlexnet.Enabled = Connected

        PreviousConnected = Connected
    End Sub

    ' --- TIMER FUNCTIONS ---

    Private Sub TimerEventos_Tick(sender As Object, e As EventArgs) Handles TimerEventos.Tick
        ' Any runtime error jumps to L0, so run is cleared and later ticks are not blocked.
        On Error GoTo L0

        'Controlamos la ejecución de cada instancia del temporizador
        Static run As Boolean
        ' MessageBox.Show runs a modal message loop in which the timer keeps ticking, and this
        ' flag makes those nested ticks return at once.
        If run Then Exit Sub
        run = True

        ' Checked on every tick, so the password handling repeats as long as the flag stays set.
        If UdpPasswordIsNeeded Then
            ProcessUdpPassword()
        End If

        If last_event <> NEO_EVENTS.NONE Then
            ' Taken and cleared before reporting, so an event stored while a dialog is open is
            ' kept for a later tick and the same event is not shown again.
            Dim ev = last_event
            last_event = NEO_EVENTS.NONE
            Select Case ev
                Case NEO_EVENTS.TRANSFER_OK_UNPLUG_NEO
                    MessageBox.Show("File sent succesfully. Please, wait 30 seconds and then disconnect and connect NEO device from power supply to complete firmware update", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case NEO_EVENTS.TRANSFER_SUCCESS
                    MessageBox.Show("File transfer success", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case NEO_EVENTS.TRANSFER_ERROR
                    MessageBox.Show("File transfer error", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case NEO_EVENTS.TRANSFER_DENIED_BUSY
                    MessageBox.Show("File transfer denied: system busy", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case NEO_EVENTS.TRANSFER_DENIED_NOEXIST
                    MessageBox.Show("File transfer denied: file does not exist", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case NEO_EVENTS.TRANSFER_DENIED_READ_ERROR
                    MessageBox.Show("File transfer denied: read error", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case NEO_EVENTS.TRANSFER_DENIED_UNESPECIFIED
                    MessageBox.Show("File transfer denied: unknown error", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case NEO_EVENTS.TRANSFER_ABORTED
                    MessageBox.Show("File transfer aborted", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' A reset is logged through addMessage rather than shown in a dialog. Event values
                ' not listed here are dropped without notice.
                Case NEO_EVENTS.RESET_OCCURED
                    addMessage("Device reset occured")
                Case NEO_EVENTS.FIRMWARE_UPDATE_SUCCESS
                    MessageBox.Show("Firmware update received OK", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case NEO_EVENTS.FIRMWARE_UPDATE_ERROR
                    MessageBox.Show("Firmware update error occurred", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Select
        End If

L0:
        run = False
    End Sub


End Class

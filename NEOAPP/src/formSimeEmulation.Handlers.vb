' Event handlers for a form that drives one networked audio device through myNeo: the constructor
' connects and, on success, builds the GPIO label lists, the event queue and a 250 ms UI timer.
' Every handler that sends a command passes the same chain of checks (started, not inside a
' code-made grid write, connected, emergency inactive) before calling a device method. Device
' notifications are not applied directly: their handlers only enqueue EventOccurredInfo records,
' and EventProcessingTask drains the queue on timer ticks to refresh the grids and the log. The
' Automatico flag marks grid writes made by code, so the change handlers do not send them back to
' the device.
Imports MELDAREL.Device
Imports MELDAREL_Socket
Imports NEOAPP.ICPManager

Partial Public Class formSimeEmulation
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on the notification handlers below attach to
    ''' whichever object is assigned here; it is set to Nothing on a failed connect and on closing,
    ''' and every command handler checks for that.
    ''' </summary>
    Private WithEvents myNeo As NEO240EN = Nothing
    Private parentLoc As New Point(0, 0)

    ''' <summary>
    ''' Set to True only as the last step of a successful constructor, so a failed connection leaves
    ''' every guarded handler and the timer task inert.
    ''' </summary>
    Private Iniciado As Boolean = False
    ''' <summary>
    ''' True while code itself writes grid cells, so CellValueChanged and CellContentClick return at
    ''' once instead of resending the value.
    ''' </summary>
    Private Automatico As Boolean = False
    Private need2UpdateAllZones As Boolean = True
    Private need2UpdateAllSources As Boolean = True

    'textos de los labels para las direcciones y valores como se configuraron.
    Private textoIn As String = "IN"
    Private textoOut As String = "OUT"
    Private textoHigh As String = "HIGH"
    Private textoLow As String = "LOW"
    Private textoInColor As Color = Color.Blue
    Private textoOutColor As Color = Color.Black
    Private textoHighColor As Color = Color.Red
    Private textoLowColor As Color = Color.Blue

    Private Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean

    'NEO DEVICE: Talk with Sime using NEO's protocol
    Public Sub New(ip As String, loc As Point, Optional embedded As Boolean = False)
        InitializeComponent()
        ' GetHicon creates an unmanaged icon handle that Icon.FromHandle does not own; the clone
        ' keeps its own copy, so the original handle can be released with DestroyIcon straight
        ' after.
        Dim hIcon As IntPtr = My.Resources.LOGO_MELDAREL64X.GetHicon()
        Me.Icon = Drawing.Icon.FromHandle(hIcon).Clone
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hIcon)
        BrandTextHelper.BrandTextControl(Me)
        Me.parentLoc = loc
        Me.myNeo = New NEO240EN()
        ' The returned collection is read only for its "state" item, where 1 means the link is up.
        Dim res As Collection = Me.myNeo.foConnectFromSime(ip, False)
        ' In embedded mode the back button is hidden and Escape does not close the form (see
        ' form_KeyDown).
        Me.embedded_mode = embedded
        Me.btnBack.Visible = Not embedded
        ' On failure this returns before the label lists, queue and timer exist. Iniciado stays
        ' False, so every guarded handler exits early; the form stays open, unlinked.
        If res.Item("state") <> 1 Then
            Me.myNeo = Nothing
            Me.AddLog("No link with " & ip)
            Return
        End If
        ' The list positions map to pins: list index 0 is pin 1, so the label click handlers turn
        ' IndexOf(sender) + 1 into the pin number.
        Me.labelsDir = New ArrayList(New Label() {labelDir1, labelDir2, labelDir3, labelDir4, labelDir5, labelDir6, labelDir7, labelDir8, labelDir9, labelDir10, labelDir11, labelDir12, labelDir13, labelDir14, labelDir15, labelDir16})
        Me.labelsVal = New ArrayList(New Label() {labelVal1, labelVal2, labelVal3, labelVal4, labelVal5, labelVal6, labelVal7, labelVal8, labelVal9, labelVal10, labelVal11, labelVal12, labelVal13, labelVal14, labelVal15, labelVal16})
        Me.labelsRead = New ArrayList(New Label() {labelRead1, labelRead2, labelRead3, labelRead4, labelRead5, labelRead6, labelRead7, labelRead8, labelRead9, labelRead10, labelRead11, labelRead12, labelRead13, labelRead14, labelRead15, labelRead16})
        ' Notifications wait here until the timer tick on the UI thread processes them; 50 is only
        ' the starting capacity, not a limit.
        Me.qEvents = New Generic.Queue(Of EventOccurredInfo)(50)
        Me.eventProcessingTimer = New System.Windows.Forms.Timer()
        Me.eventProcessingTimer.Interval = 250
        AddHandler Me.eventProcessingTimer.Tick, AddressOf EventProcessingTask
        Me.eventProcessingTimer.Start()
        ' Index 1 becomes the default routing priority, because the route buttons send
        ' SelectedIndex as the priority value.
        ComboBoxPrio.SelectedIndex = 1
        Me.need2UpdateAllZones = True
        Me.need2UpdateAllSources = True
        ' Marked started before the tab switch, so handlers fired by that switch already see the
        ' form as ready.
        Me.Iniciado = True
        TabControl1.SelectedIndex = 1
    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.CenterToParent()
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Releases the device link when the form closes by any path (back button, Escape or the
    ''' parent), then clears the field so late events find no connection.
    ''' </summary>
    Private Sub _OnFormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Me.myNeo IsNot Nothing Then
            Me.myNeo.pClose()
            Me.myNeo = Nothing
        End If
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Windows.Forms.Keys.Escape) And Not Me.embedded_mode Then
            Me.Close()
        End If
    End Sub

    Private Sub dgZones_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgZones.CellValueChanged
        ' The same checks recur in each command handler; skipping the Automatico check would turn
        ' every code-made grid refresh into a new device command.
        If Not Iniciado Or Automatico Then Exit Sub
        If Me.myNeo Is Nothing Then Exit Sub
        If Not Me.myNeo.Connected Then Exit Sub
        If Me.myNeo.NeoConfig.systemStatus.EMG_Active = True Then Exit Sub
        If e.ColumnIndex = 1 Then
            Dim zId As UInt16
            Dim valor As SByte
            zId = CUShort(Me.dgZones.Rows(e.RowIndex).Cells(0).Value)
            valor = CSByte(Me.dgZones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
            ' Only volumes from -100 to 0 are sent; the time is recorded so EventProcessingTask
            ' holds back queued refreshes for 500 ms and does not overwrite the cell being edited.
            If valor >= -100 And valor <= 0 Then
                Me.myNeo.foSetZoneVolume(zId, valor, False)
                lastVolumeSent = DateTime.Now()

            End If
        End If
    End Sub

    Private Sub dgZones_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgZones.CellContentClick
        If Not Iniciado Or Automatico Then Exit Sub
        If Me.myNeo Is Nothing Then Exit Sub
        If Not Me.myNeo.Connected Then Exit Sub
        If Me.myNeo.NeoConfig.systemStatus.EMG_Active = True Then Exit Sub
        ' Column 2 is the mute checkbox; RowIndex >= 0 excludes clicks on the header.
        If e.ColumnIndex = 2 And e.RowIndex >= 0 Then
            Dim zId As UInt16
            Dim valor As Boolean
            zId = CUShort(Me.dgZones.Rows(e.RowIndex).Cells(0).Value)
            ' The cell still holds the value from before the click, so its negation is the new
            ' mute state; that state is sent first and then written back with Automatico raised,
            ' so the write is not echoed.
            valor = CBool(Not Me.dgZones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
            Me.myNeo.foSetZoneMute(zId, valor, False)
            Me.need2UpdateAllZones = True
            Me.Automatico = True
            Me.dgZones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = valor
            Me.Automatico = False
        End If
    End Sub

    Private Sub btnRouteSource_Click(sender As Object, e As EventArgs) Handles btnRouteNeoSource.Click, btnRouteSimeSource.Click
        If Not Iniciado Or Automatico Then Exit Sub
        If Me.myNeo Is Nothing Then Exit Sub
        If Not Me.myNeo.Connected Then Exit Sub
        If Me.myNeo.NeoConfig.systemStatus.EMG_Active = True Then Exit Sub
        ' Needs at least one selected zone row; each zone id is read from column 0 of the selected
        ' rows.
        If Not Me.dgZones.Rows.Count > 0 OrElse Not Me.dgZones.SelectedRows.Count > 0 Then Exit Sub
        Dim srcId As UInt16
        Dim isNeo As Boolean
        ' One handler serves both buttons: the sender decides whether the source id comes from
        ' numSimeId (external source) or numNeoSource (local source, isNeo = True).
        If sender.Equals(Me.btnRouteSimeSource) Then
            srcId = CType(numSimeId.Value, UInt16)
            isNeo = False
        Else
            srcId = CType(numNeoSource.Value, UInt16)
            isNeo = True
        End If
        ' In multi-route mode a single route record carries every selected zone id, with gain 0
        ' and unmuted; otherwise the same fields are passed as separate arguments together with
        ' the id array.
        If Me.chkUseMultiRoute.Checked Then
            ' New T(0) {} allocates a one-element array, since the upper bound is given, not the
            ' length.
            Dim items As NEO240EN.sNEO240EN_ROUTE_FROM_SIME_DATA() = New NEO240EN.sNEO240EN_ROUTE_FROM_SIME_DATA(0) {}
            items(0).src_isLocalSrc = isNeo
            items(0).src_id = srcId
            items(0).src_bundle = CType(numSourceBundle.Value, UInt16)
            items(0).src_channel = CType(numSourceChannel.Value, Byte)
            items(0).src_gain = 0
            items(0).src_mute = False
            items(0).src_prio = ComboBoxPrio.SelectedIndex
            items(0).permanent_source = Me.checkPermanent.Checked
            ' Sized Count - 1 as upper bound, so it holds exactly one entry per selected row.
            items(0).zonesId = New UInt16(Me.dgZones.SelectedRows.Count - 1) {}
            For i As Integer = 0 To Me.dgZones.SelectedRows.Count - 1
                items(0).zonesId(i) = CUShort(Me.dgZones.SelectedRows(i).Cells(0).Value)
            Next
            Me.myNeo.foSetZoneMultiRouteFromSime(items, False, False)
            Exit Sub
        End If
        Dim ids As UInt16() = New UInt16(Me.dgZones.SelectedRows.Count - 1) {}
        For i As Integer = 0 To Me.dgZones.SelectedRows.Count - 1
            ids(i) = CUShort(Me.dgZones.SelectedRows(i).Cells(0).Value)
        Next
        Me.myNeo.foSetZoneRouteFromSime(isNeo, srcId, CType(numSourceBundle.Value, UInt16), CType(numSourceChannel.Value, Byte), ComboBoxPrio.SelectedIndex, checkPermanent.Checked, ids, False)
        Return

    End Sub

    Private Sub btnUnroute_Click(sender As Object, e As EventArgs) Handles btnUnroute.Click
        If Not Iniciado Or Automatico Then Exit Sub
        If Me.myNeo Is Nothing Then Exit Sub
        If Not Me.myNeo.Connected Then Exit Sub
        If Me.myNeo.NeoConfig.systemStatus.EMG_Active = True Then Exit Sub
        If Not Me.dgZones.Rows.Count > 0 OrElse Not Me.dgZones.SelectedRows.Count > 0 Then Exit Sub
        Dim ids As UInt16() = New UInt16(Me.dgZones.SelectedRows.Count - 1) {}
        For i As Integer = 0 To Me.dgZones.SelectedRows.Count - 1
            ids(i) = CUShort(Me.dgZones.SelectedRows(i).Cells(0).Value)
        Next
        ' Clears the routing of every selected zone in one call.
        Me.myNeo.foClearZoneRouteFromSime(ids)

    End Sub

    Private Sub btn1dBUpDown_Click(sender As Object, e As EventArgs) Handles btn1dBUp.Click, btn1dBDown.Click
        If Not Iniciado Or Automatico Then Exit Sub
        If Me.myNeo Is Nothing Then Exit Sub
        If Not Me.myNeo.Connected Then Exit Sub
        If Me.myNeo.NeoConfig.systemStatus.EMG_Active = True Then Exit Sub
        If Not Me.dgZones.Rows.Count > 0 OrElse Not Me.dgZones.SelectedRows.Count > 0 Then Exit Sub
        Dim ids As UInt16() = New UInt16(Me.dgZones.SelectedRows.Count - 1) {}
        Dim vals As SByte() = New SByte(Me.dgZones.SelectedRows.Count - 1) {}
        Dim i As UInt16 = 0
        Dim j As SByte
        ' The step is +1 or -1 dB, chosen by which button raised the click.
        If sender.Equals(Me.btn1dBUp) Then
            j = 1
        Else
            j = -1
        End If
        ' Raised for the whole loop because each clamped value is written back into the grid; the
        ' device gets all changes in one batch call afterwards.
        Me.Automatico = True
        For Each value As Object In Me.dgZones.SelectedRows
            ids(i) = CUShort(value.Cells(0).Value)
            ' The step is added before clamping to the -100..0 range: a zone at -100 stepped down
            ' gives -101, which becomes -100; a zone at 0 stepped up gives 1, which becomes 0.
            vals(i) = CSByte(value.Cells(1).Value) + j
            If vals(i) < -100 Then
                vals(i) = -100
            End If
            If vals(i) > 0 Then
                vals(i) = 0
            End If
            value.Cells(1).Value = vals(i)
            i += 1
        Next
        Me.Automatico = False
        ' Sends the parallel ids and vals arrays in one call, then stamps the time so
        ' EventProcessingTask waits 500 ms before applying device refreshes.
        Me.myNeo.foSetZoneVolume(ids, vals, False)
        Me.lastVolumeSent = DateTime.Now()

    End Sub


    Private Sub SelectAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectAllToolStripMenuItem.Click
        If Me.Iniciado Then
            If Me.dgZones.RowCount > 0 Then Me.dgZones.SelectAll()
        End If
        Return
    End Sub

    Private Sub dgSources_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgSources.CellContentClick
        If Not Iniciado Or Automatico Then Exit Sub
        If Me.myNeo Is Nothing Then Exit Sub
        If Not Me.myNeo.Connected Then Exit Sub
        If Me.myNeo.NeoConfig.systemStatus.EMG_Active = True Then Exit Sub
        If e.ColumnIndex = Me.colSourceMute.Index And e.RowIndex >= 0 Then
            Dim sourceId As UInt16
            Dim valor As Boolean
            sourceId = CUShort(Me.dgSources.Rows(e.RowIndex).Cells(0).Value)
            valor = CBool(Not Me.dgSources.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
            ' The source id is narrowed to Byte for this call, as it is for the source volume
            ' call.
            Me.myNeo.foSetSourceMute(CType(sourceId, Byte), valor, False)
            Me.need2UpdateAllSources = True
            Me.Automatico = True
            Me.dgSources.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = valor
            Me.Automatico = False
        End If

    End Sub

    Private Sub dgSources_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgSources.CellValueChanged
        If Not Iniciado Or Automatico Then Exit Sub
        If Me.myNeo Is Nothing Then Exit Sub
        If Not Me.myNeo.Connected Then Exit Sub
        If Me.myNeo.NeoConfig.systemStatus.EMG_Active = True Then Exit Sub
        If e.ColumnIndex = Me.colSourceVol.Index Then
            Dim srcId As UInt16
            Dim valor As SByte
            srcId = CUShort(Me.dgSources.Rows(e.RowIndex).Cells(0).Value)
            ' The cell value is parsed as text; input that is not a valid SByte is not sent, but
            ' the refresh flag is still set.
            If SByte.TryParse(CStr(Me.dgSources.Rows(e.RowIndex).Cells(e.ColumnIndex).Value), valor) Then
                Me.myNeo.foSetSourceVolume((CType(srcId, Byte)), valor, False)
            End If
            Me.need2UpdateAllSources = True
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The zone action and source configuration groups are usable only while the tab at index 1
        ' is shown.
        Me.groupZoneActions.Enabled = Me.TabControl1.SelectedIndex = 1
        Me.groupSimeSourceConfig.Enabled = Me.TabControl1.SelectedIndex = 1
    End Sub

    Private Sub btnAllGpioLow_Click(sender As Object, e As EventArgs) Handles btnAllGpioLow.Click
        If Not Iniciado Or Automatico Then Exit Sub
        If Me.myNeo Is Nothing Then Exit Sub
        If Not Me.myNeo.Connected Then Exit Sub
        If Me.myNeo.NeoConfig.systemStatus.EMG_Active = True Then Exit Sub
        ' Only pins whose cached configuration says output are driven; value 0 is low, and 0 as
        ' the second argument keeps the pin an output.
        Dim cnt As Integer = Me.myNeo.NeoConfig.ioPins.gpio.Length
        For i As Integer = 1 To cnt
            If Me.myNeo.NeoConfig.ioPins.gpio(i - 1).dirOutput Then
                Me.myNeo.foSetGPIOPinConfig(CType(i, Byte), 0, 0, False)
            End If
        Next
    End Sub
    Private Sub btnAllGpioHigh_Click(sender As Object, e As EventArgs) Handles btnAllGpioHigh.Click
        If Not Iniciado Or Automatico Then Exit Sub
        If Me.myNeo Is Nothing Then Exit Sub
        If Not Me.myNeo.Connected Then Exit Sub
        If Me.myNeo.NeoConfig.systemStatus.EMG_Active = True Then Exit Sub
        Dim cnt As Integer = Me.myNeo.NeoConfig.ioPins.gpio.Length
        For i As Integer = 1 To cnt
            If Me.myNeo.NeoConfig.ioPins.gpio(i - 1).dirOutput Then
                Me.myNeo.foSetGPIOPinConfig(CType(i, Byte), 0, 1, False)
            End If
        Next
    End Sub
    Private Sub btnAllGpioInputs_Click(sender As Object, e As EventArgs) Handles btnAllGpioInputs.Click
        If Not Iniciado Or Automatico Then Exit Sub
        If Me.myNeo Is Nothing Then Exit Sub
        If Not Me.myNeo.Connected Then Exit Sub
        If Me.myNeo.NeoConfig.systemStatus.EMG_Active = True Then Exit Sub
        ' Pins 1 to 14 are reconfigured whatever their current direction: second argument 1 makes
        ' a pin an input and 0 an output, both with value 0.
        For i As Integer = 1 To 14
            Me.myNeo.foSetGPIOPinConfig(CType(i, Byte), 1, 0, False)
        Next
    End Sub
    Private Sub btnAllGpioOutputs_Click(sender As Object, e As EventArgs) Handles btnAllGpioOutputs.Click
        If Not Iniciado Or Automatico Then Exit Sub
        If Me.myNeo Is Nothing Then Exit Sub
        If Not Me.myNeo.Connected Then Exit Sub
        If Me.myNeo.NeoConfig.systemStatus.EMG_Active = True Then Exit Sub
        For i As Integer = 1 To 14
            Me.myNeo.foSetGPIOPinConfig(CType(i, Byte), 0, 0, False)
        Next
    End Sub
    ''' <summary>
    ''' Handles the direction labels of pins 1 to 14 and flips the clicked pin between IN and OUT.
    ''' </summary>
    Private Sub labelDir1_Click(sender As Object, e As EventArgs) Handles labelDir1.Click, labelDir2.Click, labelDir3.Click, labelDir4.Click, labelDir5.Click, labelDir6.Click, labelDir7.Click, labelDir8.Click, labelDir9.Click, labelDir10.Click, labelDir11.Click, labelDir12.Click, labelDir13.Click, labelDir14.Click
        If Not Iniciado Or Automatico Then Exit Sub
        If Me.myNeo Is Nothing Then Exit Sub
        If Not Me.myNeo.Connected Then Exit Sub
        If Me.myNeo.NeoConfig.systemStatus.EMG_Active = True Then Exit Sub
        Dim pinIdx As Byte = CType(Me.labelsDir.IndexOf(sender) + 1, Byte)
        ' The pin's level is read from its value label, so changing the direction keeps the shown
        ' level: a pin showing HIGH is sent with value 1.
        Dim valor As Byte = If(Me.labelsVal(pinIdx - 1).Text = Me.textoHigh, 1, 0)
        Dim dir As Byte
        ' The label shows the current direction; IN becomes OUT and sends dir 0, anything else
        ' becomes IN and sends dir 1.
        If sender.Text = Me.textoIn Then
            dir = 0
            Me.labelsDir(pinIdx - 1).Text = Me.textoOut
            Me.labelsDir(pinIdx - 1).ForeColor = Me.textoOutColor
        Else
            dir = 1
            Me.labelsDir(pinIdx - 1).Text = Me.textoIn
            Me.labelsDir(pinIdx - 1).ForeColor = Me.textoInColor
        End If
        If Me.myNeo.Connected Then
            Me.myNeo.foSetGPIOPinConfig(pinIdx, dir, valor, False)
        End If

    End Sub

    Private Sub labelVal1_Click(sender As Object, e As EventArgs) Handles labelVal1.Click, labelVal2.Click, labelVal3.Click, labelVal4.Click, labelVal5.Click, labelVal6.Click, labelVal7.Click, labelVal8.Click, labelVal9.Click, labelVal10.Click, labelVal11.Click, labelVal12.Click, labelVal13.Click, labelVal14.Click
        If Not Iniciado Or Automatico Then Exit Sub
        If Me.myNeo Is Nothing Then Exit Sub
        If Not Me.myNeo.Connected Then Exit Sub
        If Me.myNeo.NeoConfig.systemStatus.EMG_Active = True Then Exit Sub

        Dim pinIdx As Byte = CType(Me.labelsVal.IndexOf(sender) + 1, Byte)
        ' The direction is read from the direction label (IN gives 1, otherwise 0), so changing
        ' the level keeps the pin's direction.
        Dim dir As Byte = If(Me.labelsDir(pinIdx - 1).Text = Me.textoIn, 1, 0)
        Dim valor As Byte
        ' HIGH becomes LOW and sends 0; any other text becomes HIGH and sends 1. The label is
        ' updated before the command is sent.
        If sender.Text = Me.textoHigh Then
            valor = 0
            Me.labelsVal(pinIdx - 1).Text = Me.textoLow
            Me.labelsVal(pinIdx - 1).ForeColor = Me.textoLowColor
        Else
            valor = 1
            Me.labelsVal(pinIdx - 1).Text = Me.textoHigh
            Me.labelsVal(pinIdx - 1).ForeColor = Me.textoHighColor
        End If
        If Me.myNeo.Connected Then
            Me.myNeo.foSetGPIOPinConfig(pinIdx, dir, valor, False)
        End If
    End Sub

    Private Sub EventProcessingTask()
        ' Any error jumps to the label that clears the processing flag, so one failure does not
        ' stop later ticks.
        On Error GoTo ExitProcessing
        ' Static, so the flag lasts across ticks and stops a second run from starting while one is
        ' still draining.
        Static processing As Boolean = False
        Dim ev As EventOccurredInfo
        If Not Me.Iniciado OrElse processing OrElse Me.qEvents.Count <= 0 Then Exit Sub
        processing = True
        ' For 500 ms after a volume send the queue is left untouched: with a send at time t, the
        ' tick at t+250 skips and a tick at t+500 or later drains it.
        If ((DateTime.Now - Me.lastVolumeSent).TotalMilliseconds < 500) Then GoTo ExitProcessing
        ' Drains everything queued so far; several events for the same zone each call
        ' UpdateZoneInfo again.
        Do While Me.qEvents.Count > 0
            ev = Me.qEvents.Dequeue()
            Select Case ev.evCode
                Case EventTypes.EMG_CHANGED
                    Me.UpdateEmgStatus(ev.active)
                    If ev.active Then
                        Me.AddLog("EMG Status Activated")
                    Else
                        Me.AddLog("EMG Status Deactivated")
                    End If

                Case EventTypes.ZONE_CHANGED
                    Me.UpdateZoneInfo(ev.itemId)
                    Me.AddLog("Configuration changed on zone " & ev.itemId.ToString())
                Case EventTypes.SOURCE_CHANGED
                    Me.UpdateSourceInfo(ev.itemId)
                    Me.AddLog("Configuration changed on source " & ev.itemId.ToString())
            End Select

        Loop
ExitProcessing:
        processing = False
    End Sub

    ''' <summary>
    ''' Only queues the change; the display and log update later, in EventProcessingTask on a timer
    ''' tick.
    ''' </summary>
    Private Sub EmergencyStatusChanged(ByVal senderIp As String, active As Boolean) Handles myNeo.evEMGStatusChanged
        Dim current As EventOccurredInfo
        current.evCode = EventTypes.EMG_CHANGED
        current.active = active
        Me.qEvents.Enqueue(current)
        Return
    End Sub

    ''' <summary>
    ''' Queues one ZONE_CHANGED per zone id and ignores the source arrays; for zoneId {3, 5} two
    ''' events are queued, giving two zone refreshes and two log lines.
    ''' </summary>
    Private Sub ZoneRoutingChanged(ByVal senderIp As String, zoneId() As UInt16, neoSources() As Byte, zonesRoutingChangedSimeSources() As UInt16) Handles myNeo.evSimeZoneRoutingChanged
        Dim current As EventOccurredInfo
        If zoneId IsNot Nothing Then
            For Each z As UInt16 In zoneId
                current.evCode = EventTypes.ZONE_CHANGED
                current.itemId = z
                Me.qEvents.Enqueue(current)
            Next
        End If
        Return
    End Sub

    ''' <summary>
    ''' Gain changes are queued as plain ZONE_CHANGED events, so the zone row is refreshed as a
    ''' whole and the gain values are not used here.
    ''' </summary>
    Private Sub ZoneGainChanged(ByVal senderIp As String, zoneId() As UInt16, zoneGain() As SByte) Handles myNeo.evSimeZoneGainChanged
        Dim current As EventOccurredInfo
        If zoneId IsNot Nothing Then
            For Each z As UInt16 In zoneId
                current.evCode = EventTypes.ZONE_CHANGED
                current.itemId = z
                Me.qEvents.Enqueue(current)
            Next
        End If
        Return
    End Sub

End Class

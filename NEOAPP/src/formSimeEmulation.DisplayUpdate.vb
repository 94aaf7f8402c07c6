' Keeps the emulation form's status labels, zones grid, sources grid and GPIO panel in step with
' the device object myNeo. Timer1_Tick drives the refresh. While the form is not started or the
' link is down, it greys the labels and flags both grids for a full rebuild. Once the device
' reports OnDate, it rebuilds any flagged grid, refreshes the GPIO labels and writes a vumeter
' reading into every row. Grid rows are addressed by one-based zone or source id in row id-1, and
' the per-item updaters rebuild the whole grid when the device count and the row count differ.
' Source gain events are only queued in qEvents, not applied here.
Option Explicit On
Imports MELDAREL


Partial Public Class formSimeEmulation
    Inherits System.Windows.Forms.Form

    Private Enum EventTypes As Byte
        EMG_CHANGED = 0
        ZONE_CHANGED = 1
        SOURCE_CHANGED = 2
    End Enum

    ''' <summary>
    ''' One queued change record: the kind of change, an active flag and the zone or source id it
    ''' concerns.
    ''' </summary>
    Private Structure EventOccurredInfo
        Public evCode As EventTypes
        Public active As Boolean
        Public itemId As UInt16
    End Structure

#Region "neo events"

    ''' <summary>
    ''' Queues one SOURCE_CHANGED entry per id and leaves active at its default False; the gain and
    ''' mute arrays are not read, and a Nothing id array queues nothing.
    ''' </summary>
    Private Sub SourceGainChanged(senderIp As String, sourceId() As UInt16, sourceGain() As SByte, sourceMute() As Boolean) Handles myNeo.evSimeSourcesGainChanged
        If sourceId IsNot Nothing Then
            For Each id As UInt16 In sourceId
                Dim evInfo As New EventOccurredInfo
                evInfo.evCode = EventTypes.SOURCE_CHANGED
                evInfo.itemId = id
                qEvents.Enqueue(evInfo)
            Next
        End If
    End Sub
#End Region

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Any error jumps to the end of the sub, so the rest of this tick is skipped and the next
        ' tick starts over.
        On Error GoTo Fallo
        ' With no started form or no device, every indicator greys and both rebuild flags are set,
        ' so the grids are rebuilt once the device is usable again.
        If Not Iniciado Or myNeo Is Nothing Then
            LabelLINK.ForeColor = Color.DarkGray
            LabelEMG.ForeColor = Color.DarkGray
            LabelFLT.ForeColor = Color.DarkGray
            LabelDIS.ForeColor = Color.DarkGray
            LabelOnDate.ForeColor = Color.DarkGray
            need2UpdateAllZones = True
            need2UpdateAllSources = True
            Exit Sub
        End If
        ' A dropped link resets the display the same way, so stale rows are replaced rather than
        ' patched after reconnecting.
        If myNeo.Connected = False Then
            LabelLINK.ForeColor = Color.DarkGray
            LabelEMG.ForeColor = Color.DarkGray
            LabelFLT.ForeColor = Color.DarkGray
            LabelDIS.ForeColor = Color.DarkGray
            LabelOnDate.ForeColor = Color.DarkGray
            need2UpdateAllZones = True
            need2UpdateAllSources = True
            Exit Sub
        End If

        LabelLINK.ForeColor = Color.Green

        If myNeo.NeoConfig.deviceInfo.isNeoPlus Then
            labelBundle.Text = "Stream ID"
        Else
            labelBundle.Text = "Source Bundle"
        End If

        If myNeo.FailureStatusActive Then
            LabelFLT.ForeColor = Color.Gold
        Else
            LabelFLT.ForeColor = Color.DarkGray
        End If

        If myNeo.DisarmStatusActive Then
            LabelDIS.ForeColor = Color.Gold
        Else
            LabelDIS.ForeColor = Color.DarkGray
        End If

        If myNeo.OnDate() Then
            LabelOnDate.ForeColor = Color.Green
        Else
            LabelOnDate.ForeColor = Color.DarkGray
        End If

        ' A flag is cleared only after a rebuild runs while data is current; if the device is not
        ' OnDate, the flag stays set for a later tick.
        If need2UpdateAllSources And myNeo.OnDate() Then
            RebuildSourcesDatagrid()
            need2UpdateAllSources = False
        End If

        If need2UpdateAllZones And myNeo.OnDate() Then
            RebuildZonesDatagrid()
            need2UpdateAllZones = False
        End If

        Dim usZone As UInt16
        If myNeo.OnDate() Then
            UpdateGPIOInfo()
        End If
        Dim bVum As SByte
        ' Column 0 holds the id used to look up the reading, for example a row holding 3 gets
        ' foGetZoneVumeter(3, bVum) written into its vumeter column; the sources loop reuses
        ' usZone for source ids.
        If dgZones.RowCount > 0 Then
            For Each row In dgZones.Rows
                usZone = CUShort(row.cells(0).Value)
                myNeo.foGetZoneVumeter(usZone, bVum)
                row.cells(Me.colZoneVum.Index).value = bVum
            Next
        End If
        If dgSources.RowCount > 0 Then
            For Each row In dgSources.Rows
                usZone = CUShort(row.cells(0).Value)
                myNeo.foGetSourceVumeter(usZone, bVum)
                row.cells(Me.colSourceVum.Index).value = bVum
            Next
        End If
Fallo:
    End Sub

    Private Sub UpdateZonesDataGrid()
        ' Errors jump to Fallon so that Automatico is still reset to False.
        On Error GoTo Fallon
        Dim selected As Integer
        Dim i As Integer
        Dim zonesCount As UInt16
        Dim zoneVolume As SByte
        Dim zoneMute As Boolean
        Dim zoneSource As UInt16
        Dim zoneSourceBundle As UInt16
        Dim activeDisarmed As Boolean
        Dim activeFailure As Boolean
        Dim activeEmergency As Boolean
        Dim Zxinfo As String = Nothing
        Dim ZxtIp As String = Nothing

        If Not Iniciado Then Exit Sub
        If myNeo Is Nothing Then Exit Sub
        If Not myNeo.OnDate() Then Exit Sub

        Automatico = True

        myNeo.foGetZonesCount(zonesCount)

        ' Rows are recreated only when the count has changed; otherwise the existing rows are
        ' overwritten in place.
        If zonesCount <> dgZones.RowCount Then
            If dgZones.SelectedRows.Count > 0 Then
                selected = dgZones.SelectedRows(0).Index
            End If
            dgZones.Rows.Clear()
            dgZones.Rows.Add(zonesCount)
        End If

        ' Zone i fills row i-1, so for 4 zones the ids 1..4 land in rows 0..3. SetValues fills the
        ' columns in order, with -100 placed ninth, so this order must follow the grid's column
        ' order.
        For i = 1 To zonesCount
            myNeo.foGetZoneVolume(CUShort(i), zoneVolume)
            myNeo.foGetZoneMute(CUShort(i), zoneMute)
            myNeo.foGetZoneSource(CUShort(i), zoneSource, zoneSourceBundle)
            activeDisarmed = myNeo.DisarmStatusActive(CUShort(i))
            activeFailure = myNeo.FailureStatusActive(CUShort(i))
            activeEmergency = myNeo.EmergencyStatusActive(CUShort(i))
            myNeo.foGetZoneExtraInfo(CUShort(i), Zxinfo, ZxtIp)
            dgZones.Rows.Item(i - 1).SetValues(
                CUShort(i), zoneVolume, zoneMute, zoneSource, zoneSourceBundle, activeDisarmed, activeFailure, activeEmergency, -100, Zxinfo, ZxtIp)
        Next
Fallon:
        Automatico = False
    End Sub

    ''' <summary>
    ''' Red while the emergency is active, grey otherwise.
    ''' </summary>
    Private Sub UpdateEmgStatus(active As Boolean)
        If active Then
            Me.LabelEMG.ForeColor = Color.Red
        Else
            Me.LabelEMG.ForeColor = Color.DarkGray
        End If
    End Sub

    Private Sub UpdateZoneInfo(zoneId As UInt16)
        On Error GoTo Fallo
        Dim zonesCount As UInt16
        Dim zoneVolume As SByte
        Dim zoneMute As Boolean
        Dim zoneSource As UInt16
        Dim zoneSourceBundle As UInt16
        Dim activeDisarmed As Boolean
        Dim activeFailure As Boolean
        Dim activeEmergency As Boolean
        Dim Zxinfo As String = Nothing
        Dim ZxtIp As String = Nothing

        If Iniciado = False Then Exit Sub
        If myNeo.Connected = False Then Exit Sub
        Automatico = True
        myNeo.foGetZonesCount(zonesCount)

        ' On a count mismatch the whole grid is rebuilt. The rebuild calls back here for each
        ' zone, and because the rows then match the count, each call takes the single-row branch.
        If zonesCount <> dgZones.RowCount Then
            RebuildZonesDatagrid()
        ElseIf Not (zoneId < 1 Or zoneId > dgZones.RowCount) Then

            myNeo.foGetZoneVolume(zoneId, zoneVolume)
            myNeo.foGetZoneMute(zoneId, zoneMute)
            myNeo.foGetZoneSource(zoneId, zoneSource, zoneSourceBundle)
            activeDisarmed = myNeo.DisarmStatusActive(zoneId)
            activeFailure = myNeo.FailureStatusActive(zoneId)
            activeEmergency = myNeo.EmergencyStatusActive(zoneId)
            myNeo.foGetZoneExtraInfo(zoneId, Zxinfo, ZxtIp)

            dgZones.Rows.Item(zoneId - 1).SetValues(
                zoneId, zoneVolume, zoneMute, zoneSource, zoneSourceBundle, activeDisarmed, activeFailure, activeEmergency, -100, Zxinfo, ZxtIp)
        End If
Fallo:
        Automatico = False
    End Sub

    ''' <summary>
    ''' Has no error handler, so an exception from the device calls reaches the caller.
    ''' </summary>
    Private Sub UpdateSourceInfo(sourceId As UInt16)
        Dim sourcesCount As UInt16
        Dim currVolume As SByte
        Dim currMute As Boolean
        Dim Sxinfo As String = Nothing
        Dim StxtIp As String = Nothing
        ' AndAlso reads myNeo.Connected only when Iniciado is True.
        If (Iniciado AndAlso myNeo.Connected) = False Then Exit Sub

        Automatico = True

        myNeo.foGetSourcesCount(sourcesCount)
        If sourcesCount <> Me.dgSources.RowCount Then
            Me.RebuildSourcesDatagrid()
        ElseIf Not (sourceId < 1 Or sourceId > Me.dgSources.RowCount) Then

            myNeo.foGetSourceVolume(sourceId, currVolume)
            myNeo.foGetSourceMute(sourceId, currMute)

            myNeo.foGetSourceExtraInfo(sourceId, Sxinfo, StxtIp)

            ' Source ids map to rows the same way as zones, with the -100 in the fourth column.
            Me.dgSources.Rows.Item(sourceId - 1).SetValues(sourceId, currVolume, currMute, -100, Sxinfo, StxtIp)
        End If
        Automatico = False
    End Sub

    Private Sub RebuildSourcesDatagrid()
        Dim nSources As UInt16
        Dim selectedIdx As UInt16
        If (Iniciado AndAlso myNeo.Connected) = False Then Exit Sub
        myNeo.foGetSourcesCount(nSources)
        If dgSources.SelectedRows.Count > 0 Then selectedIdx = dgSources.SelectedRows(0).Index
        dgSources.Rows.Clear()
        ' DataGridViewRowCollection.Add(count) rejects a count below 1, so an empty device leaves
        ' the grid cleared with no rows added.
        If nSources > 0 Then dgSources.Rows.Add(nSources)
        ' After the clear and add, the row count equals nSources, so each UpdateSourceInfo call
        ' fills its row instead of starting another rebuild.
        For i As Integer = 1 To nSources
            UpdateSourceInfo(CUShort(i))
        Next
    End Sub

    Private Sub RebuildZonesDatagrid()
        Dim nZones As UInt16
        Dim selectedIdx As UInt16
        If (Iniciado AndAlso myNeo.Connected) = False Then Exit Sub
        myNeo.foGetZonesCount(nZones)
        If dgZones.SelectedRows.Count > 0 Then selectedIdx = dgZones.SelectedRows(0).Index
        dgZones.Rows.Clear()
        If nZones > 0 Then dgZones.Rows.Add(nZones)
        ' Same rebuild-then-fill sequence as for sources, with UpdateZoneInfo filling each row.
        For i As Integer = 1 To nZones
            UpdateZoneInfo(CUShort(i))
        Next
    End Sub

    Private Sub UpdateGPIOInfo()
        If (Iniciado AndAlso myNeo.Connected) = False Then Exit Sub
        Dim labelsText(13) As String
        Dim labelsColor(13) As Color
        Dim idx As Integer = 0
        ' Always walks 16 pins, so labelsRead, labelsDir and labelsVal need at least 16 entries.
        ' Pins past the device's gpio array show "X" and "XXX" with the value label hidden.
        For idx = 0 To 15
            If idx >= myNeo.NeoConfig.ioPins.gpio.Length Then
                labelsRead(idx).Text = "X"
                labelsRead(idx).ForeColor = Me.textoLowColor
            Else
                If myNeo.NeoConfig.ioPins.gpio(idx).currValue Then
                    labelsRead(idx).Text = "H"
                    labelsRead(idx).ForeColor = textoHighColor
                Else
                    labelsRead(idx).Text = "L"
                    labelsRead(idx).ForeColor = textoLowColor
                End If
            End If
            If idx >= myNeo.NeoConfig.ioPins.gpio.Length Then
                labelsDir(idx).Text = "XXX"
                labelsDir(idx).ForeColor = Me.textoInColor
                labelsVal(idx).Visible = False
            ElseIf myNeo.NeoConfig.ioPins.gpio(idx).dirOutput Then
                labelsDir(idx).Text = Me.textoOut
                labelsDir(idx).ForeColor = Me.textoOutColor
                labelsVal(idx).Visible = True
                If myNeo.NeoConfig.ioPins.gpio(idx).currValue Then
                    labelsVal(idx).Text = Me.textoHigh
                    labelsVal(idx).ForeColor = Me.textoHighColor
                Else
                    labelsVal(idx).Text = Me.textoLow
                    labelsVal(idx).ForeColor = Me.textoLowColor
                End If
            Else
                labelsDir(idx).Text = Me.textoIn
                labelsDir(idx).ForeColor = Me.textoInColor
                labelsVal(idx).Visible = False
            End If
        Next
    End Sub

    Private Sub AddLog(text As String)
        Dim textToLog As String = String.Empty
        ' The leading newline starts each entry on its own line. "h" gives the 12-hour hour
        ' without a leading zero and no AM/PM marker, for example "3:07:09: text".
        textToLog = vbNewLine & Date.Now.ToString("h:mm:ss") & ": " & text
        Me.textEvents.AppendText(textToLog)
    End Sub

    ''' <summary>
    ''' Double-clicking the log empties it.
    ''' </summary>
    Private Sub textEvents_DoubleClick(sender As Object, e As EventArgs) Handles textEvents.DoubleClick
        Me.textEvents.Clear()
    End Sub

    Private Sub btnUnrouteAll_Click(sender As Object, e As EventArgs) Handles btnUnrouteAll.Click
        ' The request is ignored while the form is not started, while grids are being filled by
        ' code (Automatico), without a connected device, or during an active emergency.
        If (Iniciado = False) Or (Automatico = True) Then Exit Sub
        If myNeo Is Nothing Then Exit Sub
        If myNeo.Connected = False Then Exit Sub
        If myNeo.NeoConfig.systemStatus.EMG_Active Then Exit Sub
        myNeo.foClearAllSimeRountings()
    End Sub

End Class

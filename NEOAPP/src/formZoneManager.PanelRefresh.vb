Option Explicit On

Imports MELDAREL.Device

Partial Public Class formZoneManager
    Inherits System.Windows.Forms.Form

    Protected Friend Delegate Sub evSendInfoEventHandler(ByVal text As String, ByVal Color As Color, ByVal bold As Boolean, ByVal sender As Object)

#Region "Properties"


#End Region

#Region "Panel refresh"

    ''' <summary>
    ''' Redraws every tab from the device's zone manager. Cell writes are made under Automatico, so
    ''' no handler sends them back.
    ''' </summary>
    Private Sub UpdatePanel()
        If Not Iniciado OrElse neo Is Nothing OrElse Not neo.Connected Then Exit Sub
        Dim automaticoTemp As Boolean = Automatico
        Automatico = True
        Try
            UpdateSourcesOnPanel()
            UpdateOutputsOnPanel()
            UpdateZonesOnPanel()
            UpdateGroupsOnPanel()
            ' Pending (unconfirmed) output assignations are kept until confirmed or undone.
            If Not btnConfirmAssignation.Enabled Then UpdateBuilderTab()
            UpdateCobranetOnPanel()
        Finally
            Automatico = automaticoTemp
        End Try
    End Sub

    ''' <summary>
    ''' False while the user types in a cell of the grid (the grid is then redrawn on a later tick). A
    ''' clicked checkbox cell is committed first: its click was already sent.
    ''' </summary>
    Private Function GridReadyForUpdate(ByVal dg As DataGridView) As Boolean
        If Not dg.IsCurrentCellInEditMode Then Return True
        If TypeOf dg.CurrentCell Is DataGridViewCheckBoxCell Then Return dg.EndEdit()
        need2UpdatePanel = True
        Return False
    End Function

    Private Sub SetRowCount(ByVal dg As DataGridView, ByVal count As Integer)
        If dg.Rows.Count = count Then Exit Sub
        dg.Rows.Clear()
        If count > 0 Then dg.Rows.Add(count)
    End Sub

    ''' <summary>
    ''' Public sources in dgSources, hidden ones in dgHiddenSources with their count and how many a
    ''' zone plays now.
    ''' </summary>
    Private Sub UpdateSourcesOnPanel()
        If neo Is Nothing OrElse neo.NeoConfig.zm.sources Is Nothing Then Exit Sub
        If Not GridReadyForUpdate(dgSources) Then Exit Sub

        Dim automaticoTemp As Boolean = Automatico
        Automatico = True

        Dim publicSources As New List(Of NEO240EN.sNEO240EN_ZM_SOURCE)
        Dim hiddenSources As New List(Of NEO240EN.sNEO240EN_ZM_SOURCE)
        For Each src As NEO240EN.sNEO240EN_ZM_SOURCE In neo.NeoConfig.zm.sources
            If src.hidden Then
                hiddenSources.Add(src)
            Else
                publicSources.Add(src)
            End If
        Next

        SetRowCount(dgSources, publicSources.Count)
        For i As Integer = 0 To publicSources.Count - 1
            With publicSources(i)
                dgSources.Rows(i).SetValues(.id, .gain, .gainVaEnable, .gainVA, .mute, .enhancer, .equalizer, .eventId, .name, .desc)
            End With
        Next

        Dim activeCount As Integer = 0
        SetRowCount(dgHiddenSources, hiddenSources.Count)
        For i As Integer = 0 To hiddenSources.Count - 1
            With hiddenSources(i)
                Dim bundle As UInt16 = 0
                Dim channel As Byte = 0
                If neo.NeoConfig.zm.sources_cn IsNot Nothing Then
                    For Each cn_source As NEO240EN.sT_SOURCE_CN_STATUS In neo.NeoConfig.zm.sources_cn
                        If cn_source.id = .id Then
                            bundle = cn_source.cn_bundle
                            channel = cn_source.cn_channel
                        End If
                    Next
                End If
                dgHiddenSources.Rows(i).SetValues(.id, .simeId, .gain, .mute, .permanent, GetPrioLevelText(.prioLevel), bundle, channel)
                For Each z As NEO240EN.sNEO240EN_ZM_ZONE In neo.NeoConfig.zm.zones
                    If z.effectiveSource = .id Then
                        activeCount += 1
                        Exit For
                    End If
                Next
            End With
        Next
        LabelHiddenSrcTotal.Text = "Hidden sources count = " & hiddenSources.Count.ToString
        LabelHiddenSrcActive.Text = "Active = " & activeCount.ToString

        Automatico = automaticoTemp
    End Sub

    ''' <summary>
    ''' The device keeps each output's total gain; Outp Gain is shown as total minus the gain of the
    ''' output's zone, which is what dgOutputs_CellValueChanged adds back.
    ''' </summary>
    Private Sub UpdateOutputsOnPanel()
        If neo.NeoConfig.zm.outputs Is Nothing Then Exit Sub
        If Not GridReadyForUpdate(dgOutputs) Then Exit Sub

        With neo.NeoConfig.zm
            SetRowCount(dgOutputs, .outputs.Length)
            For i As Integer = 0 To .outputs.Length - 1
                Dim o As NEO240EN.sNEO240EN_ZM_OUTPUT = .outputs(i)
                Dim source As String = String.Empty
                Dim zoneGain As Integer = 0
                Dim zoneMute As Boolean = False
                If .zones IsNot Nothing AndAlso o.zone >= 1 AndAlso o.zone <= .zones.Length Then
                    source = .zones(o.zone - 1).effectiveSource.ToString
                    zoneGain = .zones(o.zone - 1).gain
                    zoneMute = .zones(o.zone - 1).mute
                End If
                dgOutputs.Rows(i).SetValues(o.id, o.zone, source, o.gain - zoneGain, zoneGain, zoneMute, o.gain, o.mute, o.loudness, o.equalizer,
                                            o.emg, o.flt, o.isBackupCh, o.bkpChannel, o.switchedToBkp, o.errorBkpSwitch, o.name, o.desc)
            Next
            labelCountPanelOutputs.Text = "Count = " & .outputs.Length.ToString
        End With
    End Sub

    Private Sub UpdateZonesOnPanel()
        If neo.NeoConfig.zm.zones Is Nothing Then Exit Sub
        If Not GridReadyForUpdate(dgZones) Then Exit Sub

        With neo.NeoConfig.zm
            SetRowCount(dgZones, .zones.Length)
            For i As Integer = 0 To .zones.Length - 1
                With .zones(i)
                    dgZones.Rows(i).SetValues(.id, .size, .route, .gain, .mute, .gainVaEnable, .gainVA, .disarm, .micPtt, .emg, .flt,
                                              .acsiSource, .eventId, .name, .desc)
                End With
            Next
            labelCountPanelZones.Text = "Count = " & .zones.Length.ToString
        End With
    End Sub

    ''' <summary>
    ''' Network (CobraNet / AES67) sources received, and the Tx settings of this device's sources.
    ''' </summary>
    Private Sub UpdateCobranetOnPanel()
        If Not GridReadyForUpdate(dgCobranetSources) Then Exit Sub

        With neo.NeoConfig.zm
            Dim count As Integer = 0
            If .sources_cn IsNot Nothing Then count = .sources_cn.Length
            SetRowCount(dgCobranetSources, count)
            For i As Integer = 0 To count - 1
                Dim cn_source As NEO240EN.sT_SOURCE_CN_STATUS = .sources_cn(i)
                Dim preLinked As Boolean = False
                Dim name As String = String.Empty
                For Each src As NEO240EN.sNEO240EN_ZM_SOURCE In .sources
                    If src.id = cn_source.id Then
                        preLinked = src.preLinked
                        name = src.name
                    End If
                Next
                Dim details As String = String.Empty
                Dim ip As String = String.Empty
                Dim mac As String = String.Empty
                Dim port As UShort = 0
                If neo.NeoConfig.deviceInfo.isNeoPlus AndAlso neo.fbGetAesStreamInfoAdv(cn_source.cn_bundle, ip, mac, port) Then
                    details = ip & ":" & port.ToString
                End If
                dgCobranetSources.Rows(i).SetValues(cn_source.id, cn_source.cn_bundle, cn_source.cn_channel, preLinked, name, details)
            Next
            labelCnSourcesCount.Text = "Count = " & count.ToString
            ' Disabled in the designer: there is something to remove once the device has a network source.
            btnClearCobranetSource.Enabled = (count > 0)

            ' Tx: combo index 0 = disabled, 1 = enabled dynamic, 2 = enabled always; a checked
            ' source box is a source sent (not in disabledSources).
            If Not .cnBroadcast.enable Then
                comboBroadcastEnable.SelectedIndex = 0
            ElseIf .cnBroadcast.dinamic Then
                comboBroadcastEnable.SelectedIndex = 1
            Else
                comboBroadcastEnable.SelectedIndex = 2
            End If
            For i As Integer = 0 To checkBroadcastSrcList.Count - 1
                Dim sent As Boolean = True
                If .cnBroadcast.disabledSources IsNot Nothing Then
                    For Each disabled In .cnBroadcast.disabledSources
                        If disabled = i + 1 Then sent = False
                    Next
                End If
                CType(checkBroadcastSrcList(i), CheckBox).Checked = sent
            Next
            checkPrivateMode.Checked = .cnBroadcast.privateMode
            checkAudioEncrypt.Checked = .cnBroadcast.encryptAudio
            checkSapAnnounce.Checked = .cnBroadcast.sapAnnouncement
            If .cnBroadcast.bundle >= numTxCobranetBundle.Minimum AndAlso .cnBroadcast.bundle <= numTxCobranetBundle.Maximum Then
                numTxCobranetBundle.Value = .cnBroadcast.bundle
            End If
        End With
        UpdateTxIpAddress()
    End Sub

    ''' <summary>
    ''' Zones list of the builder (kept selected across redraws) and the outputs grid it assigns.
    ''' </summary>
    Private Sub UpdateBuilderTab()
        If neo Is Nothing OrElse Not neo.Connected Then Exit Sub
        If neo.NeoConfig.zm.zones Is Nothing OrElse neo.NeoConfig.zm.outputs Is Nothing Then Exit Sub

        Dim selectedZone As UInt16 = 0
        If dgZonesBuilder.SelectedRows.Count = 1 Then UInt16.TryParse(dgZonesBuilder.SelectedRows(0).Cells(0).Value, selectedZone)

        Dim automaticoTemp As Boolean = Automatico
        Automatico = True
        ' updatingTabs keeps dgZonesBuilder_SelectionChanged out while the rows are rebuilt.
        updatingTabs = True
        With neo.NeoConfig.zm
            SetRowCount(dgZonesBuilder, .zones.Length)
            For i As Integer = 0 To .zones.Length - 1
                dgZonesBuilder.Rows(i).SetValues(.zones(i).id, .zones(i).size, .zones(i).name)
            Next
            labelZonesCount.Text = "Zones count = " & .zones.Length.ToString

            ReDim currentOutputsAssignation(.outputs.Length - 1)

            dgZonesBuilder.ClearSelection()
            If selectedZone >= 1 AndAlso selectedZone <= .zones.Length Then dgZonesBuilder.Rows(selectedZone - 1).Selected = True
        End With
        updatingTabs = False
        Automatico = automaticoTemp

        dgZonesBuilder_SelectionChanged(dgZonesBuilder, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Shows in dgOutputsBuilder the outputs of a zone (0 = none) as the device has them, each with
    ''' its name and, when it has another zone or is a backup channel, which.
    ''' </summary>
    Private Sub UpdateOutputsAssignationDatagrid(ByVal zone As UInt16)
        If neo Is Nothing OrElse neo.NeoConfig.zm.outputs Is Nothing Then Exit Sub

        Dim automaticoTemp As Boolean = Automatico
        Automatico = True
        If dgOutputsBuilder.IsCurrentCellInEditMode Then dgOutputsBuilder.CancelEdit()
        With neo.NeoConfig.zm
            SetRowCount(dgOutputsBuilder, .outputs.Length)
            If currentOutputsAssignation Is Nothing OrElse currentOutputsAssignation.Length <> .outputs.Length Then
                ReDim currentOutputsAssignation(.outputs.Length - 1)
            End If
            For i As Integer = 0 To .outputs.Length - 1
                Dim o As NEO240EN.sNEO240EN_ZM_OUTPUT = .outputs(i)
                Dim assigned As Boolean = (zone <> 0) AndAlso (o.zone = zone)
                Dim info As String = o.name
                If o.isBackupCh Then
                    info &= " (backup)"
                ElseIf o.zone <> 0 AndAlso o.zone <> zone Then
                    info &= " (zone " & o.zone.ToString & ")"
                End If
                currentOutputsAssignation(i) = assigned
                dgOutputsBuilder.Rows(i).SetValues(assigned, o.id, info)
                dgOutputsBuilder.Rows(i).DefaultCellStyle.ForeColor = If(o.isBackupCh, Color.Gray, Color.Black)
            Next
            labelOutputsCount.Text = "Outputs count = " & .outputs.Length.ToString
        End With
        Automatico = automaticoTemp
    End Sub

    ''' <summary>
    ''' The common controls (Back and the VA gain buttons) go with the selected tab; the VA gain
    ''' buttons show on the tabs that hold VA gains (sources and zones).
    ''' </summary>
    Private Sub UpdatePAVolumeVisibility()
        Dim page As TabPage = TabControlMain.SelectedTab
        If page Is Nothing Then Exit Sub
        ' Added last, the panel docks first (at the bottom) and the tab's contents fill the rest.
        If PanelCommonControls.Parent IsNot page Then page.Controls.Add(PanelCommonControls)
        Dim showVa As Boolean = (page Is TabPageZones) OrElse (page Is TabPageSources)
        btnEnableAllVaVolumes.Visible = showVa
        btnDisableAllVaVolumes.Visible = showVa
        btnClonePa2Va.Visible = showVa
    End Sub

#End Region

    Private Sub UpdateTxIpAddress()
        ' Without a started screen and a connected isNeoPlus unit, the label keeps its
        ' previous text.
        If Iniciado AndAlso neo IsNot Nothing AndAlso neo.Connected AndAlso neo.NeoConfig.deviceInfo.isNeoPlus Then

            ' Shown as is when the bundle falls outside 1 to 255, so the device is only
            ' queried within that range.
            Dim Txaddr As String = "0.0.0.0"
            If (numTxCobranetBundle.Value >= 1) And (numTxCobranetBundle.Value <= 255) Then
                neo.fbGetAesStreamInfo(CInt(numTxCobranetBundle.Value), Txaddr)
            End If
            labelTxIpAddr.Text = Txaddr
        End If
    End Sub

    Private Sub btnSaveZoneManager_Click(sender As Object, e As EventArgs) Handles btnSaveZoneManager.Click
        ' Otherwise the click does nothing.
        If Iniciado AndAlso neo IsNot Nothing AndAlso neo.Connected AndAlso neo.NeoConfig.deviceInfo.isNeoPlus Then
            neo.foSaveZoneManagerValues()
        End If
    End Sub

End Class

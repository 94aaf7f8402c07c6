''' <summary>
''' Shows and edits a device's extended zone-manager state. Per output, that covers source, zone,
''' output config, status, errors, backup and priority, plus the live sources and their TX stream
''' options. A device event only sets need2UpdatePanel, and Timer1 then calls UpdatePanel.
''' UpdatePanel copies the device's config arrays into the grids with Automatico raised, so the
''' change events this fires are ignored. User edits go the other way: each handler checks Iniciado,
''' Automatico and the connection, rebuilds one row's full setting from its cells and sends it with
''' a 1-based output or source number. Iniciado stays False until the constructor ends, so nothing
''' is sent while the form is built.
''' </summary>
Public Class formZoneManagerEx
    Private WithEvents neo As MELDAREL.Device.NEO240EN
    ''' <summary>
    ''' Set True only at the end of the constructor; every handler returns early while it is False.
    ''' </summary>
    Dim Iniciado As Boolean = False
    ''' <summary>
    ''' Raised around every programmatic change to grids or controls so their change handlers don't
    ''' echo the values back to the device.
    ''' </summary>
    Dim Automatico As Boolean = False
    ''' <summary>
    ''' Starts True so the first timer tick fills the panel; cleared only when UpdatePanel runs to
    ''' completion.
    ''' </summary>
    Dim need2UpdatePanel As Boolean = True
    ''' <summary>
    ''' Row count of each grid, compared in UpdatePanel against the device's output array length to
    ''' decide whether the grids must be rebuilt.
    ''' </summary>
    Dim currOuputsCount As UShort = 0
    Dim parentLoc As Point = New Point(0, 0)

    ''' <summary>
    ''' Cache of the priority combo column's item texts, used to map a device priority level back to
    ''' a combo entry.
    ''' </summary>
    Dim liveSoucesComboValues() As String
    Dim embedded_mode As Boolean = False

    ''' <summary>
    ''' The form starts with 8 rows per grid; UpdatePanel resizes them once real data arrives. In
    ''' embedded mode the back button is hidden and the top split's second panel collapsed.
    ''' </summary>
    Public Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN, loc As Point, Optional embedded As Boolean = False)
        InitializeComponent()
        Me.Icon = System.Drawing.Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon()).Clone()
        NEOAPP.BrandTextHelper.BrandTextControl(Me)

        parentLoc = loc

        neo = neoRef
        ' Keeps setup changes below from reaching the value-changed handlers.
        Automatico = True
        BuildDataGrids(8)
        embedded_mode = embedded
        btnBack.Visible = Not embedded
        SplitContainerTop.Panel2Collapsed = embedded
        ''NeoPlus configuration
        If neo.NeoConfig.deviceInfo.isNeoPlus Then
            colBundle.HeaderText = "Stream ID"
            groupSourcesTx.Text = "Live sources AES67 TX"
            labelTxBundle.Text = "TX Stream ID"
            ' For the NeoPlus variant the bundle field carries a stream ID, so its range becomes
            ' 0..255.
            numLiveSrcTxBundle.Minimum = 0
            numLiveSrcTxBundle.Maximum = 255
            chkLiveSrcTxEncrypt.Visible = True
            chkLiveSrcTxSap.Visible = True
        End If
        Iniciado = True
        Automatico = False
    End Sub
    Private Sub formLoad(sender As Object, e As EventArgs) Handles Me.Load
        ' Opens offset from the parent's given location, e.g. parent at (100,100) places this form
        ' at (120,140).
        Location = Point.Add(parentLoc, New Size(20, 40))
        ' TabPage1 starts hidden; Timer1 re-adds it only while the device reports modelCode 6.
        TabControlMain.TabPages.Remove(TabPage1)
        BuildLiveSourcesComboValues()
        Me.BringToFront()
    End Sub
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub
    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub NeoOnDate() Handles neo.data_On_Date
        ' Only flags the panel as stale; the refresh itself runs on the next Timer1 tick.
        need2UpdatePanel = True
    End Sub
    ''' <summary>
    ''' Rows.Add(count) appends that many empty rows to each grid. Automatico is cleared on exit, so
    ''' a caller already inside a guarded update must raise it again.
    ''' </summary>
    Private Sub BuildDataGrids(outputsCount As UInt16)
        Automatico = True
        dgSourceInfo.Rows.Clear()
        dgZoneInfo.Rows.Clear()
        dgOutputConfig.Rows.Clear()
        dgOutputStatus.Rows.Clear()
        dgOutputErrors.Rows.Clear()
        dgBackupConfig.Rows.Clear()
        dgPrioConfig.Rows.Clear()
        dgLiveSources.Rows.Clear()
        dgSourceInfo.Rows.Add(outputsCount)
        dgZoneInfo.Rows.Add(outputsCount)
        dgOutputConfig.Rows.Add(outputsCount)
        dgOutputStatus.Rows.Add(outputsCount)
        dgOutputErrors.Rows.Add(outputsCount)
        dgBackupConfig.Rows.Add(outputsCount)
        dgPrioConfig.Rows.Add(outputsCount)
        dgLiveSources.Rows.Add(outputsCount)
        currOuputsCount = outputsCount
        Automatico = False
    End Sub
    Private Sub UpdatePanel()
        On Error GoTo L0
        ' Static guard that keeps the method from re-entering if a control event raised during the
        ' update leads back here.
        Static IsUp As Boolean = False
        If Not Iniciado Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub
        ' Any early exit before this point leaves need2UpdatePanel True, so the timer simply
        ' retries on the next tick.
        If Not neo.OnDate(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.ZONE_MANAGER_EX_DATA) Then Exit Sub
        If IsUp Then Exit Sub
        IsUp = True
        Automatico = True
        ' The jump skips the success path, so need2UpdatePanel stays set and the update is
        ' retried.
        If neo.NeoConfig.zm_ex.outputs Is Nothing Then GoTo L0
        If Me.currOuputsCount <> neo.NeoConfig.zm_ex.outputs.Length Then
            BuildDataGrids(neo.NeoConfig.zm_ex.outputs.Length)
            ' BuildDataGrids has just cleared Automatico, so it is raised again before the rows
            ' are written.
            Automatico = True
        End If

        For i As Int32 = 0 To neo.NeoConfig.zm_ex.outputs.Length - 1
            With neo.NeoConfig.zm_ex.outputs(i)
                ' Row i of every grid describes output i; SetValues fills columns in the order the
                ' values are listed.
                Me.dgSourceInfo.Rows(i).SetValues(.src_id, .src_gain, .src_mute, .src_cn_bundle, .src_cn_channel, .src_simeId)
                Me.dgZoneInfo.Rows(i).SetValues(.zone_id, .zone_gain, .zone_mute, .zone_disarmed)
                Me.dgOutputConfig.Rows(i).SetValues(.localId, .outputId, .gain, .mute, .loudness, .equalizer)
                Me.dgOutputStatus.Rows(i).SetValues(.localId, .emgActive, .fltActive)
                Me.dgOutputErrors.Rows(i).SetValues(.errorLineA, .errorLineB, .errorLineOpenC, .errorLineShortC, .errorZMeas, .errorAmp)
                Me.dgBackupConfig.Rows(i).SetValues(.isBackupCh, .bkpChannel, .swicthedToBkp, .errorBkpSwitch)
                Me.dgPrioConfig.Rows(i).SetValues(.prio_gain, .prio_modeMuteOverride, .prio_modeVolOverride, .prio_modeVolOffset)
                ' Live-source rows are filled only for modelCode 6 and only while the live-source
                ' array reaches index i; other rows keep their previous contents.
                If Me.neo.NeoConfig.deviceInfo.modelCode = 6 And Not (neo.NeoConfig.zm_ex.liveSources Is Nothing) AndAlso neo.NeoConfig.zm_ex.liveSources.Length > i Then
                    With neo.NeoConfig.zm_ex.liveSources(i)
                        ' The first column shows the 1-based source number, and the priority level
                        ' is turned into the matching combo text.
                        Me.dgLiveSources.Rows(i).SetValues(i + 1, Me.GetComboLiveSourcesValue(.prioLevel), .overridesSysVol, .volume, .txDisabled)
                    End With
                End If
            End With
        Next
        numPrioInVolume.Value = neo.NeoConfig.zm_ex.prioInVol

        chkLiveSrcTxPrivate.Checked = neo.NeoConfig.zm_ex.liveSourceTxPrivateMode
        numLiveSrcTxBundle.Value = neo.NeoConfig.zm_ex.liveSourceTxBundle

        If neo.NeoConfig.deviceInfo.isNeoPlus Then
            chkLiveSrcTxEncrypt.Checked = neo.NeoConfig.zm_ex.liveSourceTxAudioEncrypt
            chkLiveSrcTxSap.Checked = neo.NeoConfig.zm_ex.liveSourceTxSapAnnouncement
        End If

        ' The stream address lookup runs only for NeoPlus with a nonzero stream ID; otherwise the
        ' label is blanked.
        If Me.neo.NeoConfig.deviceInfo.isNeoPlus And Me.numLiveSrcTxBundle.Value > 0 Then
            Dim IpAddress As String = ""
            Dim MacAddress As String = ""
            Dim Bundle As UInt16 = 0
            Me.neo.fbGetAesStreamInfoAdv(numLiveSrcTxBundle.Value, IpAddress, MacAddress, Bundle)
            labelStreamIP.Text = $"(IP:{IpAddress}  MAC: {MacAddress})"

        Else
            labelStreamIP.Text = ""
        End If
        need2UpdatePanel = False
' Reached both on success and on any runtime error, so the suppression flag and the re-entry guard
' are always released.
L0:
        Automatico = False
        IsUp = False
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Iniciado AndAlso Not (neo Is Nothing) Then
            ' Adds or removes TabPage1 on every tick so the tab follows the model code reported by
            ' the device.
            If neo.NeoConfig.deviceInfo.modelCode <> 6 Then
                TabControlMain.TabPages.Remove(TabPage1)
            ElseIf Not TabControlMain.TabPages.Contains(TabPage1) Then
                TabControlMain.TabPages.Add(TabPage1)
            End If
            If need2UpdatePanel Then UpdatePanel()
        End If
    End Sub

    ''' <summary>
    ''' Keeps at most one grid of this group with a selection by clearing the others; Automatico
    ''' stops those ClearSelection calls from re-entering this handler.
    ''' </summary>
    Private Sub dg1_SelectionChanged(sender As Object, e As EventArgs) Handles dgOutputConfig.SelectionChanged,
        dgSourceInfo.SelectionChanged, dgZoneInfo.SelectionChanged, dgPrioConfig.SelectionChanged
        On Error GoTo L0
        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        Automatico = True
        If Not (sender.Equals(Me.dgOutputConfig)) Then Me.dgOutputConfig.ClearSelection()
        If Not (sender.Equals(Me.dgZoneInfo)) Then Me.dgZoneInfo.ClearSelection()
        If Not (sender.Equals(Me.dgSourceInfo)) Then Me.dgSourceInfo.ClearSelection()
        If Not (sender.Equals(Me.dgPrioConfig)) Then Me.dgPrioConfig.ClearSelection()
L0:
        Automatico = False
    End Sub
    Private Sub dg2_SelectionChanged(sender As Object, e As EventArgs) Handles dgOutputStatus.SelectionChanged,
        dgOutputErrors.SelectionChanged, dgBackupConfig.SelectionChanged, dgPrioConfig.SelectionChanged
        On Error GoTo L0
        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        Automatico = True
        If Not (sender.Equals(Me.dgOutputStatus)) Then Me.dgOutputStatus.ClearSelection()
        If Not (sender.Equals(Me.dgOutputErrors)) Then Me.dgOutputErrors.ClearSelection()
        If Not (sender.Equals(Me.dgBackupConfig)) Then Me.dgBackupConfig.ClearSelection()
L0:
        Automatico = False
    End Sub

    Private Sub numPrioInVolume_ValueChanged(sender As Object, e As EventArgs) Handles numPrioInVolume.ValueChanged
        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub
        neo.foSetPrioInVolume(CSByte(Me.numPrioInVolume.Value))
    End Sub

    ''' <summary>
    ''' CellContentClick fires before the checkbox edit is committed, so the clicked cell still
    ''' holds its old value and is inverted here. Example: clicking the offset column while override
    ''' is on gives offset True and override False, so turning offset on always turns override off.
    ''' setPrioConfig is True when any of the three modes ends up set.
    ''' </summary>
    Private Sub dgPrioConfig_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgPrioConfig.CellContentClick
        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub
        If dgPrioConfig.Rows Is Nothing OrElse dgPrioConfig.Rows.Count <= 0 Then Exit Sub
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex < 1 Or e.ColumnIndex > 3 Then Exit Sub
        With dgPrioConfig.Rows(e.RowIndex)
            ' Device outputs are numbered from 1, so grid row 0 is output 1.
            Dim index As Byte = e.RowIndex + 1
            Dim gain As SByte = CType(.Cells(0).Value, SByte)
            Dim modeMute As Boolean = False
            Dim modeVolOverride As Boolean = False
            Dim modeVolOffset As Boolean = False
            Dim setPrioConfig As Boolean = False
            Select Case e.ColumnIndex
                Case 1
                    modeMute = Not .Cells(1).Value
                Case Else
                    modeMute = CBool(.Cells(1).Value)
            End Select
            Select Case e.ColumnIndex
                Case 2
                    modeVolOverride = Not .Cells(2).Value
                Case Else
                    modeVolOverride = CBool(.Cells(2).Value)
            End Select
            Select Case e.ColumnIndex
                Case 3
                    modeVolOffset = Not .Cells(3).Value
                    If modeVolOverride And modeVolOffset Then modeVolOverride = False
                Case Else
                    modeVolOffset = CBool(.Cells(3).Value)
            End Select
            setPrioConfig = modeMute Or modeVolOverride Or modeVolOffset
            neo.foSetOutputPrioConfig(index, setPrioConfig, modeMute, modeVolOverride, modeVolOffset, gain)
        End With
    End Sub

    ''' <summary>
    ''' Handles gain edits in column 0 only; the mode flags are read as they stand and sent with it.
    ''' </summary>
    Private Sub dgPrioConfig_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgPrioConfig.CellValueChanged
        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub
        If dgPrioConfig.Rows Is Nothing OrElse dgPrioConfig.Rows.Count <= 0 Then Exit Sub
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex <> 0 Then Exit Sub
        With dgPrioConfig.Rows(e.RowIndex)
            Dim index As Byte = e.RowIndex + 1
            Dim gain As SByte
            ' Clamps the gain to -100..100 before narrowing to SByte, e.g. 150 is sent as 100 and
            ' -130 as -100.
            If .Cells(0).Value > 100 Then
                gain = 100
            ElseIf .Cells(0).Value < -100 Then
                gain = -100
            Else
                gain = CType(.Cells(0).Value, SByte)
            End If
            Dim modeMute As Boolean = CBool(.Cells(1).Value)
            Dim modeVolOverride As Boolean = CBool(.Cells(2).Value)
            Dim modeVolOffset As Boolean = CBool(.Cells(3).Value)
            Dim setPrioConfig As Boolean = modeMute Or modeVolOverride Or modeVolOffset
            neo.foSetOutputPrioConfig(index, setPrioConfig, modeMute, modeVolOverride, modeVolOffset, gain)
        End With
    End Sub
    Private Sub dgBackupConfig_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgBackupConfig.CellContentClick
        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex <> Me.colIsBackup.Index Then Exit Sub
        ' The cell still shows the pre-click value, so its inverse is the requested state:
        ' becoming a backup calls foSetOutputAsBackup, otherwise the backup channel is cleared.
        Select Case CBool(Not dgBackupConfig.Rows(e.RowIndex).Cells(Me.colIsBackup.Index).Value)
            Case True
                neo.foSetOutputAsBackup(e.RowIndex + 1)
            Case Else
                neo.foSetClearBackupChannel(e.RowIndex + 1, False)
        End Select
    End Sub

    Private Sub dgBackupConfig_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgBackupConfig.CellValueChanged
        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        If e.ColumnIndex <> Me.colBackupChannel.Index Then Exit Sub
        Dim outId As UInt16 = 0
        ' Text that is not an unsigned 16-bit number is ignored and nothing is sent.
        If Not UInt16.TryParse(dgBackupConfig.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, outId) Then Exit Sub
        neo.foSetBackupChannel(e.RowIndex + 1, outId, False)
    End Sub

    Private Sub BuildLiveSourcesComboValues()
        ' The column stays the grid's own, so it is read and not disposed.
        Dim sourcePrioComboColumn As DataGridViewComboBoxColumn = CType(Me.dgLiveSources.Columns(Me.colLiveSourcePrio.Index), DataGridViewComboBoxColumn)
        ReDim liveSoucesComboValues(0 To sourcePrioComboColumn.Items.Count - 1)
        For x As Int32 = 0 To sourcePrioComboColumn.Items.Count - 1
            liveSoucesComboValues(x) = sourcePrioComboColumn.Items(x).ToString
        Next
        ' Marks the live-source grid's current cell dirty once the cache is filled.
        Me.dgLiveSources.NotifyCurrentCellDirty(True)
    End Sub

    ''' <summary>
    ''' Builds the cache on first use, then returns the first combo text containing the level's
    ''' numeric value as text, e.g. level 2 matches the first item that contains "2". If no item
    ''' matches, it returns an empty string.
    ''' </summary>
    Private Function GetComboLiveSourcesValue(prio As MELDAREL.Device.NEO240EN.LIVE_SOURCES_PRIO_LEVELS) As String
        If liveSoucesComboValues Is Nothing Then
            BuildLiveSourcesComboValues()
        Else
            If liveSoucesComboValues.Length <= 0 Then BuildLiveSourcesComboValues()
        End If
        For Each ss As String In liveSoucesComboValues
            If ss.Contains(CByte(prio)) Then Return ss
        Next
        Return String.Empty
    End Function

    Private Sub dgLiveSources_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgLiveSources.CellValueChanged
        If Not Iniciado Or Automatico Then Exit Sub
        SendLiveSourceConfig(e.RowIndex)
    End Sub

    Private Sub dgLiveSources_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgLiveSources.CellContentClick
        If Not Iniciado Or Automatico Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = Me.colLiveSourceOverrideVol.Index Then
            ' Writing the toggled value raises CellValueChanged, which sends the row's live-source
            ' configuration.
            dgLiveSources.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not dgLiveSources.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        ElseIf e.ColumnIndex = Me.colLiveSrcTxDisabled.Index Then
            dgLiveSources.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not dgLiveSources.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            ' The TX-disabled toggle also resends the whole TX configuration, since it carries the
            ' list of disabled sources.
            SendLiveSrcTxConfiguration()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds one live source's full setting from its row and sends it as source index + 1. It
    ''' stops without sending if the priority text holds no digits or the volume is not a value in
    ''' -128..127.
    ''' </summary>
    Private Sub SendLiveSourceConfig(index As Integer)
        Dim newPrioLevel As MELDAREL.Device.NEO240EN.LIVE_SOURCES_PRIO_LEVELS
        Dim newVol As SByte
        Dim newPrio As Integer
        Dim overrideSys As MELDAREL.Device.NEO240EN.LIVE_SOURCES_MODE_FLAGS = 0

        ' A cell the device never filled reads as empty text.
        Dim cellPrio As String = Convert.ToString(Me.dgLiveSources.Rows(index).Cells(Me.colLiveSourcePrio.Index).Value)
        newPrio = GetNumberFromString(cellPrio)
        If newPrio < 0 Then Exit Sub
        newPrioLevel = CType(newPrio, MELDAREL.Device.NEO240EN.LIVE_SOURCES_PRIO_LEVELS)
        If Not SByte.TryParse(Convert.ToString(Me.dgLiveSources.Rows(index).Cells(colLiveSourceVol.Index).Value), newVol) Then Exit Sub
        If CType(dgLiveSources.Rows(index).Cells(colLiveSourceOverrideVol.Index).Value, Boolean) = True Then
            ' The only mode flag set here is OVER_SYS_VOL, added when the override checkbox is
            ' ticked; otherwise flags stay 0.
            overrideSys += MELDAREL.Device.NEO240EN.LIVE_SOURCES_MODE_FLAGS.OVER_SYS_VOL
        End If
        neo.foSetLiveSourceConfiguration(index + 1, overrideSys, newPrioLevel, newVol)
    End Sub

    ''' <summary>
    ''' Joins every digit in the text into one number, e.g. "Prio 3" gives 3 and "P1 (10)" gives
    ''' 110. Returns -1 when there are no digits or the joined digits overflow Integer.
    ''' </summary>
    Private Function GetNumberFromString(s As String) As Integer
        Dim numString As String = String.Empty
        Dim numers = "0123456789"
        Dim num As Integer = 0
        For Each c As Char In s
            If numers.IndexOf(c) >= 0 Then numString += c
        Next
        If Integer.TryParse(numString, num) Then
            Return num
        Else
            Return -1
        End If
    End Function

    Private Sub numLiveSrcTxBundle_ValueChanged(sender As Object, e As EventArgs) Handles numLiveSrcTxBundle.ValueChanged
        ' Any change to the stream ID or the TX checkboxes resends the complete TX configuration.
        If Iniciado And Not Automatico Then SendLiveSrcTxConfiguration()
    End Sub
    Private Sub chkLiveSrcTxPrivate_CheckedChanged(sender As Object, e As EventArgs) Handles chkLiveSrcTxPrivate.CheckedChanged, chkLiveSrcTxSap.CheckedChanged,
        chkLiveSrcTxEncrypt.CheckedChanged
        If Iniciado And Not Automatico Then SendLiveSrcTxConfiguration()
    End Sub

    ''' <summary>
    ''' Collects the 1-based numbers of the rows whose TX-disabled cell is True, growing the array
    ''' by one per match, e.g. rows 0 and 2 give {1, 3}. It then sends them with the stream ID and
    ''' private flag. NeoPlus also sends the encryption and SAP flags.
    ''' </summary>
    Private Sub SendLiveSrcTxConfiguration()
        If Not Iniciado Then Exit Sub
        If neo Is Nothing Then Exit Sub
        Dim LiveSources() As Byte = {}
        For Each liveSrc As DataGridViewRow In dgLiveSources.Rows
            If liveSrc.Cells(Me.colLiveSrcTxDisabled.Index).Value = True Then
                ReDim Preserve LiveSources(LiveSources.Length)
                LiveSources(LiveSources.Length - 1) = liveSrc.Index + 1
            End If
        Next

        If neo.NeoConfig.deviceInfo.isNeoPlus Then
            neo.foSetLiveSourcesTxConfigurationAdv(numLiveSrcTxBundle.Value, chkLiveSrcTxPrivate.Checked, LiveSources, chkLiveSrcTxEncrypt.Checked, chkLiveSrcTxSap.Checked)
        Else
            neo.foSetLiveSourcesTxConfiguration(numLiveSrcTxBundle.Value, chkLiveSrcTxPrivate.Checked, LiveSources)
        End If
    End Sub
End Class

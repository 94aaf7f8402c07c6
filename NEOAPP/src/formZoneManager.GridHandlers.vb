' These handlers turn user edits in the zone manager's grids, check lists and buttons into
' commands on the device object neo. Almost every handler first exits unless Iniciado is set,
' Automatico is clear, neo exists and neo.Connected is true, so nothing is sent while Automatico
' is on or the link is down. Values are read from the edited row's cells, parsed and often clamped
' before a neo.fo* call. Many handlers then set need2UpdatePanel so the panel is redrawn, which
' also replaces text that failed to parse. The zone builder keeps pending work in zonesToAdd and
' the Confirm and Undo buttons.
Imports MELDAREL.Device

Partial Public Class formZoneManager
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Routes an edit in the outputs grid by column. Column 0 holds the output id, and a row whose
    ''' id does not parse as UInt16 is ignored. The first column that matches sends its command and
    ''' exits, so one edit never sends two commands.
    ''' </summary>
    Private Sub dgOutputs_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgOutputs.CellValueChanged

        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        ' A RowIndex or ColumnIndex of -1 (a header cell) is rejected before the row is indexed.
        If dgOutputs.Rows Is Nothing OrElse (dgOutputs.Rows.Count <= 0) Then Exit Sub
        If (e.RowIndex < 0) Or (e.ColumnIndex < 0) Then Exit Sub

        Dim row As DataGridViewRow = dgOutputs.Rows(e.RowIndex)

        Dim out_id As UInt16

        If UInt16.TryParse(row.Cells(0).Value, out_id) Then

            ' Output gain column: the value sent is the output's own gain plus its zone gain, so
            ' the zone gain cell must also parse.
            If e.ColumnIndex = colOutputGain.Index Then
                Dim out_gain As Integer
                Dim zone_gain As Integer
                If Integer.TryParse(row.Cells(colOutputGain.Index).Value, out_gain) AndAlso
                    Integer.TryParse(row.Cells(colOutputZoneGain.Index).Value, zone_gain) Then

                    ' Worked example: an output at -10 in a zone at -95 gives -105, which is
                    ' stored as -100. An output at 5 in a zone at 0 gives 5, which is stored as 0.
                    out_gain += zone_gain

                    ' Clamping to -100..0 keeps the sum inside SByte range, so the CSByte
                    ' conversion below cannot overflow.
                    If out_gain > 0 Then
                        out_gain = 0
                    End If

                    If out_gain < -100 Then
                        out_gain = -100
                    End If

                    neo.foSetOutputVolume(out_id, CSByte(out_gain), False)

                End If
                ' Set even when a cell failed to parse, so the next redraw rewrites the cell the
                ' user typed in.
                need2UpdatePanel = True
                Exit Sub
            End If

            ' The total gain column is clamped to -100..0 and sent directly, with no zone gain
            ' added.
            If e.ColumnIndex = colOutputTotalGain.Index Then
                Dim out_gain As Integer

                If Integer.TryParse(row.Cells(colOutputTotalGain.Index).Value, out_gain) Then

                    If out_gain > 0 Then
                        out_gain = 0
                    End If

                    If out_gain < -100 Then
                        out_gain = -100
                    End If

                    neo.foSetOutputVolume(out_id, CSByte(out_gain), False)

                End If
                need2UpdatePanel = True
                Exit Sub
            End If

            ' Zone gain is clamped to -100..100, a wider range than the 0 ceiling used for
            ' outputs. It is only sent when the row has a zone id above 0. It goes to the zone, so
            ' every output in that zone is affected.
            If e.ColumnIndex = colOutputZoneGain.Index Then
                Dim zone_id As UInt16
                Dim zone_gain As Integer
                If UInt16.TryParse(row.Cells(colOutputZoneId.Index).Value, zone_id) Then
                    If (zone_id > 0) And Integer.TryParse(row.Cells(colOutputZoneGain.Index).Value, zone_gain) Then

                        If zone_gain > 100 Then
                            zone_gain = 100
                        End If

                        If zone_gain < -100 Then
                            zone_gain = -100
                        End If

                        neo.foSetZoneVolume(zone_id, CSByte(zone_gain), False)

                    End If
                End If
                need2UpdatePanel = True

                Exit Sub
            End If

            ' An edit to either the name or the description sends both current cell values
            ' together. need2UpdatePanel is not set here, so the typed text stays as entered.
            If e.ColumnIndex = colOutputName.Index Or e.ColumnIndex = colOutputDesc.Index Then

                neo.foSetOutputExtraInfo(out_id, row.Cells(colOutputName.Index).Value, row.Cells(colOutputDesc.Index).Value)

                Exit Sub
            End If

            ' Backup channel column: the assignment is refused, with a redraw, for outputs above
            ' 8, for rows already marked as backup, and for entries that are not a UInt16.
            If e.ColumnIndex = colOutputBkpCh.Index Then

                ' Per the message in the click handler, channels above 8 belong to an extension
                ' and are set from it.
                If out_id > 8 Then
                    need2UpdatePanel = True
                    Exit Sub
                End If

                If CBool(row.Cells(colOutputIsBkp.Index).Value) Then
                    need2UpdatePanel = True
                    Exit Sub
                End If

                Dim bkp_id As UInt16
                If UInt16.TryParse(row.Cells(colOutputBkpCh.Index).Value, bkp_id) = False Then
                    need2UpdatePanel = True
                    Exit Sub
                End If


                ' Only a valid, non-backup output up to 8 reaches this call. No redraw is
                ' requested on this path.
                neo.foSetBackupChannel(out_id, bkp_id, False)

            End If

        End If


    End Sub

    ''' <summary>
    ''' Handles clicks on the outputs grid's check columns. The cell Value has not yet been
    ''' committed here, so each toggle sends the negated old value as the requested state.
    ''' </summary>
    Private Sub dgOutputs_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgOutputs.CellContentClick

        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If dgOutputs.Rows Is Nothing OrElse (dgOutputs.Rows.Count <= 0) Then Exit Sub
        If (e.RowIndex < 0) Or (e.ColumnIndex < 0) Then Exit Sub

        Dim row As DataGridViewRow = dgOutputs.Rows(e.RowIndex)
        Dim out_id As UInt16
        Dim deleteZone As Boolean = False
        Dim confirm_remove As Boolean = False
        Dim zone_id As UInt16

        If UInt16.TryParse(row.Cells(0).Value, out_id) Then

            If e.ColumnIndex = colOutputMute.Index Then
                ' Example: a Mute cell showing True when clicked sends False, which unmutes the
                ' output.
                neo.foSetOutputMute(out_id, CBool(Not row.Cells(colOutputMute.Index).Value), False)

                need2UpdatePanel = True
                Exit Sub
            End If

            If e.ColumnIndex = colOutputLoudness.Index Then
                neo.foSetOutputLoudness(out_id, CBool(Not row.Cells(colOutputLoudness.Index).Value), False)
                need2UpdatePanel = True
                Exit Sub
            End If

            If e.ColumnIndex = colOutputEq.Index Then
                neo.foSetOutputEqualizer(out_id, CBool(Not row.Cells(colOutputEq.Index).Value), False)
                need2UpdatePanel = True
                Exit Sub
            End If

            ' The IsBkp column either turns an output into a backup channel or clears that role,
            ' depending on its value before the click.
            If e.ColumnIndex = colOutputIsBkp.Index Then


                ' Outputs above 8 are refused with an information box, and the panel is flagged so
                ' the checkbox is redrawn.
                If (out_id > 8) Then
                    need2UpdatePanel = True
                    MessageBox.Show(BrandTextHelper.BrandText("This channel belong to a NEO Extension and must be set as backup from it."), BrandTextHelper.BrandText("Info"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If


                ' Unchecked before the click means the user is turning backup on. The output may
                ' first have to leave its zone.
                If CBool(Not row.Cells(colOutputIsBkp.Index).Value) Then
                    ' The outputs array is zero-based while ids start at 1, so output 3 is read
                    ' from outputs(2). The zones array is indexed the same way.
                    zone_id = neo.NeoConfig.zm.outputs(out_id - 1).zone

                    If zone_id <> 0 Then
                        ' The zone is also deleted when this output is its last member: a zone of
                        ' size 1 makes deleteZone True, and the warning then says so.
                        deleteZone = (neo.NeoConfig.zm.zones(zone_id - 1).size <= 1)

                        Dim msg As String = "Output " & out_id.ToString & " belongs to zone " & zone_id.ToString & "."

                        msg &= vbCrLf & vbCrLf & "If you continue channel will be removed from that zone "
                        If deleteZone Then
                            msg &= vbCrLf & "and zone " & zone_id.ToString & " will be removed from system."
                        Else
                            msg &= "."
                        End If
                        msg &= vbCrLf & vbCrLf & "Continue anyway?"

                        ' Only OK counts as consent. Cancel or closing the box leaves
                        ' confirm_remove False, and nothing is sent.
                        confirm_remove = (MessageBox.Show(msg, "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.OK)
                    Else
                        ' An output that belongs to no zone (zone 0) becomes a backup without
                        ' asking.
                        confirm_remove = True
                    End If

                    If confirm_remove Then
                        neo.foSetOutputAsBackup(out_id)
                    End If
                Else
                    ' Checked before the click, so the click clears the output's backup role.
                    neo.foSetClearBackupChannel(out_id, False)
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Zone grid edits: column 0 holds the zone id, which is passed to the device calls as read
    ''' from the cell.
    ''' </summary>
    Private Sub dgZones_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgZones.CellValueChanged

        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If dgZones.Rows Is Nothing OrElse (dgZones.Rows.Count <= 0) Then Exit Sub
        If (e.RowIndex < 0) Or (e.ColumnIndex < 0) Then Exit Sub

        Dim row As DataGridViewRow = dgZones.Rows(e.RowIndex)

        ' The source column sends a route for the zone. Negative source numbers are ignored, and
        ' the panel is redrawn in either case.
        If e.ColumnIndex = colZoneSource.Index Then
            Dim src_id As Int16
            If Int16.TryParse(row.Cells(colZoneSource.Index).Value, src_id) Then
                If src_id >= 0 Then
                    neo.foSetZoneRoute(row.Cells(0).Value, CByte(src_id), False)
                End If
            End If
            need2UpdatePanel = True
            Exit Sub
        End If

        If e.ColumnIndex = colZoneGain.Index Then
            Dim gain As SByte
            ' SByte.TryParse limits the entry to -128..127. Unlike output gains, no further clamp
            ' is applied before foSetZoneVolume.
            If SByte.TryParse(row.Cells(colZoneGain.Index).Value, gain) Then
                neo.foSetZoneVolume(row.Cells(0).Value, gain, False)
            End If
            need2UpdatePanel = True
            Exit Sub
        End If

        If e.ColumnIndex = colZoneGainVA.Index Then
            Dim gain As SByte
            ' Editing the VA gain value always passes True as the enable argument, alongside the
            ' new gain.
            If SByte.TryParse(row.Cells(colZoneGainVA.Index).Value, gain) Then
                neo.foSetZoneVolumeVA(row.Cells(0).Value, True, gain, False)
            End If
            need2UpdatePanel = True
            Exit Sub
        End If

        ' As for outputs, a change to either the name or the description resends both fields, and
        ' no redraw is requested.
        If e.ColumnIndex = colZoneName.Index Or e.ColumnIndex = colZoneDesc.Index Then
            neo.foSetZoneExtraInfo(row.Cells(0).Value, row.Cells(colZoneName.Index).Value, row.Cells(colZoneDesc.Index).Value)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Check columns in the zones grid: mute, disarm and VA enable each send the negation of the
    ''' value the cell held before the click.
    ''' </summary>
    Private Sub dgZones_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgZones.CellContentClick

        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If dgZones.Rows Is Nothing OrElse (dgZones.Rows.Count <= 0) Then Exit Sub
        If (e.RowIndex < 0) Or (e.ColumnIndex < 0) Then Exit Sub

        Dim row As DataGridViewRow = dgZones.Rows(e.RowIndex)

        If e.ColumnIndex = colZoneMute.Index Then
            neo.foSetZoneMute(row.Cells(0).Value, CBool(Not row.Cells(colZoneMute.Index).Value), False)
            need2UpdatePanel = True

            Exit Sub
        End If

        If e.ColumnIndex = colZoneDisarm.Index Then
            neo.foSetZoneDisarm(row.Cells(0).Value, CBool(Not row.Cells(colZoneDisarm.Index).Value), False)
            need2UpdatePanel = True

            Exit Sub
        End If

        If e.ColumnIndex = colZoneGainVaEn.Index Then
            ' The VA enable toggle also resends the row's current VA gain, so the gain shown in
            ' that cell is what the device gets.
            neo.foSetZoneVolumeVA(row.Cells(0).Value, Not row.Cells(colZoneGainVaEn.Index).Value, row.Cells(colZoneGainVA.Index).Value, False)
            need2UpdatePanel = True

            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Source grid edits follow the zones pattern: column 0 is the source id, and gains arrive as
    ''' SByte.
    ''' </summary>
    Private Sub dgSources_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgSources.CellValueChanged

        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If dgSources.Rows Is Nothing OrElse (dgSources.Rows.Count <= 0) Then Exit Sub
        If (e.RowIndex < 0) Or (e.ColumnIndex < 0) Then Exit Sub

        Dim row As DataGridViewRow = dgSources.Rows(e.RowIndex)

        If e.ColumnIndex = colSourceGain.Index Then
            Dim gain As SByte
            ' As for zones, an entry outside -128..127 is dropped and the panel refreshed.
            If SByte.TryParse(row.Cells(colSourceGain.Index).Value, gain) Then
                neo.foSetSourceVolume(row.Cells(0).Value, gain, False)
            End If
            need2UpdatePanel = True
            Exit Sub
        End If

        If e.ColumnIndex = colSourceGainVA.Index Then
            Dim gain As SByte
            ' As with zones, setting a source's VA gain also passes True for the enable argument.
            If SByte.TryParse(row.Cells(colSourceGainVA.Index).Value, gain) Then
                neo.foSetSourceVolumeVA(row.Cells(0).Value, True, gain, False)
            End If
            need2UpdatePanel = True
            Exit Sub
        End If

        ' Name and description go out as a pair whenever either one changes.
        If e.ColumnIndex = colSourceName.Index Or e.ColumnIndex = colSourceDesc.Index Then
            neo.foSetSourceExtraInfo(row.Cells(0).Value, row.Cells(colSourceName.Index).Value, row.Cells(colSourceDesc.Index).Value)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' As in the outputs grid, a checkbox cell still holds its pre-click value here, so Not of it is
    ''' the state the user asked for.
    ''' </summary>
    Private Sub dgSources_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgSources.CellContentClick

        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If dgSources.Rows Is Nothing OrElse (dgSources.Rows.Count <= 0) Then Exit Sub
        If (e.RowIndex < 0) Or (e.ColumnIndex < 0) Then Exit Sub

        Dim row As DataGridViewRow = dgSources.Rows(e.RowIndex)

        If e.ColumnIndex = colSourceMute.Index Then
            neo.foSetSourceMute(row.Cells(0).Value, CBool(Not row.Cells(colSourceMute.Index).Value), False)
            need2UpdatePanel = True
            Exit Sub
        End If

        If e.ColumnIndex = colSourceEnhancer.Index Then
            neo.foSetSourceEnhancer(row.Cells(0).Value, CBool(Not row.Cells(colSourceEnhancer.Index).Value), False)
            need2UpdatePanel = True
            Exit Sub
        End If

        If e.ColumnIndex = colSourceEqualizer.Index Then
            neo.foSetSourceEqualizer(row.Cells(0).Value, CBool(Not row.Cells(colSourceEqualizer.Index).Value), False)
            need2UpdatePanel = True
            Exit Sub
        End If

        ' Toggling VA enable resends the gain currently in the VA gain cell together with the new
        ' enable state.
        If e.ColumnIndex = colSourceGainVaEn.Index Then
            neo.foSetSourceVolumeVA(row.Cells(0).Value, CBool(Not row.Cells(colSourceGainVaEn.Index).Value), row.Cells(colSourceGainVA.Index).Value, False)
            need2UpdatePanel = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Any edited column resends the whole stream row: local id, bundle, channel and pre-link. Cell
    ''' values are passed to foEditAESAudioSource as read, without parsing.
    ''' </summary>
    Private Sub dgCobranetSources_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgCobranetSources.CellValueChanged

        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If e.RowIndex < 0 Then Exit Sub

        ' Comparing Rows.Count with e.RowIndex keeps the Rows(e.RowIndex) lookups below in range.
        If dgCobranetSources.Rows Is Nothing OrElse (dgCobranetSources.Rows.Count <= e.RowIndex) Then Exit Sub
        If dgCobranetSources.SelectedRows Is Nothing Then Exit Sub

        ' On a device whose deviceInfo reports isNeoPlus, the bundle must be between 1 and 255. A
        ' value outside that range is not sent, and the redraw puts back the previous value.
        If neo.NeoConfig.deviceInfo.isNeoPlus Then
            If dgCobranetSources.Rows(e.RowIndex).Cells(colBundle.Index).Value < 1 Or
                dgCobranetSources.Rows(e.RowIndex).Cells(colBundle.Index).Value > 255 Then
                need2UpdatePanel = True
                Exit Sub
            End If
        End If

        neo.foEditAESAudioSource(dgCobranetSources.Rows(e.RowIndex).Cells(colLocalId.Index).Value,
                                 dgCobranetSources.Rows(e.RowIndex).Cells(colBundle.Index).Value,
                                 dgCobranetSources.Rows(e.RowIndex).Cells(colChannel.Index).Value,
                                 dgCobranetSources.Rows(e.RowIndex).Cells(colPreLink.Index).Value,
                                 False)

    End Sub

    ''' <summary>
    ''' Only the pre-link checkbox is handled here, detected through CurrentCell rather than
    ''' e.ColumnIndex. The new state is read from EditedFormattedValue, because Value still holds
    ''' the uncommitted old state.
    ''' </summary>
    Private Sub dgCobranetSources_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgCobranetSources.CellContentClick


        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If dgCobranetSources.CurrentCell Is Nothing Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub

        If dgCobranetSources.CurrentCell.ColumnIndex = colPreLink.Index Then

            Dim aes_stream_id As UInt16 = dgCobranetSources.Rows(e.RowIndex).Cells(colLocalId.Index).Value
            Dim aes_stream_bundle As UInt16

            ' The bundle is read from CurrentRow. If it does not parse, the bundle is taken from
            ' the sources_cn entry with the same id, where a later match overwrites an earlier
            ' one. It stays 0 when there is no match or the list is empty.
            If UInt16.TryParse(dgCobranetSources.CurrentRow.Cells(colBundle.Index).Value, aes_stream_bundle) = False Then

                aes_stream_bundle = 0

                If Not neo.NeoConfig.zm.sources_cn Is Nothing Then
                    If neo.NeoConfig.zm.sources_cn.Length > 0 Then
                        For Each cn_source As NEO240EN.sT_SOURCE_CN_STATUS In neo.NeoConfig.zm.sources_cn
                            If cn_source.id = aes_stream_id Then
                                aes_stream_bundle = cn_source.cn_bundle
                            End If
                        Next
                    End If
                End If
            End If

            neo.foEditAESAudioSource(aes_stream_id,
                                     aes_stream_bundle,
                                     dgCobranetSources.Rows(e.RowIndex).Cells(colChannel.Index).Value,
                                     CBool(dgCobranetSources.Rows(e.RowIndex).Cells(colPreLink.Index).EditedFormattedValue),
                                     False)

        End If

    End Sub

    Private Sub dgHiddenSources_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgHiddenSources.CellContentClick

        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If dgHiddenSources.Rows Is Nothing OrElse (dgHiddenSources.Rows.Count <= 0) Then Exit Sub
        If (e.RowIndex < 0) Or (e.ColumnIndex < 0) Then Exit Sub


        ' Column 3 is read as a Boolean, and a click on that column inverts the value as it was
        ' before the click.
        Dim src_src As Boolean = CBool(dgHiddenSources.Rows(e.RowIndex).Cells(3).Value)

        If e.ColumnIndex = 3 Then
            src_src = Not src_src
        End If

    End Sub

    ''' <summary>
    ''' Hidden source edits are only validated here. Cells 4, 1, 5 and 2 give the source, zone,
    ''' output and priority.
    ''' </summary>
    Private Sub dgHiddenSources_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgHiddenSources.CellValueChanged

        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If dgHiddenSources.Rows Is Nothing OrElse (dgHiddenSources.Rows.Count <= 0) Then Exit Sub
        If (e.RowIndex < 0) Or (e.ColumnIndex < 0) Then Exit Sub

        Dim row As DataGridViewRow = dgHiddenSources.Rows(e.RowIndex)

        Dim src_id As UInt16 = row.Cells(4).Value
        Dim zone_id As UInt16 = row.Cells(1).Value
        Dim output_id As Byte = row.Cells(5).Value
        Dim priority_level As SByte = row.Cells(2).Value

        ' A zero source, zone or output, or an output above 8, reloads the sources panel and logs
        ' "Invalid value". `Or` evaluates all four tests.
        If (src_id = 0) Or (zone_id = 0) Or (output_id = 0) Or (output_id > 8) Then
            UpdateSourcesOnPanel()
            AddMessage("Invalid value", Nothing)
        End If


    End Sub

    Private Sub TabPageZoneBuilder_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageZoneBuilder.Enter
        ' The builder tab is rebuilt every time it is entered, so it reflects the current zones
        ' and outputs.
        UpdateBuilderTab()
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state changes. e.CurrentValue is therefore the old state,
    ''' and checked being True means the user is unchecking the channel.
    ''' </summary>
    Private Sub checkListChannels_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)

        Dim sel_title As String
        Dim zone_num As UInt16

        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If neo.NeoConfig.zm.zones Is Nothing OrElse neo.NeoConfig.zm.outputs Is Nothing Then
            Exit Sub
        End If

        Dim channel_number As UInt16

        ' sender is used late bound. Only items whose text contains "Output " are handled, and the
        ' rest of the text is the channel number.
        If sender.SelectedItem Is Nothing Then
            Exit Sub
        End If

        sel_title = sender.SelectedItem.ToString

        If Not sel_title.Contains("Output ") Then
            Exit Sub
        End If


        sel_title = sel_title.Replace("Output ", "")

        ' Example: "Output 12" becomes "12" and then 12. Text that is not a number makes
        ' Convert.ToUInt16 throw.
        channel_number = Convert.ToUInt16(sel_title)

        Dim checked As Boolean = e.CurrentValue = CheckState.Checked

        ' The zone comes from the builder grid only when exactly one row is selected. Otherwise
        ' zone_num stays 0, and the range check below exits.
        If dgZonesBuilder.SelectedRows IsNot Nothing AndAlso dgZonesBuilder.SelectedRows.Count = 1 Then
            UInt16.TryParse(dgZonesBuilder.SelectedRows(0).Cells(0).Value, zone_num)
        End If

        If channel_number < 1 Or channel_number > neo.NeoConfig.zm.outputs.Length Then Exit Sub
        If zone_num < 1 Or zone_num > neo.NeoConfig.zm.zones.Length Then Exit Sub

        ' Previously checked means removing the channel from its zone. Previously unchecked means
        ' adding it to the selected zone.
        If checked Then
            neo.foSetRemoveChFromZone(channel_number)
        Else
            neo.foSetAddChToZone(zone_num, channel_number)
        End If

        need2UpdatePanel = True

    End Sub

    ''' <summary>
    ''' Sends nothing directly. It only counts one more pending zone in zonesToAdd and restarts
    ''' zonesToAddTimeout.
    ''' </summary>
    Private Sub btnAddZone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddZone.Click

        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub


        Dim zones_count As UInt16
        Dim outputs_count As UInt16

        If neo.NeoConfig.zm.zones Is Nothing Then
            zones_count = 0
        Else
            zones_count = neo.NeoConfig.zm.zones.Length
        End If

        If neo.NeoConfig.zm.outputs Is Nothing Then
            outputs_count = 0
        Else
            outputs_count = neo.NeoConfig.zm.outputs.Length
        End If

        ' Existing plus pending zones must stay below 1024 and below the output count. With 5
        ' zones and 8 outputs, three clicks raise zonesToAdd to 3, and a fourth click is refused.
        If zones_count + zonesToAdd >= 1024 Then Exit Sub
        If zones_count + zonesToAdd >= outputs_count Then Exit Sub

        zonesToAdd += 1
        ' The timeout is measured in Timer1 ticks. For example, an Interval of 250 ms gives 750 /
        ' 250 = 3 ticks.
        zonesToAddTimeout = 750 / Timer1.Interval
    End Sub

    ''' <summary>
    ''' Deletes every zone selected in the builder grid after a confirmation listing them. At least
    ''' one zone must always be left.
    ''' </summary>
    Private Sub btnRemoveZone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveZones.Click

        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub


        If neo.NeoConfig.zm.zones Is Nothing Then Exit Sub
        If dgZonesBuilder.RowCount <= 0 Then Exit Sub


        If dgZonesBuilder.Rows Is Nothing Then Exit Sub
        If dgZonesBuilder.SelectedRows Is Nothing Then Exit Sub

        ' One slot per selected row. A row whose id does not parse leaves 0 in its slot.
        Dim zones(dgZonesBuilder.SelectedRows.Count - 1) As UInt16
        Dim i As UInt16

        i = 0
        For Each r As Object In dgZonesBuilder.SelectedRows

            UInt16.TryParse(r.Cells(0).Value, zones(i))

            i += 1
        Next

        ' Selecting as many zones as exist is refused, so a deletion can never empty the zone
        ' list.
        If zones.Length >= neo.NeoConfig.zm.zones.Length Then
            MessageBox.Show("Cant't remove all zones", "Action forbidden", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim confirmMsg As String
        confirmMsg = "Zones "
        For i = 0 To zones.Length - 1
            ' The array is sorted before its first element is read, so both the message and the
            ' array passed to foSetDeleteZone are in ascending order, e.g. "Zones 2, 4, 7".
            Array.Sort(zones)
            confirmMsg += zones(i).ToString
            If i < zones.Length - 1 Then
                confirmMsg += ", "
            End If
        Next
        confirmMsg += " will be removed. Confirm?"

        If MessageBox.Show(confirmMsg, "Zone remove", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then
            neo.foSetDeleteZone(zones)
        End If

    End Sub

    ''' <summary>
    ''' Row i of dgOutputsBuilder stands for output i + 1, and its column 0 is the assign checkbox.
    ''' Checked outputs are split into backup and ordinary channels, and the composition is sent
    ''' only when no backup channel is checked.
    ''' </summary>
    Private Sub btnConfirmAssignation_Click(sender As Object, e As EventArgs) Handles btnConfirmAssignation.Click

        If Not Iniciado Then Exit Sub

        Dim zone_number As UInt16

        If dgZonesBuilder.SelectedRows.Count <> 1 Then Exit Sub

        If UInt16.TryParse(dgZonesBuilder.SelectedRows(0).Cells(0).Value, zone_number) = False Then Exit Sub

        Dim out_channels() As UInt16 = {}
        Dim bkp_channels() As UInt16 = {}

        For i = 0 To dgOutputsBuilder.Rows.Count - 1
            If CBool(dgOutputsBuilder.Rows(i).Cells(0).Value) = True Then

                ' Rows beyond the device's outputs array end the scan, so only real outputs are
                ' collected.
                If neo.NeoConfig.zm.outputs.Length <= i Then
                    Exit For
                End If

                If neo.NeoConfig.zm.outputs(i).isBackupCh Then
                    ' ReDim Preserve grows the array by one slot, and the new last slot receives
                    ' the 1-based output number.
                    ReDim Preserve bkp_channels(bkp_channels.Length)
                    bkp_channels(bkp_channels.Length - 1) = i + 1
                Else
                    ReDim Preserve out_channels(out_channels.Length)
                    out_channels(out_channels.Length - 1) = i + 1
                End If

            End If
        Next

        ' Any checked backup channel blocks the whole assignment. The user is told which ones, and
        ' nothing is sent.
        If bkp_channels.Length > 0 Then

            Dim bkpChMsg As String

            If bkp_channels.Length = 1 Then
                bkpChMsg = "Output " & bkp_channels(0).ToString & " is a backup channel" & vbCrLf &
                        " and cannot be assigned to any zone."
            Else
                bkpChMsg = "Outputs "
                For i = 0 To bkp_channels.Length - 1
                    bkpChMsg += bkp_channels(i).ToString
                    ' Separators: for {2, 5, 7}, a comma follows 2, " and " follows 5, and nothing
                    ' follows 7, giving "Outputs 2, 5 and 7".
                    If i < bkp_channels.Length - 2 Then
                        bkpChMsg += ", "
                    ElseIf i < bkp_channels.Length - 1 Then
                        bkpChMsg += " and "
                    End If
                Next
                bkpChMsg += " are backup channels " & vbCrLf &
                        " and cannot be assigned to any zone."
            End If

            MessageBox.Show(bkpChMsg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The checked non-backup outputs become the zone's full composition. An empty array is
        ' passed as is when none are checked.
        neo.foSetZoneComposition(zone_number, out_channels)
        ' Nothing left to confirm: the builder shows the device's assignation again on the next refresh.
        btnConfirmAssignation.Enabled = False
        btnUndoChanges.Enabled = False

        dgOutputsBuilder.ClearSelection()

    End Sub

    ''' <summary>
    ''' Discards unconfirmed builder edits by reloading the assignation grid for the selected zone.
    ''' The buttons are disabled first, whatever happens next.
    ''' </summary>
    Private Sub btnUndoChanges_Click(sender As Object, e As EventArgs) Handles btnUndoChanges.Click
        Dim zone_number As UInt16

        btnConfirmAssignation.Enabled = False
        btnUndoChanges.Enabled = False

        If dgZonesBuilder.SelectedRows IsNot Nothing AndAlso UInt16.TryParse(dgZonesBuilder.SelectedRows(0).Cells(0).Value, zone_number) Then
            UpdateOutputsAssignationDatagrid(zone_number)
        End If

    End Sub

    ''' <summary>
    ''' Asks for OK before resetting the zone manager's configuration. Any other answer leaves it
    ''' untouched.
    ''' </summary>
    Private Sub btnFactoryReset_Click(sender As Object, e As EventArgs) Handles btnFactoryReset.Click
        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If MessageBox.Show("You are about to restore all factory configurations on Zone Manager. Confirm?", "Zone Manager Factory Reset", MessageBoxButtons.OKCancel) <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        neo.foSetZoneManagerFactoryReset()
    End Sub

    Private Sub btnClearCobranetSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearCobranetSource.Click
        ' With On Error Resume Next, a failing statement is skipped. For example, a local id that
        ' CByte cannot convert means no removal is sent.
        On Error Resume Next

        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If dgCobranetSources.Rows Is Nothing OrElse (dgCobranetSources.Rows.Count <= 0) Then Exit Sub
        If dgCobranetSources.SelectedRows Is Nothing OrElse (dgCobranetSources.SelectedRows.Count <= 0) Then Exit Sub

        ' Only the first selected stream row is removed.
        neo.foRemoveCobranetSource(CByte(dgCobranetSources.SelectedRows(0).Cells(colLocalId.Index).Value), False)
    End Sub


    ''' <summary>
    ''' The modal dialog collects a stream. A positive selected_streamId adds that stream directly.
    ''' Otherwise an IP and port are registered as a custom stream and the result drives what
    ''' happens next.
    ''' </summary>
    Private Sub btnAddCobranetSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCobranetSource.Click

        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        Dim aes_stream_id As UInt16 = 0
        Dim ext_free_ch As UInt16 = 0

        ' The second argument is the negation of deviceInfo.isNeoPlus.
        Dim add_source As New formAddAesStream(neo, Not neo.NeoConfig.deviceInfo.isNeoPlus, _
                                               Location)

        add_source.ShowDialog()

        If add_source.result_ok = True Then

            If add_source.selected_streamId > 0 Then
                'is simple aes67 stream
                neo.foAddAESAudioSource(add_source.selected_streamId, _
                                        add_source.selected_channel, _
                                        False, _
                                        add_source.selected_name, add_source.selected_desc)
            Else
                'is custom aes stream
                neo.foAddAESCustomStream(add_source.selected_streamIp, _
                                        add_source.selected_port, aes_stream_id, ext_free_ch)

                ' aes_stream_id and ext_free_ch start at 0 and are read only after
                ' foAddAESCustomStream. A nonzero stream id adds the source on it. Otherwise a
                ' nonzero ext_free_ch shows the error message, and when both are 0 nothing is
                ' shown.
                If aes_stream_id > 0 Then
                    neo.foAddAESAudioSource(aes_stream_id, _
                                           add_source.selected_channel, _
                                           False, _
                                           add_source.selected_name, add_source.selected_desc)
                Else
                    If ext_free_ch <> 0 Then
                        MessageBox.Show(BrandTextHelper.BrandText("This IP Address is for an MELDAREL Stream. It cannot be used for custom streams."), BrandTextHelper.BrandText("IP Address is not valid"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If

            End If

        End If

        add_source = Nothing

    End Sub

    ''' <summary>
    ''' Any change to these controls resends the full transmit configuration in one call rather than
    ''' just the changed setting.
    ''' </summary>
    Private Sub txSourcesOverCobranet_ConfigChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles comboBroadcastEnable.SelectedIndexChanged, _
        checkBroadcastSrc1.CheckedChanged, _
        checkBroadcastSrc2.CheckedChanged, _
        checkBroadcastSrc3.CheckedChanged, _
        checkBroadcastSrc4.CheckedChanged, _
        checkBroadcastSrc5.CheckedChanged, _
        checkBroadcastSrc6.CheckedChanged, _
        checkBroadcastSrc7.CheckedChanged, _
        checkBroadcastSrc8.CheckedChanged, _
        checkAudioEncrypt.CheckedChanged, _
        checkSapAnnounce.CheckedChanged, _
        checkPrivateMode.CheckedChanged, _
        numTxCobranetBundle.ValueChanged

        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        Dim result As Dictionary(Of String, Object)

        Dim broadcast_sources() As Byte = {}
        Dim audio_enable As Boolean
        Dim update_gains As Boolean

        Dim i As Integer = 0

        ' Walks the eight checkboxes in checkBroadcastSrcList (indexes 0..7). Sources whose box is
        ' not checked are collected as numbers 1..8, e.g. only boxes 2 and 5 cleared gives {2, 5}.
        Do
            If Not checkBroadcastSrcList(i).Checked Then

                ReDim Preserve broadcast_sources(broadcast_sources.Length)

                broadcast_sources(broadcast_sources.Length - 1) = i + 1

            End If

            i += 1
        Loop While i <= 7


        ' Combo index 1 enables audio with gain updates, index 2 enables audio without them, and
        ' any other index disables both.
        If comboBroadcastEnable.SelectedIndex = 1 Then
            audio_enable = True
            update_gains = True
        ElseIf comboBroadcastEnable.SelectedIndex = 2 Then
            audio_enable = True
            update_gains = False
        Else
            audio_enable = False
            update_gains = False
        End If

        result = neo.foSetSourcesBroacastAdv(audio_enable, update_gains, checkPrivateMode.Checked, _
                                             checkAudioEncrypt.Checked, checkSapAnnounce.Checked, _
                                             numTxCobranetBundle.Value, broadcast_sources)

        ' Only a result other than NEO_OP_OK triggers a panel refresh; the Tx address follows the bundle.
        If result.Item("state") <> MELDAREL.Device.NEO240EN.NEO_RESULT.NEO_OP_OK Then
            need2UpdatePanel = True
        End If
        UpdateTxIpAddress()
    End Sub

    ''' <summary>
    ''' Puts either the normal or the hidden sources grid in front. The hidden stats panel is shown
    ''' only alongside the hidden grid.
    ''' </summary>
    Private Sub rbNormalSources_CheckedChanged(sender As Object, e As EventArgs) Handles rbNormalSources.CheckedChanged

        If Not Iniciado Then Exit Sub
        If Automatico Then Exit Sub

        If rbNormalSources.Checked Then
            dgSources.BringToFront()


            PanelHiddenStats.Visible = False
            Exit Sub
        End If

        dgHiddenSources.BringToFront()


        PanelHiddenStats.Visible = True
    End Sub

    ''' <summary>
    ''' Maps a priority level to its short label, where each _NC variant gets a trailing "+". Each
    ''' test is independent and a later match overwrites ret_val. A level with no match returns
    ''' "unknown".
    ''' </summary>
    Private Function GetPrioLevelText(ByVal prio As MELDAREL.Device.NEO240EN.ZM_SOURCE_PRIO_LEVELS) As String

        Dim ret_val As String = "unknown"

        If prio = NEO240EN.ZM_SOURCE_PRIO_LEVELS.ZERO Then
            ret_val = "ZERO"
        End If

        If prio = NEO240EN.ZM_SOURCE_PRIO_LEVELS.PRIO_1 Then
            ret_val = "PA"
        End If

        If prio = NEO240EN.ZM_SOURCE_PRIO_LEVELS.PRIO_1_NC Then
            ret_val = "PA+"
        End If

        If prio = NEO240EN.ZM_SOURCE_PRIO_LEVELS.PRIO_2 Then
            ret_val = "MSG"
        End If

        If prio = NEO240EN.ZM_SOURCE_PRIO_LEVELS.PRIO_2_NC Then
            ret_val = "MSG+"
        End If

        If prio = NEO240EN.ZM_SOURCE_PRIO_LEVELS.PRIO_3 Then
            ret_val = "ACSI"
        End If

        If prio = NEO240EN.ZM_SOURCE_PRIO_LEVELS.PRIO_3_NC Then
            ret_val = "ACSI+"
        End If

        If prio = NEO240EN.ZM_SOURCE_PRIO_LEVELS.PRIO_4 Then
            ret_val = "PTT"
        End If

        If prio = NEO240EN.ZM_SOURCE_PRIO_LEVELS.PRIO_4_NC Then
            ret_val = "PTT+"
        End If

        Return ret_val

    End Function

End Class

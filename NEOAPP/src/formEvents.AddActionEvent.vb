' Builds device actions and events from the form's controls, and handles the event manager's file
' operations and right-click menus. The action and event handlers read list, combo box and spinner
' selections, turn them into numeric ids and arrays, and pass them to builder and setter methods
' on neo. A handler saves nothing when a required selection is missing. Events refer to actions
' through the text of lbActionsSequence entries in the form "Nº: id ...": the queue button writes
' that text, the context menu reorders and renumbers it, and the event handler parses it back.
' neo.EventManagerEditModeActive chooses between working on a local event manager and calling the
' device, and decides which menu items are enabled.
#Region "Imports"
Imports MELDAREL.Device
#End Region

Partial Public Class formEvents
    Inherits System.Windows.Forms.Form

#Region "EventsConfig"

    ''' <summary>
    ''' Handles both Add and Edit. Each case of the selected action type builds a byte payload in
    ''' newActionData. The payload is then saved as a new action or stored over the selected
    ''' action's id. If no case builds a payload, nothing is sent.
    ''' </summary>
    Private Sub btnAddAction_Click(sender As Object, e As EventArgs) Handles btnEditAction.Click, btnAddAction.Click

        Dim editionMode As Boolean = False
        Dim id As Byte
        Dim newActionData() As Byte = Nothing
        Dim OP1 As UInt16
        Dim OP2() As UInt16 = Nothing

        ' editionDone is set on every click, before any validation, so it is set even when the
        ' handler exits early.
        editionDone = True


        ' Edit needs a selected row. The id comes from the first cell of that row, and Option
        ' Strict Off converts it implicitly to Byte.
        If sender.Equals(btnEditAction) Then
            If datagridActions.Rows IsNot Nothing AndAlso
               datagridActions.SelectedRows IsNot Nothing AndAlso
               datagridActions.SelectedRows.Count > 0 Then

                id = datagridActions.SelectedRows(0).Cells(0).Value
                editionMode = True
            Else
                Exit Sub
            End If
        Else
            editionMode = False
        End If

        ' With no action type selected, the whole handler does nothing.
        If lbAAvailable.SelectedIndex >= 0 Then

            Select Case lbAAvailable.SelectedIndex
                Case 0  'copy
                    ' Copy needs both a source and at least one destination index. Without them
                    ' the handler returns without building anything.
                    If lbOp1Source.SelectedIndex >= 0 AndAlso
                    lbOp2Index.SelectedItems.Count > 0 Then

                        ' A source whose trimmed text starts with "M" maps to 8 if the text
                        ' contains "2", and to 7 otherwise. Any other source uses its list
                        ' position.
                        If lbOp1Source.SelectedItem.ToString.Trim.Substring(0, 1) = "M" Then
                            If lbOp1Source.SelectedItem.ToString.Trim.Contains("2") Then
                                OP1 = 8
                            Else
                                OP1 = 7
                            End If
                        Else
                            OP1 = lbOp1Source.SelectedIndex
                            ' Positions above 7 move up by one: position 8 becomes 9 and position
                            ' 10 becomes 11. Positions 0 to 7 are sent unchanged.
                            If OP1 > 7 Then OP1 = OP1 - 8 + 9 ' SW wrokaround: 'staff\advanced
                        End If
                        ' OP2 is sized to the selection count and filled with the selected
                        ' positions in SelectedIndices order.
                        ReDim OP2(lbOp2Index.SelectedItems.Count - 1)
                        Dim i As UInt16 = 0
                        For Each item In lbOp2Index.SelectedIndices
                            OP2(i) = item
                            i += 1
                        Next


                        newActionData = neo.fBuildActionRoute(OP1, OP2)
                    Else
                        Exit Sub
                    End If

                ' Volume and volume increment share how the targets are collected. rbOp2Source
                ' decides whether the array goes in as the second (source) or third (index)
                ' builder argument, and the other argument is Nothing.
                Case 1, 2 ' volIncr
                    If lbOp2Index.SelectedItems.Count > 0 Then
                        ReDim OP2(lbOp2Index.SelectedItems.Count - 1)
                        Dim i As UInt16 = 0
                        If rbOp2Source.Checked Then
                            For Each it In lbOp2Index.SelectedItems
                                Dim item As String = CStr(it)
                                ' In source mode the list text is parsed instead of using
                                ' positions. Any text containing "M" becomes 7, and numeric text
                                ' such as "3" becomes 3. A failed parse leaves i unchanged, so the
                                ' next item takes that slot.
                                If item.Contains("M") Then
                                    OP2(i) = 7
                                    i += 1
                                ElseIf UInt16.TryParse(item, OP2(i)) Then
                                    i += 1
                                End If
                            Next
                        Else
                            For Each item In lbOp2Index.SelectedIndices
                                OP2(i) = item
                                i += 1
                            Next
                        End If
                        ' Index 1 uses fBuildActionVol and index 2 uses fBuildActionVolIncr. Both
                        ' receive the same spinner value and target arrays.
                        If lbAAvailable.SelectedIndex = 1 Then
                            If rbOp2Source.Checked Then
                                newActionData = neo.fBuildActionVol(numActionVolume.Value, OP2, Nothing)
                            Else
                                newActionData = neo.fBuildActionVol(numActionVolume.Value, Nothing, OP2)
                            End If
                        Else
                            If rbOp2Source.Checked Then
                                newActionData = neo.fBuildActionVolIncr(numActionVolume.Value, OP2, Nothing)
                            Else
                                newActionData = neo.fBuildActionVolIncr(numActionVolume.Value, Nothing, OP2)
                            End If
                        End If
                    Else
                        Exit Sub
                    End If

                ' Mute collects targets exactly as the volume cases do. checkActionBoolean
                ' supplies the on/off flag.
                Case 3 'mute
                    If lbOp2Index.SelectedItems.Count > 0 Then
                        ReDim OP2(lbOp2Index.SelectedItems.Count - 1)
                        Dim i As UInt16 = 0
                        If rbOp2Source.Checked Then
                            For Each it In lbOp2Index.SelectedItems
                                Dim item As String = CStr(it)
                                If item.Contains("M") Then
                                    OP2(i) = 7
                                    i += 1
                                ElseIf UInt16.TryParse(item, OP2(i)) Then
                                    i += 1
                                End If
                            Next
                        Else
                            For Each item In lbOp2Index.SelectedIndices
                                OP2(i) = item
                                i += 1
                            Next
                        End If
                        If rbOp2Source.Checked Then
                            newActionData = neo.fBuildActionMute(checkActionBoolean.Checked, OP2, Nothing)
                        Else
                            newActionData = neo.fBuildActionMute(checkActionBoolean.Checked, Nothing, OP2)
                        End If
                    Else
                        Exit Sub
                    End If

                Case 4 'UDP
                    ' In hex mode the command text must pass CheckTextIsValidHexCodes. If it
                    ' fails, newActionData stays Nothing and no action is saved. Text mode sends
                    ' the string as typed.
                    If rbCommandHex.Checked Then
                        If CheckTextIsValidHexCodes(txtCommand.Text) Then
                            newActionData = neo.fBuildActionUDPCmd(numPortUDP.Value, txtIP.Text, ConvertHexCodes2Bytes(txtCommand.Text))
                        End If
                    Else
                        newActionData = neo.fBuildActionUDPCmd(numPortUDP.Value, txtIP.Text, txtCommand.Text)
                    End If

                Case 5 ' 485
                    ' Same hex/text split as UDP. rbPortVA_Action485 selects which port flag is
                    ' passed.
                    If rbCommandHex.Checked Then
                        If CheckTextIsValidHexCodes(txtCommand.Text) Then
                            newActionData = neo.fBuildAction485Cmd(ConvertHexCodes2Bytes(txtCommand.Text), rbPortVA_Action485.Checked)
                        End If
                    Else
                        newActionData = neo.fBuildAction485Cmd(txtCommand.Text, rbPortVA_Action485.Checked)
                    End If

                Case 6 ' gpio
                    If lbOp2Index.SelectedItems.Count > 0 Then
                        ReDim OP2(lbOp2Index.SelectedItems.Count - 1)
                        Dim i As UInt16
                        ' In override mode the positions become 1-based, so selecting the first
                        ' and third rows sends {1, 3}.
                        If rbOp2Override.Checked Then
                            For i = 0 To OP2.Length - 1
                                OP2(i) = lbOp2Index.SelectedIndices(i) + 1
                            Next
                            newActionData = neo.fBuildActionSetGPIO_Override(checkActionBoolean.Checked, OP2)
                        Else
                            Dim tmp As String
                            For i = 0 To OP2.Length - 1
                                ' Otherwise each id is read from characters 1–2 of the item text,
                                ' skipping the first character. An item reading "G12 ..." gives 12
                                ' through the implicit string-to-UInt16 conversion.
                                tmp = lbOp2Index.SelectedItems(i).ToString.Substring(1, 2)
                                OP2(i) = tmp
                            Next
                            newActionData = neo.fBuildActionSetGPIO(checkActionBoolean.Checked, OP2)
                        End If
                    End If

                Case 7 'msg Play
                    Dim mRepeats As UInt16
                    ' A looped message is encoded as zero repeats. Otherwise the repetition
                    ' spinner value is sent.
                    If checkMsgLoop.Checked Then
                        mRepeats = 0
                    Else
                        mRepeats = numMsgRepetitions.Value
                    End If
                    ' With no message chosen nothing is built.
                    If cbMsgAvailable.SelectedIndex >= 0 Then
                        If rbSlot1.Checked Then
                            ' The message id is the first two characters of the trimmed combo
                            ' text. rbSlot1 chooses slot 1, otherwise slot 2.
                            newActionData = neo.fBuildActionPlayMsg(cbMsgAvailable.SelectedItem.ToString.Trim.Substring(0, 2), mRepeats, 1)
                        Else
                            newActionData = neo.fBuildActionPlayMsg(cbMsgAvailable.SelectedItem.ToString.Trim.Substring(0, 2), mRepeats, 2)
                        End If
                    End If

                Case 8 'delay
                    ' Called as a shared member of NEO240EN rather than through the neo instance.
                    ' Hours, minutes and seconds come straight from the spinners.
                    newActionData = MELDAREL.Device.NEO240EN.fBuildActionDelay(numDelayHour.Value, numDelayMin.Value, numDelaySec.Value)
                Case 9 'undochanges
                    newActionData = neo.fBuildActionUndoChanges()
                Case 10 'exe other actions

                    ' The other actions are sent as 1-based positions: selecting the first two
                    ' rows sends {1, 2}. With nothing selected, no action is built.
                    If lbOtherActions.SelectedItems.Count > 0 Then
                        ReDim OP2(lbOtherActions.SelectedIndices.Count - 1)
                        Dim i As UInt16 = 0
                        For Each item In lbOtherActions.SelectedIndices
                            OP2(i) = item + 1
                            i += 1
                        Next
                        newActionData = neo.fBuildActionExeOtherActions(OP2)
                    End If

                Case 11 'enter emg
                    newActionData = neo.fBuildActionEnterEMG()
                Case 12 'exit emg
                    newActionData = neo.fBuildActionExitEMG()

                ' The four zone-style actions share one index array and one flag, and only the
                ' builder differs.
                Case 13, 14, 15, 16
                    If lbOp2Index.SelectedItems.Count > 0 Then
                        ReDim OP2(lbOp2Index.SelectedItems.Count - 1)
                        Dim i As UInt16 = 0
                        For Each item In lbOp2Index.SelectedIndices
                            OP2(i) = item
                            i += 1
                        Next

                        If lbAAvailable.SelectedIndex = 13 Then
                            newActionData = neo.fBuildActionEvacZone(checkActionBoolean.Checked, OP2)
                        ElseIf lbAAvailable.SelectedIndex = 14 Then
                            newActionData = neo.fBuildActionAlertZone(checkActionBoolean.Checked, OP2)
                        ElseIf lbAAvailable.SelectedIndex = 15 Then
                            newActionData = neo.fBuildActionSetZoneEMG(checkActionBoolean.Checked, OP2)
                        Else
                            ' The external-fault action is built only when etxFwVer is at least
                            ' 140. Otherwise newActionData stays Nothing and the click saves
                            ' nothing.
                            If neo.NeoConfig.deviceInfo.etxFwVer >= 140 Then
                                newActionData = neo.fBuildActionSetExternalFault(checkActionBoolean.Checked, OP2)
                            End If
                        End If
                    End If

                ' Unlisted action types build nothing, so nothing is saved.
                Case Else
            End Select

            ' This is the only point where the form writes an action. The setter's return value is
            ' not checked here.
            If newActionData IsNot Nothing Then
                If editionMode Then
                    neo.foSetEditAction(id, newActionData, txtActionName.Text, txtActionDesc.Text)
                Else
                    neo.foSetAddAction(newActionData, txtActionName.Text, txtActionDesc.Text)
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Saves an event either as a new one or over the selected row's id. The event's fields come
    ''' from the controls, and its ordered list of action ids comes from lbActionsSequence. Any
    ''' non-OK state from the setter is shown to the user.
    ''' </summary>
    Private Sub btnAddEvent_Click(sender As Object, e As EventArgs) Handles btnEditEvent.Click, btnAddEvent.Click

        Dim id As Byte
        Dim editionMode As Boolean = False

        editionDone = True

        If sender.Equals(btnEditEvent) Then
            If datagridEvents.SelectedRows IsNot Nothing AndAlso
               datagridEvents.Rows IsNot Nothing AndAlso
               datagridEvents.SelectedRows.Count >= 1 Then
                id = datagridEvents.SelectedRows(0).Cells(0).Value
                editionMode = True
            Else
                Exit Sub
            End If
        End If

        ' The input condition must be past index 0, so the first entry cannot be chosen. A return
        ' type, an execution mode and at least one queued action are also required, or nothing
        ' happens.
        If cbInConditions.SelectedIndex > 0 AndAlso cbEventRetType.SelectedIndex >= 0 AndAlso cbEventExeMode.SelectedIndex >= 0 AndAlso lbActionsSequence.Items.Count > 0 Then
            ' The condition id is the first two characters of the combo text, so "05 ..." gives 5.
            Dim InCondID As Byte = CByte(cbInConditions.SelectedItem.ToString.Substring(0, 2))
            Dim EventPrio As Byte = numEventPrio.Value
            Dim EventTimeoutMin As Byte = numEventTimeoutMin.Value
            Dim EventTimeoutSec As Byte = numEventTimeoutSec.Value
            Dim mExecutionMode As Boolean
            Dim mRepetitions As Byte
            Dim returntype As Byte
            Dim OutCondID As Byte
            Dim mUndoActions As Boolean = chkUndoActions.Checked
            Dim mEvacSequence As Boolean = chkEvacSequence.Checked
            Dim mRememberTrigger As Boolean = chkRememberTrigger.Checked
            Dim mVAEvent As Boolean = chkVAEvent.Checked
            ' The text is upper-cased before comparison, so "pa" and "PA" both select parallel.
            If cbEventExeMode.SelectedItem.ToString.Trim.ToUpper.Substring(0, 2) = "PA" Then
                mExecutionMode = True  ' 0 PARALELO (default)  --> is not (cbEventExeMode.SelectedIndex = 0)  'return value is oposite to index (0 --> true = pa, 1 --> false = se)
            Else
                mExecutionMode = False
            End If

            If chkEventSeqLoop.Checked Then
                ' As with message play, a looping sequence is encoded as zero repetitions.
                mRepetitions = 0
            Else
                mRepetitions = CByte(numEventSeqRepetitions.Value)
            End If
            ' 0 sem retorno, 1 sim, 2 IN, 3 AC
            If cbEventRetType.SelectedItem.ToString.Trim.Substring(0, 2).ToUpper = "SI" Then
                returntype = 1
            End If

            ' returntype stays 0 when none of the three prefixes match. The "IN" type also
            ' requires an output condition past index 0, and without one the handler returns
            ' without saving.
            If cbEventRetType.SelectedItem.ToString.Trim.Substring(0, 2).ToUpper = "IN" Then
                returntype = 2
                If cbOutConditions.SelectedIndex > 0 Then
                    OutCondID = CByte(cbOutConditions.SelectedItem.ToString.Substring(0, 2))
                Else
                    Return
                End If
            Else
                OutCondID = 0
            End If

            ' This is checked after the "IN" branch, which has already set OutCondID to 0 for this
            ' type.
            If cbEventRetType.SelectedItem.ToString.Trim.Substring(0, 2).ToUpper = "AC" Then
                returntype = 3
            End If


            Dim mActions As Byte() = Nothing
            ' Action ids are taken in list order, which is the execution order sent to the device.
            ReDim mActions(lbActionsSequence.Items.Count - 1)
            Dim i As Byte = 0
            For Each str As String In lbActionsSequence.Items
                ' An entry "3º: 12 Name" is cut after the colon and trimmed, leaving "12 Name".
                ' Its first two characters then give action id 12, so ids must be written as two
                ' digits.
                str = str.Substring(str.IndexOf(":") + 1)
                str = str.Trim.Substring(0, 2)
                mActions(i) = CByte(str)
                i += 1
            Next

            Dim result As Collection
            If editionMode Then
                result = neo.foSetEditEvent(id, EventPrio, InCondID, OutCondID, returntype, mExecutionMode, mUndoActions, mVAEvent, mEvacSequence, mRememberTrigger, mRepetitions, EventTimeoutMin, EventTimeoutSec, mActions, txtEventName.Text, txtEventDesc.Text, chkEventEnabled.Checked)
            Else
                result = neo.foSetAddEvent(EventPrio, InCondID, OutCondID, returntype, mExecutionMode, mUndoActions, mVAEvent, mEvacSequence, mRememberTrigger, mRepetitions, EventTimeoutMin, EventTimeoutSec, mActions, txtEventName.Text, txtEventDesc.Text, chkEventEnabled.Checked)
            End If

            ' Both setters return a Collection whose "state" item is compared against
            ' NEO_RESULT.OK. On failure the enum name is shown as the error text.
            If result("state") <> MELDAREL.Device.NEO240EN.NEO_RESULT.OK Then
                Dim strErro As String = CType(result("state"), MELDAREL.Device.NEO240EN.NEO_RESULT).ToString
                MessageBox.Show(strErro, "Error", MessageBoxButtons.OK)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Clears every selection in lbOp2Index. That list supplies the target indices for copy,
    ''' volume, mute, GPIO and the zone actions.
    ''' </summary>
    Private Sub btnCleanOp2_Click(sender As Object, e As EventArgs) Handles btnCleanOp2.Click
        lbOp2Index.ClearSelected()
    End Sub

    Private Sub btnFactoryReset_Click(sender As Object, e As EventArgs) Handles btnFactoryReset.Click
        ' The reset runs only with a connected device and an OK confirmation, so Cancel leaves the
        ' configuration untouched.
        If neo IsNot Nothing AndAlso neo.Connected AndAlso
            MessageBox.Show("You are about to clear all existing events and restore factory configuration. Confirm?", "Events Factory Reset", MessageBoxButtons.OKCancel) = DialogResult.OK Then
            Dim result As NEO240EN.NEO_RESULT
            ' The "state" item of the returned Collection is read straight into a NEO_RESULT.
            result = neo.foSetEventsFactoryReset()("state")
            If result <> NEO240EN.NEO_RESULT.OK Then
                MessageBox.Show("Error occurred!" + vbNewLine + result.ToString, "Factory Reset Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub btnExportEvents_Click(sender As Object, e As EventArgs) Handles btnExportEvents.Click
        ' Nothing happens without a connected device, even in edit mode.
        If neo IsNot Nothing AndAlso neo.Connected Then
            Dim newFile As New SaveFileDialog
            newFile.FileName = String.Empty
            newFile.InitialDirectory = events_working_path
            newFile.Filter = "Binary files (*.bin)|*.bin"
            If newFile.ShowDialog = DialogResult.OK Then
                ' In edit mode the local event manager is written to the file and the method
                ' returns. The device export is skipped, and no result is checked.
                If neo.EventManagerEditModeActive Then
                    neo.fEncodeOfflineEventManager(newFile.FileName)
                    Return
                End If
                Dim result As NEO240EN.NEO_RESULT
                result = neo.foExportEventConfiguration(newFile.FileName)("state")
                If result <> NEO240EN.NEO_RESULT.OK Then
                    MessageBox.Show("Error occurred!" + vbNewLine + result.ToString, "Export CFG Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        End If
    End Sub

    Private Sub btnImportEvents_Click(sender As Object, e As EventArgs) Handles btnImportEvents.Click
        If neo IsNot Nothing AndAlso neo.Connected Then
            Dim openFile As New OpenFileDialog
            openFile.FileName = String.Empty
            openFile.InitialDirectory = events_working_path
            openFile.Filter = "Binary files (*.bin)|*.bin"

            If openFile.ShowDialog() = DialogResult.OK Then
                ' The file is checked with CheckValidExportedEventsFile before confirmation is
                ' asked, so an invalid file never reaches the overwrite prompt.
                If neo.CheckValidExportedEventsFile(openFile.FileName) Then
                    If MessageBox.Show("You are about to overwrite all existing events with new configuration file. Confirm?", "Events Configuration Import", MessageBoxButtons.OKCancel) = DialogResult.OK Then
                        If neo.EventManagerEditModeActive Then
                            ' In edit mode the file is decoded into the local event manager, and
                            ' needToUpdatePanel is raised. The device import path does not raise
                            ' that flag.
                            neo.fDecodeOfflineEventManager(openFile.FileName)
                            needToUpdatePanel = True
                            Return
                        End If
                        Dim result As NEO240EN.NEO_RESULT
                        result = neo.foImportEventConfiguration(openFile.FileName)("state")
                        If result <> NEO240EN.NEO_RESULT.OK Then
                            MessageBox.Show("Error occurred!" + vbNewLine + result.ToString, "Import CFG Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If
                Else
                    MessageBox.Show("Invalid events file", "File error", MessageBoxButtons.OK)
                End If
            End If
        End If
    End Sub

    Private Sub btnAggregateEvents_Click(sender As Object, e As EventArgs) Handles btnAggregateEvents.Click
        If neo IsNot Nothing AndAlso neo.Connected Then
            Dim openFile As New OpenFileDialog
            openFile.FileName = String.Empty
            openFile.InitialDirectory = events_working_path
            openFile.Filter = "Binary files (*.bin)|*.bin"

            ' Aggregation is only allowed in edit mode. This is checked before the file dialog
            ' opens, so the user is not asked to pick a file that would be refused.
            If neo.EventManagerEditModeActive = False Then
                MessageBox.Show("Edit mode must be active to run selected operation", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If openFile.ShowDialog() = DialogResult.OK Then
                If neo.CheckValidExportedEventsFile(openFile.FileName) Then
                    If MessageBox.Show("You are about to aggregate all items (triggers, conditions, actions & events) from file to current configuration. Confirm?", "Events Configuration Aggregate", MessageBoxButtons.OKCancel) = DialogResult.OK Then
                        ' Items from the file are merged into the current configuration rather
                        ' than replacing it. needToUpdatePanel is raised afterwards.
                        neo.fAggregateEventsFromFile(openFile.FileName)
                        needToUpdatePanel = True
                        Return
                    End If
                Else
                    MessageBox.Show("Invalid events file", "File error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        End If
    End Sub

    Private Sub btnQueueAction_Click(sender As Object, e As EventArgs) Handles btnQueueAction.Click
        ' Nothing is queued unless an action is selected in cbAAvailable.
        If cbAAvailable.Items.Count = 0 OrElse cbAAvailable.SelectedIndex < 0 Then
            Return
        End If
        ' Writes "Nº: " plus the action text, numbered from the current count, so the third entry
        ' is "3º: ...". The event handler and the renumbering loop both depend on this
        ' colon-separated format.
        lbActionsSequence.Items.Add(CStr(lbActionsSequence.Items.Count + 1) + "º: " + cbAAvailable.SelectedItem)
    End Sub

    ''' <summary>
    ''' Actions List Right-Button Menu 
    ''' </summary>
    Private Sub ContextMenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuActionList.ItemClicked
        ' Menu entries are matched by comparing their text with items 0 to 3 of
        ' ContextMenuActionList. Reordering those items changes which operation each entry
        ' performs.
        If lbActionsSequence.Items.Count = 0 Then Exit Sub
        Dim c As String = e.ClickedItem.ToString
        If c = ContextMenuActionList.Items(0).ToString Then
            ' move up action 
            If lbActionsSequence.SelectedIndex < 0 Then Exit Sub
            If (lbActionsSequence.Items.Count > 1 And lbActionsSequence.SelectedIndex > 0) Then
                ' With [A, B, C] and C selected, C is inserted at 1, giving [A, C, B, C], and
                ' position 3 is removed, giving [A, C, B].
                Dim Index As Integer = lbActionsSequence.SelectedIndex - 1
                lbActionsSequence.Items.Insert(Index, lbActionsSequence.SelectedItem)
                ' The original is now two places below the copy (Mono's selection does not follow the insert).
                lbActionsSequence.Items.RemoveAt(Index + 2)
                lbActionsSequence.SelectedIndex = Index
            Else
                'do nothing
            End If
        ElseIf c = ContextMenuActionList.Items(1).ToString Then
            'move down action
            If lbActionsSequence.SelectedIndex < 0 Then Exit Sub
            If (lbActionsSequence.Items.Count > 1 And lbActionsSequence.SelectedIndex < lbActionsSequence.Items.Count - 1) Then
                ' The copy goes two places below the selection, just after the next item. Because
                ' it is inserted after the selection, SelectedIndex still points at the original
                ' when it is removed. With [A, B, C] and A selected, this gives [A, B, A, C], then
                ' [B, A, C], with position 1 selected.
                Dim Index As Integer = lbActionsSequence.SelectedIndex + 2
                lbActionsSequence.Items.Insert(Index, lbActionsSequence.SelectedItem)
                lbActionsSequence.Items.RemoveAt(lbActionsSequence.SelectedIndex)
                lbActionsSequence.SelectedIndex = Index - 1
            Else
                'do nothing
            End If
        ElseIf c = ContextMenuActionList.Items(2).ToString Then
            'delete action
            If lbActionsSequence.SelectedIndex < 0 Then Exit Sub
            ' Only the selected entry is removed. The loop below then closes the gap in the
            ' numbering.
            lbActionsSequence.Items.RemoveAt(lbActionsSequence.SelectedIndex)
        ElseIf c = ContextMenuActionList.Items(3).ToString Then
            'delete all actions
            lbActionsSequence.Items.Clear()
        End If
        'update indexes
        Dim N As Integer = lbActionsSequence.Items.Count
        ' Every entry is renumbered after any menu click. The text from the colon onward is kept
        ' and the new position is put in front, so after deleting "1º: A", the entry "2º: B"
        ' becomes "1º: B".
        For i = 1 To N
            Dim Str As String
            Dim Str0 As String

            Str = CStr(lbActionsSequence.Items.Item(i - 1))
            Str0 = Str.Substring(Str.IndexOf(":"))
            Str = i.ToString + "º" + Str0
            lbActionsSequence.Items.Item(i - 1) = Str
        Next
    End Sub

    ''' <summary>
    ''' Configures one shared context menu for whichever tab is open. Tab 0 shows triggers, 1
    ''' conditions, 2 actions, and any other tab events. Opening is cancelled when the tab's grid
    ''' has no rows.
    ''' </summary>
    Private Sub CommonContextMenuStrip_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CommonContextMenuStrip.Opening

        ' Context menu will activate according to the selected tab

        'show configuration menu options only when edit mode is enabled
        Dim hasMultipleSelected As Boolean = False
        ' The label is reset on every opening before the tab suffix is appended, so suffixes such
        ' as " Triggers" do not pile up.
        ToolStripMenuItemClearAll.Text = "Clear All"

        If TabControl1.SelectedIndex = 0 Then
            'list of triggers is empty
            If datagridTriggers.Rows Is Nothing Then
                e.Cancel = True
            Else
                If datagridTriggers.Rows.Count > 0 Then
                    e.Cancel = False
                    ToolStripMenuItemEnable.Visible = False
                    ToolStripMenuItemDisable.Visible = False
                    ToolStripMenuItemLaunch.Visible = False
                    ToolStripMenuItemStop.Visible = False
                    ToolStripMenuSeparator2.Visible = False
                    ToolStripMenuSeparator3.Visible = False
                    ' Only the triggers tab shows the condition generators and their separator.
                    ToolStripMenuSeparator4.Visible = True
                    ToolStripMenuItemGenSingleCond.Visible = True
                    ToolStripMenuItemGenORCond.Visible = True
                    ToolStripMenuItemGenANDCond.Visible = True

                    ToolStripMenuItemClearAll.Text &= " Triggers"
                    hasMultipleSelected = (datagridTriggers.SelectedRows.Count > 1)
                Else
                    e.Cancel = True
                End If
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            'list of conditions is empty
            If datagridConditions.Rows Is Nothing Then
                e.Cancel = True
            Else
                If datagridConditions.Rows.Count > 0 Then
                    e.Cancel = False
                    ' Conditions get Enable and Disable but not Launch and Stop.
                    ToolStripMenuItemEnable.Visible = True
                    ToolStripMenuItemDisable.Visible = True
                    ToolStripMenuItemLaunch.Visible = False
                    ToolStripMenuItemStop.Visible = False
                    ToolStripMenuSeparator2.Visible = False
                    ToolStripMenuSeparator3.Visible = True
                    ToolStripMenuSeparator4.Visible = False
                    ToolStripMenuItemGenSingleCond.Visible = False
                    ToolStripMenuItemGenORCond.Visible = False
                    ToolStripMenuItemGenANDCond.Visible = False

                    ToolStripMenuItemClearAll.Text &= " Conditions"
                    hasMultipleSelected = (datagridConditions.SelectedRows.Count > 1)
                Else
                    e.Cancel = True
                End If
            End If
        ElseIf TabControl1.SelectedIndex = 2 Then
            'list of actions is empty
            If datagridActions.Rows Is Nothing Then
                e.Cancel = True
            Else
                If datagridActions.Rows.Count > 0 Then
                    e.Cancel = False
                    ToolStripMenuItemEnable.Visible = False
                    ToolStripMenuItemDisable.Visible = False
                    ToolStripMenuItemLaunch.Visible = False
                    ToolStripMenuItemStop.Visible = False
                    ToolStripMenuSeparator2.Visible = False
                    ToolStripMenuSeparator3.Visible = False
                    ToolStripMenuSeparator4.Visible = False
                    ToolStripMenuItemGenSingleCond.Visible = False
                    ToolStripMenuItemGenORCond.Visible = False
                    ToolStripMenuItemGenANDCond.Visible = False

                    ToolStripMenuItemClearAll.Text &= " Actions"
                    hasMultipleSelected = (datagridActions.SelectedRows.Count > 1)
                Else
                    e.Cancel = True
                End If
            End If
        Else
            'list of events is empty
            If datagridEvents.Rows Is Nothing Then
                e.Cancel = True
            Else
                If datagridEvents.Rows.Count > 0 Then
                    e.Cancel = False
                    ' Only the events tab shows every group of items except the condition
                    ' generators.
                    ToolStripMenuItemEnable.Visible = True
                    ToolStripMenuItemDisable.Visible = True
                    ToolStripMenuItemLaunch.Visible = True
                    ToolStripMenuItemStop.Visible = True
                    ToolStripMenuSeparator2.Visible = True
                    ToolStripMenuSeparator3.Visible = True
                    ToolStripMenuSeparator4.Visible = False
                    ToolStripMenuItemGenSingleCond.Visible = False
                    ToolStripMenuItemGenORCond.Visible = False
                    ToolStripMenuItemGenANDCond.Visible = False

                    ToolStripMenuItemClearAll.Text &= " Events"
                    hasMultipleSelected = (datagridEvents.SelectedRows.Count > 1)
                Else
                    e.Cancel = True
                End If
            End If
        End If

        ' These enable rules run after the tab branch, even when opening was cancelled. Editing
        ' items work only in edit mode, and Launch and Stop only outside it.
        ToolStripMenuItemEnable.Enabled = neo.EventManagerEditModeActive
        ToolStripMenuItemDisable.Enabled = neo.EventManagerEditModeActive
        ToolStripMenuItemClear.Enabled = neo.EventManagerEditModeActive
        ToolStripMenuItemClearAll.Enabled = neo.EventManagerEditModeActive

        ToolStripMenuItemLaunch.Enabled = Not neo.EventManagerEditModeActive
        ToolStripMenuItemStop.Enabled = Not neo.EventManagerEditModeActive
        ' Read Config is shown only in edit mode and is disabled when more than one row is
        ' selected.
        ToolStripMenuItemReadConfig.Enabled = Not hasMultipleSelected
        ToolStripMenuItemReadConfig.Visible = neo.EventManagerEditModeActive

        ToolStripMenuItemEnterEditMode.Enabled = Not neo.EventManagerEditModeActive
        ToolStripMenuItemEnterEditMode.Visible = Not neo.EventManagerEditModeActive

        ToolStripMenuItemGenSingleCond.Enabled = neo.EventManagerEditModeActive
        ' OR and AND conditions combine rows, so they also need more than one selected trigger
        ' row. A single condition needs only edit mode.
        ToolStripMenuItemGenORCond.Enabled = neo.EventManagerEditModeActive And hasMultipleSelected
        ToolStripMenuItemGenANDCond.Enabled = neo.EventManagerEditModeActive And hasMultipleSelected

        ' Launch and Stop also need a single selected row.
        ToolStripMenuItemLaunch.Enabled = ToolStripMenuItemLaunch.Enabled And Not hasMultipleSelected
        ToolStripMenuItemStop.Enabled = ToolStripMenuItemStop.Enabled And Not hasMultipleSelected

    End Sub

#End Region

End Class

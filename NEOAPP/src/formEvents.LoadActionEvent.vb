' Loads a stored trigger, condition, action or event from the device's event configuration into
' the editing controls of formEvents. ReadSelectedItem looks at the active tab and reads the
' 1-based id from the first cell of the single selected grid row. It then calls the matching
' loader and shows an error box when that loader returns False. GetActionToEdit decodes the stored
' action and, by its runtime type, selects the action kind in lbAAvailable and fills the option
' controls that several action kinds share. GetEventToEdit checks the event's condition and action
' references against the configured counts before it writes any control.
Imports MELDAREL.Device.NEO240EN

Partial Public Class formEvents
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the action at 1-based position id was decoded and shown, e.g. id 3
    ''' reads aInstalled(2); name and description are copied only on success.
    ''' </summary>
    Private Function GetActionToEdit(ByVal id As UShort) As Boolean

        ' Any runtime error jumps to the handler at the end and returns False. This covers an
        ' index that SetSelected rejects, a value outside a numeric control's range, or a For Each
        ' over Nothing. Controls already written stay as they are.
        On Error GoTo hell

        If neo.NeoConfig.events.aInstalled Is Nothing Then Return False
        ' id is 1-based, so 0 and anything past the array length are rejected before indexing.
        If id < 1 Or id > neo.NeoConfig.events.aInstalled.Length Then Return False

        ' Kept as Object so the type tests below can pick the concrete structure and name and desc
        ' can be read late-bound at the end.
        Dim mAction As Object = fDecodeAction(neo.NeoConfig.events.aInstalled(id - 1))
        Dim ret As Boolean = False

        ' Each branch matches one exact runtime type and selects a fixed position in lbAAvailable,
        ' from 0 for routes up to 16 for external faults.
        If mAction.GetType() Is GetType(sT_Action_Route) Then
            lbAAvailable.SelectedIndex = 0
            Dim mRoute = CType(mAction, sT_Action_Route)
            ' Source values below 6 map straight to list positions, values of 6 and above shift
            ' down one, e.g. source 7 selects item 6.
            If (mRoute.source < 6) Then lbOp1Source.SelectedIndex = (mRoute.source) Else lbOp1Source.SelectedIndex = (mRoute.source - 1)
            rbOp2Zone.Checked = True
            lbOp2Index.ClearSelected()
            ' Zones are 0-based list positions; the list is padded with numeric text items until
            ' position z exists, e.g. 4 items and zone 6 adds "4", "5", "6" before selecting item
            ' 6.
            For Each z In mRoute.zones
                Do While (lbOp2Index.Items.Count <= z)
                    lbOp2Index.Items.Add(lbOp2Index.Items.Count.ToString())
                Loop
                lbOp2Index.SetSelected(z, True)
            Next
            ret = True
        ElseIf mAction.GetType() Is GetType(sT_Action_Volume) Then
            lbAAvailable.SelectedIndex = 1
            Dim mVolume = CType(mAction, sT_Action_Volume)

            numActionVolume.Value = mVolume.vol

            Dim in_len As UShort = 0
            If Not mVolume.sources Is Nothing Then in_len = mVolume.sources.Length

            Dim out_len As UShort = 0
            If Not mVolume.zones Is Nothing Then out_len = mVolume.zones.Length

            ' Whichever of zones or sources holds more entries decides the target mode; a tie,
            ' including both empty, picks zones.
            If (out_len >= in_len) Then
                rbOp2Zone.Checked = True
                lbOp2Index.ClearSelected()
                For Each z In mVolume.zones
                    Do While (lbOp2Index.Items.Count <= z)
                        lbOp2Index.Items.Add(lbOp2Index.Items.Count.ToString())
                    Loop
                    lbOp2Index.SetSelected(z, True)
                Next
            Else
                rbOp2Source.Checked = True
                lbOp2Index.ClearSelected()
                ' Unlike zones, the source list is not padded, so each shifted source position
                ' must already exist.
                For Each z In mVolume.sources
                    If z >= 6 Then
                        lbOp2Index.SetSelected(z - 1, True)
                    Else
                        lbOp2Index.SetSelected(z, True)
                    End If
                Next
            End If
            ret = True
        ElseIf mAction.GetType() Is GetType(sT_Action_Volume_Incr) Then
            lbAAvailable.SelectedIndex = 2
            Dim mIncr = CType(mAction, sT_Action_Volume_Incr)

            ' The increment shares numActionVolume with plain volume; the zone/source choice below
            ' follows the same longer-list rule.
            numActionVolume.Value = mIncr.vol_incr

            Dim in_len As UShort = 0
            If Not mIncr.sources Is Nothing Then in_len = mIncr.sources.Length

            Dim out_len As UShort = 0
            If Not mIncr.zones Is Nothing Then out_len = mIncr.zones.Length

            If (out_len >= in_len) Then
                rbOp2Zone.Checked = True
                lbOp2Index.ClearSelected()
                For Each z In mIncr.zones
                    Do While (lbOp2Index.Items.Count <= z)
                        lbOp2Index.Items.Add(lbOp2Index.Items.Count.ToString())
                    Loop
                    lbOp2Index.SetSelected(z, True)
                Next
            Else
                rbOp2Source.Checked = True
                lbOp2Index.ClearSelected()
                For Each z In mIncr.sources
                    If z >= 6 Then
                        lbOp2Index.SetSelected(z - 1, True)
                    Else
                        lbOp2Index.SetSelected(z, True)
                    End If
                Next
            End If
            ret = True
        ElseIf mAction.GetType() Is GetType(sT_Action_Mute) Then
            lbAAvailable.SelectedIndex = 3
            Dim mMute = CType(mAction, sT_Action_Mute)

            ' Mute uses checkActionBoolean for its on/off value and the same zone/source selection
            ' as volume.
            checkActionBoolean.Checked = mMute.mute

            Dim in_len As UShort = 0
            If Not mMute.sources Is Nothing Then in_len = mMute.sources.Length

            Dim out_len As UShort = 0
            If Not mMute.zones Is Nothing Then out_len = mMute.zones.Length

            If (out_len >= in_len) Then
                rbOp2Zone.Checked = True
                lbOp2Index.ClearSelected()
                For Each z In mMute.zones
                    Do While (lbOp2Index.Items.Count <= z)
                        lbOp2Index.Items.Add(lbOp2Index.Items.Count.ToString())
                    Loop
                    lbOp2Index.SetSelected(z, True)
                Next
            Else
                rbOp2Source.Checked = True
                lbOp2Index.ClearSelected()
                For Each z In mMute.sources
                    If z >= 6 Then
                        lbOp2Index.SetSelected(z - 1, True)
                    Else
                        lbOp2Index.SetSelected(z, True)
                    End If
                Next
            End If
            ret = True
        ElseIf mAction.GetType() Is GetType(sT_Action_Command_UDP) Then
            lbAAvailable.SelectedIndex = 4
            Dim mCmdUDP = CType(mAction, sT_Action_Command_UDP)

            ' The address must be exactly four bytes; otherwise the kind stays selected but ret is
            ' False, so name and description are not loaded.
            If mCmdUDP.ip Is Nothing Then
                ret = False
            ElseIf mCmdUDP.ip.Length <> 4 Then
                ret = False
            Else
                ret = True
                numPortUDP.Value = mCmdUDP.port
                txtIP.Text = mCmdUDP.ip(0).ToString() & "." &
                             mCmdUDP.ip(1).ToString() & "." &
                             mCmdUDP.ip(2).ToString() & "." &
                             mCmdUDP.ip(3).ToString()
                If mCmdUDP.is_text_cmd Then
                    txtCommand.Text = mCmdUDP.cmd_text
                    rbCommandAscii.Checked = True
                Else
                    txtCommand.Text = String.Empty
                    ' Binary commands are shown as two-digit uppercase hex followed by a space
                    ' each, e.g. {10,255} gives "0A FF ".
                    For Each v In mCmdUDP.cmd_bin
                        txtCommand.Text &= v.ToString("X2") & " "
                    Next
                    rbCommandHex.Checked = True
                End If
            End If
        ElseIf mAction.GetType() Is GetType(sT_Action_Command_RS485) Then
            lbAAvailable.SelectedIndex = 5
            Dim mCmdRS485 = CType(mAction, sT_Action_Command_RS485)

            ' portVa chooses the VA radio button; False chooses PA.
            If mCmdRS485.portVa Then
                rbPortVA_Action485.Checked = True
            Else
                rbPortPA_Action485.Checked = True
            End If
            ret = True

            If mCmdRS485.is_text_cmd Then
                txtCommand.Text = mCmdRS485.cmd_text
                rbCommandAscii.Checked = True
            Else
                txtCommand.Text = String.Empty
                For Each v In mCmdRS485.cmd_bin
                    txtCommand.Text &= v.ToString("X2") & " "
                Next
                rbCommandHex.Checked = True
            End If
        ElseIf mAction.GetType() Is GetType(sT_Action_GPIO) Then
            lbAAvailable.SelectedIndex = 6
            Dim mGPIO = CType(mAction, sT_Action_GPIO)

            checkActionBoolean.Checked = mGPIO.value
            ret = True

            Dim in_len As UShort = 0
            If Not mGPIO.override Is Nothing Then in_len = mGPIO.override.Length

            Dim out_len As UShort = 0
            If Not mGPIO.gpio Is Nothing Then out_len = mGPIO.gpio.Length

            lbOp2Index.ClearSelected()

            ' Here a tie goes to override, and values are 1-based, so value z selects item z-1. A
            ' value above the item count clears the selection, sets ret False and stops the loop.
            If (in_len >= out_len) Then
                rbOp2Override.Checked = True
                For Each z In mGPIO.override
                    If (lbOp2Index.Items.Count >= z) Then
                        lbOp2Index.SetSelected(z - 1, True)
                    Else
                        ret = False
                        lbOp2Index.ClearSelected()
                        Exit For
                    End If
                Next
            Else
                rbOp2GPIO.Checked = True
                For Each z In mGPIO.gpio
                    If (lbOp2Index.Items.Count >= z) Then
                        lbOp2Index.SetSelected(z - 1, True)
                    Else
                        ret = False
                        lbOp2Index.ClearSelected()
                        Exit For
                    End If
                Next
            End If
        ElseIf mAction.GetType() Is GetType(sT_Action_Play_Msg) Then
            lbAAvailable.SelectedIndex = 7
            Dim mMsg = CType(mAction, sT_Action_Play_Msg)

            ' Only slot 2 selects the second radio button; any other slot value shows slot 1.
            If (mMsg.playerSlot = 2) Then
                rbSlot2.Checked = True
            Else
                rbSlot1.Checked = True
            End If
            ret = True

            Dim index As Integer = 0
            For Each mit In cbMsgAvailable.Items
                If (mit.ToString().ToUpper().Contains(mMsg.msgId.ToUpper().Trim())) Then index = -1
            Next

            ' A message id containing "EM" maps to item 0 and one containing "AL" maps to item 1.
            ' A numeric id n maps to item n+1, e.g. "3" gives 4. Any other id sets ret False, and
            ' the failed TryParse leaves index at 0.
            If mMsg.msgId.ToUpper().Contains("EM") Then
                index = 0
            ElseIf mMsg.msgId.ToUpper().Contains("AL") Then
                index = 1
            ElseIf (Integer.TryParse(mMsg.msgId, index)) Then
                index += 1
            Else
                ret = False
            End If

            cbMsgAvailable.SelectedIndex = index

            ' Loop mode shows a repetition count of 1 with the loop box checked; otherwise the
            ' stored count is shown.
            If (mMsg.loopMode) Then
                numMsgRepetitions.Value = 1
                checkMsgLoop.Checked = True
            Else
                numMsgRepetitions.Value = mMsg.repetitions
                checkMsgLoop.Checked = False
            End If
        ElseIf mAction.GetType() Is GetType(sT_Action_Delay) Then
            lbAAvailable.SelectedIndex = 8
            Dim mDelay = CType(mAction, sT_Action_Delay)

            ' Each part must lie within its control's Minimum and Maximum, or the handler returns
            ' False.
            numDelayHour.Value = mDelay.hours
            numDelayMin.Value = mDelay.minutes
            numDelaySec.Value = mDelay.seconds

            ret = True
        ElseIf mAction.GetType() Is GetType(sT_Action_Undo_Changes) Then
            ' Undo carries no parameters beyond name and description.
            lbAAvailable.SelectedIndex = 9
            Dim mUndo = CType(mAction, sT_Action_Undo_Changes)

            ret = True
        ElseIf mAction.GetType() Is GetType(sT_Action_Execute_Other_Actions) Then
            lbAAvailable.SelectedIndex = 10
            Dim mExeCommand = CType(mAction, sT_Action_Execute_Other_Actions)

            Dim actionText As String

            lbOtherActions.ClearSelected()
            ' For each referenced action number a, the first a items are scanned for the text
            ' "Action a" and the first match is selected. For example, a = 3 checks items 0 to 2
            ' for "Action 3". The scan stops early when the list holds fewer than a items.
            For Each a In mExeCommand.actions
                For x As Integer = 0 To (a - 1)
                    If (lbOtherActions.Items.Count < a) Then Exit For
                    actionText = "Action " & a.ToString()
                    If (lbOtherActions.Items(x) = actionText) Then
                        lbOtherActions.SetSelected(x, True)
                        Exit For
                    End If
                Next
            Next

            ret = True
        ElseIf mAction.GetType() Is GetType(sT_Action_Enter_EMG) Then
            lbAAvailable.SelectedIndex = 11
            ret = True
        ElseIf mAction.GetType() Is GetType(sT_Action_Exit_EMG) Then
            lbAAvailable.SelectedIndex = 12
            ret = True
        ElseIf mAction.GetType() Is GetType(sT_Action_Evac_Zone) OrElse
               mAction.GetType() Is GetType(sT_Action_Alert_Zone) OrElse
               mAction.GetType() Is GetType(sT_Action_Set_Zone_EMG) Then

            ' Evacuation, alert and emergency zone actions share one fill path: their enable flag
            ' and a copy of their zones feed the controls below.
            Dim zoneArray(-1) As UShort
            Dim zoneBool As Boolean

            If mAction.GetType() Is GetType(sT_Action_Evac_Zone) Then
                lbAAvailable.SelectedIndex = 13
                Dim mEvacZone = CType(mAction, sT_Action_Evac_Zone)
                zoneBool = mEvacZone.enable
                ReDim zoneArray(mEvacZone.zones.Length - 1)
                Array.Copy(mEvacZone.zones, zoneArray, zoneArray.Length)
            ElseIf mAction.GetType() Is GetType(sT_Action_Alert_Zone) Then
                lbAAvailable.SelectedIndex = 14
                Dim mAlertZone = CType(mAction, sT_Action_Alert_Zone)
                zoneBool = mAlertZone.enable
                ReDim zoneArray(mAlertZone.zones.Length - 1)
                Array.Copy(mAlertZone.zones, zoneArray, zoneArray.Length)
            ElseIf mAction.GetType() Is GetType(sT_Action_Set_Zone_EMG) Then
                lbAAvailable.SelectedIndex = 15
                Dim mEmgZone = CType(mAction, sT_Action_Set_Zone_EMG)
                zoneBool = mEmgZone.enable
                ReDim zoneArray(mEmgZone.zones.Length - 1)
                Array.Copy(mEmgZone.zones, zoneArray, zoneArray.Length)
            End If

            ret = True

            checkActionBoolean.Checked = zoneBool

            rbOp2Zone.Checked = True
            lbOp2Index.ClearSelected()
            ' Zones are selected as 0-based positions, padding the list as in the route branch.
            For Each z In zoneArray
                Do While (lbOp2Index.Items.Count <= z)
                    lbOp2Index.Items.Add(lbOp2Index.Items.Count.ToString())
                Loop
                lbOp2Index.SetSelected(z, True)
            Next

            ret = True
        ElseIf mAction.GetType() Is GetType(sT_Action_Alert_Zone) Then
            lbAAvailable.SelectedIndex = 14
            Dim mAlertZone = CType(mAction, sT_Action_Alert_Zone)
        ElseIf mAction.GetType() Is GetType(sT_Action_Set_Zone_EMG) Then
            lbAAvailable.SelectedIndex = 15
            Dim mEmgZone = CType(mAction, sT_Action_Set_Zone_EMG)
        ElseIf mAction.GetType() Is GetType(sT_Action_Set_External_Fault) Then
            ' Fault numbers are selected as 0-based positions without padding, so each must
            ' already exist in lbOp2Index.
            Dim zoneBool As Boolean
            Dim zoneArray() As UShort = New UShort() {}

            lbAAvailable.SelectedIndex = 16
            Dim mFaults = CType(mAction, sT_Action_Set_External_Fault)
            zoneBool = mFaults.enable

            ReDim zoneArray(mFaults.errors.Length - 1)
            Array.Copy(mFaults.errors, zoneArray, zoneArray.Length)

            checkActionBoolean.Checked = zoneBool

            rbOp2Error.Checked = True
            lbOp2Index.ClearSelected()
            For Each z In zoneArray
                lbOp2Index.SetSelected(z, True)
            Next

            ret = True
        Else
            ' An unrecognised action type returns False before any control is written.
            Return False
        End If

        ' Name and description are late-bound members of the decoded structure and are shown only
        ' when every check above passed.
        If (ret) Then
            txtActionName.Text = mAction.name
            txtActionDesc.Text = mAction.desc
        End If

        Return ret

hell:
        Return False
    End Function

    ''' <summary>
    ''' Returns True when the event at 1-based position id passes every reference check and is
    ''' shown. All four installed arrays must be present. Checks run before any control is written,
    ''' so a rejected event leaves the form unchanged.
    ''' </summary>
    Private Function GetEventToEdit(ByVal id As UShort) As Boolean

        On Error GoTo hell

        If neo.NeoConfig.events.tInstalled Is Nothing Then Return False
        If neo.NeoConfig.events.cInstalled Is Nothing Then Return False
        If neo.NeoConfig.events.aInstalled Is Nothing Then Return False
        If neo.NeoConfig.events.eInstalled Is Nothing Then Return False
        If id < 1 Or id > neo.NeoConfig.events.eInstalled.Length Then Return False

        Dim mEvent As sT_EVENT = neo.NeoConfig.events.eInstalled(id - 1)
        ' A copy of the events configuration, used only for the cCount and aCount bounds below.
        Dim status As sNEO240EN_EVENTS_STATUS = neo.NeoConfig.events

        ' check input condition
        If mEvent.cond_in < 1 Or mEvent.cond_in > status.cCount Then Return False

        ' check return condition
        If mEvent.ret = 2 Then
            ' The return condition is checked only when ret is 2; for other return types cond_out
            ' is ignored.
            If mEvent.cond_out < 1 Or mEvent.cond_out > status.cCount Then Return False
        End If

        If mEvent.actions Is Nothing Then Return False
        ' An event needs at least one action, and each action number must lie between 1 and
        ' aCount.
        If mEvent.actions.Length <= 0 Then Return False
        For Each a In mEvent.actions
            If a < 1 Or a > status.aCount Then Return False
        Next

        status = Nothing

        ' cond_in is used directly as the combo position, e.g. condition 3 selects item 3.
        cbInConditions.SelectedIndex = mEvent.cond_in
        If (mEvent.ret = 2) Then
            cbOutConditions.SelectedIndex = mEvent.cond_out
        Else
            ' Return types other than 2 show item 0 in the return-condition box.
            cbOutConditions.SelectedIndex = 0
        End If
        ' ret is 1-based while the combo is 0-based, e.g. ret 2 selects item 1.
        cbEventRetType.SelectedIndex = (mEvent.ret - 1)
        chkVAEvent.Checked = mEvent.vaEvent
        chkEvacSequence.Checked = mEvent.evacSequence
        chkRememberTrigger.Checked = mEvent.rememberTrig
        chkUndoActions.Checked = mEvent.undoChanges
        chkEventEnabled.Checked = mEvent.enabled

        If mEvent.partialEvent Then
            cbEventExeMode.SelectedIndex = 1
        Else
            cbEventExeMode.SelectedIndex = 0
        End If

        ' Priorities above 100 are shown less 100, e.g. 105 shows 5; 100 and below are shown
        ' unchanged.
        If (mEvent.prio > 100) Then
            numEventPrio.Value = (mEvent.prio - 100)
        Else
            numEventPrio.Value = mEvent.prio
        End If

        numEventTimeoutMin.Value = mEvent.to_min
        numEventTimeoutSec.Value = mEvent.to_sec

        ' Zero repetitions means looping; the count box then shows 1.
        If (mEvent.repetitions = 0) Then
            chkEventSeqLoop.Checked = True
            numEventSeqRepetitions.Value = 1
        Else
            chkEventSeqLoop.Checked = False
            numEventSeqRepetitions.Value = mEvent.repetitions
        End If

        txtEventDesc.Text = mEvent.desc
        txtEventName.Text = mEvent.name

        lbActionsSequence.Items.Clear()

        For Each a In mEvent.actions
            ' Each line is numbered from 1 and takes its text from cbAAvailable at position a-1.
            ' For example, actions {4,2} list item 3 as "1º: " and item 1 as "2º: ".
            lbActionsSequence.Items.Add((lbActionsSequence.Items.Count + 1).ToString() + "º: " + cbAAvailable.Items(a - 1))
        Next

        Return True

hell:
        Return False
    End Function

    ''' <summary>
    ''' Loads the one selected row of the active tab into the editor. Each tab requires exactly one
    ''' selected row, a non-empty grid and a non-null installed array; otherwise nothing happens.
    ''' </summary>
    Private Sub ReadSelectedItem()

        Dim id As UShort

        Select Case TabControl1.SelectedIndex
            Case 0 'triggers
                If Not datagridTriggers.SelectedRows Is Nothing Then
                    If datagridTriggers.SelectedRows.Count = 1 Then
                        If datagridTriggers.Rows.Count > 0 Then
                            If Not neo.NeoConfig.events.tInstalled Is Nothing Then
                                ' The first cell is converted to Byte for triggers, conditions and
                                ' events but to UShort for actions at 488, so only action ids may
                                ' exceed 255.
                                id = CType(datagridTriggers.SelectedRows(0).Cells(0).Value, Byte)
                                If Not GetTriggerToEdit(id) Then
                                    ' A False result from the loader stops here with an error box;
                                    ' the editor may hold partial values.
                                    MessageBox.Show("Error loading trigger", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
            Case 1 'conditions
                If Not datagridConditions.SelectedRows Is Nothing Then
                    If datagridConditions.SelectedRows.Count = 1 Then
                        If datagridConditions.Rows.Count > 0 Then
                            If Not neo.NeoConfig.events.cInstalled Is Nothing Then
                                id = CType(datagridConditions.SelectedRows(0).Cells(0).Value, Byte)
                                If Not GetConditionToEdit(id) Then
                                    MessageBox.Show("Error loading condition", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
            Case 2 'actions
                If Not datagridActions.SelectedRows Is Nothing Then
                    If datagridActions.SelectedRows.Count = 1 Then
                        If datagridActions.Rows.Count > 0 Then
                            If Not neo.NeoConfig.events.aInstalled Is Nothing Then
                                id = CType(datagridActions.SelectedRows(0).Cells(0).Value, UShort)
                                If Not GetActionToEdit(id) Then
                                    MessageBox.Show("Error loading action", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
            Case 3 'events
                If Not datagridEvents.SelectedRows Is Nothing Then
                    If datagridEvents.SelectedRows.Count = 1 Then
                        If datagridEvents.Rows.Count > 0 Then
                            If Not neo.NeoConfig.events.eInstalled Is Nothing Then
                                id = CType(datagridEvents.SelectedRows(0).Cells(0).Value, Byte)
                                If Not GetEventToEdit(id) Then
                                    MessageBox.Show("Error loading event configuration", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
        End Select
    End Sub
End Class

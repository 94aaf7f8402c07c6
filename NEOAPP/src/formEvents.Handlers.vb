' formEvents: the handlers of the view's controls (tabs, trigger and condition add/edit, the panel of each type, command checks, keys).

Partial Public Class formEvents
    Inherits System.Windows.Forms.Form

#Region "Window"
    Private Sub formEvents_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes a window that is not embedded (closing asks while the editor mode is on).
        If e.KeyCode = Keys.Escape AndAlso Not embedded_mode Then Close()
    End Sub

    ''' <summary>
    ''' Unlike the Escape key, which does nothing while embedded_mode is set, this button closes the
    ''' window in any mode.
    ''' </summary>
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Close()
    End Sub

    ''' <summary>
    ''' Each tab position maps to its page: 0 triggers, 1 conditions, 2 actions, 3 events, and any
    ''' other index does nothing. Changes that arrive before Iniciado is set are ignored, so setting
    ''' the tab while the view is being built does not run a page switch.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If Not Iniciado Then Return
        Select Case TabControl1.SelectedIndex
            Case 0 : GoToPageTriggers()
            Case 1 : GoToPageConditions()
            Case 2 : GoToPageActions()
            Case 3 : GoToPageEvents()
        End Select
    End Sub
#End Region

#Region "Triggers"
    ''' <summary>
    ''' The item's first three characters after trimming are its type tag, so "[G] ..." gives "[G]";
    ''' an item shorter than three characters would throw in Substring. The match is case-sensitive,
    ''' so "[E]" (event) and "[e]" (ECI) pick different panels. Conditions and events share one
    ''' panel and only events show the activation list; UDP and RS485 commands share one panel and
    ''' only RS485 shows the port choice.
    ''' </summary>
    Private Sub lbTriggerType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbTriggerType.SelectedIndexChanged
        If lbTriggerType.SelectedIndex < 0 Then Return
        Dim tag As String = lbTriggerType.SelectedItem.ToString().Trim().Substring(0, 3)
        Select Case tag
            Case "[G]" : PanelTrigGPIO.BringToFront()
            Case "[I]" : PanelTrigInput.BringToFront()
            Case "[D]" : PanelTrigDate.BringToFront()
            Case "[T]" : PanelTrigTime.BringToFront()
            Case "[C]", "[E]"
                labelTrigEvActivation.Visible = (tag = "[E]")
                lbTrigEventActivations.Visible = (tag = "[E]")
                PanelTrigCondEvent.BringToFront()
            Case "[U]", "[R]"
                panelPort485selection.Visible = (tag = "[R]")
                PanelTrigCommand.BringToFront()
            Case "[A]" : PanelTrigACSI.BringToFront()
            Case "[S]" : PanelSysTrigger.BringToFront()
            Case "[e]" : PanelTrigECI.BringToFront()
        End Select
        ' Once the view is started, each change of type refreshes the condition and event lists
        ' offered to the trigger.
        If Iniciado Then UpdateConditionsAndEventsInTriggersList()
    End Sub

    Private Sub lbTrigGPIO_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbTrigGPIO.SelectedIndexChanged
        ' The input's name ("GPIO Input #01") is offered as the trigger's name.
        If lbTrigGPIO.SelectedIndex < 0 OrElse Not lbTrigGPIO.Enabled Then Return
        Dim item As String = lbTrigGPIO.SelectedItem.ToString()
        ' The name is the text after the first colon, so "G01: GPIO Input #01" gives "GPIO Input
        ' #01"; with no colon, IndexOf returns -1 and the whole item is used.
        txtTriggerName.Text = item.Substring(item.IndexOf(":"c) + 1).Trim()
    End Sub

    ''' <summary>
    ''' All three buttons run this handler, so both the one being unchecked and the one being
    ''' checked pass through it, and each panel's visibility always follows its own button.
    ''' </summary>
    Private Sub rbTrigDate_CheckedChanged(sender As Object, e As EventArgs) Handles rbTrigDateSingle.CheckedChanged, rbTrigDatePeriod.CheckedChanged, rbTrigDateDayOfTheWeek.CheckedChanged
        PanelDate.Visible = rbTrigDateSingle.Checked
        PanelDatePeriod.Visible = rbTrigDatePeriod.Checked
        PanelDaysOfTheWeek.Visible = rbTrigDateDayOfTheWeek.Checked
    End Sub

    ''' <summary>
    ''' A single time reuses the start fields under the label "Time"; BuildTriggerFromPanel then
    ''' copies them into the finish fields.
    ''' </summary>
    Private Sub rbTrigTime_CheckedChanged(sender As Object, e As EventArgs) Handles rbTrigTimeSingle.CheckedChanged, rbTrigTimePeriod.CheckedChanged
        panelTimeFinish.Visible = rbTrigTimePeriod.Checked
        labelTimeStart.Text = If(rbTrigTimePeriod.Checked, "Start", "Time")
    End Sub

    ''' <summary>
    ''' The HEX button's change also runs this handler, so switching to ASCII turns the text back to
    ''' black even when it is not valid hex.
    ''' </summary>
    Private Sub txtTrigCommand_TextChanged(sender As Object, e As EventArgs) Handles txtTrigCommand.TextChanged, rbTrigCmdTypeHEX.CheckedChanged
        ' A HEX command must be hex codes: red while it is not.
        txtTrigCommand.ForeColor = If(rbTrigCmdTypeHEX.Checked AndAlso Not CheckTextIsValidHexCodes(txtTrigCommand.Text), Color.Red, Color.Black)
    End Sub

    ''' <summary>
    ''' Add and Edit share this handler: id stays 0 for Add, and for Edit it is read from the one
    ''' selected row. editionDone is set as soon as a connected device is found, before the row and
    ''' the panel are checked.
    ''' </summary>
    Private Sub btnAddTrigger_Click(sender As Object, e As EventArgs) Handles btnAddTrigger.Click, btnEditTrigger.Click
        If neo Is Nothing OrElse Not neo.Connected Then Return
        Dim id As Byte = 0
        editionDone = True
        If sender.Equals(btnEditTrigger) Then
            If datagridTriggers.SelectedRows.Count <> 1 Then Exit Sub
            id = CByte(datagridTriggers.SelectedRows(0).Cells(0).Value)
        End If
        Dim trigger As Object = BuildTriggerFromPanel()
        If trigger Is Nothing Then
            MessageBox.Show("Choose the trigger's parameters first", "Trigger", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The device's answer is a Collection whose "state" item is compared to NEO_SUCCESS; a
        ' failure shows the result's enum name, and a success shows nothing.
        Dim res As Collection = If(id > 0, neo.foSetEditTrigger(id, trigger), neo.foSetAddTrigger(trigger))
        If res("state") <> NEO240EN.NEO_RESULT.NEO_SUCCESS Then
            MessageBox.Show(CType(res("state"), NEO240EN.NEO_RESULT).ToString, "Error", MessageBoxButtons.OK)
        End If
    End Sub

    ''' <summary>The trigger the shown type panel describes (a NEO240EN.sT_Trigger_… structure); Nothing while a choice is missing.</summary>
    Private Function BuildTriggerFromPanel() As Object
        ' With no type chosen the result is Nothing, which btnAddTrigger_Click reports as missing
        ' parameters.
        If lbTriggerType.SelectedIndex < 0 Then Return Nothing
        Dim name As String = txtTriggerName.Text
        Dim desc As String = txtTriggerDescr.Text
        ' The tag is taken the same way as in lbTriggerType_SelectedIndexChanged, so the structure
        ' built always matches the panel shown.
        Select Case lbTriggerType.SelectedItem.ToString().Trim().Substring(0, 3)
            Case "[G]"
                If Not lbTrigGPIO.Enabled OrElse lbTrigGPIO.SelectedIndex < 0 Then Return Nothing
                ' The code is the first three characters of the GPIO item, for example "G01" from
                ' "G01: GPIO Input #01".
                Return New NEO240EN.sT_Trigger_GPIO With {.code = lbTrigGPIO.SelectedItem.ToString().Trim().Substring(0, 3), .name = name, .desc = desc}
            Case "[I]"
                If domTrigInpuntSource.SelectedIndex < 0 Then Return Nothing
                ' The input number is the list position, counted from 0.
                Return New NEO240EN.sT_Trigger_INPUT With {.inputNum = CByte(domTrigInpuntSource.SelectedIndex), .level = CShort(numTrigInputLevel.Value), .name = name, .desc = desc}
            Case "[D]"
                ' dow starts as an empty array, so the period and single subtypes send an empty
                ' list of days rather than Nothing.
                Dim d As New NEO240EN.sT_Trigger_DATE With {.name = name, .desc = desc, .dow = New Byte() {}}
                If rbTrigDatePeriod.Checked Then
                    ' The subtype is stored as the letter's character code: "P" is 80, "W" is 87
                    ' and "S" is 83.
                    d.subType = CByte(AscW("P"c))
                    d.startY = CUShort(DateTimePickerStart.Value.Year) : d.startM = CByte(DateTimePickerStart.Value.Month) : d.startD = CByte(DateTimePickerStart.Value.Day)
                    d.finishY = CUShort(DateTimePickerFinish.Value.Year) : d.finishM = CByte(DateTimePickerFinish.Value.Month) : d.finishD = CByte(DateTimePickerFinish.Value.Day)
                ElseIf rbTrigDateDayOfTheWeek.Checked Then
                    d.subType = CByte(AscW("W"c))
                    ' The selected row positions become the day bytes; selecting the first and
                    ' third rows gives {0, 2}. A weekly trigger with no day selected is refused.
                    d.dow = lbDaysOfTheWeek.SelectedIndices.Cast(Of Integer)().Select(Function(i) CByte(i)).ToArray()
                    If d.dow.Length = 0 Then Return Nothing
                Else
                    ' A field ticked "any" is 0.
                    Dim day As Date = MonthCalendar1.SelectionStart
                    d.subType = CByte(AscW("S"c))
                    ' For day 15 of month 3 with only "ignore year" ticked, this gives startY 0,
                    ' startM 3 and startD 15.
                    d.startY = If(checkIgnoreYear.Checked, 0US, CUShort(day.Year))
                    d.startM = If(checkIgnoreMonth.Checked, CByte(0), CByte(day.Month))
                    d.startD = If(checkIgnoreDay.Checked, CByte(0), CByte(day.Day))
                End If
                Return d
            Case "[T]"
                Dim t As New NEO240EN.sT_Trigger_TIME With {.name = name, .desc = desc,
                    .startH = CByte(numTimeStartHour.Value), .startM = CByte(numTimeStartMin.Value), .startS = CByte(numTimeStartSec.Value)}
                If rbTrigTimePeriod.Checked Then
                    t.finishH = CByte(numTimeFinishHour.Value) : t.finishM = CByte(numTimeFinishMin.Value) : t.finishS = CByte(numTimeFinishSec.Value)
                Else
                    ' A single time is sent as a period that starts and ends at the same moment,
                    ' for example 08:30:00 to 08:30:00.
                    t.finishH = t.startH : t.finishM = t.startM : t.finishS = t.startS
                End If
                Return t
            Case "[C]"
                If Not lbTrigCondOrEvent.Enabled OrElse lbTrigCondOrEvent.SelectedIndex < 0 Then Return Nothing
                ' The condition id is the list position plus 1, so the first row is id 1; this
                ' relies on the list being in id order.
                Return New NEO240EN.sT_Trigger_CONDITION With {.condId = CByte(lbTrigCondOrEvent.SelectedIndex + 1), .name = name, .desc = desc}
            Case "[E]"
                If Not lbTrigCondOrEvent.Enabled OrElse lbTrigCondOrEvent.SelectedIndex < 0 OrElse lbTrigEventActivations.SelectedIndex < 0 Then Return Nothing
                ' Event id and activation are both list positions plus 1, in the same way as
                ' condition ids.
                Return New NEO240EN.sT_Trigger_EVENT With {.eventId = CByte(lbTrigCondOrEvent.SelectedIndex + 1), .activation = CByte(lbTrigEventActivations.SelectedIndex + 1), .name = name, .desc = desc}
            Case "[U]", "[R]"
                ' ASCII mode sends the text and leaves bin as Nothing. HEX mode converts the text,
                ' and a failed conversion (Nothing) refuses the trigger; cmd_text still carries
                ' the raw text in both modes.
                Dim isText As Boolean = rbTrigCmdTypeASCII.Checked
                Dim bin() As Byte = Nothing
                If isText Then
                    If txtTrigCommand.Text.Length = 0 Then Return Nothing
                Else
                    bin = ConvertHexCodes2Bytes(txtTrigCommand.Text)
                    If bin Is Nothing Then Return Nothing
                End If
                ' The tag is read again here to choose between UDP and RS485; for RS485 the port
                ' is sent as the code's case, "r" when rb485VA is checked and "R" otherwise.
                If lbTriggerType.SelectedItem.ToString().Trim().StartsWith("[U]") Then
                    Return New NEO240EN.sT_Trigger_COMMAND_UDP With {.is_text_cmd = isText, .cmd_text = txtTrigCommand.Text, .cmd_bin = bin, .name = name, .desc = desc}
                End If
                Return New NEO240EN.sT_Trigger_COMMAND_RS485 With {.code = If(rb485VA.Checked, "r", "R"), .is_text_cmd = isText, .cmd_text = txtTrigCommand.Text, .cmd_bin = bin, .name = name, .desc = desc}
            Case "[A]"
                ' This case never returns Nothing: a missing address or button selection (-1)
                ' becomes 0 through Math.Max, while the type index is passed on as it is, even
                ' when -1.
                Return New NEO240EN.sT_Trigger_ACSI With {.type = ConvertListBoxIndexToAcsiType(lbAcsiType.SelectedIndex),
                    .addr = CByte(Math.Max(0, lbAcsiAddr.SelectedIndex)), .button = CByte(Math.Max(0, lbAcsiButton.SelectedIndex)), .name = name, .desc = desc}
            Case "[S]"
                If listSysTrigType.SelectedIndex < 0 OrElse listSysTrigEvents.SelectedIndex < 0 Then Return Nothing
                ' The system trigger's type and event are list positions plus 1, and both must be
                ' chosen.
                Return New NEO240EN.sT_Trigger_SYS With {.type = CByte(listSysTrigType.SelectedIndex + 1), .act = CByte(listSysTrigEvents.SelectedIndex + 1), .name = name, .desc = desc}
            Case "[e]"
                Return New NEO240EN.sT_Trigger_ECI With {.eciNum = CUShort(numECITrig.Value), .name = name, .desc = desc}
        End Select
        ' A tag that matches no case gives Nothing, which is reported as missing parameters.
        Return Nothing
    End Function
#End Region

#Region "Conditions"
    Private Sub lbTAvailable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbTAvailable.SelectedIndexChanged
        ' A trigger goes into the expression once one is picked.
        btnExprAddTrigg.Enabled = lbTAvailable.Enabled AndAlso lbTAvailable.SelectedIndex >= 0
    End Sub

    ''' <summary>
    ''' This follows the same Add/Edit pattern as btnAddTrigger_Click: id 0 adds, and a single
    ''' selected row's first cell gives the id to edit.
    ''' </summary>
    Private Sub btnAddCondition_Click(sender As Object, e As EventArgs) Handles btnAddCondition.Click, btnEditCondition.Click
        If neo Is Nothing OrElse Not neo.Connected Then Return
        Dim id As Byte = 0
        editionDone = True
        If sender.Equals(btnEditCondition) Then
            If datagridConditions.SelectedRows.Count <> 1 Then Exit Sub
            id = CByte(datagridConditions.SelectedRows(0).Cells(0).Value)
        End If
        ' The typed expression is converted by ConvertText2Cond and then checked by the device
        ' object before anything is sent; an invalid expression stops here with a message.
        Dim expr As String = ConvertText2Cond(txtExprBuilding.Text)
        If Not neo.fCheckValidCondition(expr, True) Then
            MessageBox.Show("The expression is not valid, or names a trigger not installed", "Condition", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim res As Collection
        If id > 0 Then
            res = neo.foSetEditCondition(id, expr, txtCondName.Text, txtCondDescr.Text, chkConditionEnabled.Checked)
        Else
            res = neo.foSetAddCondition(expr, txtCondName.Text, txtCondDescr.Text, chkConditionEnabled.Checked)
        End If
        If res("state") <> NEO240EN.NEO_RESULT.NEO_SUCCESS Then
            MessageBox.Show(CType(res("state"), NEO240EN.NEO_RESULT).ToString, "Error", MessageBoxButtons.OK)
        End If
    End Sub
#End Region

#Region "Actions"
    ''' <summary>
    ''' Actions are chosen by list position, so the cases depend on the list's item order. Positions
    ''' not listed (9, 11, 12 and any others) keep the "None" panels and have no parameters or
    ''' targets. Positions 4 and 5 share the command panels, and each shows its own extra panel.
    ''' </summary>
    Private Sub lbAAvailable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbAAvailable.SelectedIndexChanged
        ' The parameters (op1) and the targets (op2) the action takes; the kinds of target it takes.
        Dim op1 As Panel = PanelOp1None
        Dim op2 As Panel = PanelOp2None
        Dim dest() As RadioButton = {}
        Select Case lbAAvailable.SelectedIndex
            Case 0 : op1 = PanelOp1Source : op2 = PanelOp2Dest : dest = {rbOp2Zone}
            Case 1, 2 : op1 = PanelOp1Volume : op2 = PanelOp2Dest : dest = {rbOp2Zone, rbOp2Source}
            Case 3 : op1 = PanelOp1Boolean : op2 = PanelOp2Dest : dest = {rbOp2Zone, rbOp2Source}
            Case 4, 5 : op1 = PanelOp1Command : op2 = PanelOp2Command
            Case 6 : op1 = PanelOp1Boolean : op2 = PanelOp2Dest : dest = {rbOp2GPIO, rbOp2Override}
            Case 7 : op1 = PanelOp1PlayMsg
            Case 8 : op1 = panelOp1Delay
            Case 10 : op1 = PanelOp1OtherActions
            Case 13, 14, 15 : op1 = PanelOp1Boolean : op2 = PanelOp2Dest : dest = {rbOp2Zone}
            Case 16 : op1 = PanelOp1Boolean : op2 = PanelOp2Dest : dest = {rbOp2Error}
        End Select
        PanelUDP_Params.Visible = (lbAAvailable.SelectedIndex = 4)
        PanelRS485_port.Visible = (lbAAvailable.SelectedIndex = 5)
        ' Only the target kinds this action takes are enabled; the others are disabled but keep
        ' their checked state.
        For Each rb As RadioButton In {rbOp2Zone, rbOp2Source, rbOp2GPIO, rbOp2Override, rbOp2Error}
            rb.Enabled = dest.Contains(rb)
        Next
        ' When no allowed kind is checked, the first one is checked; this raises
        ' rbOp2_CheckedChanged, which refills the target list. Moving from action 6 (GPIO checked)
        ' to action 0, for example, checks rbOp2Zone.
        If dest.Length > 0 AndAlso Not dest.Any(Function(rb) rb.Checked) Then dest(0).Checked = True
        ' Playing a message preselects the first available message when none is chosen yet.
        If op1 Is PanelOp1PlayMsg AndAlso cbMsgAvailable.SelectedIndex < 0 AndAlso cbMsgAvailable.Items.Count > 0 Then cbMsgAvailable.SelectedIndex = 0
        op1.BringToFront()
        op2.BringToFront()
    End Sub

    ''' <summary>
    ''' Fills lbOp2Index with the targets of the checked kind, as btnAddAction_Click and
    ''' GetActionToEdit read them: zones by position from 0; sources as their numbers (7 is "MIC",
    ''' the source list of op1 has no 6); GPIO outputs "Gnn"; overrides by position from 1;
    ''' external faults by position from 0.
    ''' </summary>
    Private Sub rbOp2_CheckedChanged(sender As Object, e As EventArgs) Handles rbOp2Zone.CheckedChanged, rbOp2Source.CheckedChanged, rbOp2GPIO.CheckedChanged, rbOp2Override.CheckedChanged, rbOp2Error.CheckedChanged
        ' Both the button being unchecked and the one being checked raise this event; only the
        ' checked one refills the list, which is cleared first.
        If Not CType(sender, RadioButton).Checked OrElse neo Is Nothing Then Return
        lbOp2Index.Items.Clear()
        If sender Is rbOp2Zone Then
            ' The zone count is the length of the zone map when one exists, and the device's
            ' output count otherwise.
            Dim zones As Integer = If(neo.NeoConfig.zm.zones Is Nothing, neo.NeoConfig.deviceInfo.outputsCount, neo.NeoConfig.zm.zones.Length)
            For i As Integer = 1 To zones
                lbOp2Index.Items.Add("Zone " & i.ToString("00"))
            Next
        ElseIf sender Is rbOp2Source Then
            For i As Integer = 0 To lbOp1Source.Items.Count - 1
                ' With 8 sources, positions 0 to 5 map to themselves, position 6 to 7 ("MIC") and
                ' position 7 to 8.
                Dim source As Integer = If(i < 6, i, i + 1)
                lbOp2Index.Items.Add(If(source = 7, "MIC", source.ToString()))
            Next
        ElseIf sender Is rbOp2GPIO Then
            ' The list always offers 14 GPIO outputs, whatever the device reports.
            For i As Integer = 1 To 14
                lbOp2Index.Items.Add("G" & i.ToString("00") & ": GPIO Output #" & i.ToString("00"))
            Next
        ElseIf sender Is rbOp2Override Then
            For i As Integer = 1 To neo.NeoConfig.deviceInfo.outputsCount
                lbOp2Index.Items.Add("Override #" & i.ToString("00"))
            Next
        Else
            ' The list always offers 8 external faults.
            For i As Integer = 1 To 8
                lbOp2Index.Items.Add("External fault #" & i.ToString("00"))
            Next
        End If
    End Sub

    ''' <summary>
    ''' The ASCII button's change runs this handler in either direction, since switching type flips
    ''' both buttons, so the colour is recomputed against rbCommandHex each time.
    ''' </summary>
    Private Sub txtCommand_TextChanged(sender As Object, e As EventArgs) Handles txtCommand.TextChanged, rbCommandAscii.CheckedChanged
        ' A HEX command must be hex codes: red while it is not.
        txtCommand.ForeColor = If(rbCommandHex.Checked AndAlso Not CheckTextIsValidHexCodes(txtCommand.Text), Color.Red, Color.Black)
    End Sub

    Private Sub txtCommand_Click(sender As Object, e As EventArgs) Handles txtCommand.Click
        ' A click takes the whole command, to type a new one over it.
        txtCommand.SelectAll()
    End Sub

    Private Sub checkMsgLoop_CheckedChanged(sender As Object, e As EventArgs) Handles checkMsgLoop.CheckedChanged
        ' A message in a loop has no repetitions.
        numMsgRepetitions.Enabled = Not checkMsgLoop.Checked
    End Sub
#End Region

#Region "Events"
    Private Sub cbEventRetType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbEventRetType.SelectedIndexChanged
        ' Only an in-out event has an output condition.
        Dim inOut As Boolean = cbEventRetType.SelectedIndex >= 0 AndAlso cbEventRetType.SelectedItem.ToString().Trim().Substring(0, 2).ToUpper() = "IN"
        cbOutConditions.Enabled = inOut
        labelOutCondition.Enabled = inOut
    End Sub

    Private Sub chkEventSeqLoop_CheckedChanged(sender As Object, e As EventArgs) Handles chkEventSeqLoop.CheckedChanged
        ' A sequence in a loop has no repetitions.
        numEventSeqRepetitions.Enabled = Not chkEventSeqLoop.Checked
    End Sub
#End Region

End Class

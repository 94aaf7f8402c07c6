Imports System.IO
Imports System.Reflection
Imports MELDAREL.Device
Imports NEOAPP

''' <summary>The event manager screen (formEvents), opened by the main window's Events button.</summary>
Public Class EventsTests

    ''' <summary>
    ''' Every session in this class connects to this one address, while each test passes its own
    ''' distinct number to AppSession, so no two tests share a session.
    ''' </summary>
    Private Const IP As String = "127.0.0.8"

    ''' <summary>Logs in, links to the device and presses Events.</summary>
    Private Shared Function OpenEvents(ByVal s As AppSession) As formEvents
        ' The screen is counted as loaded once the trigger counter shows any text. Callers read
        ' the counters and grids right after this returns, so without the wait they could see
        ' empty boxes instead of "0" or "None".
        Dim f As formEvents = s.Open(Of formEvents)(s.Main.btnEvents)
        Ui.WaitUntil(Function() f.txtTriggersCount.Text <> "")
        Return f
    End Function

    ''' <summary>Presses "Edit mode" and waits until the editors are enabled.</summary>
    Private Shared Sub EnterEditMode(ByVal f As formEvents)
        ' The wait is always on the Events tab's panel, whatever tab is selected. The tests treat
        ' that panel turning enabled as the sign that the screen has switched into its editor.
        Ui.Click(f.btnEditMode)
        Ui.WaitUntil(Function() f.SplitContainerEventsTab.Panel1.Enabled)
    End Sub

    ''' <summary>Clicks an item of a context menu (its ItemClicked, which PerformClick does not raise under Mono).</summary>
    Private Shared Sub MenuClick(ByVal strip As ContextMenuStrip, ByVal item As ToolStripItem)
        ' The method is looked up by name, non-public and per instance, on the strip's runtime
        ' type and invoked with a click on the given item. The item does not need to be shown, so
        ' a menu can be driven without opening it. If the lookup finds nothing, Invoke is called
        ' on Nothing and throws.
        strip.GetType().GetMethod("OnItemClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(strip, New Object() {New ToolStripItemClickedEventArgs(item)})
    End Sub

    ''' <summary>Opens a context menu's items as a right click does (its Opening); False when it was cancelled.</summary>
    Private Shared Function MenuOpens(ByVal strip As ContextMenuStrip) As Boolean
        ' Cancel starts False. Opening handlers may set it, and the result is its negation. The
        ' tests call this before reading menu items' Enabled or Available, since those states are
        ' what the Opening step leaves behind.
        Dim e As New ComponentModel.CancelEventArgs()
        strip.GetType().GetMethod("OnOpening", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(strip, New Object() {e})
        Return Not e.Cancel
    End Function

    ''' <summary>
    ''' DoubleClick is a plain helper with no summary. It raises a left-button double click on a
    ''' grid so the form loads the selected row into its editor panel.
    ''' </summary>
    Private Shared Sub DoubleClick(ByVal grid As DataGridView)
        ' OnMouseDoubleClick is looked up on Control, where it is declared, and Invoke still
        ' dispatches to the grid's own override. The event carries two clicks at x 10, y 30 with
        ' no wheel delta. The tests pick rows beforehand with Ui.SelectRows rather than relying on
        ' that point.
        GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, New Object() {New MouseEventArgs(MouseButtons.Left, 2, 10, 30, 0)})
    End Sub

    ''' <summary>
    ''' What another client of the device has installed: an all-day time trigger T01, condition 1 on it,
    ''' a delay action and event 1 on condition 1.
    ''' </summary>
    Private Shared Sub InstallOneOfEach(ByVal neo As NEO240EN)
        ' It talks to the device object directly, not through the form, just as another client
        ' would. The order matters: the condition names "T01", which the time trigger must already
        ' hold, and the event points at condition 1 and action 1, so both must exist first.
        neo.sEventManagerEnterEditorMode()
        ' Only the finish time is set to 23:59:59, and the start fields keep their defaults, which
        ' makes the trigger span the whole day.
        neo.foSetAddTrigger(New NEO240EN.sT_Trigger_TIME With {.finishH = 23, .finishM = 59, .finishS = 59, .name = "All day"})
        neo.foSetAddCondition("T01", "Always", "", True)
        neo.foSetAddAction(NEO240EN.fBuildActionDelay(0, 0, 5), "Wait", "")
        ' The byte array lists the event's actions by number, here action 1 only, the same form
        ' the tests later read back from eInstalled().actions.
        neo.foSetAddEvent(1, 1, 0, 1, False, False, False, False, False, 1, 0, 0, New Byte() {1}, "Ev", "", True)
        ' True keeps the items. EditModeOff passes False to drop whatever a test left pending.
        neo.foEventManagerExitEditorMode(True)
    End Sub

    ''' <summary>At a test's end, leaves the editor mode so that closing the window does not ask.</summary>
    Private Class EditModeOff
        Implements IDisposable
        ''' <summary>
        ''' The session is held only so that Dispose can reach its device at the end.
        ''' </summary>
        Private ReadOnly session As AppSession
        Public Sub New(ByVal s As AppSession)
            session = s
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            ' It does nothing when the session has no device or the editor is already closed.
            ' Tests open it in the same Using as the session, after it, so VB disposes it first
            ' and the editor is left before the session shuts.
            If session.Neo IsNot Nothing AndAlso session.Neo.EventManagerEditModeActive Then session.Neo.foEventManagerExitEditorMode(False)
        End Sub
    End Class

    ''' <summary>
    ''' Checks that the screen's counters, "active" boxes and grids start empty, then follow changes
    ''' made on the device by another client without any action on the form.
    ''' </summary>
    <Fact>
    Public Sub CountersActiveItemsAndGridsFollowTheDevice()
        Using s As New AppSession(60801, ip:=IP)
            Dim f As formEvents = OpenEvents(s)
            Assert.Equal("0", f.txtTriggersCount.Text)
            Assert.Equal("None", f.txtTriggersActive.Text)
            Assert.Equal(0, f.datagridEvents.Rows.Count)

            InstallOneOfEach(s.Neo)
            ' The wait is on the last things to update: the events-active box and the events grid
            ' row. The counters are only read after it. The active boxes are compared after Trim,
            ' so padding around the codes is allowed.
            Ui.WaitUntil(Function() f.txtEventsActive.Text.Trim() = "1" AndAlso f.datagridEvents.Rows.Count = 1)
            ' All four counters read "1", one item each from InstallOneOfEach, shown as text.
            Assert.Equal({"1", "1", "1", "1"}, {f.txtTriggersCount.Text, f.txtConditionsCount.Text, f.txtActionsCount.Text, f.txtEventsCount.Text})
            Assert.Equal("T01", f.txtTriggersActive.Text.Trim())
            Assert.Equal("1", f.txtConditionsActive.Text.Trim())
            ' Column 1 of the triggers grid holds the code, column 3 of the actions grid the name,
            ' and column 17 of the events grid the event name.
            Assert.Equal("T01", f.datagridTriggers.Rows(0).Cells(1).Value)
            Assert.Equal("Wait", f.datagridActions.Rows(0).Cells(3).Value)
            Assert.Equal("Ev", f.datagridEvents.Rows(0).Cells(17).Value)

            ' The condition switched off elsewhere: the grid and the active lists follow.
            s.Neo.foSetConditionEnable(False, 1)
            ' Disabling condition 1 also takes event 1, which depends on it, off the active list.
            ' The wait is on both that box and column 2 of the condition row turning "No", because
            ' either may update first.
            Ui.WaitUntil(Function() f.txtEventsActive.Text = "None" AndAlso CStr(f.datagridConditions.Rows(0).Cells(2).Value) = "No")
            Assert.Equal("None", f.txtConditionsActive.Text)
        End Using
    End Sub

    ''' <summary>Picks a GPIO input on the trigger panel and presses "Add trigger".</summary>
    Private Shared Sub AddGpioTrigger(ByVal f As formEvents, ByVal code As String)
        ' Index 0 of the type list is the GPIO input panel, as the trigger test below also shows.
        f.TabControl1.SelectedTab = f.TabPageTrig
        f.lbTriggerType.SelectedIndex = 0
        ' Items read like "G01: ...", so the code followed by a colon picks one input. With no
        ' match FindIndex gives -1, which clears the selection.
        f.lbTrigGPIO.SelectedIndex = f.lbTrigGPIO.Items.Cast(Of Object)().ToList().FindIndex(Function(i) i.ToString().Contains(code & ":"))
        Ui.Click(f.btnAddTrigger)
    End Sub

    ''' <summary>
    ''' Covers the editor's switches, visible buttons, disabled panels and yellow grids, and the two
    ''' ways out: discard, which asks first, and confirm, which keeps the edits.
    ''' </summary>
    <Fact>
    Public Sub EditModeKeepsOrDropsTheChanges()
        Using s As New AppSession(60802, ip:=IP), off As New EditModeOff(s)
            Dim f As formEvents = OpenEvents(s)
            f.TabControl1.SelectedTab = f.TabPageTrig
            ' Outside the editor the add button is hidden and the trigger panel is disabled.
            Assert.False(f.btnAddTrigger.Visible)
            Assert.False(f.SplitContainerTriggersTab.Panel1.Enabled)

            EnterEditMode(f)
            Assert.True(s.Neo.EventManagerEditModeActive)
            Assert.True(f.btnAddTrigger.Visible AndAlso f.labelEditMode.Visible)
            Assert.False(f.btnEditMode.Enabled)
            ' A light yellow cell background marks the grids while the editor is open.
            Assert.Equal(Color.LightYellow, f.datagridTriggers.DefaultCellStyle.BackColor)

            ' Discard asks once something was edited: Cancel stays in the editor, OK drops the trigger.
            AddGpioTrigger(f, "G01")
            ' The row appears before any confirmation, so the grid shows pending edits.
            Ui.WaitUntil(Function() f.datagridTriggers.Rows.Count = 1)
            ' The answer is armed before the click that raises the dialog. Cancel must leave the
            ' device in its editor with the new trigger still pending.
            Ui.AnswerNextDialog("Cancel")
            Ui.Click(f.btnDiscardChanges)
            Assert.True(s.Neo.EventManagerEditModeActive)
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.btnDiscardChanges)
            ' After OK the row is gone and the Edit mode button is back. tCount being 0 shows the
            ' device also dropped the trigger, not just the grid.
            Ui.WaitUntil(Function() f.datagridTriggers.Rows.Count = 0 AndAlso f.btnEditMode.Enabled)
            Assert.False(s.Neo.EventManagerEditModeActive)
            Assert.Equal(0, s.Neo.NeoConfig.events.tCount)
            Assert.False(f.btnAddTrigger.Visible)

            ' Confirm keeps it.
            EnterEditMode(f)
            ' A different input is used so that a trigger left over from the discarded round could
            ' not pass the checks below.
            AddGpioTrigger(f, "G02")
            Ui.WaitUntil(Function() f.datagridTriggers.Rows.Count = 1)
            ' No dialog answer is armed here, so confirming is expected to go through without
            ' asking.
            Ui.Click(f.btnConfirmChanges)
            Ui.WaitUntil(Function() f.btnEditMode.Enabled)
            Assert.False(s.Neo.EventManagerEditModeActive)
            ' The device's first installed trigger and the grid's first row both carry G02.
            Assert.Equal("G02", s.Neo.NeoConfig.events.tInstalled(0).code)
            Assert.Equal("G02", f.datagridTriggers.Rows(0).Cells(1).Value)
        End Using
    End Sub

    <Fact>
    Public Sub LeavingTheScreenInEditModeAsksFirst()
        ' Switching to another main screen while edits are pending must ask. Cancel keeps this
        ' form as the shown panel, and OK closes it and discards the pending edits.
        Using s As New AppSession(60803, ip:=IP), off As New EditModeOff(s)
            Dim f As formEvents = OpenEvents(s)
            EnterEditMode(f)
            AddGpioTrigger(f, "G05")
            Ui.WaitUntil(Function() f.datagridTriggers.Rows.Count = 1)

            Ui.AnswerNextDialog("Cancel")
            Ui.Click(s.Main.btnSystem)
            ' Pump lets the click's handlers and any dialog run before the checks, since there is
            ' no single control state to wait on.
            Ui.Pump(300)
            ' Cancel leaves this form as the session's panel and the device still in its editor.
            Assert.Same(f, s.Panel)
            Assert.True(s.Neo.EventManagerEditModeActive)

            Ui.AnswerNextDialog("OK")
            Ui.Click(s.Main.btnGPIO)
            Ui.Pump(300)
            ' After OK the form is disposed and tCount is 0, so leaving throws the pending trigger
            ' away rather than saving it.
            Assert.True(f.IsDisposed)
            Assert.False(s.Neo.EventManagerEditModeActive)
            Assert.Equal(0, s.Neo.NeoConfig.events.tCount)
        End Using
    End Sub

    ''' <summary>
    ''' Walks through adding a GPIO trigger and a time trigger, editing the time one from a double
    ''' click, and building an OR condition from the grid menu.
    ''' </summary>
    <Fact>
    Public Sub TriggersAreAddedAndEditedFromTheirPanels()
        Using s As New AppSession(60804, ip:=IP), off As New EditModeOff(s)
            Dim f As formEvents = OpenEvents(s)
            EnterEditMode(f)

            ' A GPIO input: its name is offered; once installed it is no longer offered.
            f.TabControl1.SelectedTab = f.TabPageTrig
            f.lbTriggerType.SelectedIndex = 0
            ' Index 2 is the third input, so the offered name is "#03" and the code becomes G03.
            f.lbTrigGPIO.SelectedIndex = 2
            Assert.Equal("GPIO Input #03", f.txtTriggerName.Text)
            Ui.Click(f.btnAddTrigger)
            Ui.WaitUntil(Function() f.datagridTriggers.Rows.Count = 1)
            Assert.Equal("G03", f.datagridTriggers.Rows(0).Cells(1).Value)
            ' An installed input drops out of the list, so the same input cannot be added twice.
            Assert.DoesNotContain(f.lbTrigGPIO.Items.Cast(Of Object)(), Function(i) i.ToString().Contains("G03:"))

            ' A time period.
            f.lbTriggerType.SelectedItem = "[T] Time"
            ' Child index 0 puts the time panel at the front of its container's z-order, on top of
            ' the other type panels sharing that space.
            Assert.Equal(0, f.PanelTrigTime.Parent.Controls.GetChildIndex(f.PanelTrigTime))
            f.rbTrigTimePeriod.Checked = True
            f.numTimeStartHour.Value = 8
            f.numTimeFinishHour.Value = 9
            f.numTimeFinishMin.Value = 30
            f.txtTriggerName.Text = "Morning"
            Ui.Click(f.btnAddTrigger)
            ' The new trigger is row 1, after G03. The unset start minutes and seconds stay 0,
            ' which gives "From 08:00:00 to 09:30:00" in column 5.
            Ui.WaitUntil(Function() f.datagridTriggers.Rows.Count = 2)
            Assert.Equal({"T01", "Morning", "From 08:00:00 to 09:30:00"}, {f.datagridTriggers.Rows(1).Cells(1).Value, f.datagridTriggers.Rows(1).Cells(3).Value, f.datagridTriggers.Rows(1).Cells(5).Value})

            ' Edited into a single instant: read back into the panel with a double click, changed, saved.
            Ui.SelectRows(f.datagridTriggers, 1)
            ' The double click must load the stored period back into the panel, including the 30
            ' finish minutes, before anything is changed.
            DoubleClick(f.datagridTriggers)
            Assert.True(f.rbTrigTimePeriod.Checked)
            Assert.Equal(30D, f.numTimeFinishMin.Value)
            f.rbTrigTimeSingle.Checked = True
            f.numTimeStartHour.Value = 12
            Ui.Click(f.btnEditTrigger)
            ' Only the start hour is set for the single instant, so the description becomes "At
            ' 12:00:00".
            Ui.WaitUntil(Function() CStr(f.datagridTriggers.Rows(1).Cells(5).Value) = "At 12:00:00")
            ' Editing keeps the trigger's code: it is still T01 in the same position.
            Assert.Equal("T01", s.Neo.NeoConfig.events.tInstalled(1).code)

            ' Auto-conditions from the grid menu: one OR condition of both triggers.
            Ui.SelectRows(f.datagridTriggers, 0, 1)
            ' Both rows are selected, so the menu must open and offer the OR generator.
            Assert.True(MenuOpens(f.CommonContextMenuStrip))
            Assert.True(f.ToolStripMenuItemGenORCond.Enabled)
            MenuClick(f.CommonContextMenuStrip, f.ToolStripMenuItemGenORCond)
            Ui.WaitUntil(Function() f.datagridConditions.Rows.Count = 1)
            Dim expr As String = s.Neo.NeoConfig.events.cInstalled(0).expr
            ' The order of the two codes inside the generated expression is not fixed, so both
            ' orders pass. The expression is the failure message.
            Assert.True(expr = "(G03|T01)" OrElse expr = "(T01|G03)", expr)
            Assert.Equal("Auto OR condition", f.datagridConditions.Rows(0).Cells(4).Value)
        End Using
    End Sub

    <Fact>
    Public Sub ConditionIsBuiltWithTheButtonsAddedAndEdited()
        Using s As New AppSession(60805, ip:=IP), off As New EditModeOff(s)
            Dim f As formEvents = OpenEvents(s)
            EnterEditMode(f)
            ' Triggers are installed straight on the device while the form is in its editor, and
            ' the available list must pick them up.
            s.Neo.foSetAddTrigger(New NEO240EN.sT_Trigger_GPIO With {.code = "G01", .name = "Door"})
            s.Neo.foSetAddTrigger(New NEO240EN.sT_Trigger_GPIO With {.code = "G02", .name = "Window"})
            Ui.WaitUntil(Function() f.lbTAvailable.Items.Count = 2)
            f.TabControl1.SelectedTab = f.TabPageCond

            ' G01 AND NOT G02, from the buttons.
            f.lbTAvailable.SelectedIndex = 0
            ' The buttons build "G01&!G02". The builder box itself shows words, as the read-back
            ' below checks.
            Ui.Click(f.btnExprAddTrigg)
            Ui.Click(f.btnExprAddAND)
            Ui.Click(f.btnExprAddNOT)
            f.lbTAvailable.SelectedIndex = 1
            Ui.Click(f.btnExprAddTrigg)
            Assert.Equal(Color.Black, f.txtExprBuilding.ForeColor)
            ' The remaining size is 64 minus the symbolic expression's length, here 64 - 8 = 56,
            ' not the length of the worded text.
            Assert.Equal((64 - "G01&!G02".Length).ToString(), f.txtExprRemainingSize.Text)
            f.txtCondName.Text = "Door only"
            Ui.Click(f.btnAddCondition)
            Ui.WaitUntil(Function() f.datagridConditions.Rows.Count = 1)
            Assert.Equal("G01&!G02", s.Neo.NeoConfig.events.cInstalled(0).expr)
            Assert.Equal("Door only", f.datagridConditions.Rows(0).Cells(4).Value)
            ' Double spaces are collapsed before the check because the grid's description may
            ' space its words unevenly.
            Assert.Contains("G01 AND NOT G02", CStr(f.datagridConditions.Rows(0).Cells(3).Value).Replace("  ", " "))

            ' Read back into the editor, changed to G01 OR G02 and saved over it.
            Ui.SelectRows(f.datagridConditions, 0)
            ' The double click puts the stored expression back in the builder in words. Reset then
            ' empties it before the new one is built.
            DoubleClick(f.datagridConditions)
            Assert.Equal("G01 AND NOT G02", f.txtExprBuilding.Text)
            Ui.Click(f.btnExprReset)
            f.lbTAvailable.SelectedIndex = 0
            Ui.Click(f.btnExprAddTrigg)
            Ui.Click(f.btnExprAddOR)
            f.lbTAvailable.SelectedIndex = 1
            Ui.Click(f.btnExprAddTrigg)
            Ui.Click(f.btnEditCondition)
            Ui.WaitUntil(Function() CStr(f.datagridConditions.Rows(0).Cells(3).Value).Contains("OR"))
            Assert.Equal("G01|G02", s.Neo.NeoConfig.events.cInstalled(0).expr)
            ' Editing rewrites condition 1 instead of adding a second one.
            Assert.Equal(1, s.Neo.NeoConfig.events.cCount)
        End Using
    End Sub

    <Fact>
    Public Sub ActionsAreBuiltPerTypeAddedAndEdited()
        Using s As New AppSession(60806, ip:=IP), off As New EditModeOff(s)
            Dim f As formEvents = OpenEvents(s)
            EnterEditMode(f)
            f.TabControl1.SelectedTab = f.TabPageAct

            ' Route input 2 to zones 1 and 3.
            Assert.Equal(0, f.lbAAvailable.SelectedIndex)
            ' The action panel opens on index 0, the route action. Source index 1 shows as "source
            ' 1", and zone indices 0 and 2 show as zones 1 and 3.
            f.lbOp1Source.SelectedIndex = 1
            f.lbOp2Index.SetSelected(0, True)
            f.lbOp2Index.SetSelected(2, True)
            f.txtActionName.Text = "Route"
            Ui.Click(f.btnAddAction)
            Ui.WaitUntil(Function() f.datagridActions.Rows.Count = 1)
            Assert.Equal("Route source 1 to zones 1,3", f.datagridActions.Rows(0).Cells(5).Value)

            ' A delay of 1 min 30 s.
            f.lbAAvailable.SelectedIndex = 8
            ' Index 8 is the delay. One minute and thirty seconds are shown as "Wait 00:01:30".
            f.numDelayMin.Value = 1
            f.numDelaySec.Value = 30
            f.txtActionName.Text = "Wait"
            Ui.Click(f.btnAddAction)
            Ui.WaitUntil(Function() f.datagridActions.Rows.Count = 2)
            Assert.Equal("Wait 00:01:30", f.datagridActions.Rows(1).Cells(5).Value)

            ' Action 1 becomes the EM message in a loop.
            f.lbAAvailable.SelectedIndex = 7
            ' The message list offers " EM " first, spaces included. Checking the loop box
            ' disables the repetition count, which a loop does not use.
            Assert.Equal(" EM ", f.cbMsgAvailable.SelectedItem)
            f.checkMsgLoop.Checked = True
            Assert.False(f.numMsgRepetitions.Enabled)
            f.txtActionName.Text = "Alarm"
            Ui.SelectRows(f.datagridActions, 0)
            ' Edit replaces the selected row 0, so the route action becomes the alarm message.
            ' aCount stays 2.
            Ui.Click(f.btnEditAction)
            Ui.WaitUntil(Function() CStr(f.datagridActions.Rows(0).Cells(3).Value) = "Alarm")
            Assert.Equal("Play EM in a loop on player 1", f.datagridActions.Rows(0).Cells(5).Value)
            Assert.Equal(2, s.Neo.NeoConfig.events.aCount)

            ' The delay read back into its editor.
            Ui.SelectRows(f.datagridActions, 1)
            ' Reading back must reselect type 8 and restore both numbers and the name, all of
            ' which were changed since the delay was added.
            DoubleClick(f.datagridActions)
            Assert.Equal(8, f.lbAAvailable.SelectedIndex)
            Assert.Equal({1D, 30D}, {f.numDelayMin.Value, f.numDelaySec.Value})
            Assert.Equal("Wait", f.txtActionName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EventRunsTheQueuedActionsAddedAndEdited()
        Using s As New AppSession(60807, ip:=IP), off As New EditModeOff(s)
            Dim f As formEvents = OpenEvents(s)
            EnterEditMode(f)
            s.Neo.foSetAddTrigger(New NEO240EN.sT_Trigger_GPIO With {.code = "G01", .name = "Door"})
            s.Neo.foSetAddCondition("G01", "Open", "", True)
            s.Neo.foSetAddCondition("!G01", "Closed", "", True)
            s.Neo.foSetAddAction(NEO240EN.fBuildActionDelay(0, 0, 5), "Wait", "")
            s.Neo.foSetAddAction(s.Neo.fBuildActionRoute(1, {0US}), "Route", "")
            ' The condition list has one entry more than the two installed conditions, so index 1
            ' is condition 1 and index 2 is condition 2.
            Ui.WaitUntil(Function() f.cbAAvailable.Items.Count = 2 AndAlso f.cbInConditions.Items.Count = 3)
            f.TabControl1.SelectedTab = f.TabPageEvents

            ' In-out event from condition 1 to condition 2, running Route then Wait, reordered to Wait then Route.
            f.cbInConditions.SelectedIndex = 1
            ' Only the "In-out" return type enables the output condition.
            f.cbEventRetType.SelectedItem = "In-out"
            Assert.True(f.cbOutConditions.Enabled)
            f.cbOutConditions.SelectedIndex = 2
            f.cbAAvailable.SelectedIndex = 1
            Ui.Click(f.btnQueueAction)
            f.cbAAvailable.SelectedIndex = 0
            Ui.Click(f.btnQueueAction)
            ' Actions queue in click order, each shown as position, two-digit action number and
            ' name.
            Assert.Equal({"1º: 02: Route", "2º: 01: Wait"}, f.lbActionsSequence.Items.Cast(Of String)().ToArray())
            f.lbActionsSequence.SelectedIndex = 1
            ' The first item of the list's menu, used with the second entry selected, moves it up
            ' one place, giving Wait then Route.
            MenuClick(f.ContextMenuActionList, f.ContextMenuActionList.Items(0))
            Assert.Equal({"1º: 01: Wait", "2º: 02: Route"}, f.lbActionsSequence.Items.Cast(Of String)().ToArray())
            f.txtEventName.Text = "Door alarm"
            Ui.Click(f.btnAddEvent)
            Ui.WaitUntil(Function() f.datagridEvents.Rows.Count = 1)
            Dim ev As NEO240EN.sT_EVENT = s.Neo.NeoConfig.events.eInstalled(0)
            ' On the device, In-out is stored as ret 2 with cond_in 1 and cond_out 2. The actions
            ' array keeps the queue's order.
            Assert.Equal({1, 2, 2}, {CInt(ev.cond_in), CInt(ev.cond_out), CInt(ev.ret)})
            Assert.Equal(New Byte() {1, 2}, ev.actions)
            ' Column 9 shows the return type, column 7 the two condition numbers each followed by
            ' two spaces, and column 17 the name.
            Assert.Equal({"In-out", "01  02  ", "Door alarm"}, {f.datagridEvents.Rows(0).Cells(9).Value, f.datagridEvents.Rows(0).Cells(7).Value, f.datagridEvents.Rows(0).Cells(17).Value})

            ' Edited into a single event repeated in a loop.
            f.cbEventRetType.SelectedItem = "Single"
            ' Going back to "Single" disables the output condition, and after the edit the device
            ' stores cond_out as 0.
            Assert.False(f.cbOutConditions.Enabled)
            f.chkEventSeqLoop.Checked = True
            Ui.SelectRows(f.datagridEvents, 0)
            Ui.Click(f.btnEditEvent)
            Ui.WaitUntil(Function() CStr(f.datagridEvents.Rows(0).Cells(9).Value) = "Single")
            Assert.Equal("Loop", f.datagridEvents.Rows(0).Cells(10).Value)
            Assert.Equal(0, CInt(s.Neo.NeoConfig.events.eInstalled(0).cond_out))

            ' Read back into the editor.
            f.lbActionsSequence.Items.Clear()
            ' The queue is emptied and another return type chosen first, so the checks below can
            ' only pass if the double click loads the row. Row 0 is still selected from the edit.
            f.cbEventRetType.SelectedIndex = 2
            DoubleClick(f.datagridEvents)
            Assert.Equal("Single", f.cbEventRetType.SelectedItem)
            Assert.Equal(2, f.lbActionsSequence.Items.Count)
            Assert.True(f.chkEventSeqLoop.Checked)
        End Using
    End Sub

    ''' <summary>
    ''' Checks which grid menu items are offered outside and inside the editor, and that each one
    ''' acts on the selected rows.
    ''' </summary>
    <Fact>
    Public Sub GridMenuActsOnTheSelectedRows()
        Using s As New AppSession(60808, ip:=IP), off As New EditModeOff(s)
            Dim f As formEvents = OpenEvents(s)
            InstallOneOfEach(s.Neo)
            Ui.WaitUntil(Function() f.datagridEvents.Rows.Count = 1)
            Dim menu As ContextMenuStrip = f.CommonContextMenuStrip

            ' Outside the editor: launch and stop the event.
            f.TabControl1.SelectedTab = f.TabPageEvents
            ' Outside the editor the menu allows launching and entering the editor but not
            ' clearing.
            Ui.SelectRows(f.datagridEvents, 0)
            Assert.True(MenuOpens(menu))
            Assert.True(f.ToolStripMenuItemLaunch.Enabled AndAlso f.ToolStripMenuItemEnterEditMode.Enabled)
            Assert.False(f.ToolStripMenuItemClear.Enabled)
            MenuClick(menu, f.ToolStripMenuItemLaunch)
            Ui.WaitUntil(Function() f.txtEventsOnExecution.Text.Trim() = "1")
            ' Launching records a time on the device's event, so lastExecution has moved off
            ' Date.MinValue.
            Assert.NotEqual(Date.MinValue, s.Neo.NeoConfig.events.eInstalled(0).lastExecution)
            MenuClick(menu, f.ToolStripMenuItemStop)
            Ui.WaitUntil(Function() f.txtEventsOnExecution.Text = "None")

            ' In the editor (entered from the menu): disable, read back, clear.
            MenuClick(menu, f.ToolStripMenuItemEnterEditMode)
            ' The menu entry opens the editor the same way the button does, so the same panel
            ' signals it.
            Ui.WaitUntil(Function() f.SplitContainerEventsTab.Panel1.Enabled)
            Assert.True(MenuOpens(menu))
            Assert.False(f.ToolStripMenuItemLaunch.Enabled)
            ' Inside the editor the options swap: launch is off, clear is on, and reading the
            ' config back is offered.
            Assert.True(f.ToolStripMenuItemClear.Enabled AndAlso f.ToolStripMenuItemReadConfig.Available)
            MenuClick(menu, f.ToolStripMenuItemDisable)
            Ui.WaitUntil(Function() CStr(f.datagridEvents.Rows(0).Cells(3).Value) = "No")
            MenuClick(menu, f.ToolStripMenuItemReadConfig)
            Assert.Equal("Ev", f.txtEventName.Text)
            ' The read-back shows the event as disabled, so it reflects the disable just made and
            ' not the original installed state.
            Assert.False(f.chkEventEnabled.Checked)
            MenuClick(menu, f.ToolStripMenuItemClear)
            Ui.WaitUntil(Function() f.datagridEvents.Rows.Count = 0)

            ' Clear all conditions, then the trigger.
            f.TabControl1.SelectedTab = f.TabPageCond
            ' On the conditions tab the menu's clear-all entry is labelled for conditions, so its
            ' text depends on the tab shown.
            Ui.SelectRows(f.datagridConditions, 0)
            Assert.True(MenuOpens(menu))
            Assert.Equal("Clear All Conditions", f.ToolStripMenuItemClearAll.Text)
            MenuClick(menu, f.ToolStripMenuItemClearAll)
            Ui.WaitUntil(Function() f.datagridConditions.Rows.Count = 0)
            f.TabControl1.SelectedTab = f.TabPageTrig
            Ui.SelectRows(f.datagridTriggers, 0)
            MenuClick(menu, f.ToolStripMenuItemClear)
            Ui.WaitUntil(Function() f.datagridTriggers.Rows.Count = 0)
            ' The action is left untouched: clearing events, conditions and triggers does not
            ' remove actions. The device counts already reflect these pending edits inside the
            ' editor.
            Assert.Equal({0, 0, 1, 0}, {s.Neo.NeoConfig.events.tCount, s.Neo.NeoConfig.events.cCount, s.Neo.NeoConfig.events.aCount, s.Neo.NeoConfig.events.eCount})
        End Using
    End Sub

    <Fact>
    Public Sub ExportedEventsComeBackAfterAFactoryReset()
        ' Any old file is deleted first, so the validity check below can only pass on a file this
        ' export wrote.
        Dim file As String = Path.Combine(Path.GetTempPath(), "a8-events-export.bin")
        If IO.File.Exists(file) Then IO.File.Delete(file)
        Using s As New AppSession(60809, ip:=IP)
            Dim f As formEvents = OpenEvents(s)
            InstallOneOfEach(s.Neo)
            Ui.WaitUntil(Function() f.datagridEvents.Rows.Count = 1)

            ' The save dialog is answered with the path, so the export writes to it.
            Ui.AnswerNextDialog("Save", file)
            Ui.Click(f.btnExportEvents)
            Assert.True(s.Neo.CheckValidExportedEventsFile(file))

            Ui.AnswerNextDialog("OK")
            ' The reset asks first. After OK, both grids empty and the action count is 0.
            Ui.Click(f.btnFactoryReset)
            Ui.WaitUntil(Function() f.datagridEvents.Rows.Count = 0 AndAlso f.datagridTriggers.Rows.Count = 0)
            Assert.Equal(0, s.Neo.NeoConfig.events.aCount)

            ' Two answers are queued in order: the file to open, then OK on the confirmation that
            ' follows.
            Ui.AnswerNextDialog("Open", file)
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.btnImportEvents)
            ' The wait includes the actions counter, so all item kinds are back and not only the
            ' event.
            Ui.WaitUntil(Function() f.datagridEvents.Rows.Count = 1 AndAlso f.txtActionsCount.Text = "1")
            Assert.Equal({"T01", "All day"}, {f.datagridTriggers.Rows(0).Cells(1).Value, f.datagridTriggers.Rows(0).Cells(3).Value})
            Assert.Equal("Ev", s.Neo.NeoConfig.events.eInstalled(0).name)
        End Using
        ' The file is removed only when the test gets this far. A file left by a failed run is
        ' deleted at the next start.
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub EncoderTestFileIsAggregatedInEditModeAndABadFileIsRefused()
        Dim file As String = Path.Combine(Path.GetTempPath(), "a8-events-encoded.bin")
        Dim bad As String = Path.Combine(Path.GetTempPath(), "a8-events-bad.bin")
        ' Fifteen arbitrary bytes make a file that is not an events export, for the import to
        ' refuse.
        IO.File.WriteAllBytes(bad, New Byte() {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15})
        If IO.File.Exists(file) Then IO.File.Delete(file)
        Using s As New AppSession(60810, ip:=IP), off As New EditModeOff(s)
            Dim f As formEvents = OpenEvents(s)
            InstallOneOfEach(s.Neo)
            Ui.WaitUntil(Function() f.datagridEvents.Rows.Count = 1)

            Ui.AnswerNextDialog("Save", file)
            Ui.Click(f.btnTEST_Encoder)
            ' The encoder test button writes a file that passes the same check as an export.
            Assert.True(s.Neo.CheckValidExportedEventsFile(file))

            ' Not a file of events: refused, nothing changes.
            Ui.AnswerNextDialog("Open", bad)
            ' The bad file is chosen and the refusal acknowledged. The event count staying 1 shows
            ' nothing was replaced.
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.btnImportEvents)
            Ui.Pump(600)
            Assert.Equal(1, s.Neo.NeoConfig.events.eCount)

            ' Aggregating needs the editor mode; then every item is added after the ones there.
            Ui.AnswerNextDialog("OK")
            ' Outside the editor, aggregating only shows a dialog, and the trigger count is
            ' unchanged.
            Ui.Click(f.btnAggregateEvents)
            Assert.Equal(1, s.Neo.NeoConfig.events.tCount)
            EnterEditMode(f)
            Ui.AnswerNextDialog("Open", file)
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.btnAggregateEvents)
            ' The file's items are appended after the installed ones, giving two of each.
            Ui.WaitUntil(Function() f.datagridEvents.Rows.Count = 2)
            Assert.Equal({"T01", "T02"}, {f.datagridTriggers.Rows(0).Cells(1).Value, f.datagridTriggers.Rows(1).Cells(1).Value})
            ' The appended items are renumbered: the trigger becomes T02, its condition is
            ' rewritten to "T02", and the new event's action list points at action 2 instead of 1.
            Assert.Equal("T02", s.Neo.NeoConfig.events.cInstalled(1).expr)
            Assert.Equal(New Byte() {2}, s.Neo.NeoConfig.events.eInstalled(1).actions)
        End Using
        IO.File.Delete(file)
        IO.File.Delete(bad)
    End Sub

    <Fact>
    Public Sub EditModeIsRefusedInSafeModeAndCannotBeLeftOverNinetyNineItems()
        Using s As New AppSession(60811, ip:=IP), off As New EditModeOff(s)
            Dim f As formEvents = OpenEvents(s)
            ' The flag is set straight in the device's state, then cleared again so the rest of
            ' the test can enter the editor.
            s.Neo.NeoConfig.deviceInfo.safeModeActivated = True
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.btnEditMode)
            Assert.False(s.Neo.EventManagerEditModeActive)
            s.Neo.NeoConfig.deviceInfo.safeModeActivated = False

            EnterEditMode(f)
            s.Neo.foSetAddTrigger(New NEO240EN.sT_Trigger_GPIO With {.code = "G01"})
            ' One hundred conditions are added through the device, one more than the limit the
            ' screen allows when leaving the editor.
            For i As Integer = 1 To 100
                s.Neo.foSetAddCondition("G01", "c" & i, "", True)
            Next
            Ui.WaitUntil(Function() f.txtConditionsCount.Text = "100" AndAlso f.datagridConditions.Rows.Count = 100)
            ' The counter turns red at 100.
            Assert.Equal(Color.Red, f.txtConditionsCount.ForeColor)
            Ui.AnswerNextDialog("OK")
            ' Confirming is refused after a dialog, and the device stays in its editor.
            Ui.Click(f.btnConfirmChanges)
            Assert.True(s.Neo.EventManagerEditModeActive)

            ' One cleared from the grid: 99 are kept.
            f.TabControl1.SelectedTab = f.TabPageCond
            ' Row 99 is the hundredth condition.
            Ui.SelectRows(f.datagridConditions, 99)
            MenuClick(f.CommonContextMenuStrip, f.ToolStripMenuItemClear)
            Ui.WaitUntil(Function() f.txtConditionsCount.Text = "99")
            Assert.Equal(Color.Black, f.txtConditionsCount.ForeColor)
            ' At 99 the counter is black again, and confirming goes through without a dialog being
            ' armed.
            Ui.Click(f.btnConfirmChanges)
            Assert.False(s.Neo.EventManagerEditModeActive)
            Assert.Equal(99, s.Neo.NeoConfig.events.cCount)
        End Using
    End Sub

    <Fact>
    Public Sub IncompleteOrInvalidItemsAreRefused()
        ' Each item here is incomplete or malformed and must be refused, leaving the device's
        ' counts at zero, except for the one command that is corrected.
        Using s As New AppSession(60812, ip:=IP), off As New EditModeOff(s)
            Dim f As formEvents = OpenEvents(s)
            EnterEditMode(f)
            f.TabControl1.SelectedTab = f.TabPageTrig

            ' A condition trigger with no condition chosen.
            f.lbTriggerType.SelectedItem = "[C] Condition"
            ' Choosing "[C] Condition" without picking a condition must be refused with a dialog.
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.btnAddTrigger)
            Ui.Pump(200)
            Assert.Equal(0, s.Neo.NeoConfig.events.tCount)

            ' A HEX command that is not hex: red and refused; once mended it is installed.
            f.lbTriggerType.SelectedItem = "[U] UDP command"
            ' In HEX mode every pair must be hex digits. "1G" is not, so the text turns red and
            ' adding is refused.
            f.rbTrigCmdTypeHEX.Checked = True
            f.txtTrigCommand.Text = "0A 1G"
            Assert.Equal(Color.Red, f.txtTrigCommand.ForeColor)
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.btnAddTrigger)
            Ui.Pump(200)
            Assert.Equal(0, s.Neo.NeoConfig.events.tCount)
            f.txtTrigCommand.Text = "0A 1F"
            Assert.Equal(Color.Black, f.txtTrigCommand.ForeColor)
            ' Once the text is valid it is added without any dialog.
            Ui.Click(f.btnAddTrigger)
            Ui.WaitUntil(Function() f.datagridTriggers.Rows.Count = 1)
            ' The stored trigger is decoded back into its UDP command form. The spaced pairs "0A
            ' 1F" become the two bytes &HA and &H1F.
            Assert.Equal(New Byte() {&HA, &H1F}, DirectCast(NEO240EN.fDecodeTrigger(s.Neo.NeoConfig.events.tInstalled(0)), NEO240EN.sT_Trigger_COMMAND_UDP).cmd_bin)

            ' A condition that does not parse, and one naming a trigger not installed.
            f.TabControl1.SelectedTab = f.TabPageCond
            ' "U01 AND" ends on an operator and does not parse, so it turns red. U01 is the UDP
            ' trigger just added.
            f.txtExprBuilding.Text = "U01 AND"
            Assert.Equal(Color.Red, f.txtExprBuilding.ForeColor)
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.btnAddCondition)
            ' "U01 OR G05" parses and stays black but names G05, which is not installed, so it is
            ' still refused.
            f.txtExprBuilding.Text = "U01 OR G05"
            Assert.Equal(Color.Black, f.txtExprBuilding.ForeColor)
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.btnAddCondition)
            Ui.Pump(200)
            Assert.Equal(0, s.Neo.NeoConfig.events.cCount)

            ' A UDP action to an address that is none, and an event without actions.
            f.TabControl1.SelectedTab = f.TabPageAct
            ' Index 4 is the UDP action. 300 is outside an address octet's 0 to 255 range.
            f.lbAAvailable.SelectedIndex = 4
            f.txtIP.Text = "300.1.1.1"
            f.txtCommand.Text = "PING"
            Ui.Click(f.btnAddAction)
            ' A condition on U01 is installed directly so the event has a condition to start from,
            ' and only its missing actions are left to refuse.
            s.Neo.foSetAddCondition("U01", "", "", True)
            Ui.WaitUntil(Function() f.cbInConditions.Items.Count = 2)
            f.TabControl1.SelectedTab = f.TabPageEvents
            f.cbInConditions.SelectedIndex = 1
            Ui.Click(f.btnAddEvent)
            Ui.Pump(600)
            Assert.Equal(0, s.Neo.NeoConfig.events.aCount)
            Assert.Equal(0, s.Neo.NeoConfig.events.eCount)
        End Using

        ' A message play with no message to choose: below firmware 125, nothing recorded.
        Using s As New AppSession(60816, ip:=IP, deviceOptions:={"--etxfw", "121"}), off As New EditModeOff(s)
            ' A separate session is needed because the device option is given when the session is
            ' created. The message list is empty and adding the action records nothing.
            Dim f As formEvents = OpenEvents(s)
            EnterEditMode(f)
            f.TabControl1.SelectedTab = f.TabPageAct
            f.lbAAvailable.SelectedIndex = 7
            Assert.Equal(0, f.cbMsgAvailable.Items.Count)
            Ui.Click(f.btnAddAction)
            Ui.Pump(300)
            Assert.Equal(0, s.Neo.NeoConfig.events.aCount)
        End Using
    End Sub

    <Fact>
    Public Sub AcsiTriggerKeepsTheSystemChosen()
        ' An ACSI button trigger must keep the system type chosen for it and restore that type,
        ' not the list's first entry, when read back.
        Using s As New AppSession(60813, ip:=IP), off As New EditModeOff(s)
            Dim f As formEvents = OpenEvents(s)
            EnterEditMode(f)
            f.TabControl1.SelectedTab = f.TabPageTrig
            f.lbTriggerType.SelectedItem = "[A] ACSI button"
            f.lbAcsiType.SelectedItem = BrandText("MPS8Z+")
            f.lbAcsiAddr.SelectedIndex = 3
            f.lbAcsiButton.SelectedIndex = 5
            Ui.Click(f.btnAddTrigger)
            Ui.WaitUntil(Function() f.datagridTriggers.Rows.Count = 1)
            ' Address index 3 and button index 5 appear as address 3 and button 5 in the
            ' description.
            Assert.Equal("ACSI type 2, address 3, button 5", f.datagridTriggers.Rows(0).Cells(5).Value)

            ' The type list is moved to index 0 first, so the read-back has to restore the chosen
            ' type.
            f.lbAcsiType.SelectedIndex = 0
            Ui.SelectRows(f.datagridTriggers, 0)
            DoubleClick(f.datagridTriggers)
            Assert.Equal(BrandText("MPS8Z+"), f.lbAcsiType.SelectedItem)
            Assert.Equal(5, f.lbAcsiButton.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub TriggerPanelsAreReadBackAsTheyWereSet()
        ' Adds one trigger of each remaining type on top of the installed T01, then reads each
        ' back into its panel.
        Using s As New AppSession(60814, ip:=IP), off As New EditModeOff(s)
            Dim f As formEvents = OpenEvents(s)
            InstallOneOfEach(s.Neo)
            EnterEditMode(f)
            f.TabControl1.SelectedTab = f.TabPageTrig
            Ui.WaitUntil(Function() f.datagridTriggers.Rows.Count = 1)

            ' Any year on 15 March; Monday and Wednesday; while event 1 does not run; text on the VA port; while in fault.
            f.lbTriggerType.SelectedItem = "[D] Date"
            ' With the year ignored, the stored date shows "****" for the year.
            f.MonthCalendar1.SetDate(New Date(2025, 3, 15))
            f.checkIgnoreYear.Checked = True
            Ui.Click(f.btnAddTrigger)
            f.rbTrigDateDayOfTheWeek.Checked = True
            f.lbDaysOfTheWeek.SetSelected(1, True)
            f.lbDaysOfTheWeek.SetSelected(3, True)
            Ui.Click(f.btnAddTrigger)
            f.lbTriggerType.SelectedItem = "[E] Event"
            f.lbTrigCondOrEvent.SelectedIndex = 0
            f.lbTrigEventActivations.SelectedIndex = 1
            Ui.Click(f.btnAddTrigger)
            f.lbTriggerType.SelectedItem = "[R] RS485 command"
            f.txtTrigCommand.Text = "HELLO"
            f.rb485VA.Checked = True
            Ui.Click(f.btnAddTrigger)
            f.lbTriggerType.SelectedItem = "[S] System state"
            f.listSysTrigType.SelectedIndex = 1
            f.listSysTrigEvents.SelectedIndex = 0
            Ui.Click(f.btnAddTrigger)
            ' There are six rows: T01 from InstallOneOfEach plus the five added here in order. The
            ' RS485 code is lower case "r01".
            Ui.WaitUntil(Function() f.datagridTriggers.Rows.Count = 6)
            Assert.Equal({"D01", "D02", "E01", "r01", "S01"}, Enumerable.Range(1, 5).Select(Function(r) CStr(f.datagridTriggers.Rows(r).Cells(1).Value)).ToArray())
            Assert.Equal("Date ****-03-15", f.datagridTriggers.Rows(1).Cells(5).Value)

            ' Each read back into its panel (a blank panel first).
            Dim read = Sub(row As Integer)
                           ' The type is set to index 0 before each read, so every panel check
                           ' depends on the double click choosing the right type again.
                           f.lbTriggerType.SelectedIndex = 0
                           Ui.SelectRows(f.datagridTriggers, row)
                           DoubleClick(f.datagridTriggers)
                       End Sub
            read(1)
            Assert.True(f.rbTrigDateSingle.Checked AndAlso f.checkIgnoreYear.Checked AndAlso Not f.checkIgnoreMonth.Checked)
            ' Because the year was ignored, the calendar shows 15 March of the current year, not
            ' the year set.
            Assert.Equal(New Date(Date.Now.Year, 3, 15), f.MonthCalendar1.SelectionStart)
            ' The weekday selection is cleared first, so the read-back has to select indices 1 and
            ' 3 again.
            f.lbDaysOfTheWeek.ClearSelected()
            read(2)
            Assert.True(f.rbTrigDateDayOfTheWeek.Checked)
            Assert.Equal({1, 3}, f.lbDaysOfTheWeek.SelectedIndices.Cast(Of Integer)().ToArray())
            read(3)
            Assert.Equal("[E] Event", f.lbTriggerType.SelectedItem)
            Assert.Equal({0, 1}, {f.lbTrigCondOrEvent.SelectedIndex, f.lbTrigEventActivations.SelectedIndex})
            ' PA is chosen before the read, so finding VA checked proves the port was restored.
            ' The text command comes back in ASCII mode.
            f.rb485PA.Checked = True
            read(4)
            Assert.True(f.rb485VA.Checked AndAlso f.rbTrigCmdTypeASCII.Checked)
            Assert.Equal("HELLO", f.txtTrigCommand.Text)
            read(5)
            Assert.Equal({1, 0}, {f.listSysTrigType.SelectedIndex, f.listSysTrigEvents.SelectedIndex})
        End Using
    End Sub

    <Fact>
    Public Sub ActionTargetsAreReadBackAsTheyWereSet()
        Using s As New AppSession(60815, ip:=IP), off As New EditModeOff(s)
            Dim f As formEvents = OpenEvents(s)
            EnterEditMode(f)
            f.TabControl1.SelectedTab = f.TabPageAct

            ' Volume of source 1 and the microphone; GPIO override 2; actions 1 and 2; external fault 3; AL three times on player 2.
            f.lbAAvailable.SelectedIndex = 1
            ' Option 2 set to sources, with indices 1 and 6. The grid names them sources 1 and 7,
            ' while the list items read "1" and "MIC".
            f.rbOp2Source.Checked = True
            f.lbOp2Index.SetSelected(1, True)
            f.lbOp2Index.SetSelected(6, True)
            f.numActionVolume.Value = -10
            Ui.Click(f.btnAddAction)
            f.lbAAvailable.SelectedIndex = 6
            f.rbOp2Override.Checked = True
            f.lbOp2Index.SetSelected(1, True)
            Ui.Click(f.btnAddAction)
            ' The list of other actions fills from installed actions, so the wait makes sure both
            ' exist before they are picked.
            Ui.WaitUntil(Function() f.lbOtherActions.Items.Count = 2)
            f.lbAAvailable.SelectedIndex = 10
            f.lbOtherActions.SetSelected(0, True)
            f.lbOtherActions.SetSelected(1, True)
            Ui.Click(f.btnAddAction)
            ' Index 16 is the external fault action. Index 2 shows as fault 3, and the checked box
            ' as "on".
            f.lbAAvailable.SelectedIndex = 16
            f.lbOp2Index.SetSelected(2, True)
            f.checkActionBoolean.Checked = True
            Ui.Click(f.btnAddAction)
            f.lbAAvailable.SelectedIndex = 7
            f.cbMsgAvailable.SelectedItem = " AL "
            f.numMsgRepetitions.Value = 3
            f.rbSlot2.Checked = True
            Ui.Click(f.btnAddAction)
            Ui.WaitUntil(Function() f.datagridActions.Rows.Count = 5)
            Assert.Equal({"Volume -10 dB on sources 1,7", "Override 2 off", "Run actions 1,2", "External faults 3 on", "Play AL x3 on player 2"},
                         Enumerable.Range(0, 5).Select(Function(r) CStr(f.datagridActions.Rows(r).Cells(5).Value)).ToArray())

            Dim read = Sub(row As Integer)
                           ' Index 9 is chosen and the shared target list cleared before each
                           ' double click. Each check then depends on the row being loaded and not
                           ' on what an earlier action left.
                           f.lbAAvailable.SelectedIndex = 9
                           f.lbOp2Index.ClearSelected()
                           Ui.SelectRows(f.datagridActions, row)
                           DoubleClick(f.datagridActions)
                       End Sub
            read(0)
            Assert.True(f.rbOp2Source.Checked)
            Assert.Equal({"1", "MIC"}, f.lbOp2Index.SelectedItems.Cast(Of String)().ToArray())
            read(1)
            Assert.True(f.rbOp2Override.Checked)
            Assert.Equal({1}, f.lbOp2Index.SelectedIndices.Cast(Of Integer)().ToArray())
            f.lbOtherActions.ClearSelected()
            read(2)
            Assert.Equal({0, 1}, f.lbOtherActions.SelectedIndices.Cast(Of Integer)().ToArray())
            read(3)
            Assert.True(f.rbOp2Error.Checked AndAlso f.checkActionBoolean.Checked)
            Assert.Equal({2}, f.lbOp2Index.SelectedIndices.Cast(Of Integer)().ToArray())
            read(4)
            Assert.Equal(" AL ", f.cbMsgAvailable.SelectedItem)
            ' The AL message keeps three repetitions, not a loop, on slot 2.
            Assert.True(f.rbSlot2.Checked AndAlso Not f.checkMsgLoop.Checked)
            Assert.Equal(3D, f.numMsgRepetitions.Value)
        End Using
    End Sub
End Class

' formEvents' view (InitializeComponent, Dispose): every control the other parts declare, laid out in code.
Partial Class formEvents
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()

        ' --- Every control first: handlers that run while the view is built find the others there.
        Me.StatusStrip1 = New StatusStrip() : Me.ToolStripStatusLabel1 = New ToolStripStatusLabel()
        Me.Timer1 = New Timer(Me.components) : Me.Timer2 = New Timer(Me.components)
        Me.SplitContainerTop = New SplitContainer() : Me.TabControl1 = New TabControl()
        Me.TabPageTrig = New TabPage() : Me.TabPageCond = New TabPage() : Me.TabPageAct = New TabPage() : Me.TabPageEvents = New TabPage()
        Me.txtTriggersCount = New TextBox() : Me.txtConditionsCount = New TextBox() : Me.txtActionsCount = New TextBox() : Me.txtEventsCount = New TextBox()
        Me.textEvacSeqCount = New TextBox() : Me.txtTriggersActive = New TextBox() : Me.txtConditionsActive = New TextBox()
        Me.txtEventsActive = New TextBox() : Me.txtEventsOnExecution = New TextBox() : Me.labelFullEdition = New Label()
        Me.btnExportEvents = New Button() : Me.btnImportEvents = New Button() : Me.btnAggregateEvents = New Button()
        Me.btnFactoryReset = New Button() : Me.btnTEST_Encoder = New Button() : Me.btnBack = New Button()
        Me.PanelEditMode = New Panel() : Me.btnEditMode = New Button() : Me.btnConfirmChanges = New Button() : Me.btnDiscardChanges = New Button()
        Me.labelEditMode = New Label() : Me.Label13 = New Label() : Me.Label14 = New Label()
        Me.CommonContextMenuStrip = New ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemEnterEditMode = New ToolStripMenuItem() : Me.ToolStripMenuItemReadConfig = New ToolStripMenuItem()
        Me.ToolStripMenuItemEnable = New ToolStripMenuItem() : Me.ToolStripMenuItemDisable = New ToolStripMenuItem()
        Me.ToolStripMenuItemLaunch = New ToolStripMenuItem() : Me.ToolStripMenuItemStop = New ToolStripMenuItem()
        Me.ToolStripMenuItemClear = New ToolStripMenuItem() : Me.ToolStripMenuItemClearAll = New ToolStripMenuItem()
        Me.ToolStripMenuItemGenSingleCond = New ToolStripMenuItem() : Me.ToolStripMenuItemGenORCond = New ToolStripMenuItem() : Me.ToolStripMenuItemGenANDCond = New ToolStripMenuItem()
        Me.ToolStripMenuSeparator1 = New ToolStripSeparator() : Me.ToolStripMenuSeparator2 = New ToolStripSeparator()
        Me.ToolStripMenuSeparator3 = New ToolStripSeparator() : Me.ToolStripMenuSeparator4 = New ToolStripSeparator()
        Me.ContextMenuActionList = New ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New ToolStripMenuItem() : Me.ToolStripMenuItem2 = New ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New ToolStripMenuItem() : Me.ToolStripMenuItem4 = New ToolStripMenuItem()
        ' triggers
        Me.SplitContainerTriggersTab = New SplitContainer() : Me.SplitContainerInstalledTriggers = New SplitContainer() : Me.SplitContainerTriggers = New SplitContainer()
        Me.Label25 = New Label() : Me.datagridTriggers = New DataGridView() : Me.SplitContainer9 = New SplitContainer() : Me.lbTriggerType = New ListBox()
        Me.Panel1 = New Panel() : Me.Label52 = New Label() : Me.Label53 = New Label() : Me.txtTriggerName = New TextBox() : Me.txtTriggerDescr = New TextBox()
        Me.btnAddTrigger = New Button() : Me.btnEditTrigger = New Button()
        Me.PanelTrigGPIO = New Panel() : Me.lbTrigGPIO = New ListBox()
        Me.PanelTrigCommand = New Panel() : Me.Label51 = New Label() : Me.txtTrigCommand = New TextBox() : Me.rbTrigCmdTypeASCII = New RadioButton() : Me.rbTrigCmdTypeHEX = New RadioButton()
        Me.panelPort485selection = New Panel() : Me.rb485PA = New RadioButton() : Me.rb485VA = New RadioButton()
        Me.PanelTrigCondEvent = New Panel() : Me.labelConditionEventsForTrigger = New Label() : Me.lbTrigCondOrEvent = New ListBox()
        Me.labelTrigEvActivation = New Label() : Me.lbTrigEventActivations = New ListBox()
        Me.PanelTrigDate = New Panel() : Me.rbTrigDateSingle = New RadioButton() : Me.rbTrigDatePeriod = New RadioButton() : Me.rbTrigDateDayOfTheWeek = New RadioButton()
        Me.PanelDate = New Panel() : Me.MonthCalendar1 = New MonthCalendar() : Me.panelDateItemsIgnore = New Panel()
        Me.checkIgnoreDay = New CheckBox() : Me.checkIgnoreMonth = New CheckBox() : Me.checkIgnoreYear = New CheckBox()
        Me.PanelDatePeriod = New Panel() : Me.DateTimePickerStart = New DateTimePicker() : Me.DateTimePickerFinish = New DateTimePicker()
        Me.PanelDaysOfTheWeek = New Panel() : Me.lbDaysOfTheWeek = New ListBox()
        Me.PanelTrigTime = New Panel() : Me.rbTrigTimeSingle = New RadioButton() : Me.rbTrigTimePeriod = New RadioButton() : Me.labelTimeStart = New Label()
        Me.numTimeStartHour = New NumericUpDown() : Me.numTimeStartMin = New NumericUpDown() : Me.numTimeStartSec = New NumericUpDown()
        Me.panelTimeFinish = New Panel() : Me.numTimeFinishHour = New NumericUpDown() : Me.numTimeFinishMin = New NumericUpDown() : Me.numTimeFinishSec = New NumericUpDown()
        Me.PanelTrigInput = New Panel() : Me.Label75 = New Label() : Me.domTrigInpuntSource = New DomainUpDown() : Me.Label74 = New Label() : Me.numTrigInputLevel = New NumericUpDown()
        Me.PanelTrigACSI = New Panel() : Me.Label78 = New Label() : Me.Label79 = New Label() : Me.Label80 = New Label()
        Me.lbAcsiType = New ListBox() : Me.lbAcsiAddr = New ListBox() : Me.lbAcsiButton = New ListBox()
        Me.PanelSysTrigger = New Panel() : Me.Label84 = New Label() : Me.Label85 = New Label() : Me.listSysTrigType = New ListBox() : Me.listSysTrigEvents = New ListBox()
        Me.PanelTrigECI = New Panel() : Me.numECITrig = New NumericUpDown()
        Me.DataGridViewTextBoxColumn13 = New DataGridViewTextBoxColumn() : Me.colTriggerCode = New DataGridViewTextBoxColumn() : Me.Column15 = New DataGridViewCheckBoxColumn()
        Me.colTriggerName = New DataGridViewTextBoxColumn() : Me.colTriggerDesc = New DataGridViewTextBoxColumn() : Me.Column12 = New DataGridViewTextBoxColumn()
        ' conditions
        Me.SplitContainerConditionsTab = New SplitContainer() : Me.SplitContainerInstalledConditions = New SplitContainer() : Me.SplitContainerConditions = New SplitContainer()
        Me.Label21 = New Label() : Me.datagridConditions = New DataGridView() : Me.Label4 = New Label() : Me.lbTAvailable = New ListBox()
        Me.GroupBox1 = New GroupBox() : Me.btnExprAddTrigg = New Button() : Me.btnExprAddAND = New Button() : Me.btnExprAddOR = New Button()
        Me.btnExprAddNOT = New Button() : Me.btnExprAddBRACKET = New Button() : Me.btnExprReset = New Button()
        Me.Label3 = New Label() : Me.txtExprBuilding = New TextBox() : Me.Label12 = New Label() : Me.txtExprRemainingSize = New TextBox()
        Me.Panel2 = New Panel() : Me.Label54 = New Label() : Me.Label55 = New Label() : Me.txtCondName = New TextBox() : Me.txtCondDescr = New TextBox()
        Me.chkConditionEnabled = New CheckBox() : Me.btnAddCondition = New Button() : Me.btnEditCondition = New Button()
        Me.DataGridViewTextBoxColumn2 = New DataGridViewTextBoxColumn() : Me.DataGridViewCheckBoxColumn1 = New DataGridViewCheckBoxColumn() : Me.Column11 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New DataGridViewTextBoxColumn() : Me.DataGridViewTextBoxColumn11 = New DataGridViewTextBoxColumn() : Me.DataGridViewTextBoxColumn12 = New DataGridViewTextBoxColumn()
        ' actions
        Me.SplitContainerActionsTab = New SplitContainer() : Me.SplitContainerInstalledActions = New SplitContainer() : Me.SplitContainerActions = New SplitContainer()
        Me.Label20 = New Label() : Me.datagridActions = New DataGridView() : Me.SplitContainerActionsTop = New SplitContainer() : Me.SplitContainerActionsTopLeft = New SplitContainer()
        Me.Label28 = New Label() : Me.lbAAvailable = New ListBox()
        Me.Panel3 = New Panel() : Me.txtActionName = New TextBox() : Me.txtActionDesc = New TextBox() : Me.btnAddAction = New Button() : Me.btnEditAction = New Button()
        Me.PanelOp1Source = New Panel() : Me.Label36 = New Label() : Me.lbOp1Source = New ListBox()
        Me.PanelOp1Volume = New Panel() : Me.Label31 = New Label() : Me.numActionVolume = New NumericUpDown()
        Me.PanelOp1Boolean = New Panel() : Me.Label33 = New Label() : Me.checkActionBoolean = New CheckBox()
        Me.PanelOp1Command = New Panel() : Me.Label32 = New Label() : Me.rbCommandAscii = New RadioButton() : Me.rbCommandHex = New RadioButton()
        Me.PanelUDP_Params = New Panel() : Me.Label27 = New Label() : Me.txtIP = New TextBox() : Me.Label29 = New Label() : Me.numPortUDP = New NumericUpDown()
        Me.PanelRS485_port = New Panel() : Me.rbPortPA_Action485 = New RadioButton() : Me.rbPortVA_Action485 = New RadioButton()
        Me.PanelOp1PlayMsg = New Panel() : Me.cbMsgAvailable = New ComboBox() : Me.Label60 = New Label() : Me.numMsgRepetitions = New NumericUpDown()
        Me.checkMsgLoop = New CheckBox() : Me.rbSlot1 = New RadioButton() : Me.rbSlot2 = New RadioButton()
        Me.panelOp1Delay = New Panel() : Me.Label66 = New Label() : Me.numDelayHour = New NumericUpDown() : Me.numDelayMin = New NumericUpDown() : Me.numDelaySec = New NumericUpDown()
        Me.PanelOp1OtherActions = New Panel() : Me.Label42 = New Label() : Me.lbOtherActions = New ListBox()
        Me.PanelOp1None = New Panel() : Me.Label67 = New Label()
        Me.PanelOp2Dest = New Panel() : Me.Label37 = New Label() : Me.rbOp2Zone = New RadioButton() : Me.rbOp2Source = New RadioButton() : Me.rbOp2GPIO = New RadioButton()
        Me.rbOp2Override = New RadioButton() : Me.rbOp2Error = New RadioButton() : Me.lbOp2Index = New ListBox() : Me.btnCleanOp2 = New Button()
        Me.PanelOp2Command = New Panel() : Me.Label30 = New Label() : Me.txtCommand = New TextBox() : Me.Label34 = New Label()
        Me.PanelOp2None = New Panel() : Me.Label44 = New Label()
        Me.DataGridViewTextBoxColumn1 = New DataGridViewTextBoxColumn() : Me.DataGridViewCheckBoxColumn2 = New DataGridViewCheckBoxColumn() : Me.DataGridViewTextBoxColumn3 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New DataGridViewTextBoxColumn() : Me.DataGridViewTextBoxColumn5 = New DataGridViewTextBoxColumn() : Me.Column13 = New DataGridViewTextBoxColumn()
        ' events
        Me.SplitContainerEventsTab = New SplitContainer() : Me.SplitContainerInstalledEvents = New SplitContainer() : Me.SplitContainerEvents = New SplitContainer()
        Me.Label16 = New Label() : Me.datagridEvents = New DataGridView() : Me.SplitContainer10 = New SplitContainer()
        Me.Label18 = New Label() : Me.cbInConditions = New ComboBox() : Me.cbEventRetType = New ComboBox() : Me.labelOutCondition = New Label() : Me.cbOutConditions = New ComboBox()
        Me.Label63 = New Label() : Me.cbEventExeMode = New ComboBox() : Me.Label17 = New Label() : Me.numEventPrio = New NumericUpDown()
        Me.Label15 = New Label() : Me.numEventTimeoutMin = New NumericUpDown() : Me.numEventTimeoutSec = New NumericUpDown()
        Me.Label24 = New Label() : Me.numEventSeqRepetitions = New NumericUpDown() : Me.chkEventSeqLoop = New CheckBox()
        Me.chkUndoActions = New CheckBox() : Me.chkRememberTrigger = New CheckBox() : Me.chkVAEvent = New CheckBox() : Me.chkEvacSequence = New CheckBox()
        Me.labelAvailableActions = New Label() : Me.cbAAvailable = New ComboBox() : Me.btnQueueAction = New Button() : Me.Label19 = New Label() : Me.lbActionsSequence = New ListBox()
        Me.Panel5 = New Panel() : Me.Label89 = New Label() : Me.Label90 = New Label() : Me.txtEventName = New TextBox() : Me.txtEventDesc = New TextBox()
        Me.chkEventEnabled = New CheckBox() : Me.btnAddEvent = New Button() : Me.btnEditEvent = New Button()
        Me.DataGridViewTextBoxColumn6 = New DataGridViewTextBoxColumn() : Me.Column16 = New DataGridViewTextBoxColumn() : Me.DataGridViewCheckBoxColumn3 = New DataGridViewCheckBoxColumn()
        Me.Enabled_ = New DataGridViewTextBoxColumn() : Me.Column1 = New DataGridViewTextBoxColumn() : Me.DataGridViewTextBoxColumn7 = New DataGridViewTextBoxColumn()
        Me.Cond_out = New DataGridViewTextBoxColumn() : Me.Action = New DataGridViewTextBoxColumn() : Me.Column6 = New DataGridViewTextBoxColumn()
        Me.Column2 = New DataGridViewTextBoxColumn() : Me.Column7 = New DataGridViewTextBoxColumn() : Me.Column8 = New DataGridViewTextBoxColumn()
        Me.Column10 = New DataGridViewTextBoxColumn() : Me.colVaEvent = New DataGridViewTextBoxColumn() : Me.Column9 = New DataGridViewTextBoxColumn()
        Me.Column3 = New DataGridViewTextBoxColumn() : Me.Column14 = New DataGridViewTextBoxColumn() : Me.DataGridViewTextBoxColumn8 = New DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New DataGridViewTextBoxColumn()

        Me.SuspendLayout()

        ' --- Window: the status line below, the counters and file buttons above the tabs.
        Me.AutoScaleMode = AutoScaleMode.None
        Me.ClientSize = New Size(1200, 740)
        Me.MinimumSize = New Size(1000, 600)
        Me.KeyPreview = True
        Me.Text = "Events manager"
        Me.StatusStrip1.Items.Add(Me.ToolStripStatusLabel1)
        Me.Timer1.Interval = 1000
        Me.Timer1.Enabled = True
        Me.Timer2.Interval = 100
        Me.Timer2.Enabled = True

        Me.SplitContainerTop.Dock = DockStyle.Fill
        Me.SplitContainerTop.Orientation = Orientation.Horizontal
        Me.SplitContainerTop.FixedPanel = FixedPanel.Panel1
        Me.SplitContainerTop.IsSplitterFixed = True
        Me.SplitContainerTop.Size = New Size(1200, 718)
        Me.SplitContainerTop.SplitterDistance = 96
        Me.Controls.Add(Me.SplitContainerTop)
        Me.Controls.Add(Me.StatusStrip1)

        Dim header As Control = Me.SplitContainerTop.Panel1
        ViewCaption(header, "Triggers", 8, 4) : ViewPut(header, Me.txtTriggersCount, 8, 20, 60, 22)
        ViewCaption(header, "Conditions", 74, 4) : ViewPut(header, Me.txtConditionsCount, 74, 20, 60, 22)
        ViewCaption(header, "Actions", 140, 4) : ViewPut(header, Me.txtActionsCount, 140, 20, 60, 22)
        ViewCaption(header, "Events", 206, 4) : ViewPut(header, Me.txtEventsCount, 206, 20, 60, 22)
        ViewCaption(header, "Evac seq.", 272, 4) : ViewPut(header, Me.textEvacSeqCount, 272, 20, 60, 22)
        For Each t As TextBox In {Me.txtTriggersCount, Me.txtConditionsCount, Me.txtActionsCount, Me.txtEventsCount, Me.textEvacSeqCount}
            t.ReadOnly = True
        Next
        ViewPut(header, Me.labelFullEdition, 8, 52, 320, 18, "Full edition: VA events restrictions disabled")
        Me.labelFullEdition.ForeColor = Color.Red
        ViewCaption(header, "Active triggers", 340, 4) : ViewPut(header, Me.txtTriggersActive, 340, 20, 130, 70)
        ViewCaption(header, "Active conditions", 476, 4) : ViewPut(header, Me.txtConditionsActive, 476, 20, 130, 70)
        ViewCaption(header, "Active events", 612, 4) : ViewPut(header, Me.txtEventsActive, 612, 20, 130, 70)
        ViewCaption(header, "Events running", 748, 4) : ViewPut(header, Me.txtEventsOnExecution, 748, 20, 130, 70)
        For Each t As TextBox In {Me.txtTriggersActive, Me.txtConditionsActive, Me.txtEventsActive, Me.txtEventsOnExecution}
            t.Multiline = True
            t.ReadOnly = True
            t.ScrollBars = ScrollBars.Vertical
        Next
        ViewPut(header, Me.btnExportEvents, 890, 4, 140, 26, "Export events")
        ViewPut(header, Me.btnImportEvents, 890, 34, 140, 26, "Import events")
        ViewPut(header, Me.btnAggregateEvents, 890, 64, 140, 26, "Aggregate from file")
        ViewPut(header, Me.btnFactoryReset, 1040, 4, 140, 26, "Factory reset")
        ViewPut(header, Me.btnTEST_Encoder, 1040, 34, 140, 26, "Encoder test")
        ViewPut(header, Me.btnBack, 1040, 64, 140, 26, "Back")

        Me.TabControl1.Dock = DockStyle.Fill
        Me.TabControl1.Size = New Size(1200, 618)
        Me.TabPageTrig.Text = "Triggers"
        Me.TabPageCond.Text = "Conditions"
        Me.TabPageAct.Text = "Actions"
        Me.TabPageEvents.Text = "Events"
        Me.TabControl1.TabPages.AddRange({Me.TabPageTrig, Me.TabPageCond, Me.TabPageAct, Me.TabPageEvents})
        Me.SplitContainerTop.Panel2.Controls.Add(Me.TabControl1)

        ' --- Each tab: the editor above; below, the installed items' grid and the host of the edit-mode bar.
        ViewTab(Me.TabPageTrig, Me.SplitContainerTriggersTab, Me.SplitContainerInstalledTriggers, Me.Label25, "Installed triggers", Me.SplitContainerTriggers, Me.datagridTriggers)
        ViewTab(Me.TabPageCond, Me.SplitContainerConditionsTab, Me.SplitContainerInstalledConditions, Me.Label21, "Installed conditions", Me.SplitContainerConditions, Me.datagridConditions)
        ViewTab(Me.TabPageAct, Me.SplitContainerActionsTab, Me.SplitContainerInstalledActions, Me.Label20, "Installed actions", Me.SplitContainerActions, Me.datagridActions)
        ViewTab(Me.TabPageEvents, Me.SplitContainerEventsTab, Me.SplitContainerInstalledEvents, Me.Label16, "Installed events", Me.SplitContainerEvents, Me.datagridEvents)

        ' The edit-mode bar (moved to the shown tab by GoToPage…).
        Me.PanelEditMode.Dock = DockStyle.Fill
        ViewPut(Me.PanelEditMode, Me.btnEditMode, 4, 3, 110, 24, "Edit mode")
        ViewPut(Me.PanelEditMode, Me.btnConfirmChanges, 120, 3, 110, 24, "Confirm changes")
        ViewPut(Me.PanelEditMode, Me.btnDiscardChanges, 236, 3, 110, 24, "Discard changes")
        ViewPut(Me.PanelEditMode, Me.labelEditMode, 356, 7, 160, 18, "EDIT MODE")
        Me.labelEditMode.ForeColor = Color.Red
        Me.labelEditMode.Font = New Font(Me.Font, FontStyle.Bold)
        Me.labelEditMode.Visible = False
        ViewPut(Me.PanelEditMode, Me.Label13, 530, 7, 330, 18, "Double click or Enter on a row: read it into the editor")
        ViewPut(Me.PanelEditMode, Me.Label14, 870, 7, 300, 18, "Right click on the list: more options")
        Me.SplitContainerEvents.Panel2.Controls.Add(Me.PanelEditMode)

        ' Grid menu: the items each tab shows are chosen on opening.
        Me.ToolStripMenuItemEnterEditMode.Text = "Enter edit mode"
        Me.ToolStripMenuItemReadConfig.Text = "Read into the editor"
        Me.ToolStripMenuItemEnable.Text = "Enable"
        Me.ToolStripMenuItemDisable.Text = "Disable"
        Me.ToolStripMenuItemLaunch.Text = "Launch"
        Me.ToolStripMenuItemStop.Text = "Stop"
        Me.ToolStripMenuItemClear.Text = "Clear"
        Me.ToolStripMenuItemClearAll.Text = "Clear All"
        Me.ToolStripMenuItemGenSingleCond.Text = "Make a condition of each trigger"
        Me.ToolStripMenuItemGenORCond.Text = "Make an OR condition of the triggers"
        Me.ToolStripMenuItemGenANDCond.Text = "Make an AND condition of the triggers"
        Me.CommonContextMenuStrip.Items.AddRange(New ToolStripItem() {Me.ToolStripMenuItemEnterEditMode, Me.ToolStripMenuItemReadConfig, Me.ToolStripMenuSeparator1,
            Me.ToolStripMenuItemEnable, Me.ToolStripMenuItemDisable, Me.ToolStripMenuSeparator3, Me.ToolStripMenuItemLaunch, Me.ToolStripMenuItemStop,
            Me.ToolStripMenuSeparator2, Me.ToolStripMenuItemClear, Me.ToolStripMenuItemClearAll, Me.ToolStripMenuSeparator4,
            Me.ToolStripMenuItemGenSingleCond, Me.ToolStripMenuItemGenORCond, Me.ToolStripMenuItemGenANDCond})
        Me.ToolStripMenuItem1.Text = "Move up"
        Me.ToolStripMenuItem2.Text = "Move down"
        Me.ToolStripMenuItem3.Text = "Delete"
        Me.ToolStripMenuItem4.Text = "Delete all"
        Me.ContextMenuActionList.Items.AddRange(New ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})

        ' --- Triggers editor: the type, its panel, name and description.
        Dim trig As Control = Me.SplitContainerTriggersTab.Panel1
        Me.SplitContainer9.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        ViewPut(trig, Me.SplitContainer9, 4, 4, 780, 252)
        Me.SplitContainer9.SplitterDistance = 200
        Me.SplitContainer9.FixedPanel = FixedPanel.Panel1
        Me.lbTriggerType.Dock = DockStyle.Fill
        Me.lbTriggerType.Items.AddRange({"[G] GPIO input", "[I] Audio input level", "[D] Date", "[T] Time", "[C] Condition", "[E] Event",
                                         "[U] UDP command", "[R] RS485 command", "[A] ACSI button", "[S] System state", "[e] ECI input"})
        Me.SplitContainer9.Panel1.Controls.Add(Me.lbTriggerType)
        Dim trigPanels As Control = Me.SplitContainer9.Panel2
        For Each p As Panel In {Me.PanelTrigGPIO, Me.PanelTrigCommand, Me.PanelTrigCondEvent, Me.PanelTrigDate, Me.PanelTrigTime, Me.PanelTrigInput,
                                Me.PanelTrigACSI, Me.PanelSysTrigger, Me.PanelTrigECI}
            p.Dock = DockStyle.Fill
            trigPanels.Controls.Add(p)
        Next
        Me.lbTrigGPIO.Dock = DockStyle.Fill
        Me.PanelTrigGPIO.Controls.Add(Me.lbTrigGPIO)

        ViewPut(Me.PanelTrigCommand, Me.Label51, 4, 4, 300, 16, "Command")
        ViewPut(Me.PanelTrigCommand, Me.txtTrigCommand, 4, 20, 560, 22)
        ViewPut(Me.PanelTrigCommand, Me.rbTrigCmdTypeASCII, 4, 48, 90, 22, "ASCII")
        ViewPut(Me.PanelTrigCommand, Me.rbTrigCmdTypeHEX, 100, 48, 90, 22, "HEX")
        Me.rbTrigCmdTypeASCII.Checked = True
        ViewPut(Me.PanelTrigCommand, Me.panelPort485selection, 4, 76, 300, 26)
        ViewPut(Me.panelPort485selection, Me.rb485PA, 0, 2, 120, 22, "PA port")
        ViewPut(Me.panelPort485selection, Me.rb485VA, 130, 2, 120, 22, "VA port")
        Me.rb485PA.Checked = True

        ViewPut(Me.PanelTrigCondEvent, Me.labelConditionEventsForTrigger, 4, 4, 300, 16, " ")
        ViewPut(Me.PanelTrigCondEvent, Me.lbTrigCondOrEvent, 4, 22, 300, 224)
        ViewPut(Me.PanelTrigCondEvent, Me.labelTrigEvActivation, 312, 4, 200, 16, "Active while")
        ViewPut(Me.PanelTrigCondEvent, Me.lbTrigEventActivations, 312, 22, 200, 60)
        Me.lbTrigEventActivations.Items.AddRange({"Event running", "Event not running"})

        ViewPut(Me.PanelTrigDate, Me.rbTrigDateSingle, 4, 4, 110, 22, "Single date")
        ViewPut(Me.PanelTrigDate, Me.rbTrigDatePeriod, 120, 4, 110, 22, "Period")
        ViewPut(Me.PanelTrigDate, Me.rbTrigDateDayOfTheWeek, 236, 4, 150, 22, "Days of the week")
        For Each p As Panel In {Me.PanelDate, Me.PanelDatePeriod, Me.PanelDaysOfTheWeek}
            ViewPut(Me.PanelTrigDate, p, 4, 30, 560, 220)
        Next
        ViewPut(Me.PanelDate, Me.MonthCalendar1, 0, 0, 230, 165)
        Me.MonthCalendar1.MaxSelectionCount = 1
        ViewPut(Me.PanelDate, Me.panelDateItemsIgnore, 250, 0, 160, 80)
        ViewPut(Me.panelDateItemsIgnore, Me.checkIgnoreDay, 0, 0, 150, 22, "Any day")
        ViewPut(Me.panelDateItemsIgnore, Me.checkIgnoreMonth, 0, 24, 150, 22, "Any month")
        ViewPut(Me.panelDateItemsIgnore, Me.checkIgnoreYear, 0, 48, 150, 22, "Any year")
        ViewCaption(Me.PanelDatePeriod, "From", 0, 4) : ViewPut(Me.PanelDatePeriod, Me.DateTimePickerStart, 50, 0, 200, 22)
        ViewCaption(Me.PanelDatePeriod, "To", 0, 34) : ViewPut(Me.PanelDatePeriod, Me.DateTimePickerFinish, 50, 30, 200, 22)
        ViewPut(Me.PanelDaysOfTheWeek, Me.lbDaysOfTheWeek, 0, 0, 160, 130)
        Me.lbDaysOfTheWeek.SelectionMode = SelectionMode.MultiSimple
        Me.lbDaysOfTheWeek.Items.AddRange({"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.rbTrigDateSingle.Checked = True

        ViewPut(Me.PanelTrigTime, Me.rbTrigTimeSingle, 4, 4, 110, 22, "Single time")
        ViewPut(Me.PanelTrigTime, Me.rbTrigTimePeriod, 120, 4, 110, 22, "Period")
        ViewPut(Me.PanelTrigTime, Me.labelTimeStart, 4, 38, 60, 16, "Time")
        ViewPut(Me.PanelTrigTime, ViewNum(Me.numTimeStartHour, 0, 23, 0), 70, 34, 50, 22)
        ViewPut(Me.PanelTrigTime, ViewNum(Me.numTimeStartMin, 0, 59, 0), 124, 34, 50, 22)
        ViewPut(Me.PanelTrigTime, ViewNum(Me.numTimeStartSec, 0, 59, 0), 178, 34, 50, 22)
        ViewPut(Me.PanelTrigTime, Me.panelTimeFinish, 4, 62, 300, 28)
        ViewCaption(Me.panelTimeFinish, "Finish", 0, 6)
        ViewPut(Me.panelTimeFinish, ViewNum(Me.numTimeFinishHour, 0, 23, 0), 66, 2, 50, 22)
        ViewPut(Me.panelTimeFinish, ViewNum(Me.numTimeFinishMin, 0, 59, 0), 120, 2, 50, 22)
        ViewPut(Me.panelTimeFinish, ViewNum(Me.numTimeFinishSec, 0, 59, 0), 174, 2, 50, 22)
        Me.rbTrigTimeSingle.Checked = True

        ViewPut(Me.PanelTrigInput, Me.Label75, 4, 4, 160, 16, "Input")
        ViewPut(Me.PanelTrigInput, Me.domTrigInpuntSource, 4, 20, 160, 22)
        For i As Integer = 1 To 8
            Me.domTrigInpuntSource.Items.Add("Input " & i)
        Next
        Me.domTrigInpuntSource.ReadOnly = True
        Me.domTrigInpuntSource.SelectedIndex = 0
        ViewPut(Me.PanelTrigInput, Me.Label74, 180, 4, 120, 16, "Level above (dB)")
        ViewPut(Me.PanelTrigInput, ViewNum(Me.numTrigInputLevel, -90, 0, -30), 180, 20, 80, 22)

        ViewPut(Me.PanelTrigACSI, Me.Label78, 4, 4, 130, 16, "System")
        ViewPut(Me.PanelTrigACSI, Me.lbAcsiType, 4, 20, 130, 226)
        ViewPut(Me.PanelTrigACSI, Me.Label79, 140, 4, 130, 16, "Address")
        ViewPut(Me.PanelTrigACSI, Me.lbAcsiAddr, 140, 20, 130, 226)
        Me.lbAcsiAddr.Items.Add("<any>")
        For i As Integer = 1 To 32
            Me.lbAcsiAddr.Items.Add("Address " & i)
        Next
        ViewPut(Me.PanelTrigACSI, Me.Label80, 276, 4, 130, 16, "Button")
        ViewPut(Me.PanelTrigACSI, Me.lbAcsiButton, 276, 20, 130, 226)

        ViewPut(Me.PanelSysTrigger, Me.Label84, 4, 4, 200, 16, "System state")
        ViewPut(Me.PanelSysTrigger, Me.listSysTrigType, 4, 20, 200, 100)
        Me.listSysTrigType.Items.AddRange({"Emergency", "Fault", "Disabled", "Test mode"})
        ViewPut(Me.PanelSysTrigger, Me.Label85, 212, 4, 200, 16, "Active while the state is")
        ViewPut(Me.PanelSysTrigger, Me.listSysTrigEvents, 212, 20, 200, 60)
        Me.listSysTrigEvents.Items.AddRange({"On", "Off"})

        ViewCaption(Me.PanelTrigECI, "ECI number", 4, 4)
        ViewPut(Me.PanelTrigECI, ViewNum(Me.numECITrig, 1, 1024, 1), 4, 20, 100, 22)
        Me.PanelTrigGPIO.BringToFront()

        ViewPut(trig, Me.Panel1, 790, 4, 396, 252)
        ViewPut(Me.Panel1, Me.Label52, 4, 4, 200, 16, "Name")
        ViewPut(Me.Panel1, Me.txtTriggerName, 4, 20, 388, 22)
        ViewPut(Me.Panel1, Me.Label53, 4, 48, 200, 16, "Description")
        ViewPut(Me.Panel1, Me.txtTriggerDescr, 4, 64, 388, 22)
        ViewPut(Me.Panel1, Me.btnAddTrigger, 4, 96, 120, 28, "Add trigger")
        ViewPut(Me.Panel1, Me.btnEditTrigger, 130, 96, 120, 28, "Edit trigger")

        ViewColumns(Me.datagridTriggers, {Me.DataGridViewTextBoxColumn13, Me.colTriggerCode, Me.Column15, Me.colTriggerName, Me.colTriggerDesc, Me.Column12},
                    {"ID", "Code", "In use", "Name", "Description", "Trigger"}, {40, 50, 50, 180, 250, 0})

        ' --- Conditions editor: an expression of the installed triggers.
        Dim cond As Control = Me.SplitContainerConditionsTab.Panel1
        ViewPut(cond, Me.Label4, 4, 4, 300, 16, "Available triggers")
        ViewPut(cond, Me.lbTAvailable, 4, 20, 300, 234)
        ViewPut(cond, Me.GroupBox1, 312, 4, 470, 58, "Add to the expression")
        ViewPut(Me.GroupBox1, Me.btnExprAddTrigg, 6, 20, 110, 28, "Trigger")
        ViewPut(Me.GroupBox1, Me.btnExprAddAND, 120, 20, 70, 28, "AND")
        ViewPut(Me.GroupBox1, Me.btnExprAddOR, 194, 20, 70, 28, "OR")
        ViewPut(Me.GroupBox1, Me.btnExprAddNOT, 268, 20, 70, 28, "NOT")
        ViewPut(Me.GroupBox1, Me.btnExprAddBRACKET, 342, 20, 60, 28, "( )")
        ViewPut(Me.GroupBox1, Me.btnExprReset, 406, 20, 58, 28, "Reset")
        Me.btnExprAddTrigg.Enabled = False
        ViewPut(cond, Me.Label3, 312, 68, 200, 16, "Expression")
        ViewPut(cond, Me.txtExprBuilding, 312, 84, 470, 22)
        ViewPut(cond, Me.Label12, 312, 114, 150, 16, "Characters left")
        ViewPut(cond, Me.txtExprRemainingSize, 470, 112, 50, 22)
        Me.txtExprRemainingSize.ReadOnly = True
        ViewPut(cond, Me.Panel2, 790, 4, 396, 252)
        ViewPut(Me.Panel2, Me.Label54, 4, 4, 200, 16, "Name")
        ViewPut(Me.Panel2, Me.txtCondName, 4, 20, 388, 22)
        ViewPut(Me.Panel2, Me.Label55, 4, 48, 200, 16, "Description")
        ViewPut(Me.Panel2, Me.txtCondDescr, 4, 64, 388, 22)
        ViewPut(Me.Panel2, Me.chkConditionEnabled, 4, 94, 120, 22, "Enabled")
        Me.chkConditionEnabled.Checked = True
        ViewPut(Me.Panel2, Me.btnAddCondition, 4, 122, 120, 28, "Add condition")
        ViewPut(Me.Panel2, Me.btnEditCondition, 130, 122, 120, 28, "Edit condition")

        ViewColumns(Me.datagridConditions, {Me.DataGridViewTextBoxColumn2, Me.DataGridViewCheckBoxColumn1, Me.Column11, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12},
                    {"ID", "In use", "Enabled", "Expression", "Name", "Description"}, {40, 50, 60, 300, 180, 0})

        ' --- Actions editor: the action type, its parameters (op1) and what it applies to (op2).
        Dim act As Control = Me.SplitContainerActionsTab.Panel1
        Me.SplitContainerActionsTop.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        ViewPut(act, Me.SplitContainerActionsTop, 4, 4, 780, 252)
        Me.SplitContainerActionsTop.SplitterDistance = 200
        Me.SplitContainerActionsTop.FixedPanel = FixedPanel.Panel1
        ViewPut(Me.SplitContainerActionsTop.Panel1, Me.Label28, 0, 0, 200, 16, "Action")
        ViewPut(Me.SplitContainerActionsTop.Panel1, Me.lbAAvailable, 0, 16, 200, 236)
        Me.lbAAvailable.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.lbAAvailable.Items.AddRange({"Route source to zones", "Set volume", "Increase volume", "Mute", "UDP command", "RS485 command", "Set GPIO",
                                        "Play message", "Delay", "Undo changes", "Execute other actions", "Enter emergency", "Exit emergency",
                                        "Evac zones", "Alert zones", "Set zones emergency"})
        Me.SplitContainerActionsTopLeft.Dock = DockStyle.Fill
        Me.SplitContainerActionsTopLeft.Size = New Size(576, 252)
        Me.SplitContainerActionsTopLeft.SplitterDistance = 300
        Me.SplitContainerActionsTop.Panel2.Controls.Add(Me.SplitContainerActionsTopLeft)
        For Each p As Panel In {Me.PanelOp1Source, Me.PanelOp1Volume, Me.PanelOp1Boolean, Me.PanelOp1Command, Me.PanelOp1PlayMsg, Me.panelOp1Delay, Me.PanelOp1OtherActions, Me.PanelOp1None}
            p.Dock = DockStyle.Fill
            Me.SplitContainerActionsTopLeft.Panel1.Controls.Add(p)
        Next
        For Each p As Panel In {Me.PanelOp2Dest, Me.PanelOp2Command, Me.PanelOp2None}
            p.Dock = DockStyle.Fill
            Me.SplitContainerActionsTopLeft.Panel2.Controls.Add(p)
        Next

        ViewPut(Me.PanelOp1Source, Me.Label36, 4, 4, 200, 16, "Source")
        ViewPut(Me.PanelOp1Source, Me.lbOp1Source, 4, 20, 290, 226)
        Me.lbOp1Source.Items.AddRange({"Input 1", "Input 2", "Input 3", "Input 4", "Player 1", "Player 2", "Mic 1", "Mic 2"})
        ViewPut(Me.PanelOp1Volume, Me.Label31, 4, 4, 200, 16, "Volume (dB)")
        ViewPut(Me.PanelOp1Volume, ViewNum(Me.numActionVolume, -80, 20, 0), 4, 20, 80, 22)
        ViewPut(Me.PanelOp1Boolean, Me.Label33, 4, 4, 200, 16, "Value")
        ViewPut(Me.PanelOp1Boolean, Me.checkActionBoolean, 4, 20, 200, 22, "On / enabled")
        ViewPut(Me.PanelOp1Command, Me.Label32, 4, 4, 200, 16, "Command type")
        ViewPut(Me.PanelOp1Command, Me.rbCommandAscii, 4, 20, 80, 22, "ASCII")
        ViewPut(Me.PanelOp1Command, Me.rbCommandHex, 90, 20, 80, 22, "HEX")
        Me.rbCommandAscii.Checked = True
        ViewPut(Me.PanelOp1Command, Me.PanelUDP_Params, 4, 50, 290, 60)
        ViewPut(Me.PanelUDP_Params, Me.Label27, 0, 4, 40, 16, "IP")
        ViewPut(Me.PanelUDP_Params, Me.txtIP, 40, 0, 140, 22)
        ViewPut(Me.PanelUDP_Params, Me.Label29, 0, 34, 40, 16, "Port")
        ViewPut(Me.PanelUDP_Params, ViewNum(Me.numPortUDP, 1, 65535, 5000), 40, 30, 80, 22)
        ViewPut(Me.PanelOp1Command, Me.PanelRS485_port, 4, 114, 290, 28)
        ViewPut(Me.PanelRS485_port, Me.rbPortPA_Action485, 0, 2, 100, 22, "PA port")
        ViewPut(Me.PanelRS485_port, Me.rbPortVA_Action485, 110, 2, 100, 22, "VA port")
        Me.rbPortPA_Action485.Checked = True
        ViewCaption(Me.PanelOp1PlayMsg, "Message", 4, 4)
        ViewPut(Me.PanelOp1PlayMsg, Me.cbMsgAvailable, 4, 20, 290, 22)
        Me.cbMsgAvailable.DropDownStyle = ComboBoxStyle.DropDownList
        ViewPut(Me.PanelOp1PlayMsg, Me.Label60, 4, 52, 80, 16, "Repetitions")
        ViewPut(Me.PanelOp1PlayMsg, ViewNum(Me.numMsgRepetitions, 1, 255, 1), 90, 50, 60, 22)
        ViewPut(Me.PanelOp1PlayMsg, Me.checkMsgLoop, 160, 50, 80, 22, "Loop")
        ViewPut(Me.PanelOp1PlayMsg, Me.rbSlot1, 4, 80, 100, 22, "Player 1")
        ViewPut(Me.PanelOp1PlayMsg, Me.rbSlot2, 110, 80, 100, 22, "Player 2")
        Me.rbSlot1.Checked = True
        ViewPut(Me.panelOp1Delay, Me.Label66, 4, 4, 200, 16, "Delay (h : m : s)")
        ViewPut(Me.panelOp1Delay, ViewNum(Me.numDelayHour, 0, 23, 0), 4, 20, 50, 22)
        ViewPut(Me.panelOp1Delay, ViewNum(Me.numDelayMin, 0, 59, 0), 58, 20, 50, 22)
        ViewPut(Me.panelOp1Delay, ViewNum(Me.numDelaySec, 0, 59, 1), 112, 20, 50, 22)
        ViewPut(Me.PanelOp1OtherActions, Me.Label42, 4, 4, 200, 16, "Actions to execute")
        ViewPut(Me.PanelOp1OtherActions, Me.lbOtherActions, 4, 20, 290, 226)
        Me.lbOtherActions.SelectionMode = SelectionMode.MultiExtended
        ViewPut(Me.PanelOp1None, Me.Label67, 4, 4, 250, 16, "No parameters")

        ViewPut(Me.PanelOp2Dest, Me.Label37, 4, 4, 200, 16, "Apply to")
        ViewPut(Me.PanelOp2Dest, Me.rbOp2Zone, 4, 20, 80, 22, "Zones")
        ViewPut(Me.PanelOp2Dest, Me.rbOp2Source, 88, 20, 80, 22, "Sources")
        ViewPut(Me.PanelOp2Dest, Me.rbOp2GPIO, 172, 20, 80, 22, "GPIO")
        ViewPut(Me.PanelOp2Dest, Me.rbOp2Override, 4, 42, 90, 22, "Override")
        ViewPut(Me.PanelOp2Dest, Me.rbOp2Error, 98, 42, 120, 22, "External faults")
        ViewPut(Me.PanelOp2Dest, Me.lbOp2Index, 4, 68, 262, 150)
        Me.lbOp2Index.SelectionMode = SelectionMode.MultiExtended
        ViewPut(Me.PanelOp2Dest, Me.btnCleanOp2, 4, 222, 120, 26, "Clear selection")
        Me.rbOp2Zone.Checked = True
        ViewPut(Me.PanelOp2Command, Me.Label30, 4, 4, 200, 16, "Command")
        ViewPut(Me.PanelOp2Command, Me.txtCommand, 4, 20, 262, 22)
        ViewPut(Me.PanelOp2Command, Me.Label34, 4, 48, 262, 32, "HEX: bytes as hex pairs, e.g. 0A 1F FF")
        ViewPut(Me.PanelOp2None, Me.Label44, 4, 4, 250, 16, "Nothing to choose")
        Me.PanelOp1None.BringToFront()
        Me.PanelOp2None.BringToFront()

        ViewPut(act, Me.Panel3, 790, 4, 396, 252)
        ViewCaption(Me.Panel3, "Name", 4, 4) : ViewPut(Me.Panel3, Me.txtActionName, 4, 20, 388, 22)
        ViewCaption(Me.Panel3, "Description", 4, 48) : ViewPut(Me.Panel3, Me.txtActionDesc, 4, 64, 388, 22)
        ViewPut(Me.Panel3, Me.btnAddAction, 4, 96, 120, 28, "Add action")
        ViewPut(Me.Panel3, Me.btnEditAction, 130, 96, 120, 28, "Edit action")

        ViewColumns(Me.datagridActions, {Me.DataGridViewTextBoxColumn1, Me.DataGridViewCheckBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.Column13},
                    {"ID", "In use", "", "Name", "Description", "Action"}, {40, 50, 30, 180, 250, 0})

        ' --- Events editor: conditions, options, and the sequence of actions.
        Dim evn As Control = Me.SplitContainerEventsTab.Panel1
        Me.SplitContainer10.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        ViewPut(evn, Me.SplitContainer10, 4, 4, 780, 252)
        Me.SplitContainer10.SplitterDistance = 420
        Dim ep As Control = Me.SplitContainer10.Panel1
        ViewPut(ep, Me.Label18, 4, 4, 200, 16, "Input condition")
        ViewPut(ep, Me.cbInConditions, 4, 20, 410, 22)
        ViewCaption(ep, "Return", 4, 48)
        ViewPut(ep, Me.cbEventRetType, 4, 64, 130, 22)
        Me.cbEventRetType.Items.AddRange({"Single", "In-out", "Action"})
        ViewPut(ep, Me.labelOutCondition, 140, 48, 200, 16, "Output condition")
        ViewPut(ep, Me.cbOutConditions, 140, 64, 274, 22)
        ViewPut(ep, Me.Label63, 4, 92, 130, 16, "Execution")
        ViewPut(ep, Me.cbEventExeMode, 4, 108, 130, 22)
        Me.cbEventExeMode.Items.AddRange({"Full", "Partial"})
        For Each c As ComboBox In {Me.cbInConditions, Me.cbEventRetType, Me.cbOutConditions, Me.cbEventExeMode}
            c.DropDownStyle = ComboBoxStyle.DropDownList
        Next
        ViewPut(ep, Me.Label17, 140, 92, 60, 16, "Priority")
        ViewPut(ep, ViewNum(Me.numEventPrio, 1, 100, 1), 140, 108, 60, 22)
        ViewPut(ep, Me.Label15, 210, 92, 140, 16, "Timeout (min : s)")
        ViewPut(ep, ViewNum(Me.numEventTimeoutMin, 0, 99, 0), 210, 108, 50, 22)
        ViewPut(ep, ViewNum(Me.numEventTimeoutSec, 0, 59, 0), 264, 108, 50, 22)
        ViewPut(ep, Me.Label24, 4, 138, 100, 16, "Repetitions")
        ViewPut(ep, ViewNum(Me.numEventSeqRepetitions, 1, 255, 1), 4, 154, 60, 22)
        ViewPut(ep, Me.chkEventSeqLoop, 70, 154, 70, 22, "Loop")
        ViewPut(ep, Me.chkUndoActions, 4, 184, 130, 22, "Undo actions")
        ViewPut(ep, Me.chkRememberTrigger, 140, 184, 150, 22, "Remember trigger")
        ViewPut(ep, Me.chkVAEvent, 4, 208, 130, 22, "VA event")
        ViewPut(ep, Me.chkEvacSequence, 140, 208, 150, 22, "Evac sequence")
        Me.chkEvacSequence.Enabled = False
        Dim eq As Control = Me.SplitContainer10.Panel2
        ViewPut(eq, Me.labelAvailableActions, 4, 4, 200, 16, "Installed actions")
        ViewPut(eq, Me.cbAAvailable, 4, 20, 260, 22)
        Me.cbAAvailable.DropDownStyle = ComboBoxStyle.DropDownList
        ViewPut(eq, Me.btnQueueAction, 270, 19, 80, 24, "Queue")
        ViewPut(eq, Me.Label19, 4, 48, 300, 16, "Sequence (right click: move, delete)")
        ViewPut(eq, Me.lbActionsSequence, 4, 64, 346, 186)
        Me.lbActionsSequence.ContextMenuStrip = Me.ContextMenuActionList

        ViewPut(evn, Me.Panel5, 790, 4, 396, 252)
        ViewPut(Me.Panel5, Me.Label89, 4, 4, 200, 16, "Name")
        ViewPut(Me.Panel5, Me.txtEventName, 4, 20, 388, 22)
        ViewPut(Me.Panel5, Me.Label90, 4, 48, 200, 16, "Description")
        ViewPut(Me.Panel5, Me.txtEventDesc, 4, 64, 388, 22)
        ViewPut(Me.Panel5, Me.chkEventEnabled, 4, 94, 120, 22, "Enabled")
        Me.chkEventEnabled.Checked = True
        ViewPut(Me.Panel5, Me.btnAddEvent, 4, 122, 120, 28, "Add event")
        ViewPut(Me.Panel5, Me.btnEditEvent, 130, 122, 120, 28, "Edit event")

        ViewColumns(Me.datagridEvents, {Me.DataGridViewTextBoxColumn6, Me.Column16, Me.DataGridViewCheckBoxColumn3, Me.Enabled_, Me.Column1, Me.DataGridViewTextBoxColumn7,
                                        Me.Cond_out, Me.Action, Me.Column6, Me.Column2, Me.Column7, Me.Column8, Me.Column10, Me.colVaEvent, Me.Column9, Me.Column3,
                                        Me.Column14, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn10},
                    {"ID", "UIID", "In use", "Enabled", "Prio", "Cond. in", "Cond. out", "Actions", "Execution", "Return", "Repetitions", "Undo",
                     "Remember", "VA", "Evac", "Timeout", "Last execution", "Name", "Description"},
                    {40, 45, 50, 55, 40, 55, 60, 120, 65, 55, 75, 45, 70, 35, 40, 60, 130, 150, 0})

        ' Controls know their field's name.
        For Each p As Reflection.PropertyInfo In GetType(formEvents).GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.DeclaredOnly)
            If GetType(Control).IsAssignableFrom(p.PropertyType) AndAlso p.GetIndexParameters().Length = 0 Then
                Dim c As Control = TryCast(p.GetValue(Me, Nothing), Control)
                If c IsNot Nothing AndAlso String.IsNullOrEmpty(c.Name) Then c.Name = p.Name
            End If
        Next
        Me.Name = "formEvents"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ''' <summary>Sets a control's place and size (and text) in its parent.</summary>
    Private Shared Sub ViewPut(ByVal parent As Control, ByVal c As Control, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, Optional ByVal text As String = Nothing)
        c.Location = New Point(x, y)
        c.Size = New Size(w, h)
        If text IsNot Nothing Then c.Text = text
        parent.Controls.Add(c)
    End Sub

    ''' <summary>A caption label (no field: nothing reads it).</summary>
    Private Shared Sub ViewCaption(ByVal parent As Control, ByVal text As String, ByVal x As Integer, ByVal y As Integer)
        ViewPut(parent, New Label With {.AutoSize = True}, x, y, 100, 16, text)
    End Sub

    Private Shared Function ViewNum(ByVal n As NumericUpDown, ByVal min As Integer, ByVal max As Integer, ByVal value As Integer) As NumericUpDown
        n.Minimum = min
        n.Maximum = max
        n.Value = value
        Return n
    End Function

    ''' <summary>
    ''' One tab: its editor above (SplitContainer…Tab.Panel1); below, the title and a split with the
    ''' grid above and the host of the edit-mode bar (SplitContainer….Panel2) under it.
    ''' </summary>
    Private Sub ViewTab(ByVal page As TabPage, ByVal tabSplit As SplitContainer, ByVal installedSplit As SplitContainer, ByVal title As Label, ByVal titleText As String,
                        ByVal gridSplit As SplitContainer, ByVal grid As DataGridView)
        tabSplit.Dock = DockStyle.Fill
        tabSplit.Orientation = Orientation.Horizontal
        tabSplit.FixedPanel = FixedPanel.Panel1
        tabSplit.Size = New Size(1192, 592)
        tabSplit.SplitterDistance = 262
        page.Controls.Add(tabSplit)
        installedSplit.Dock = DockStyle.Fill
        installedSplit.Orientation = Orientation.Horizontal
        installedSplit.FixedPanel = FixedPanel.Panel1
        installedSplit.IsSplitterFixed = True
        installedSplit.Size = New Size(1192, 326)
        installedSplit.SplitterDistance = 22
        tabSplit.Panel2.Controls.Add(installedSplit)
        ViewPut(installedSplit.Panel1, title, 4, 4, 300, 16, titleText)
        gridSplit.Dock = DockStyle.Fill
        gridSplit.Orientation = Orientation.Horizontal
        gridSplit.FixedPanel = FixedPanel.Panel2
        gridSplit.Size = New Size(1192, 300)
        gridSplit.Panel2MinSize = 44
        gridSplit.SplitterDistance = 248
        installedSplit.Panel2.Controls.Add(gridSplit)
        grid.Dock = DockStyle.Fill
        grid.AllowUserToAddRows = False
        grid.AllowUserToDeleteRows = False
        grid.ReadOnly = True
        grid.RowHeadersVisible = False
        grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        grid.MultiSelect = True
        grid.ContextMenuStrip = Me.CommonContextMenuStrip
        gridSplit.Panel1.Controls.Add(grid)
    End Sub

    ''' <summary>The grid's columns in the order its rows' SetValues fill them; width 0 fills what is left.</summary>
    Private Shared Sub ViewColumns(ByVal grid As DataGridView, ByVal columns() As DataGridViewColumn, ByVal headers() As String, ByVal widths() As Integer)
        For i As Integer = 0 To columns.Length - 1
            columns(i).HeaderText = headers(i)
            If widths(i) = 0 Then columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill Else columns(i).Width = widths(i)
        Next
        grid.Columns.AddRange(columns)
    End Sub

End Class

' Edits how the CobraNet CM2 card of a NEO240EN device maps eight input and eight output channels
' onto its slots, submap positions and bundle numbers, and shows the card's failure counters. A
' timer tick copies the device configuration into the controls with Automatico cleared, so the
' change handlers stay silent while it does; otherwise each handler sends the user's edit to the
' device through foSetCobranetSubmap or foSetCobranetBundle. Iniciado keeps the handlers silent
' until OnShown has built the control lists they index. Each tick requests runtime status, and the
' cm2RuntimeStatusReceived event stores the reply and counts it, so the tick repaints the counters
' only when a new reply has come in.
Imports MELDAREL.Device
Imports MELDAREL.Marshaling

Public Class formCobranetConfig

    ''' <summary>
    ''' WithEvents lets OnEventCm2RuntimeStatus receive cm2RuntimeStatusReceived from the device
    ''' object passed to the constructor.
    ''' </summary>
    Private WithEvents neo As NEO240EN
    ''' <summary>
    ''' Stays False until OnShown has filled the control lists, and every change handler exits while
    ''' it is False, so the default selections made in OnShown send nothing to the device.
    ''' </summary>
    Private Iniciado As Boolean = False
    ''' <summary>
    ''' The timer tick clears this while it writes device state into the controls, so the handlers
    ''' those writes trigger do not send the same values back.
    ''' </summary>
    Private Automatico As Boolean = True
    ''' <summary>
    ''' Each channel list is ordered by channel, with position 0 holding channel 1.
    ''' </summary>
    Private inSlots As ArrayList
    Private inSubMaps As ArrayList
    Private outSlots As ArrayList
    Private outSubMaps As ArrayList
    ''' <summary>
    ''' Twelve bundle editors: positions 0 to 7 are input slots 1 to 8, and positions 8 to 11 are
    ''' output slots 1 to 4.
    ''' </summary>
    Private slotBundles As ArrayList
    Private parentLoc As New Point(0, 0)
    ''' <summary>
    ''' The status event increments this, and the tick compares it with receivedStatsCounterLast to
    ''' decide whether the labels need repainting.
    ''' </summary>
    Private receivedStatsCounter As UInt32 = 0
    Private receivedStatsCounterLast As UInt32 = 0
    Private cm2RuntimeInfo As MELDAREL.Device.NEO240EN.sNEO240EN_CM2_RUNTIME_INFO
    Public Sub New(ByRef neoRef As NEO240EN, loc As Point)

        Me.InitializeComponent()

        ' Cambio el icono del formulario, poniendo el fichero ICO o icono que hay en Resources.
        Me.Icon = CType(Drawing.Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon()).Clone(), Drawing.Icon)

        BrandTextHelper.BrandTextControl(Me)

        Me.parentLoc = loc
        Me.neo = neoRef

    End Sub
    Private Sub formLoad(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.CenterToParent()
        Me.BringToFront()
    End Sub
    Protected Overrides Sub OnShown(e As EventArgs)
        MyBase.OnShown(e)

        Dim locBoxSlots As New Point(10, 0)
        Dim locButton As New Point(0, 10)

        Me.inSlots = New ArrayList(New DomainUpDown() {Me.numSlotIn1, Me.numSlotIn2, Me.numSlotIn3, Me.numSlotIn4, Me.numSlotIn5, Me.numSlotIn6, Me.numSlotIn7, Me.numSlotIn8})
        Me.outSlots = New ArrayList(New DomainUpDown() {Me.numSlotOut1, Me.numSlotOut2, Me.numSlotOut3, Me.numSlotOut4, Me.numSlotOut5, Me.numSlotOut6, Me.numSlotOut7, Me.numSlotOut8})
        Me.inSubMaps = New ArrayList(New ComboBox() {Me.comboSubMapIn1, Me.comboSubMapIn2, Me.comboSubMapIn3, Me.comboSubMapIn4, Me.comboSubMapIn5, Me.comboSubMapIn6, Me.comboSubMapIn7, Me.comboSubMapIn8})
        Me.outSubMaps = New ArrayList(New ComboBox() {Me.comboSubMapOut1, Me.comboSubMapOut2, Me.comboSubMapOut3, Me.comboSubMapOut4, Me.comboSubMapOut5, Me.comboSubMapOut6, Me.comboSubMapOut7, Me.comboSubMapOut8})
        Me.slotBundles = New ArrayList(New NumericUpDown() {Me.slotIn1_bundle, Me.slotIn2_bundle, Me.slotIn3_bundle, Me.slotIn4_bundle, Me.slotIn5_bundle, Me.slotIn6_bundle, Me.slotIn7_bundle, Me.slotIn8_bundle, Me.slotOut1_bundle, Me.slotOut2_bundle, Me.slotOut3_bundle, Me.slotOut4_bundle})

        ' selecciones por defecto
        Dim i As Byte
        ' The loop count comes from inSubMaps (eight) and is used for all four lists. Submap
        ' combos start disabled until a slot is chosen or the tick finds the channel mapped.
        For i = 0 To Me.inSubMaps.Count - 1
            Me.inSubMaps(i).SelectedIndex = 0
            Me.inSlots(i).SelectedIndex = Me.inSlots(i).Items.Count - 1
            Me.outSubMaps(i).SelectedIndex = 0
            Me.outSlots(i).SelectedIndex = Me.outSlots(i).Items.Count - 1

            Me.inSubMaps(i).Enabled = False
            Me.outSubMaps(i).Enabled = False
        Next

        ' This is the same extension and firmware test the tick uses before polling runtime
        ' status.
        Me.GroupBoxCM2Supervision.Visible = Me.neo.NeoConfig.deviceInfo.extension And (Me.neo.NeoConfig.deviceInfo.etxFwVer >= 142)

        ' Iniciado is set before the timer starts, so the first tick's control writes already meet
        ' an initialised form.
        Me.Iniciado = True
        Me.TimerRefresco.Start()

    End Sub
    Private Sub Salir(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub
    Private Sub form_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub Form_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Me.inSlots = Nothing
        Me.inSubMaps = Nothing
        Me.outSlots = Nothing
        Me.outSubMaps = Nothing
    End Sub
    Private Sub SlotChanged(sender As Object, e As EventArgs) Handles numSlotIn1.SelectedItemChanged, numSlotIn2.SelectedItemChanged, numSlotIn3.SelectedItemChanged, numSlotIn4.SelectedItemChanged, numSlotIn5.SelectedItemChanged, numSlotIn6.SelectedItemChanged, numSlotIn7.SelectedItemChanged, numSlotIn8.SelectedItemChanged, numSlotOut1.SelectedItemChanged, numSlotOut2.SelectedItemChanged, numSlotOut3.SelectedItemChanged, numSlotOut4.SelectedItemChanged, numSlotOut5.SelectedItemChanged, numSlotOut6.SelectedItemChanged, numSlotOut7.SelectedItemChanged, numSlotOut8.SelectedItemChanged
        On Error Resume Next
        ' Or evaluates both flags: the handler runs only after OnShown and outside a tick's
        ' repaint.
        If Not Me.Iniciado Or Not Me.Automatico Then Exit Sub

        Dim slot As Byte
        Dim newValor As Byte
        If Me.inSlots.Contains(sender) Then
            ' Here slot is the channel number, the list position plus one, which is the value the
            ' device stores in submap entries. newValor is the 1-based device slot: the tick sets
            ' SelectedIndex to 7 - x for slot x, so x = 2 gives index 5, and 8 - 5 = 3.
            slot = Me.inSlots.IndexOf(sender) + 1
            newValor = 8 - sender.SelectedIndex
            ' Any submap entry in the eight input slots that holds this channel is overwritten
            ' with 0 at slot x, position z. This leaves the channel unmapped until a submap is
            ' chosen.
            For x As Integer = 1 To 8
                For z As Integer = 1 To 8
                    Dim subMap = Me.neo.NeoConfig.cm2.inSlot(x - 1).submap(z - 1)
                    If subMap = slot Then
                        Me.neo.foSetCobranetSubmap(&H1, x, z, 0, False)
                    End If
                Next
            Next

            ' A computed slot of 0 means no slot, so the channel's submap combo is disabled.
            If newValor = 0 Then
                Me.inSubMaps(slot - 1).enabled = False
            Else
                Me.inSubMaps(slot - 1).enabled = True
            End If

        ElseIf Me.outSlots.Contains(sender) Then
            slot = Me.outSlots.IndexOf(sender) + 1
            ' The output side has four device slots, so this is 4 - SelectedIndex, matching the
            ' tick's 3 - x.
            newValor = 4 - sender.SelectedIndex
            For x As Integer = 1 To 4
                For z As Integer = 1 To 8
                    Dim subMap = Me.neo.NeoConfig.cm2.outSlot(x - 1).submap(z - 1)
                    If subMap = slot Then
                        Me.neo.foSetCobranetSubmap(&H2, x, z, 0, False)
                    End If
                Next
            Next
            If newValor = 0 Then
                Me.outSubMaps(slot - 1).enabled = False
            Else
                Me.outSubMaps(slot - 1).enabled = True
            End If
        End If

    End Sub

    Private Sub SubMapChanged(sender As Object, e As EventArgs) Handles comboSubMapIn8.SelectedIndexChanged, comboSubMapIn7.SelectedIndexChanged, comboSubMapIn6.SelectedIndexChanged, comboSubMapIn5.SelectedIndexChanged, comboSubMapIn4.SelectedIndexChanged, comboSubMapIn3.SelectedIndexChanged, comboSubMapIn2.SelectedIndexChanged, comboSubMapIn1.SelectedIndexChanged, comboSubMapOut8.SelectedIndexChanged, comboSubMapOut7.SelectedIndexChanged, comboSubMapOut6.SelectedIndexChanged, comboSubMapOut5.SelectedIndexChanged, comboSubMapOut4.SelectedIndexChanged, comboSubMapOut3.SelectedIndexChanged, comboSubMapOut2.SelectedIndexChanged, comboSubMapOut1.SelectedIndexChanged
        On Error Resume Next
        If Not Me.Iniciado Or Not Me.Automatico Then Exit Sub

        Dim io As Byte
        Dim slot As Byte
        Dim numSubMap As Byte
        Dim slotSubMap As Byte
        If Me.inSubMaps.Contains(sender) Then
            io = &H1
            slot = Me.inSubMaps.IndexOf(sender) + 1
            ' numSubMap is the device slot currently chosen for this channel, using the same
            ' arithmetic as SlotChanged.
            numSubMap = 8 - Me.inSlots(slot - 1).SelectedIndex
        ElseIf Me.outSubMaps.Contains(sender) Then
            io = &H2
            slot = Me.outSubMaps.IndexOf(sender) + 1
            numSubMap = 4 - Me.outSlots(slot - 1).SelectedIndex
        End If

        ' As in SlotChanged, the channel leaves every slot of its direction before it takes its new submap.
        For x As Integer = 1 To If(io = &H1, 8, 4)
            For z As Integer = 1 To 8
                Dim submap = If(io = &H1, Me.neo.NeoConfig.cm2.inSlot(x - 1), Me.neo.NeoConfig.cm2.outSlot(x - 1)).submap(z - 1)
                If submap = slot Then
                    Me.neo.foSetCobranetSubmap(io, x, z, 0, False)
                End If
            Next
        Next
        ' The combo index is the 1-based submap position. The tick sets index = array position +
        ' 1, so index 3 writes array element 2, and an unselected combo (-1) is sent as 0.
        If sender.SelectedIndex >= 0 Then
            slotSubMap = sender.SelectedIndex
        Else
            slotSubMap = 0
        End If

        ' The channel number is written into the chosen position of the chosen slot, after the
        ' clearing loop, so the channel is stored in one place.
        Me.neo.foSetCobranetSubmap(io, numSubMap, slotSubMap, slot, False)

    End Sub

    Private Sub slot_bundle_ValueChanged(sender As Object, e As EventArgs) Handles slotIn1_bundle.ValueChanged, slotIn2_bundle.ValueChanged, slotIn3_bundle.ValueChanged, slotIn4_bundle.ValueChanged, slotIn5_bundle.ValueChanged, slotIn6_bundle.ValueChanged, slotIn7_bundle.ValueChanged, slotIn8_bundle.ValueChanged, slotOut1_bundle.ValueChanged, slotOut2_bundle.ValueChanged, slotOut3_bundle.ValueChanged, slotOut4_bundle.ValueChanged
        On Error Resume Next
        If Not Me.Iniciado Or Not Me.Automatico Then Exit Sub

        Dim slot As Byte
        Dim io As Byte
        ' For example, slotOut2_bundle sits at list position 9, so index is 10; that is outside 1
        ' to 8, which gives io 2 and slot 2.
        Dim index As Byte = CByte(slotBundles.IndexOf(sender) + 1)
        If index >= 1 And index <= 8 Then
            slot = index
            io = 1
        Else
            slot = index - 8
            io = 2
        End If
        Me.neo.foSetCobranetBundle(io, slot, sender.Value, False)

    End Sub
    ''' <summary>
    ''' These switch the three editing group boxes off together; EnableElementsOnPanel switches them
    ''' back on.
    ''' </summary>
    Private Sub DisableElementsOnPanel()

        Me.GroupBoxInputs.Enabled = False
        Me.GroupBoxOutputs.Enabled = False
        Me.GroupBoxSlots.Enabled = False
    End Sub
    Private Sub EnableElementsOnPanel()

        Me.GroupBoxInputs.Enabled = True
        Me.GroupBoxOutputs.Enabled = True
        Me.GroupBoxSlots.Enabled = True
    End Sub
    Private Sub TimerRefresco_Tick(sender As System.Object, e As System.EventArgs) Handles TimerRefresco.Tick

        If Me.neo IsNot Nothing Then
            ' The tick does nothing until OnDate reports the configuration-version flag and the
            ' device is connected.
            Dim config As Boolean = Me.neo.OnDate(0 Or MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.NEO_CFG_VERSION)
            If Not config Or Not Me.neo.Connected Then Exit Sub

            If Me.neo.NeoConfig.deviceInfo.extension And (Me.neo.NeoConfig.deviceInfo.etxFwVer >= 142) Then
                ' This requests status, and the event handler stores the reply and bumps the
                ' counter. If no event has been handled since the last repaint, the labels stay as
                ' they were.
                Me.neo.foGetCm2RuntimeStatus()
                If Me.receivedStatsCounterLast <> Me.receivedStatsCounter Then
                    Me.labelErrorsRuntime.Text = Me.cm2RuntimeInfo.runFailures.ToString
                    Me.labelErrorsFatal.Text = Me.cm2RuntimeInfo.fatFailures.ToString
                    Me.labelErrorsHMI.Text = Me.cm2RuntimeInfo.hmiFailures.ToString
                    Me.labelErrorsLink.Text = Me.cm2RuntimeInfo.lnkFailures.ToString
                    Me.labelErrorsAudioLink.Text = Me.cm2RuntimeInfo.audioLinkFailures.ToString
                    Me.labelTickCounter.Text = Me.receivedStatsCounter.ToString
                    Me.receivedStatsCounterLast = Me.receivedStatsCounter
                End If
            End If

            Me.Automatico = False

            Dim x As Byte
            Dim i As Byte
            ' For each input channel i, the loop looks for a slot whose submap contains i. Finding
            ' it in slot x sets the slot control to 7 - x and the combo to the entry's position
            ' plus one.
            For i = 1 To 8
                For x = 0 To 7
                    If Me.neo.NeoConfig.cm2.inSlot(x).submap.Contains(i) Then
                        Me.inSlots(i - 1).SelectedIndex = 7 - x
                        Me.inSubMaps(i - 1).SelectedIndex = Array.IndexOf(Me.neo.NeoConfig.cm2.inSlot(x).submap, i) + 1
                        Me.inSubMaps(i - 1).Enabled = True
                        Exit For
                    End If
                Next
                ' When the Byte loop ends without Exit For, x is left at 8, so x > 7 means the
                ' channel is in no slot. Only the combo is reset; the slot control and Enabled
                ' state keep their last values.
                If x > 7 Then
                    Me.inSubMaps(i - 1).SelectedIndex = 0
                End If
            Next
            For i = 1 To 8
                For x = 0 To 3
                    If Me.neo.NeoConfig.cm2.outSlot(x).submap.Contains(i) Then
                        Me.outSlots(i - 1).SelectedIndex = 3 - x
                        Me.outSubMaps(i - 1).SelectedIndex = Array.IndexOf(Me.neo.NeoConfig.cm2.outSlot(x).submap, i) + 1
                        Me.outSubMaps(i - 1).Enabled = True
                        Exit For
                    End If
                Next
                ' Here x is left at 4 when no output slot holds the channel.
                If x > 3 Then
                    Me.outSubMaps(i - 1).SelectedIndex = 0
                End If
            Next

            ' Bundle addresses go to positions 0 to 7 for inputs and 8 to 11 for outputs, matching
            ' the order in slot_bundle_ValueChanged.
            For x = 0 To 7
                Me.slotBundles(x).Value = Me.neo.NeoConfig.cm2.inSlot(x).bundle_addr
            Next
            For x = 0 To 3
                Me.slotBundles(x + 8).Value = Me.neo.NeoConfig.cm2.outSlot(x).bundle_addr
            Next
            ' Ponemos bundles

            Me.Automatico = True
        End If

    End Sub

    ''' <summary>
    ''' This only stores the status and counts it; the timer tick moves the values into the labels.
    ''' </summary>
    Private Sub OnEventCm2RuntimeStatus(cm2Info As MELDAREL.Device.NEO240EN.sNEO240EN_CM2_RUNTIME_INFO) Handles neo.cm2RuntimeStatusReceived
        Me.cm2RuntimeInfo = cm2Info
        Me.receivedStatsCounter += 1
    End Sub
End Class

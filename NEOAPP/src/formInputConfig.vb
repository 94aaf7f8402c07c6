' Edits one input channel of a NEO240EN device: gain, mute, linear gain, a seven-band equaliser,
' hard clip and AVC or compressor. Most control handlers do not write to the device. Instead they
' queue a CONTROLS_CHANGED code through AnnotateEvent. TimerRefresco_Tick then sends one queued
' code per tick through SendPendingActions once no control has changed for 300 ms, and the values
' are read from the controls at that moment. When the queue is empty, device events set
' UpdateScreen, and after 800 ms of quiet the timer reloads the controls through RefrescaPantalla.
' Iniciado and RefrescandoPantalla hold the handlers off before the form is shown and while the
' screen is being loaded.
Imports MELDAREL.Device

Public Class formInputConfig


    ''' <summary>
    ''' Queue codes, one per group of settings that is sent together. SendPendingActions turns a bar
    ''' code into a band number from its numeric value (EqBar1 is 5, EqBar7 is 11), so the order of
    ''' these members matters.
    ''' </summary>
    Private Enum CONTROLS_CHANGED
        LinGain
        ChGain
        AVC
        HardClip
        EqEnable
        EqBar1
        EqBar2
        EqBar3
        EqBar4
        EqBar5
        EqBar6
        EqBar7
    End Enum


#Region "DECLARACIONES"
    Private parentLoc As Point = New Point(0, 0)
    Private WithEvents neo As NEO240EN
    ''' <summary>
    ''' Set only in OnShown. Until then every handler exits, so values set by the designer, the
    ''' constructor or the first load cause no device writes.
    ''' </summary>
    Private Iniciado As Boolean = False
    ''' <summary>
    ''' True while RefrescaPantalla copies device state into the controls, so the change events this
    ''' triggers are ignored instead of being queued back to the device.
    ''' </summary>
    Private RefrescandoPantalla As Boolean = False
    ''' <summary>
    ''' Channel number as passed to the device calls; RefrescaPantalla reads inProc at channel - 1.
    ''' </summary>
    Private channel As Byte
    ''' <summary>
    ''' Seven inner lists, one per band, each in the fixed order filter type combo, frequency,
    ''' boost, Q/slope, gain label; code throughout addresses them by these positions 0 to 4.
    ''' </summary>
    Private ControlesEQ As ArrayList
    ''' <summary>
    ''' Time of the latest queued edit. The timer waits 300 ms after it before sending and 800 ms
    ''' before reloading, so a reload does not overwrite a control the user is still moving.
    ''' </summary>
    Private lastControlChangued As DateTime
    ''' <summary>
    ''' Set by device data events and cleared only after a reload actually happens.
    ''' </summary>
    Private UpdateScreen As Boolean = True
    Private Const myWaitDataOnDate As Boolean = False
    ''' <summary>
    ''' Codes of settings awaiting a write, with no duplicates. It is created in OnShown, so it is
    ''' Nothing before the form is shown.
    ''' </summary>
    Private listPendingActions As List(Of CONTROLS_CHANGED) = Nothing
#End Region

    '*************************************
    Public Sub New(ByRef neoRef As NEO240EN, ch As Byte, loc As Point, Optional accessLevel As Byte = 3)
        Me.InitializeComponent()
        ' --- ASIGNAMOS EL ICONO ---
        Me.Icon = Drawing.Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon).Clone
        BrandTextHelper.BrandTextControl(Me)
        '
        parentLoc = loc
        '
        Me.Text = Me.Text & ": Channel " & ch.ToString
        Me.channel = ch
        neo = neoRef
        '
        ControlesEQ = New ArrayList({New ArrayList({eqBar1_filterType, eqBar1_freq, eqBar1_boost, eqBar1_QSlope, eqBar1_lblGain}),
                                     New ArrayList({eqBar2_filterType, eqBar2_freq, eqBar2_boost, eqBar2_QSlope, eqBar2_lblGain}),
                                     New ArrayList({eqBar3_filterType, eqBar3_freq, eqBar3_boost, eqBar3_QSlope, eqBar3_lblGain}),
                                     New ArrayList({eqBar4_filterType, eqBar4_freq, eqBar4_boost, eqBar4_QSlope, eqBar4_lblGain}),
                                     New ArrayList({eqBar5_filterType, eqBar5_freq, eqBar5_boost, eqBar5_QSlope, eqBar5_lblGain}),
                                     New ArrayList({eqBar6_filterType, eqBar6_freq, eqBar6_boost, eqBar6_QSlope, eqBar6_lblGain}),
                                     New ArrayList({eqBar7_filterType, eqBar7_freq, eqBar7_boost, eqBar7_QSlope, eqBar7_lblGain})})
        ' On firmware 140 and later, four filter types are inserted at positions 3 to 6 of each
        ' combo, which moves the item that was at position 3 to position 7. SendPendingActions and
        ' RefrescaPantalla map the same positions.
        If neo.NeoConfig.deviceInfo.etxFwVer >= 140 Then
            For Each ctrl As ArrayList In ControlesEQ
                ctrl(0).Items.Insert(3, "Low Pass")
                ctrl(0).Items.Insert(4, "High Pass")
                '
                ctrl(0).Items.Insert(5, "LP_Butter")
                ctrl(0).Items.Insert(6, "HP_Butter")
            Next
        End If
        '
        ' MDIP and EN2/ED2 Can configure both settings nominal/el and Linear Gain
        Me.groupLinGain.Enabled = neo.Connected And (neo.NeoConfig.deviceInfo.etxFwVer < 122 Or neo.NeoConfig.deviceInfo.extension) And accessLevel >= 4
        ' A group is editable only on a connected device whose firmware is below 122 or that
        ' reports an extension. Linear gain, compressor and hard clip also need access level 4 or
        ' more; volume and AVC do not.
        Me.groupVolume.Enabled = neo.Connected And (neo.NeoConfig.deviceInfo.etxFwVer < 122 Or neo.NeoConfig.deviceInfo.extension)
        Me.groupCompressor.Enabled = neo.Connected And (neo.NeoConfig.deviceInfo.etxFwVer < 122 Or neo.NeoConfig.deviceInfo.extension) And accessLevel >= 4
        Me.groupAVC.Enabled = neo.Connected And (neo.NeoConfig.deviceInfo.etxFwVer < 122 Or neo.NeoConfig.deviceInfo.extension)
        Me.groupHardClip.Enabled = neo.Connected And (neo.NeoConfig.deviceInfo.etxFwVer < 122 Or neo.NeoConfig.deviceInfo.extension) And accessLevel >= 4
        '
        If neo.NeoConfig.deviceInfo.etxFwVer >= 120 Then
            Me.groupCompressor.Visible = True
            Me.groupAVC.Visible = False
        Else
            ' Only in ET1/EN1
            Me.groupCompressor.Visible = False
            Me.groupAVC.Visible = True
        End If
    End Sub
    '
    Private Sub formLoad(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.CenterToParent()
        Me.BringToFront()
    End Sub
    '
    Protected Overrides Sub OnShown(e As EventArgs)
        MyBase.OnShown(e)
        Me.BringToFront()
        ' 1000 ticks is close to DateTime.MinValue, so the first elapsed-time checks in the timer
        ' pass at once and the screen can load on the first tick.
        lastControlChangued = New DateTime(1000)
        Iniciado = True
        listPendingActions = New List(Of CONTROLS_CHANGED)
        ' Started only after the queue exists, because the tick handler reads
        ' listPendingActions.Count.
        TimerRefresco.Start()
    End Sub
    '
    Private Sub Salir() Handles btnBack.Click
        ' Errors raised while sending or closing are ignored so the form still closes.
        On Error Resume Next
        ' Edits still waiting for the quiet period are sent before the screen closes.
        If listPendingActions IsNot Nothing Then
            ' The bound is read once, and each call sends and removes the first queued code. The
            ' loop therefore empties the queue without waiting for the quiet time, as long as the
            ' device is connected.
            For pending As Integer = 1 To listPendingActions.Count
                SendPendingActions()
            Next
        End If
        Me.Close()
        ControlesEQ = Nothing
        Me.Dispose()
    End Sub
    '
    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Salir()
    End Sub
    '
    Private Sub btnMuteON_Click(sender As Object, e As System.EventArgs) Handles btnMuteON.Click
        If Iniciado = False Or RefrescandoPantalla = True Then Exit Sub
        ' Mute is written at once instead of being queued.
        If neo IsNot Nothing AndAlso neo.Connected Then neo.foSetMute(1, channel, True, False)
    End Sub
    '
    Private Sub btnMuteOFF_Click(sender As Object, e As System.EventArgs) Handles btnMuteOFF.Click
        If Iniciado = False Or RefrescandoPantalla = True Then Exit Sub
        If neo IsNot Nothing AndAlso neo.Connected Then neo.foSetMute(1, channel, False, False)
    End Sub
    '
    Private Sub setVolume(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scrollGain.Scroll
        If Iniciado = False Then Exit Sub
        ' The label follows the scrollbar even during a reload; RefrescandoPantalla only holds
        ' back the device write.
        labelVolume.Text = scrollGain.Value.ToString
        '
        If Iniciado = False Or RefrescandoPantalla = True Then Exit Sub
        ' Only the code is queued. SendPendingActions reads scrollGain.Value when it sends, so a
        ' whole drag produces one write with the final value.
        If neo IsNot Nothing AndAlso neo.Connected Then AnnotateEvent(CONTROLS_CHANGED.ChGain)
    End Sub
    '
    Private Sub setEqEnable(sender As Object, e As System.EventArgs) Handles eqEnable.CheckedChanged
        If Iniciado = False Or RefrescandoPantalla = True Then Exit Sub
        If neo IsNot Nothing AndAlso neo.Connected Then AnnotateEvent(CONTROLS_CHANGED.EqEnable)
    End Sub
    '
    Private Sub setEqBar(sender As Object, e As System.EventArgs) Handles eqBar1_filterType.SelectedIndexChanged, eqBar2_filterType.SelectedIndexChanged, eqBar3_filterType.SelectedIndexChanged, eqBar4_filterType.SelectedIndexChanged, eqBar5_filterType.SelectedIndexChanged, eqBar6_filterType.SelectedIndexChanged, eqBar7_filterType.SelectedIndexChanged, eqBar1_freq.ValueChanged, eqBar2_freq.ValueChanged, eqBar3_freq.ValueChanged, eqBar4_freq.ValueChanged, eqBar5_freq.ValueChanged, eqBar6_freq.ValueChanged, eqBar7_freq.ValueChanged, eqBar1_boost.Scroll, eqBar2_boost.Scroll, eqBar3_boost.Scroll, eqBar4_boost.Scroll, eqBar5_boost.Scroll, eqBar6_boost.Scroll, eqBar7_boost.Scroll, eqBar1_QSlope.ValueChanged, eqBar2_QSlope.ValueChanged, eqBar3_QSlope.ValueChanged, eqBar4_QSlope.ValueChanged, eqBar5_QSlope.ValueChanged, eqBar6_QSlope.ValueChanged, eqBar7_QSlope.ValueChanged, eqBar1_filterType.VisibleChanged, eqBar1_boost.VisibleChanged
        If Iniciado = False Or RefrescandoPantalla = True Then Exit Sub
        If neo IsNot Nothing Then
            If neo.Connected Then
                ' Refreshes each bar's gain label from its boost value up to the bar that owns the
                ' sender, then queues that bar's code and stops; the labels of later bars are not
                ' touched in this call.
                For i As Byte = 0 To 6
                    ControlesEQ(i)(4).Text = ControlesEQ(i)(2).value.ToString
                    ' Any of a bar's controls queues the same code, because SendPendingActions
                    ' rewrites the whole bar from all four of its controls.
                    If ControlesEQ(i).Contains(sender) Then
                        Select Case i
                            Case 0 : AnnotateEvent(CONTROLS_CHANGED.EqBar1)
                            Case 1 : AnnotateEvent(CONTROLS_CHANGED.EqBar2)
                            Case 2 : AnnotateEvent(CONTROLS_CHANGED.EqBar3)
                            Case 3 : AnnotateEvent(CONTROLS_CHANGED.EqBar4)
                            Case 4 : AnnotateEvent(CONTROLS_CHANGED.EqBar5)
                            Case 5 : AnnotateEvent(CONTROLS_CHANGED.EqBar6)
                            Case 6 : AnnotateEvent(CONTROLS_CHANGED.EqBar7)
                        End Select
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub
    '
    Private Sub setAVC(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkAVCEnable.CheckedChanged, checkCompressorEnable.CheckedChanged, numAVCMaxAtt.ValueChanged, numAVCMaxGain.ValueChanged, numAVCOutputLvl.ValueChanged, numAVCFreezeLvl.ValueChanged, numDecayRate.ValueChanged
        ' The AVC parameters and the compressor checkbox share one code. Which of them is sent is
        ' decided by firmware version at send time.
        If Iniciado = False Or RefrescandoPantalla = True Then Exit Sub
        If neo IsNot Nothing Then
            If neo.Connected Then AnnotateEvent(CONTROLS_CHANGED.AVC)
        End If
    End Sub
    '
    Private Sub setHardClip(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numHardClipLOW.ValueChanged, numHardClipHI.ValueChanged
        If Iniciado = False Or RefrescandoPantalla = True Then Exit Sub
        If neo IsNot Nothing Then
            If neo.Connected Then
                ' Check if line are going off
                If sender.Equals(numHardClipHI) Then
                    If numHardClipHI.Value < numHardClipLOW.Value Then numHardClipHI.Value = numHardClipLOW.Value
                Else
                    ' Sender is numHardClipLOW
                    If numHardClipHI.Value < numHardClipLOW.Value Then numHardClipLOW.Value = numHardClipHI.Value
                End If
                AnnotateEvent(CONTROLS_CHANGED.HardClip)
            End If
        End If
    End Sub
    '
    Private Sub numLinearGain_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numLinearGain.ValueChanged
        If Iniciado = False Or RefrescandoPantalla = True Then Exit Sub
        If neo IsNot Nothing Then
            If neo.Connected Then AnnotateEvent(CONTROLS_CHANGED.LinGain)
        End If
    End Sub
    '
    Private Sub setVolumeMax(sender As Object, e As System.EventArgs) Handles labelVolumeMax.Click
        If Iniciado = False Or RefrescandoPantalla = True Then Exit Sub
        If neo Is Nothing Then Exit Sub
        ' The max and min labels write 12 or -100 directly. scrollGain is not moved here; it
        ' follows on the next reload.
        If neo.Connected Then neo.foSetVolume(1, channel, 12, False)
    End Sub
    '
    Private Sub setVolumeMin(sender As Object, e As System.EventArgs) Handles labelVolumeMin.Click
        If Iniciado = False Or RefrescandoPantalla = True Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If neo.Connected Then neo.foSetVolume(1, channel, -100, False)
    End Sub
    Public Sub EventDataOnDate() Handles neo.receive_Adau_Config_Data,
          neo.data_On_Date
        ' Only flags that a reload is needed; TimerRefresco_Tick performs it after the quiet time.
        UpdateScreen = True
    End Sub

    '
    Private Sub TimerRefresco_Tick(sender As Object, e As EventArgs) Handles TimerRefresco.Tick
        ' Errors in a tick are ignored so the timer keeps running.
        On Error Resume Next
        If Iniciado = False Then Return
        If neo Is Nothing Then Return
        If RefrescandoPantalla Then Return
        '
        ' Pending Write data to the device
        If listPendingActions.Count > 0 Then
            ' Time elapsed since lastControlChangued
            If (DateTime.Now - lastControlChangued).TotalMilliseconds > 300 Then
                ' At most one code is sent per tick, so a queue of several codes takes several
                ' ticks.
                SendPendingActions()
            End If
        Else
            ' The reload waits until the queue is empty and the device reports the input page data
            ' as current. This keeps pending edits from being replaced by older device values.
            If UpdateScreen And neo.OnDate(NEO240EN.NEO_DATA_VERSIONS.INPUT_PAGE) Then
                ' Time elapsed since last change
                If (DateTime.Now - lastControlChangued).TotalMilliseconds > 800 Then
                    RefrescaPantalla()
                    ' Cleared only after a reload, so a flag raised during the quiet time is kept
                    ' for a later tick.
                    UpdateScreen = False
                End If
            End If
        End If
    End Sub
    '
    Private Sub SendPendingActions()
        ' Needs the form shown and a connected device; otherwise the code stays queued for a later
        ' try.
        If Iniciado = False OrElse neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub
        If listPendingActions Is Nothing Then listPendingActions = New List(Of CONTROLS_CHANGED)
        If listPendingActions.Count = 0 Then Exit Sub
        ' First action
        Dim Action As CONTROLS_CHANGED = listPendingActions(0)
        '
        Select Case Action
            Case CONTROLS_CHANGED.ChGain
                neo.foSetVolume(1, channel, scrollGain.Value, False)
            Case CONTROLS_CHANGED.EqBar1, CONTROLS_CHANGED.EqBar2, CONTROLS_CHANGED.EqBar3, CONTROLS_CHANGED.EqBar4, CONTROLS_CHANGED.EqBar5, CONTROLS_CHANGED.EqBar6, CONTROLS_CHANGED.EqBar7
                ' Converts the code to a 1-based band. EqBar1 is 5, so 5 - 5 + 1 = 1, and EqBar7
                ' (11) gives 7.
                Dim eqBarnum As Byte = Action - 5 + 1
                ' A bar is sent enabled unless its combo position means no filter.
                Dim enabled As Boolean = True
                Dim fc As UShort = CType(ControlesEQ(eqBarnum - 1)(1).Value, UShort)
                ' This form never sends any extra gain.
                Dim extraGain As Short = 0
                Dim gain As Short = CType(ControlesEQ(eqBarnum - 1)(2).Value, Int16)
                Dim qslope As Decimal = CType(ControlesEQ(eqBarnum - 1)(3).Value, Decimal)
                '
                Dim type As Byte
                ' "Peaking", "Low Shelf", "Hi Shelf" ,"-None-"
                Select Case ControlesEQ(eqBarnum - 1)(0).SelectedIndex
                    Case 0
                        type = NEO240EN.FILTER_TYPES.EQ_PEAK
                    Case 1
                        type = NEO240EN.FILTER_TYPES.EQ_LOW
                    Case 2
                        type = NEO240EN.FILTER_TYPES.EQ_HIGH
                    Case 3
                        ' Position 3 is a low-pass only where the firmware added the extra types.
                        ' Otherwise it is the no-filter item and the bar is sent disabled.
                        If neo.NeoConfig.deviceInfo.etxFwVer >= 140 Then
                            type = NEO240EN.FILTER_TYPES.EQ_LOW_PASS
                        Else
                            enabled = False
                            type = 0
                        End If
                    Case 4
                        If neo.NeoConfig.deviceInfo.etxFwVer >= 140 Then
                            type = NEO240EN.FILTER_TYPES.EQ_HIGH_PASS
                        End If
                    Case 5
                        If neo.NeoConfig.deviceInfo.etxFwVer >= 140 Then
                            type = NEO240EN.FILTER_TYPES.EQ_LP_BUTTER
                        End If
                    Case 6
                        If neo.NeoConfig.deviceInfo.etxFwVer >= 140 Then
                            type = NEO240EN.FILTER_TYPES.EQ_HP_BUTTER
                        End If
                    ' Any other position, including 7 where the no-filter item sits on firmware
                    ' 140 and later, sends the bar disabled.
                    Case Else
                        enabled = False
                        type = 0
                End Select
                '
                neo.foSetEqBar(1, channel, eqBarnum, enabled, type, fc, extraGain, gain, qslope, False, Nothing)
                ' Greys out the frequency, boost and Q controls that the chosen type does not use.
                UpdateFilterControlsLayout(eqBarnum, type)
            Case CONTROLS_CHANGED.EqEnable
                neo.foSetEqEnable(1, channel, eqEnable.Checked, False)
            Case CONTROLS_CHANGED.HardClip
                neo.foSetHardClip(1, channel, numHardClipHI.Value, numHardClipLOW.Value, False)
            Case CONTROLS_CHANGED.LinGain
                neo.foSetLinearGain(1, channel, numLinearGain.Value, False)
            Case CONTROLS_CHANGED.AVC
                ' Below firmware 120 the full AVC parameters are sent. From 120 on only the
                ' compressor checkbox is sent, with every numeric parameter as zero.
                If neo.NeoConfig.deviceInfo.etxFwVer < 120 Then
                    neo.foSetAVC(1, channel, checkAVCEnable.Checked, numDecayRate.Value, numAVCMaxAtt.Value, numAVCMaxGain.Value,
                                  numAVCOutputLvl.Value, numAVCFreezeLvl.Value, False)
                Else
                    neo.foSetAVC(1, channel, checkCompressorEnable.Checked, 0, 0, 0, 0, 0, False)
                End If

        End Select
        ' Eliminamos de la cola esta accion
        listPendingActions.Remove(Action)
    End Sub
    '
    Private Sub AnnotateEvent(code As CONTROLS_CHANGED)
        ' Each call restarts the quiet time, so continuous dragging delays sending until the user
        ' pauses for 300 ms.
        lastControlChangued = DateTime.Now
        ' A code already queued is not added again, since the send uses the controls' latest
        ' values anyway.
        If listPendingActions.Contains(code) = False Then
            listPendingActions.Add(code)
        End If
    End Sub
    '
    ''' <summary>
    ''' Loads the controls from the channel's state in NeoConfig.adau. RefrescandoPantalla holds the
    ''' handlers off meanwhile, so nothing loaded here is sent back; a value out of a control's range
    ''' leaves that control as it was.
    ''' </summary>
    Private Sub RefrescaPantalla()
        On Error Resume Next
        RefrescandoPantalla = True
        With neo.NeoConfig.adau.inProc(channel - 1)
            btnMuteON.BackColor = If(.mute, Color.Red, SystemColors.Control)
            btnMuteOFF.BackColor = If(.mute, SystemColors.Control, Color.LightGreen)
            scrollGain.Value = .volume_dB
            labelVolume.Text = scrollGain.Value.ToString
            numLinearGain.Value = .linearGain
            eqEnable.Checked = .eqEnable
            For i As Byte = 0 To 6
                Dim bar As NEO240EN.sNEO240EN_ADAU_EQ_BAR = .eq_bar(i)
                ' A disabled bar is shown as no filter, whatever its stored type.
                Dim type As NEO240EN.FILTER_TYPES = If(bar.enabled, bar.type, NEO240EN.FILTER_TYPES.NONE)
                ' Combo order as in SendPendingActions; "-None-" is the last item.
                Dim index As Integer = ControlesEQ(i)(0).Items.Count - 1
                Select Case type
                    Case NEO240EN.FILTER_TYPES.EQ_PEAK : index = 0
                    Case NEO240EN.FILTER_TYPES.EQ_LOW : index = 1
                    Case NEO240EN.FILTER_TYPES.EQ_HIGH : index = 2
                    ' On older firmware the pass and Butterworth types have no combo item, so the
                    ' index stays on the last item.
                    Case NEO240EN.FILTER_TYPES.EQ_LOW_PASS : If neo.NeoConfig.deviceInfo.etxFwVer >= 140 Then index = 3
                    Case NEO240EN.FILTER_TYPES.EQ_HIGH_PASS : If neo.NeoConfig.deviceInfo.etxFwVer >= 140 Then index = 4
                    Case NEO240EN.FILTER_TYPES.EQ_LP_BUTTER : If neo.NeoConfig.deviceInfo.etxFwVer >= 140 Then index = 5
                    Case NEO240EN.FILTER_TYPES.EQ_HP_BUTTER : If neo.NeoConfig.deviceInfo.etxFwVer >= 140 Then index = 6
                End Select
                ' When the index fell back to the last item, type becomes NONE so the layout greys
                ' out that bar's controls.
                If index = ControlesEQ(i)(0).Items.Count - 1 Then type = NEO240EN.FILTER_TYPES.NONE
                ControlesEQ(i)(0).SelectedIndex = index
                ControlesEQ(i)(1).Value = bar.freq
                ControlesEQ(i)(2).Value = bar.boost
                ControlesEQ(i)(3).Value = CDec(bar.Q_Slope)
                ControlesEQ(i)(4).Text = ControlesEQ(i)(2).Value.ToString
                ' The layout takes the 1-based band number, hence i + 1.
                UpdateFilterControlsLayout(i + 1, type)
            Next
            numHardClipHI.Value = CDec(.hardClip.hi)
            numHardClipLOW.Value = CDec(.hardClip.low)
            checkAVCEnable.Checked = .avc.enabled
            ' The AVC and compressor checkboxes both load from the same enabled flag, whichever
            ' group is visible.
            checkCompressorEnable.Checked = .avc.enabled
            numDecayRate.Value = CDec(.avc.decayRate)
            numAVCMaxAtt.Value = CDec(.avc.maxAtt)
            numAVCMaxGain.Value = CDec(.avc.maxGain)
            numAVCOutputLvl.Value = CDec(.avc.outputLvl)
            numAVCFreezeLvl.Value = CDec(.avc.freezeLvl)
        End With
        RefrescandoPantalla = False
    End Sub
    '
    Private Sub UpdateFilterControlsLayout(band As Byte, type As NEO240EN.FILTER_TYPES)
        ' band is 1-based. Frequency is active for every type but NONE. Boost is active only for
        ' peak and shelf types. Q/slope is active for all types except NONE and the Butterworth
        ' types. For example, EQ_HIGH_PASS leaves frequency and Q active and boost off.
        ControlesEQ(band - 1)(1).Enabled = type <> NEO240EN.FILTER_TYPES.NONE
        ControlesEQ(band - 1)(2).Enabled = (type <> NEO240EN.FILTER_TYPES.NONE) And Not (type = NEO240EN.FILTER_TYPES.EQ_LP_BUTTER Or
                    type = NEO240EN.FILTER_TYPES.EQ_HP_BUTTER Or
                    type = NEO240EN.FILTER_TYPES.EQ_HIGH_PASS Or
                    type = NEO240EN.FILTER_TYPES.EQ_LOW_PASS)
        ControlesEQ(band - 1)(3).Enabled = (type <> NEO240EN.FILTER_TYPES.NONE) And Not (type = NEO240EN.FILTER_TYPES.EQ_LP_BUTTER Or
                    type = NEO240EN.FILTER_TYPES.EQ_HP_BUTTER)
        ' The gain label is greyed whenever boost is disabled, since its value then has no effect.
        If ControlesEQ(band - 1)(2).Enabled Then
            DirectCast(ControlesEQ(band - 1)(4), Label).ForeColor = Color.Black
        Else
            DirectCast(ControlesEQ(band - 1)(4), Label).ForeColor = Color.DarkGray
        End If
    End Sub
    '
End Class

' Lets the user edit one output channel of a device object: mute, gain, a seven-band equaliser
' with optional custom coefficients, loudness, hard clip, two limiters, tone generator, filter,
' mixer and noise. Mute and the coefficient Load buttons call the device at once. Every other
' handler queues a CONTROLS_CHANGED code through AnnotateEvent, and TimerRefresco passes one
' queued code per tick to SendPendingActions after 300 ms with no edits. When the queue is empty,
' device events set updateScreen and the timer redraws the controls from NeoConfig through
' RefrescaPantalla. Iniciado, set last in the constructor, keeps every handler idle until the
' lists they read exist.
Imports MELDAREL.Device
Partial Public Class formOutputConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each member names a group of controls that is queued and sent as a unit. ChGain is 0, so
    ''' EqBar1 to EqBar7 have the values 1 to 7, and SendPendingActions reads the band number
    ''' straight from the member's value.
    ''' </summary>
    Private Enum CONTROLS_CHANGED As Integer
        ChGain
        EqBar1
        EqBar2
        EqBar3
        EqBar4
        EqBar5
        EqBar6
        EqBar7
        EqEnable
        Loudness
        HardClip
        Limiter
        ToneGenerator
        Filter
        Mixer
        NoiseMute
        NoiseType
        LinGainOut
        SlowLimiter
    End Enum

    ''' <summary>
    ''' WithEvents lets EventoNeoOnDate handle this object's events. All displayed values are read
    ''' from its NeoConfig, and all changes are sent through its foSet methods.
    ''' </summary>
    Private WithEvents neo As NEO240EN

    ''' <summary>
    ''' ch is 1-based: the channel's state is read elsewhere as outProc(channel - 1). The lists
    ''' below must exist before Iniciado is set, because every handler indexes them.
    ''' </summary>
    Public Sub New(ByRef neoRef As NEO240EN, ch As Byte, loc As Point, Optional accessLevel As Byte = 3)
        Me.InitializeComponent()
        Me.Icon = Drawing.Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon).Clone
        BrandTextHelper.BrandTextControl(Me)
        parentLoc = loc
        Me.Text = Me.Text & ": Channel " & ch.ToString
        Me.channel = ch
        neo = neoRef
        ' Per band: type, frequency, boost, Q/slope, boost label and the custom coefficients' panel.
        ControlesEQ = New ArrayList({New ArrayList({eqBar1_filterType, eqBar1_freq, eqBar1_boost, eqBar1_QSlope, eqBar1_lblGain, panelControlesEQ_coef_1}),
                                     New ArrayList({eqBar2_filterType, eqBar2_freq, eqBar2_boost, eqBar2_QSlope, eqBar2_lblGain, panelControlesEQ_coef_2}),
                                     New ArrayList({eqBar3_filterType, eqBar3_freq, eqBar3_boost, eqBar3_QSlope, eqBar3_lblGain, panelControlesEQ_coef_3}),
                                     New ArrayList({eqBar4_filterType, eqBar4_freq, eqBar4_boost, eqBar4_QSlope, eqBar4_lblGain, panelControlesEQ_coef_4}),
                                     New ArrayList({eqBar5_filterType, eqBar5_freq, eqBar5_boost, eqBar5_QSlope, eqBar5_lblGain, panelControlesEQ_coef_5}),
                                     New ArrayList({eqBar6_filterType, eqBar6_freq, eqBar6_boost, eqBar6_QSlope, eqBar6_lblGain, panelControlesEQ_coef_6}),
                                     New ArrayList({eqBar7_filterType, eqBar7_freq, eqBar7_boost, eqBar7_QSlope, eqBar7_lblGain, panelControlesEQ_coef_7})})
        ' Per band: the five coefficients b0, b1, b2, a1, a2, then the load and discard buttons.
        coefEQ = New ArrayList({New ArrayList({eqBar1_B0, eqBar1_B1, eqBar1_B2, eqBar1_A1, eqBar1_A2, eqBar1_btn_load, eqBar1_btn_discard}),
                                New ArrayList({eqBar2_B0, eqBar2_B1, eqBar2_B2, eqBar2_A1, eqBar2_A2, eqBar2_btn_load, eqBar2_btn_discard}),
                                New ArrayList({eqBar3_B0, eqBar3_B1, eqBar3_B2, eqBar3_A1, eqBar3_A2, eqBar3_btn_load, eqBar3_btn_discard}),
                                New ArrayList({eqBar4_B0, eqBar4_B1, eqBar4_B2, eqBar4_A1, eqBar4_A2, eqBar4_btn_load, eqBar4_btn_discard}),
                                New ArrayList({eqBar5_B0, eqBar5_B1, eqBar5_B2, eqBar5_A1, eqBar5_A2, eqBar5_btn_load, eqBar5_btn_discard}),
                                New ArrayList({eqBar6_B0, eqBar6_B1, eqBar6_B2, eqBar6_A1, eqBar6_A2, eqBar6_btn_load, eqBar6_btn_discard}),
                                New ArrayList({eqBar7_B0, eqBar7_B1, eqBar7_B2, eqBar7_A1, eqBar7_A2, eqBar7_btn_load, eqBar7_btn_discard})})
        ' Index k holds band k+1's button, in the same band order as ControlesEQ and coefEQ.
        btnEdit = New ArrayList({eqBar1_btn_edit, eqBar2_btn_edit, eqBar3_btn_edit, eqBar4_btn_edit, eqBar5_btn_edit, eqBar6_btn_edit, eqBar7_btn_edit})
        btnLoad = New ArrayList({eqBar1_btn_load, eqBar2_btn_load, eqBar3_btn_load, eqBar4_btn_load, eqBar5_btn_load, eqBar6_btn_load, eqBar7_btn_load})
        btnDiscard = New ArrayList({eqBar1_btn_discard, eqBar2_btn_discard, eqBar3_btn_discard, eqBar4_btn_discard, eqBar5_btn_discard, eqBar6_btn_discard, eqBar7_btn_discard})
        ' Firmware 140 and later takes the pass filters (as in formInputConfig) and custom
        ' coefficients: they come before "-None-", giving the order SendPendingActions reads.
        coefEqIsActive = neo.NeoConfig.deviceInfo.etxFwVer >= 140
        ' Inserting at fixed positions 3 to 7 moves every item that was at index 3 or later,
        ' "-None-" included, five places down. Both RefrescaPantalla and SendPendingActions assume
        ' this layout whenever coefEqIsActive is True.
        If coefEqIsActive Then
            For Each ctrl As ArrayList In ControlesEQ
                ctrl(0).Items.Insert(3, "Low Pass")
                ctrl(0).Items.Insert(4, "High Pass")
                ctrl(0).Items.Insert(5, "LP_Butter")
                ctrl(0).Items.Insert(6, "HP_Butter")
                ctrl(0).Items.Insert(7, "Coefficients")
            Next
        End If
        ' Linear gain needs level 4, as in formInputConfig.
        Me.groupLinGainOut.Enabled = neo.Connected And accessLevel >= 4
        ' The queue holds each CONTROLS_CHANGED code at most once, because AnnotateEvent skips
        ' codes already present.
        listPendingActions = New List(Of CONTROLS_CHANGED)
        ' A True value makes the first quiet timer tick load the screen from the device state.
        updateScreen = True
        ' Set last, so that any control event raised while the form is being built is ignored by
        ' the handlers.
        Iniciado = True
    End Sub

    Private Sub formLoad(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.CenterToParent()
        Me.BringToFront()
    End Sub

    Private Sub Salir() Handles btnBack.Click
        ' Errors while draining the queue or closing skip to the next statement, so the form still
        ' closes and is disposed.
        On Error Resume Next
        ' Edits still waiting for the quiet period are sent before the screen closes.
        If listPendingActions IsNot Nothing Then
            ' The upper bound is evaluated once. Each SendPendingActions call sends and removes
            ' the head of the queue, so Count calls empty it. If the device is not connected, each
            ' call returns without removing anything and the queue is left as it was.
            For pending As Integer = 1 To listPendingActions.Count
                SendPendingActions()
            Next
        End If
        Me.Close()
        ControlesEQ = Nothing
        Me.Dispose()
    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Salir()
    End Sub

    ''' <summary>
    ''' Loads the controls from the output's state in NeoConfig.adau. RefrescandoPantalla holds the
    ''' handlers off meanwhile, so nothing loaded here is sent back; a value out of a control's range
    ''' leaves that control as it was. Coefficients being edited are left alone.
    ''' </summary>
    Private Sub RefrescaPantalla()
        ' Any assignment that fails, such as a value outside a control's Minimum and Maximum, is
        ' skipped and loading continues with the next statement.
        On Error Resume Next
        RefrescandoPantalla = True
        With neo.NeoConfig.adau.outProc(channel - 1)
            btnMuteON.BackColor = If(.mute, Color.Red, SystemColors.Control)
            btnMuteOFF.BackColor = If(.mute, SystemColors.Control, Color.LightGreen)
            scrollGain.Value = .volume_dB
            labelGain.Text = scrollGain.Value.ToString
            numLinearGainOut.Value = .linearGain
            eqEnable.Checked = .eqEnable
            For i As Byte = 0 To 6
                Dim bar As NEO240EN.sNEO240EN_ADAU_EQ_BAR = .eq_bar(i)
                ' A band that is not enabled is shown as "-None-", whatever type is stored for it.
                Dim code As Byte = If(bar.enabled, bar.type, 0)
                ' Combo order as in SendPendingActions; "-None-" is the last item.
                Dim index As Integer = ControlesEQ(i)(0).Items.Count - 1
                Select Case code
                    Case 160 : index = 0
                    Case 161 : index = 1
                    Case 162 : index = 2
                    Case 163 : If coefEqIsActive Then index = 3
                    Case 164 : If coefEqIsActive Then index = 4
                    Case 166 : If coefEqIsActive Then index = 5
                    Case 167 : If coefEqIsActive Then index = 6
                    Case 168 : If coefEqIsActive Then index = 7
                End Select
                ' When the fallback to "-None-" was taken, code is reset to 0 so that
                ' UpdateFilterControlsLayout disables the band's frequency, boost and Q controls.
                If index = ControlesEQ(i)(0).Items.Count - 1 Then code = 0
                ControlesEQ(i)(0).SelectedIndex = index
                ControlesEQ(i)(1).Value = bar.freq
                ControlesEQ(i)(2).Value = bar.boost
                ControlesEQ(i)(3).Value = CDec(bar.Q_Slope)
                ControlesEQ(i)(4).Text = ControlesEQ(i)(2).Value.ToString
                ' coefEditInProgress is a single flag shared by all bands. While it is set, the
                ' coefficient boxes of every band keep what the user typed.
                If Not coefEditInProgress Then
                    For j As Integer = 0 To 4
                        coefEQ(i)(j).Value = CDec(bar.coef(j))
                    Next
                End If
                UpdateFilterControlsLayout(i + 1, code)
            Next
            checkLoudnessEnable.Checked = .loudness.enabled
            scrollLoudnessLevel.Value = .loudness.level
            labelLoudnessLevel.Text = scrollLoudnessLevel.Value.ToString
            numLoBoost.Value = CDec(.loudness.loBoost)
            numHiBoost.Value = CDec(.loudness.hiBoost)
            numLoFreq.Value = .loudness.loFreq
            numHiFreq.Value = .loudness.hiFreq
            numHardClipHI.Value = CDec(.hardClip.hi)
            numHardClipLOW.Value = CDec(.hardClip.low)
            checkLimiterEnable.Checked = .limiter.enabled
            numRMSTC_limiter.Value = .limiter.rms_tc
            numDecay_limiter.Value = .limiter.decay
            numThreshold_limiter.Value = CDec(.limiter.threshold)
            checkSlowLimiterEnable.Checked = .slowLimiter.enabled
            numRMSTC_SlowLimiter.Value = .slowLimiter.rms_tc
            numDecay_SlowLimiter.Value = .slowLimiter.decay
            numThreshold_SlowLimiter.Value = CDec(.slowLimiter.threshold)
            rbToneOn.Checked = .toneGenerator.enabled
            rbToneOFF.Checked = Not .toneGenerator.enabled
            numToneFreq.Value = CDec(.toneGenerator.freq)
            ' Combo order as in SendPendingActions' Filter case.
            Select Case .filter.type
                Case 163 : comboFilterType.SelectedIndex = 0
                Case 164 : comboFilterType.SelectedIndex = 1
                Case 161 : comboFilterType.SelectedIndex = 2
                Case 162 : comboFilterType.SelectedIndex = 3
                Case 166 : comboFilterType.SelectedIndex = 4
                Case 167 : comboFilterType.SelectedIndex = 5
            End Select
            checkFilterEnable.Checked = .filter.enabled
            numFilterFreq.Value = .filter.freq
            numFilterGain.Value = CDec(.filter.gain)
            numFilterQSlope.Value = CDec(.filter.Q_Slope)
            scrollToneLevel.Value = .toneMixer.toneLevel
            scrollLineLevel.Value = .toneMixer.lineLevel
            scrollNoiseLevel.Value = .toneMixer.noiseLevel
            labelToneLevel.Text = scrollToneLevel.Value.ToString
            labelLineLevel.Text = scrollLineLevel.Value.ToString
            labelNoiseLevel.Text = scrollNoiseLevel.Value.ToString
            checkNoiseMute.Checked = .noiseMute
        End With
        ' Noise type is read from the adau block rather than outProc, so it is shared by all
        ' channels and not set per channel. Index 1 is white noise and index 0 is pink.
        ComboNoiseType.SelectedIndex = If(neo.NeoConfig.adau.noiseTypeWhite, 1, 0)
        RefrescandoPantalla = False
    End Sub

    ''' <summary>
    ''' Mute is sent at once rather than queued. The button colours change only when
    ''' RefrescaPantalla next loads the stored state.
    ''' </summary>
    Private Sub btnMuteON_Click(sender As System.Object, e As System.EventArgs) Handles btnMuteON.Click
        If Not (RefrescandoPantalla Or Not Iniciado) Then
            ' NEO_CHANGE_CLASS
            If Not neo Is Nothing AndAlso neo.Connected Then neo.foSetMute(2, channel, True, False)
        End If
    End Sub

    Private Sub btnMuteOFF_Click(sender As System.Object, e As System.EventArgs) Handles btnMuteOFF.Click
        If Not (RefrescandoPantalla Or Not Iniciado) Then
            ' NEO_CHANGE_CLASS
            If Not neo Is Nothing AndAlso neo.Connected Then neo.foSetMute(2, channel, False, False)
        End If
    End Sub

    ''' <summary>
    ''' The label is updated before the refresh check, so it follows the slider on every Scroll
    ''' event.
    ''' </summary>
    Private Sub setInputGain(sender As Object, e As System.EventArgs) Handles scrollGain.Scroll
        If Not Iniciado Then Exit Sub
        labelGain.Text = scrollGain.Value.ToString
        If Not (RefrescandoPantalla Or Not Iniciado) Then
            ' NEO_CHANGE_CLASS
            If Not neo Is Nothing AndAlso neo.Connected Then AnnotateEvent(CONTROLS_CHANGED.ChGain)
        End If
    End Sub

    ''' <summary>
    ''' A single handler serves all four inputs of all seven bands. The band is found by looking for
    ''' the sender in each ControlesEQ row, since items 0 to 3 of a row are that band's combo,
    ''' frequency, boost and Q.
    ''' </summary>
    Private Sub setEqBar(sender As Object, e As System.EventArgs) Handles eqBar1_freq.ValueChanged, eqBar2_freq.ValueChanged, eqBar3_freq.ValueChanged, eqBar4_freq.ValueChanged, eqBar5_freq.ValueChanged, eqBar6_freq.ValueChanged, eqBar7_freq.ValueChanged, eqBar1_QSlope.ValueChanged, eqBar2_QSlope.ValueChanged, eqBar3_QSlope.ValueChanged, eqBar4_QSlope.ValueChanged, eqBar5_QSlope.ValueChanged, eqBar6_QSlope.ValueChanged, eqBar7_QSlope.ValueChanged, eqBar1_boost.Scroll, eqBar2_boost.Scroll, eqBar3_boost.Scroll, eqBar4_boost.Scroll, eqBar5_boost.Scroll, eqBar6_boost.Scroll, eqBar7_boost.Scroll, eqBar1_filterType.SelectedIndexChanged, eqBar2_filterType.SelectedIndexChanged, eqBar3_filterType.SelectedIndexChanged, eqBar4_filterType.SelectedIndexChanged, eqBar5_filterType.SelectedIndexChanged, eqBar6_filterType.SelectedIndexChanged, eqBar7_filterType.SelectedIndexChanged
        If Not (RefrescandoPantalla Or Not Iniciado) Then
            ' NEO_CHANGE_CLASS
            If Not neo Is Nothing AndAlso neo.Connected Then
                Dim j As Byte
                For j = 0 To 6
                    ' Every band's boost label is refreshed here, not just the one whose control
                    ' raised the event.
                    ControlesEQ.Item(j).Item(4).Text = ControlesEQ.Item(j).Item(2).value.ToString()
                    If ControlesEQ.Item(j).Contains(sender) Then
                        Select Case j
                            Case 0
                                AnnotateEvent(CONTROLS_CHANGED.EqBar1)
                            Case 1
                                AnnotateEvent(CONTROLS_CHANGED.EqBar2)
                            Case 2
                                AnnotateEvent(CONTROLS_CHANGED.EqBar3)
                            Case 3
                                AnnotateEvent(CONTROLS_CHANGED.EqBar4)
                            Case 4
                                AnnotateEvent(CONTROLS_CHANGED.EqBar5)
                            Case 5
                                AnnotateEvent(CONTROLS_CHANGED.EqBar6)
                            Case 6
                                AnnotateEvent(CONTROLS_CHANGED.EqBar7)
                        End Select
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub setEqEnable(sender As Object, e As System.EventArgs) Handles eqEnable.CheckedChanged
        If Not (RefrescandoPantalla Or Not Iniciado) Then
            ' NEO_CHANGE_CLASS
            If Not (neo Is Nothing) AndAlso neo.Connected Then AnnotateEvent(CONTROLS_CHANGED.EqEnable)
        End If
    End Sub

    Private Sub setLoudness(sender As Object, e As System.EventArgs) Handles checkLoudnessEnable.CheckedChanged, scrollLoudnessLevel.Scroll, numLoFreq.ValueChanged, numLoBoost.ValueChanged, numHiFreq.ValueChanged, numHiBoost.ValueChanged
        If Not Iniciado Then Exit Sub
        labelLoudnessLevel.Text = scrollLoudnessLevel.Value.ToString
        If Not (RefrescandoPantalla Or Not Iniciado) Then
            ' NEO_CHANGE_CLASS
            If Not (neo Is Nothing) AndAlso neo.Connected Then AnnotateEvent(CONTROLS_CHANGED.Loudness)
        End If
    End Sub

    ''' <summary>
    ''' When one limit moves past the other, it is clamped to the other limit. Setting Value raises
    ''' ValueChanged again, but HI is no longer below LOW on that pass, and AnnotateEvent drops the
    ''' duplicate code.
    ''' </summary>
    Private Sub setHardClip(sender As Object, e As System.EventArgs) Handles numHardClipLOW.ValueChanged, numHardClipHI.ValueChanged
        If Not (RefrescandoPantalla Or Not Iniciado) Then
            ' NEO_CHANGE_CLASS
            If Not (neo Is Nothing) AndAlso neo.Connected Then
                ' For example, with LOW at -3 and HI dragged to -5, HI is set back to -3. If LOW
                ' is raised to 2 while HI is 1, LOW is set back to 1.
                If sender.Equals(numHardClipHI) Then
                    If (numHardClipHI.Value < numHardClipLOW.Value) Then numHardClipHI.Value = numHardClipLOW.Value
                Else
                    If (numHardClipHI.Value < numHardClipLOW.Value) Then numHardClipLOW.Value = numHardClipHI.Value
                End If
                AnnotateEvent(CONTROLS_CHANGED.HardClip)
            End If
        End If
    End Sub

    Private Sub setLimiter(sender As Object, e As System.EventArgs) Handles checkLimiterEnable.CheckedChanged, numThreshold_limiter.ValueChanged, numRMSTC_limiter.ValueChanged, numDecay_limiter.ValueChanged
        If Not (RefrescandoPantalla Or Not Iniciado) Then
            ' NEO_CHANGE_CLASS
            If Not (neo Is Nothing) AndAlso neo.Connected Then AnnotateEvent(CONTROLS_CHANGED.Limiter)
        End If
    End Sub

    Private Sub setSlowLimiter(sender As Object, e As System.EventArgs) Handles checkSlowLimiterEnable.CheckedChanged, numThreshold_SlowLimiter.ValueChanged, numRMSTC_SlowLimiter.ValueChanged, numDecay_SlowLimiter.ValueChanged
        If Not (RefrescandoPantalla Or Not Iniciado) Then
            ' NEO_CHANGE_CLASS
            If Not (neo Is Nothing) AndAlso neo.Connected Then AnnotateEvent(CONTROLS_CHANGED.SlowLimiter)
        End If
    End Sub

    ''' <summary>
    ''' One click on a radio button raises CheckedChanged on both buttons. The queue still ends up
    ''' with a single ToneGenerator entry.
    ''' </summary>
    Private Sub setToneGenerator(sender As Object, e As System.EventArgs) Handles rbToneOn.CheckedChanged, numToneFreq.ValueChanged, rbToneOFF.CheckedChanged
        If Not (RefrescandoPantalla Or Not Iniciado) Then
            ' NEO_CHANGE_CLASS
            If Not (neo Is Nothing) AndAlso neo.Connected Then AnnotateEvent(CONTROLS_CHANGED.ToneGenerator)
        End If
    End Sub

    Private Sub setFilter(sender As Object, e As System.EventArgs) Handles comboFilterType.SelectedIndexChanged, numFilterFreq.ValueChanged, numFilterGain.ValueChanged, numFilterQSlope.ValueChanged, checkFilterEnable.CheckedChanged
        If Not (RefrescandoPantalla Or Not Iniciado) Then
            ' NEO_CHANGE_CLASS
            If Not (neo Is Nothing) AndAlso neo.Connected Then AnnotateEvent(CONTROLS_CHANGED.Filter)
        End If
    End Sub

    ''' <summary>
    ''' All three labels are rewritten whichever slider moved, and the whole mixer is sent as one
    ''' action.
    ''' </summary>
    Private Sub setMixer(sender As Object, e As System.EventArgs) Handles scrollToneLevel.Scroll, scrollLineLevel.Scroll, scrollNoiseLevel.Scroll
        If Not Iniciado Then Exit Sub
        labelToneLevel.Text = scrollToneLevel.Value.ToString
        labelLineLevel.Text = scrollLineLevel.Value.ToString
        labelNoiseLevel.Text = scrollNoiseLevel.Value.ToString
        If Not (RefrescandoPantalla Or Not Iniciado) Then
            ' NEO_CHANGE_CLASS
            If Not (neo Is Nothing) AndAlso neo.Connected Then AnnotateEvent(CONTROLS_CHANGED.Mixer)
        End If
    End Sub

    Private Sub checkNoiseMute_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkNoiseMute.CheckedChanged
        If Not (RefrescandoPantalla Or Not Iniciado) Then
            ' NEO_CHANGE_CLASS
            If Not (neo Is Nothing) AndAlso neo.Connected Then AnnotateEvent(CONTROLS_CHANGED.NoiseMute)
        End If
    End Sub

    Private Sub ComboNoiseType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboNoiseType.SelectedIndexChanged
        If Not (RefrescandoPantalla Or Not Iniciado) Then
            ' NEO_CHANGE_CLASS
            If Not (neo Is Nothing) AndAlso neo.Connected Then AnnotateEvent(CONTROLS_CHANGED.NoiseType)
        End If
    End Sub

    Private Sub numLinearGainOut_ValueChanged(sender As System.Object, e As System.EventArgs) Handles numLinearGainOut.ValueChanged
        If Not (RefrescandoPantalla Or Not Iniciado) Then
            ' NEO_CHANGE_CLASS
            If Not (neo Is Nothing) AndAlso neo.Connected Then AnnotateEvent(CONTROLS_CHANGED.LinGainOut)
        End If
    End Sub

    ''' <summary>
    ''' Unlocks the coefficient row of the band whose Edit button was clicked: the five boxes plus
    ''' Load and Discard, which are the seven entries of that coefEQ row.
    ''' </summary>
    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles eqBar1_btn_edit.Click, eqBar2_btn_edit.Click, eqBar3_btn_edit.Click, eqBar4_btn_edit.Click, eqBar5_btn_edit.Click, eqBar6_btn_edit.Click, eqBar7_btn_edit.Click
        Dim bar As Integer
        If sender.Equals(eqBar1_btn_edit) Then
            bar = 0
        ElseIf sender.Equals(eqBar2_btn_edit) Then
            bar = 1
        ElseIf sender.Equals(eqBar3_btn_edit) Then
            bar = 2
        ElseIf sender.Equals(eqBar4_btn_edit) Then
            bar = 3
        ElseIf sender.Equals(eqBar5_btn_edit) Then
            bar = 4
        ElseIf sender.Equals(eqBar6_btn_edit) Then
            bar = 5
        ElseIf sender.Equals(eqBar7_btn_edit) Then
            bar = 6
        End If
        ' While this flag is set, RefrescaPantalla does not overwrite any coefficient box.
        coefEditInProgress = True
        Dim i As Integer
        For i = 0 To 6
            coefEQ(bar)(i).Enabled = True
        Next
    End Sub

    ''' <summary>
    ''' Sends the band's coefficients straight to the device, outside the queue, and then locks the
    ''' row again.
    ''' </summary>
    Private Sub eqBar1_btn_load_Click(sender As System.Object, e As System.EventArgs) Handles eqBar1_btn_load.Click, eqBar2_btn_load.Click, eqBar3_btn_load.Click, eqBar4_btn_load.Click, eqBar5_btn_load.Click, eqBar6_btn_load.Click, eqBar7_btn_load.Click
        Dim bar As Integer
        If sender.Equals(eqBar1_btn_load) Then
            bar = 0
        ElseIf sender.Equals(eqBar2_btn_load) Then
            bar = 1
        ElseIf sender.Equals(eqBar3_btn_load) Then
            bar = 2
        ElseIf sender.Equals(eqBar4_btn_load) Then
            bar = 3
        ElseIf sender.Equals(eqBar5_btn_load) Then
            bar = 4
        ElseIf sender.Equals(eqBar6_btn_load) Then
            bar = 5
        ElseIf sender.Equals(eqBar7_btn_load) Then
            bar = 6
        End If
        ' The array holds b0, b1, b2, a1 and a2 in the order of the coefEQ row. Type 168 is sent
        ' with the band enabled. Frequency, gain, boost and Q are taken from the stored state in
        ' NeoConfig, not from the controls.
        Dim newCoef() As Single
        ReDim newCoef(0 To 4)
        Dim j As Integer
        For j = 0 To 4
            newCoef(j) = coefEQ(bar)(j).value
        Next
        ' NEO_CHANGE_CLASS
        neo.foSetEqBar(2, channel, bar + 1, True, 168, neo.NeoConfig.adau.outProc(channel - 1).eq_bar(bar).freq, neo.NeoConfig.adau.outProc(channel - 1).eq_bar(bar).gain, neo.NeoConfig.adau.outProc(channel - 1).eq_bar(bar).boost, neo.NeoConfig.adau.outProc(channel - 1).eq_bar(bar).Q_Slope, False, newCoef)

        ' Locking the row and clearing the shared flag lets RefrescaPantalla fill the boxes from
        ' the device again.
        Dim i As Integer
        For i = 0 To 6
            coefEQ(bar)(i).Enabled = False
        Next
        coefEditInProgress = False
    End Sub

    ''' <summary>
    ''' No values are restored here. Clearing the flag lets a later RefrescaPantalla replace the
    ''' typed coefficients with the stored ones.
    ''' </summary>
    Private Sub eqBar2_btn_discard_Click(sender As System.Object, e As System.EventArgs) Handles eqBar1_btn_discard.Click, eqBar2_btn_discard.Click, eqBar3_btn_discard.Click, eqBar4_btn_discard.Click, eqBar5_btn_discard.Click, eqBar6_btn_discard.Click, eqBar7_btn_discard.Click
        Dim bar As Integer
        If sender.Equals(eqBar1_btn_discard) Then
            bar = 0
        ElseIf sender.Equals(eqBar2_btn_discard) Then
            bar = 1
        ElseIf sender.Equals(eqBar3_btn_discard) Then
            bar = 2
        ElseIf sender.Equals(eqBar4_btn_discard) Then
            bar = 3
        ElseIf sender.Equals(eqBar5_btn_discard) Then
            bar = 4
        ElseIf sender.Equals(eqBar6_btn_discard) Then
            bar = 5
        ElseIf sender.Equals(eqBar7_btn_discard) Then
            bar = 6
        End If
        Dim i As Integer
        For i = 0 To 6
            coefEQ(bar)(i).Enabled = False

        Next
        coefEditInProgress = False

    End Sub

    ''' <summary>
    ''' Only sets a flag. The controls are redrawn later by the timer on the form's own thread,
    ''' after edits have gone quiet.
    ''' </summary>
    Public Sub EventoNeoOnDate() Handles neo.data_On_Date, neo.receive_Adau_Config_Data
        updateScreen = True
    End Sub

    Private Sub TimerRefresco_Tick(sender As System.Object, e As System.EventArgs) Handles TimerRefresco.Tick
        ' An error raised inside SendPendingActions still removes that action, so it is not
        ' retried on later ticks.
        On Error Resume Next
        If Not Iniciado Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If RefrescandoPantalla Then Exit Sub

        ' At most one queued action is sent per tick, and only after 300 ms have passed since the
        ' last edit. Refreshing waits until the queue is empty.
        If listPendingActions.Count > 0 Then
            ' Se ha tocado algún control en el último segundo pendiente de actualizar
            If (Date.Now - lastControlChangued).TotalMilliseconds > 300 Then SendPendingActions()
        Else
            ' No ha habido actividad en la pantalla. Sincronizamos con el Neo
            ' NEO_CHANGE_CLASS
            If updateScreen And neo.OnDate(NEO240EN.NEO_DATA_VERSIONS.ALL) Then
                ' For example, if the last edit was at t and the queue emptied at t+400 ms, the
                ' screen is not reloaded before t+1000 ms. updateScreen stays True until the
                ' reload happens, so a later tick performs it.
                If (Date.Now - lastControlChangued).TotalMilliseconds > 1000 Then
                    RefrescaPantalla()
                    updateScreen = False
                End If
            End If
        End If
    End Sub

    Private Sub SendPendingActions()
        ' Returning early here leaves the queue untouched, so the same action is tried again on a
        ' later call.
        If Not Iniciado Or neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If listPendingActions Is Nothing Then listPendingActions = New List(Of CONTROLS_CHANGED)

        If listPendingActions.Count = 0 Then Exit Sub

        ' Only the head of the queue is handled. The other actions wait for later calls.
        Dim action As CONTROLS_CHANGED = listPendingActions(0)
        Dim i As Byte

        ' NEO_CHANGE_CLASS

        Try
        Select Case action
            ' NEO_CHANGE_CLASS
            Case CONTROLS_CHANGED.ChGain
                neo.foSetVolume(2, channel, scrollGain.Value, False)
            Case CONTROLS_CHANGED.EqBar1, CONTROLS_CHANGED.EqBar2, CONTROLS_CHANGED.EqBar3, CONTROLS_CHANGED.EqBar4, CONTROLS_CHANGED.EqBar5, CONTROLS_CHANGED.EqBar6, CONTROLS_CHANGED.EqBar7
                Dim bar_gain As Integer = 0
                ' The expression comes down to the member's value: EqBar3 is 3, so numBar is 3 and
                ' the band's row is ControlesEQ(2).
                Dim numBar As Byte = (CInt(action) - 1) + 1
                Dim activado As Boolean = True
                Dim freq As UShort = ControlesEQ.Item(numBar - 1).Item(1).Value
                Dim boost As Short = ControlesEQ.Item(numBar - 1).Item(2).Value
                Dim qSlope As Decimal = ControlesEQ.Item(numBar - 1).Item(3).Value
                ' This is the inverse of the index mapping in RefrescaPantalla. Without
                ' coefEqIsActive, index 3 is "-None-" and sends the band disabled with type 0.
                Select Case ControlesEQ.Item(numBar - 1).Item(0).SelectedIndex
                    Case 0
                        i = 160
                    Case 1
                        i = 161
                    Case 2
                        i = 162
                    Case 3
                        If coefEqIsActive Then
                            i = 163
                        Else
                            activado = False
                            i = 0
                        End If
                    Case 4
                        If coefEqIsActive Then i = 164
                    Case 5
                        If coefEqIsActive Then i = 166
                    Case 6
                        If coefEqIsActive Then i = 167
                    Case 7
                        If coefEqIsActive Then i = 168
                    Case Else
                        activado = False
                        i = 0
                End Select
                ' The layout is updated before sending, so the band's controls match the chosen
                ' type even if the device call fails.
                UpdateFilterControlsLayout(numBar, i)
                ' Choosing "Coefficients" sends nothing here. It only copies the stored
                ' coefficients into the band's boxes. New coefficients reach the device only
                ' through the Load button.
                If i <> 168 Then
                    neo.foSetEqBar(2, channel, numBar, activado, i, freq, bar_gain, boost, qSlope, False, Nothing)
                Else
                    For j = 0 To 4
                        coefEQ(numBar - 1)(j).value = neo.NeoConfig.adau.outProc(channel - 1).eq_bar(numBar - 1).coef(j)
                    Next
                End If
            Case CONTROLS_CHANGED.EqEnable
                ' NEO_CHANGE_CLASS
                neo.foSetEqEnable(2, channel, eqEnable.Checked, False)
            Case CONTROLS_CHANGED.Loudness
                ' NEO_CHANGE_CLASS
                neo.foSetLoudness(2, channel, checkLoudnessEnable.Checked, scrollLoudnessLevel.Value, numLoBoost.Value, numHiBoost.Value, numLoFreq.Value, numHiFreq.Value, False)
            Case CONTROLS_CHANGED.HardClip
                ' NEO_CHANGE_CLASS
                neo.foSetHardClip(2, channel, numHardClipHI.Value, numHardClipLOW.Value, False)
            Case CONTROLS_CHANGED.Limiter
                ' NEO_CHANGE_CLASS
                neo.foSetLimiter(2, channel, checkLimiterEnable.Checked, numRMSTC_limiter.Value, numDecay_limiter.Value, numThreshold_limiter.Value, False)
            Case CONTROLS_CHANGED.SlowLimiter
                ' NEO_CHANGE_CLASS
                neo.foSetSlowLimiter(2, channel, checkSlowLimiterEnable.Checked, numRMSTC_SlowLimiter.Value, numDecay_SlowLimiter.Value, numThreshold_SlowLimiter.Value, False)
            Case CONTROLS_CHANGED.ToneGenerator
                ' NEO_CHANGE_CLASS
                neo.foSetToneGenerator(2, channel, rbToneOn.Checked, numToneFreq.Value, False)
            Case CONTROLS_CHANGED.Filter
                ' Indices 0 to 5 map to types 163, 164, 161, 162, 166 and 167. Any other index
                ' sends nothing, but the action is still removed.
                If comboFilterType.SelectedIndex = 0 Then
                    ' NEO_CHANGE_CLASS
                    neo.foSetFilter(2, channel, checkFilterEnable.Checked, 163, numFilterFreq.Value, numFilterGain.Value, 0, numFilterQSlope.Value, False)
                ElseIf comboFilterType.SelectedIndex = 1 Then
                    ' NEO_CHANGE_CLASS
                    neo.foSetFilter(2, channel, checkFilterEnable.Checked, 164, numFilterFreq.Value, numFilterGain.Value, 0, numFilterQSlope.Value, False)
                ElseIf comboFilterType.SelectedIndex = 2 Then
                    ' NEO_CHANGE_CLASS
                    neo.foSetFilter(2, channel, checkFilterEnable.Checked, 161, numFilterFreq.Value, numFilterGain.Value, 0, numFilterQSlope.Value, False)
                ElseIf comboFilterType.SelectedIndex = 3 Then
                    ' NEO_CHANGE_CLASS
                    neo.foSetFilter(2, channel, checkFilterEnable.Checked, 162, numFilterFreq.Value, numFilterGain.Value, 0, numFilterQSlope.Value, False)
                ElseIf comboFilterType.SelectedIndex = 4 Then
                    ' NEO_CHANGE_CLASS
                    neo.foSetFilter(2, channel, checkFilterEnable.Checked, 166, numFilterFreq.Value, numFilterGain.Value, 0, numFilterQSlope.Value, False)
                ElseIf comboFilterType.SelectedIndex = 5 Then
                    ' NEO_CHANGE_CLASS
                    neo.foSetFilter(2, channel, checkFilterEnable.Checked, 167, numFilterFreq.Value, numFilterGain.Value, 0, numFilterQSlope.Value, False)
                End If
            Case CONTROLS_CHANGED.Mixer
                ' NEO_CHANGE_CLASS
                neo.foSetToneMixer(2, channel, scrollToneLevel.Value, scrollLineLevel.Value, scrollNoiseLevel.Value, False)
            Case CONTROLS_CHANGED.NoiseMute
                ' NEO_CHANGE_CLASS
                neo.foSetNoiseChMute(channel, checkNoiseMute.Checked)
            Case CONTROLS_CHANGED.NoiseType
                ' The noise type applies to the whole device, so this call takes no channel.
                Select Case ComboNoiseType.SelectedIndex
                    Case 0
                        ' NEO_CHANGE_CLASS
                        neo.foSetNoiseTypePink()
                    Case 1
                        ' NEO_CHANGE_CLASS
                        neo.foSetNoiseTypeWhite()
                End Select
            Case CONTROLS_CHANGED.LinGainOut
                ' NEO_CHANGE_CLASS
                neo.foSetLinearGain(2, channel, numLinearGainOut.Value, False)
        End Select
        Finally
        ' Removal happens after the device call returns or fails. With no duplicates in the list,
        ' this drops exactly the action just sent.
        listPendingActions.Remove(action)
        End Try

    End Sub

    ''' <summary>
    ''' band is 1-based. Type 0 disables frequency, boost and Q. Types 163, 164, 166 and 167 disable
    ''' boost. Types 166 and 167 also disable Q. The boost label is greyed whenever boost is
    ''' disabled.
    ''' </summary>
    Private Sub UpdateFilterControlsLayout(band As Byte, type As MELDAREL.Device.NEO240EN.FILTER_TYPES)
        ControlesEQ.Item(band - 1).Item(1).Enabled = type <> 0
        ControlesEQ.Item(band - 1).Item(2).Enabled = type <> 0 And Not (type = 166 Or type = 167 Or type = 164 Or type = 163)
        ControlesEQ.Item(band - 1).Item(3).Enabled = type <> 0 And Not (type = 166 Or type = 167)
        If ControlesEQ.Item(band - 1).Item(2).Enabled Then
            CType(ControlesEQ.Item(band - 1).Item(4), Label).ForeColor = Color.Black
        Else
            CType(ControlesEQ.Item(band - 1).Item(4), Label).ForeColor = Color.DarkGray
        End If
        ' The coefficient panel is only handled when coefEqIsActive is True. It is shown only for
        ' type 168.
        If coefEqIsActive Then
            If type <> 168 Then
                ControlesEQ.Item(band - 1).Item(5).Visible = False
            Else
                ' The panel is placed over its own band's column, 90 pixels per band. For example,
                ' band 3 gives x = 88 + 180 = 268.
                ControlesEQ.Item(band - 1).Item(5).Location = New Point(88 + 90 * (band - 1), 37)
                ControlesEQ.Item(band - 1).Item(5).Visible = True
                ControlesEQ.Item(band - 1).Item(5).BringToFront()
            End If
        End If
    End Sub

    Private Sub AnnotateEvent(code As CONTROLS_CHANGED)
        ' The timestamp is updated even when the code is already queued. Continuous dragging
        ' therefore keeps delaying the send until the control has been still for 300 ms.
        lastControlChangued = Date.Now
        If listPendingActions.Contains(code) Then Exit Sub
        listPendingActions.Add(code)
    End Sub

End Class

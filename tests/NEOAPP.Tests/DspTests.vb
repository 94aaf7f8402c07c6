Imports System.Reflection
Imports NEOAPP
Imports MELDAREL.Device

''' <summary>
''' The DSP screens: the routing page the main window's DSP button opens, and the
''' dialogs its buttons open (input, output, record, monitor, CobraNet, delays, power sharing).
''' </summary>
Public Class DspTests

    Private Const Ip As String = "127.0.0.6"
    ''' <summary>Devices other than the default NeoPlus master: a TX NEO master (live sources), a 4-output NEOX and a TX400, each an extension without AES.</summary>
    Private Shared ReadOnly LiveSourceExtension() As String = {"--master", "0", "--extension", "1", "--model-code", "10", "--plus", "0"}
    Private Shared ReadOnly FourOutputExtension() As String = {"--master", "0", "--extension", "1", "--model-code", "12", "--plus", "0"}
    Private Shared ReadOnly Tx400Extension() As String = {"--master", "0", "--extension", "1", "--model-code", "9", "--plus", "0"}

    ''' <summary>A private field of a form, or a control it holds WithEvents (a property).</summary>
    Private Shared Function Field(Of T)(ByVal owner As Object, ByVal name As String) As T
        Const all As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim fi As FieldInfo = owner.GetType().GetField(name, all)
        If fi IsNot Nothing Then Return CType(fi.GetValue(owner), T)
        Return CType(owner.GetType().GetProperty(name, all).GetValue(owner), T)
    End Function

    ''' <summary>Raises a protected On… event method of a control, as the user's gesture would.</summary>
    Private Shared Sub Raise(ByVal ctrl As Control, ByVal method As String)
        ctrl.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(EventArgs)}, Nothing).Invoke(ctrl, {EventArgs.Empty})
    End Sub

    ''' <summary>Moves a slider as the user drags it: the value, then its Scroll event.</summary>
    Friend Shared Sub Drag(ByVal bar As TrackBar, ByVal value As Integer)
        bar.Value = value
        Raise(bar, "OnScroll")
    End Sub

    ''' <summary>
    ''' Clicks a button that opens a modal dialog of type T and runs the body inside the dialog's
    ''' message loop; the dialog is closed afterwards if the body left it open. A failure in the
    ''' body fails the test once the dialog is gone.
    ''' </summary>
    Private Shared Function InDialog(Of T As Form)(ByVal opener As Control, ByVal body As Action(Of T)) As T
        Dim failure As Exception = Nothing
        Dim shown As T = Nothing
        Dim tick As New Timer With {.Interval = 50}
        AddHandler tick.Tick, Sub()
                                  Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                  If f Is Nothing Then Return
                                  tick.Stop()
                                  shown = f
                                  Try
                                      body(f)
                                  Catch ex As Exception
                                      failure = ex
                                  End Try
                                  If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                              End Sub
        tick.Start()
        Ui.Click(opener)
        tick.Stop()
        tick.Dispose()
        If failure IsNot Nothing Then Throw New Exception("in " & GetType(T).Name & ": " & failure.Message, failure)
        Assert.NotNull(shown)
        Return shown
    End Function

    Private Shared Function Line(ByVal dsp As formDsp, ByVal output As Integer) As Microsoft.VisualBasic.PowerPacks.LineShape
        Return Field(Of Microsoft.VisualBasic.PowerPacks.LineShape)(dsp, "LineShape" & output)
    End Function

    ''' <summary>Where the routing page starts the line of an input.</summary>
    Private Shared Function LineStart(ByVal input As RadioButton) As Point
        Return input.Location + New Size(input.Width, CInt(-0.25 * input.Height))
    End Function

    <Fact>
    Public Sub RoutesAnOutputToTheSelectedInputAndRedrawsTheDevicesRouting()
        Using s As New AppSession(60601, ip:=Ip)
            Dim f As formDsp = s.Open(Of formDsp)(s.Main.btnDSPMonitor)
            ' The device's routing is drawn: output n plays input n, record and monitor input 1.
            Ui.WaitUntil(Function() f.chkOutput1.Checked AndAlso f.chkOutput10.Checked)
            Assert.Equal(LineStart(f.rbInput2), Line(f, 2).StartPoint)
            Assert.False(f.chkOutput2.Checked)

            ' Input 3 selected: its output lights; output 5 clicked is routed to input 3.
            Ui.Click(f.rbInput3)
            Assert.True(f.chkOutput3.Checked)
            Assert.False(f.chkOutput1.Checked)
            Ui.Click(f.chkOutput5)
            Assert.Equal(3, s.Neo.NeoConfig.adau.matrix.salida(4))
            Assert.True(f.chkOutput5.Checked)
            Assert.Equal(Color.Chocolate, Line(f, 5).BorderColor)
            Assert.Equal(LineStart(f.rbInput3), Line(f, 5).StartPoint)
            ' Clicking a lit output again leaves its route.
            Ui.Click(f.chkOutput5)
            Assert.True(f.chkOutput5.Checked)
            Assert.Equal(3, s.Neo.NeoConfig.adau.matrix.salida(4))

            ' Back on input 1, output 5 is no longer lit.
            Ui.Click(f.rbInput1)
            Assert.False(f.chkOutput5.Checked)
            Assert.Equal(Color.Black, Line(f, 5).BorderColor)

            ' A route changed on the device comes back on screen once the page has been left alone 2 s.
            s.Neo.foSetMatrix(1, 2, False)
            Ui.WaitUntil(Function() f.chkOutput2.Checked, 5000)
            Assert.Equal(LineStart(f.rbInput1), Line(f, 2).StartPoint)
        End Using
    End Sub

    <Fact>
    Public Sub AudioTestOnAMasterPlaysTheRxBundleAndRestoresTheBroadcastAfter()
        Using s As New AppSession(60602, ip:=Ip)
            Dim cfg As NEO240EN.NEO_CONFIG = s.Neo.NeoConfig
            s.Neo.foSetSourcesBroacastAdv(True, True, True, False, True, 300, New Byte() {2, 5})
            Dim f As formDsp = s.Open(Of formDsp)(s.Main.btnDSPMonitor)
            Assert.True(f.groupAudioTestMode.Visible)
            f.numTestRxBundle.Value = 401
            f.numTestTxBundle.Value = 402

            ' On: the device plays channels 1-8 of the RX bundle in zones 1-8 and broadcasts on the TX bundle.
            Ui.Click(f.rbAudioTestModeON)
            Ui.WaitUntil(Function() cfg.zm.cnBroadcast.bundle = 402)
            Assert.All(cfg.zm.sources_cn.Where(Function(c) c.id >= 9 AndAlso c.id <= 16), Sub(c) Assert.Equal(401, CInt(c.cn_bundle)))
            Assert.Equal(9, CInt(cfg.zm.zones(0).effectiveSource))
            Assert.False(cfg.zm.cnBroadcast.dinamic)
            Assert.False(f.numTestRxBundle.Enabled)
            Assert.False(f.numTestTxBundle.Enabled)

            ' Off: the sources and zones come back, and the page writes the saved broadcast back.
            Ui.Click(f.rbAudioTestModeOFF)
            Ui.WaitUntil(Function() cfg.zm.cnBroadcast.bundle = 300)
            Ui.WaitUntil(Function() cfg.zm.zones(0).effectiveSource = 1)
            Assert.True(cfg.zm.cnBroadcast.dinamic AndAlso cfg.zm.cnBroadcast.privateMode AndAlso cfg.zm.cnBroadcast.sapAnnouncement)
            Assert.Equal(New Byte() {2, 5}, cfg.zm.cnBroadcast.disabledSources)
            Assert.Equal(0, CInt(cfg.zm.sources_cn.First(Function(c) c.id = 9).cn_bundle))
            Ui.WaitUntil(Function() f.numTestRxBundle.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub LiveSourceMasterExtensionRunsTheLiveSourceAndAudioTests()
        Using s As New AppSession(60603, ip:=Ip, deviceOptions:=LiveSourceExtension)
            Dim cfg As NEO240EN.NEO_CONFIG = s.Neo.NeoConfig
            Dim f As formDsp = s.Open(Of formDsp)(s.Main.btnDSPMonitor)
            ' The live-source layout: the priority input, four live inputs, the network inputs.
            Ui.WaitUntil(Function() f.rbInput1.Text = "PRIO INPUT")
            Assert.Equal("LIVE INPUT 1", f.rbInput2.Text)
            Assert.False(f.rbInput6.Visible)
            Assert.True(f.groupLiveSourcesTest.Visible)
            Assert.False(f.chkOutput9.Visible)

            ' The live-source test is sent, and the device's state comes back on screen.
            Ui.Click(f.chkLiveSourceEnable)
            Assert.True(cfg.zm_ex.liveSourcesTest)
            s.Neo.foSetLiveSourceTest(False)
            Ui.WaitUntil(Function() Not f.chkLiveSourceEnable.Checked)
            Assert.False(cfg.zm_ex.liveSourcesTest)

            ' The audio test on an extension: the page keeps sending it with the RX bundle while on.
            f.numTestRxBundle.Value = 77
            Ui.Click(f.rbAudioTestModeON)
            Ui.WaitUntil(Function() cfg.zm.sources_cn.First(Function(c) c.id = 9).cn_bundle = 77)

            ' Closing the program with the test on switches it off on the device.
            s.Main.Close()
            Assert.Equal(0, CInt(cfg.zm.sources_cn.First(Function(c) c.id = 9).cn_bundle))
            Assert.Equal(1, CInt(cfg.zm.zones(0).effectiveSource))
        End Using
    End Sub

    <Fact>
    Public Sub InputConfigLoadsTheInputAndSendsEachEditOnceItSettles()
        Using s As New AppSession(60604, ip:=Ip, deviceOptions:=LiveSourceExtension)
            Dim cfg As NEO240EN.NEO_CONFIG = s.Neo.NeoConfig
            s.Neo.foSetVolume(1, 1, -20, False)
            Dim f As formDsp = s.Open(Of formDsp)(s.Main.btnDSPMonitor)
            Ui.WaitUntil(Function() f.rbInput2.Text = "LIVE INPUT 1")
            ' The Config button beside LIVE INPUT 1 opens input 1.
            InDialog(Of formInputConfig)(f.btnInConf2,
                Sub(d)
                    Assert.Contains("Channel 1", d.Text)
                    Ui.WaitUntil(Function() d.labelVolume.Text = "-20")
                    Assert.Equal(-20, d.scrollGain.Value)

                    Ui.Click(d.btnMuteON)
                    Assert.True(cfg.adau.inProc(0).mute)
                    Drag(d.scrollGain, -6)
                    d.eqBar2_filterType.SelectedIndex = 4
                    d.eqBar2_freq.Value = 1000
                    d.numLinearGain.Value = 2.5D
                    d.checkCompressorEnable.Checked = True
                    d.numHardClipHI.Value = 1.5D
                    ' Nothing is sent while the edit goes on; then each change goes once.
                    Assert.Equal(-20, CInt(cfg.adau.inProc(0).volume_dB))
                    Ui.WaitUntil(Function() cfg.adau.inProc(0).hardClip.hi = 1.5F AndAlso cfg.adau.inProc(0).avc.enabled AndAlso
                                     cfg.adau.inProc(0).linearGain = 2.5F AndAlso cfg.adau.inProc(0).eq_bar(1).freq = 1000 AndAlso
                                     cfg.adau.inProc(0).volume_dB = -6)
                    With cfg.adau.inProc(0).eq_bar(1)
                        Assert.True(.enabled)
                        Assert.Equal(NEO240EN.FILTER_TYPES.EQ_HIGH_PASS, .type)
                    End With
                    ' A high pass has no gain, but a Q.
                    Assert.False(d.eqBar2_boost.Enabled)
                    Assert.True(d.eqBar2_QSlope.Enabled)

                    ' The device's changes come back on screen.
                    s.Neo.foSetMute(1, 1, False, False)
                    s.Neo.foSetVolume(1, 1, 3, False)
                    Ui.WaitUntil(Function() d.scrollGain.Value = 3 AndAlso d.btnMuteOFF.BackColor = Color.LightGreen)
                    Assert.Equal("3", d.labelVolume.Text)
                    Assert.Equal(0, CInt(cfg.adau.inProc(1).volume_dB))

                    ' Back closes the dialog and sends the edit made just before it.
                    Drag(d.scrollGain, -9)
                    Ui.Click(d.btnBack)
                    Assert.True(d.IsDisposed)
                    Assert.Equal(-9, CInt(cfg.adau.inProc(0).volume_dB))
                End Sub)
            ' The main window takes clicks again.
            Assert.True(s.Main.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub OutputConfigLoadsTheOutputAndSendsItsSettings()
        Using s As New AppSession(60605, ip:=Ip)
            Dim cfg As NEO240EN.NEO_CONFIG = s.Neo.NeoConfig
            s.Neo.foSetLimiter(2, 2, True, 100, 10, -3, False)
            Dim f As formDsp = s.Open(Of formDsp)(s.Main.btnDSPMonitor)
            InDialog(Of formOutputConfig)(f.btnOutConf2,
                Sub(d)
                    Assert.Contains("Channel 2", d.Text)
                    Ui.WaitUntil(Function() d.numThreshold_limiter.Value = -3)
                    Assert.True(d.checkLimiterEnable.Checked)
                    Assert.Equal(100D, d.numRMSTC_limiter.Value)

                    Ui.Click(d.btnMuteON)
                    Assert.True(cfg.adau.outProc(1).mute)
                    Drag(d.scrollGain, -10)
                    d.numThreshold_SlowLimiter.Value = -6
                    d.checkLoudnessEnable.Checked = True
                    d.comboFilterType.SelectedIndex = 1
                    d.numFilterFreq.Value = 120
                    d.checkFilterEnable.Checked = True
                    Ui.Click(d.rbToneOn)
                    Drag(d.scrollToneLevel, -30)
                    d.checkNoiseMute.Checked = True
                    d.ComboNoiseType.SelectedIndex = 1
                    d.numLinearGainOut.Value = 3
                    Ui.WaitUntil(Function() cfg.adau.outProc(1).linearGain = 3 AndAlso cfg.adau.noiseTypeWhite AndAlso cfg.adau.outProc(1).volume_dB = -10, 10000)
                    With cfg.adau.outProc(1)
                        Assert.Equal(-6.0F, .slowLimiter.threshold)
                        Assert.True(.loudness.enabled)
                        Assert.True(.filter.enabled)
                        Assert.Equal(NEO240EN.FILTER_TYPES.EQ_HIGH_PASS, .filter.type)
                        Assert.Equal(120, CInt(.filter.freq))
                        Assert.True(.toneGenerator.enabled)
                        Assert.Equal(-30, CInt(.toneMixer.toneLevel))
                        Assert.True(.noiseMute)
                    End With
                    Assert.False(cfg.adau.outProc(0).noiseMute)

                    ' The device's changes come back on screen.
                    s.Neo.foSetToneGenerator(2, 2, False, 1000, False)
                    Ui.WaitUntil(Function() d.rbToneOFF.Checked AndAlso d.numToneFreq.Value = 1000)

                    ' Escape closes the dialog and sends the edit made just before it.
                    Drag(d.scrollGain, -12)
                    d.GetType().GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(d, {New KeyEventArgs(Keys.Escape)})
                    Assert.True(d.IsDisposed)
                    Assert.Equal(-12, CInt(cfg.adau.outProc(1).volume_dB))
                End Sub)
            Assert.True(s.Main.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub OutputEqBandsTakeTheirFilterCodesCustomCoefficientsAndNone()
        Using s As New AppSession(60606, ip:=Ip)
            Dim cfg As NEO240EN.NEO_CONFIG = s.Neo.NeoConfig
            ' A band set by the filter's name shows under that name (the names and codes agree).
            s.Neo.foSetEqBar(2, 1, 1, True, NEO240EN.FILTER_TYPES.EQ_HP_BUTTER, 200, 0, 0, 1, False, Nothing)
            Dim f As formDsp = s.Open(Of formDsp)(s.Main.btnDSPMonitor)
            InDialog(Of formOutputConfig)(f.btnOutConf1,
                Sub(d)
                    Ui.WaitUntil(Function() d.eqBar1_filterType.Text = "HP_Butter")
                    Assert.False(d.eqBar1_QSlope.Enabled)
                    d.eqBar2_filterType.SelectedIndex = 3
                    Ui.WaitUntil(Function() cfg.adau.outProc(0).eq_bar(1).enabled)
                    Assert.Equal(NEO240EN.FILTER_TYPES.EQ_LOW_PASS, cfg.adau.outProc(0).eq_bar(1).type)

                    ' Coefficients: the band's panel opens with the stored ones; nothing goes until Load.
                    d.eqBar3_filterType.SelectedIndex = 7
                    Ui.WaitUntil(Function() d.panelControlesEQ_coef_3.Visible)
                    Assert.Equal(1D, d.eqBar3_B0.Value)
                    Assert.False(cfg.adau.outProc(0).eq_bar(2).enabled)
                    Ui.Click(d.eqBar3_btn_edit)
                    Assert.True(d.eqBar3_B0.Enabled)
                    d.eqBar3_B0.Value = 0.5D
                    d.eqBar3_A1.Value = -0.25D
                    Ui.Click(d.eqBar3_btn_load)
                    With cfg.adau.outProc(0).eq_bar(2)
                        Assert.True(.enabled)
                        Assert.Equal(NEO240EN.FILTER_TYPES.EQ_CUSTOM_COEF, .type)
                        Assert.Equal(New Single() {0.5F, 0, 0, -0.25F, 0}, .coef)
                    End With
                    Assert.False(d.eqBar3_B0.Enabled)

                    ' -None- turns the band off, and its frequency with it.
                    d.eqBar3_filterType.SelectedIndex = d.eqBar3_filterType.Items.Count - 1
                    Ui.WaitUntil(Function() Not cfg.adau.outProc(0).eq_bar(2).enabled)
                    Assert.False(d.eqBar3_freq.Enabled)
                    Assert.False(d.panelControlesEQ_coef_3.Visible)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub RecordAndMonitorOutputsShowAndSendTheirSettings()
        Using s As New AppSession(60607, ip:=Ip)
            Dim cfg As NEO240EN.NEO_CONFIG = s.Neo.NeoConfig
            s.Neo.foSetRecordOut(False, -12, False)
            s.Neo.foSetMonitorOut(False, 1000, -5, False, 2, False)
            Dim f As formDsp = s.Open(Of formDsp)(s.Main.btnDSPMonitor)
            InDialog(Of formRecordConfig)(f.btnOutConf9,
                Sub(d)
                    Ui.WaitUntil(Function() d.scrollGainInput.Value = -12)
                    Assert.True(d.rbMatrixSignalRouted.Checked)
                    Ui.Click(d.rbPrioInRouted)
                    Assert.True(cfg.adau.recordOut.routed)
                    Drag(d.scrollGainInput, 6)
                    Assert.Equal(6, CInt(cfg.adau.recordOut.volume_dB))
                    Assert.Equal("6", d.labelVolume.Text)
                    s.Neo.foSetRecordOut(False, -40, False)
                    Ui.WaitUntil(Function() d.rbMatrixSignalRouted.Checked AndAlso d.labelVolume.Text = "-40")
                    Ui.Click(d.btnBack)
                End Sub)
            InDialog(Of formMonitorConfig)(f.btnOutConf10,
                Sub(d)
                    Ui.WaitUntil(Function() d.scrollGainInput.Value = -5)
                    Assert.Equal(1000D, d.numToneFreq.Value)
                    Ui.Click(d.rbToneOn)
                    Assert.True(cfg.adau.monitorOut.toneEnabled)
                    d.numToneFreq.Value = 440
                    d.numSoftClip.Value = 3
                    Ui.Click(d.checkMute)
                    Drag(d.scrollGainInput, -30)
                    With cfg.adau.monitorOut
                        Assert.Equal(440.0F, .toneFreq)
                        Assert.Equal(3.0F, .softClip)
                        Assert.True(.mute)
                        Assert.Equal(-30, CInt(.volume_dB))
                    End With
                    s.Neo.foSetMonitorOut(False, 440, -30, False, 3, False)
                    Ui.WaitUntil(Function() d.rbToneOFF.Checked AndAlso Not d.checkMute.Checked)
                    Ui.Click(d.btnBack)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub CobranetConfigMovesChannelsBetweenSlotsSetsBundlesAndShowsTheModulesCounters()
        Using s As New AppSession(60608, ip:=Ip, deviceOptions:={"--master", "0", "--extension", "1", "--model-code", "15", "--plus", "0"})
            Dim cfg As NEO240EN.NEO_CONFIG = s.Neo.NeoConfig
            Dim f As formDsp = s.Open(Of formDsp)(s.Main.btnDSPMonitor)
            Ui.WaitUntil(Function() f.btnConfigCobranet1.Visible)
            InDialog(Of formCobranetConfig)(f.btnConfigCobranet1,
                Sub(d)
                    ' Channel n is in submap n of input slot 1.
                    Ui.WaitUntil(Function() d.comboSubMapIn3.SelectedIndex = 3)
                    Assert.Equal("In Slot 1", d.numSlotIn3.Text)
                    Assert.True(d.GroupBoxCM2Supervision.Visible)

                    ' Input channel 3 moves to submap 4 of slot 2; it leaves slot 1, the outputs keep theirs.
                    d.numSlotIn3.SelectedIndex = 6
                    d.comboSubMapIn3.SelectedIndex = 4
                    Assert.Equal(3, CInt(cfg.cm2.inSlot(1).submap(3)))
                    Assert.Equal(0, CInt(cfg.cm2.inSlot(0).submap(2)))
                    Assert.Equal(3, CInt(cfg.cm2.outSlot(0).submap(2)))
                    ' Output channel 2 leaves every slot.
                    d.numSlotOut2.SelectedIndex = 4
                    Assert.Equal(0, CInt(cfg.cm2.outSlot(0).submap(1)))
                    Assert.False(d.comboSubMapOut2.Enabled)
                    Assert.Equal(2, CInt(cfg.cm2.inSlot(0).submap(1)))
                    d.slotIn2_bundle.Value = 1234
                    Assert.Equal(1234, CInt(cfg.cm2.inSlot(1).bundle_addr))

                    ' The device's bundles come back on screen, and the module's counters arrive.
                    s.Neo.foSetCobranetBundle(2, 1, 555, False)
                    Ui.WaitUntil(Function() d.slotOut1_bundle.Value = 555)
                    Assert.Equal("In Slot 2", d.numSlotIn3.Text)
                    Ui.WaitUntil(Function() Val(d.labelTickCounter.Text) >= 2)
                    Assert.Equal("0", d.labelErrorsRuntime.Text)
                    Ui.Click(d.btnBack)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub DelaysAreEditedCheckedAndConfirmedOrDiscarded()
        Using s As New AppSession(60609, ip:=Ip, deviceOptions:=FourOutputExtension)
            Dim cfg As NEO240EN.NEO_CONFIG = s.Neo.NeoConfig
            s.Neo.foSetOutputsDelays(New Byte() {10, 0, 0, 0})
            Dim f As formDsp = s.Open(Of formDsp)(s.Main.btnDSPMonitor)
            Ui.WaitUntil(Function() f.btnDelays.Visible)
            Assert.False(f.chkOutput5.Visible)
            Ui.Click(f.btnDelays)
            Dim d As formDelays = Application.OpenForms.OfType(Of formDelays)().Single()
            Ui.WaitUntil(Function() d.numDelay1.Value = 10)
            Assert.False(d.numDelay1.Enabled)

            ' Edit, then values within the delay memory are confirmed to the device.
            Ui.Click(d.btnEditMode)
            d.numDelay2.Value = 30
            d.numDelay3.Value = 24
            Assert.True(d.btnConfirmChanges.Enabled)
            Assert.Equal("64", d.LabelMillisecs.Text)
            Assert.Equal("4", d.LabelBlocks.Text)
            Ui.Click(d.btnConfirmChanges)
            Assert.Equal(New Byte() {10, 30, 24, 0}, cfg.adau.outputDelay.valueMs)
            Assert.False(d.numDelay2.Enabled)

            ' More than 6 blocks of 24 ms, or more than 144 ms, can't be confirmed.
            Ui.Click(d.btnEditMode)
            d.numDelay4.Value = 49
            Assert.False(d.btnConfirmChanges.Enabled)
            Assert.True(d.labelErrBlocks.Visible)
            Assert.False(d.labelErrMs.Visible)
            d.numDelay4.Value = 1
            Assert.True(d.btnConfirmChanges.Enabled)
            d.numDelay1.Value = 100
            Assert.False(d.btnConfirmChanges.Enabled)
            Assert.True(d.labelErrMs.Visible)
            ' Discard: the device's values come back.
            Ui.Click(d.btnDiscardChanges)
            Ui.WaitUntil(Function() d.numDelay1.Value = 10 AndAlso d.numDelay4.Value = 0)
            Assert.Equal(New Byte() {10, 30, 24, 0}, cfg.adau.outputDelay.valueMs)
            Ui.Click(d.btnBack)
            Assert.True(d.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub PowerSharingSetsTheLimitersOfTheFourOutputsForTheChannelsAndLoad()
        Using s As New AppSession(60610, ip:=Ip, deviceOptions:=Tx400Extension)
            Dim cfg As NEO240EN.NEO_CONFIG = s.Neo.NeoConfig
            Dim f As formDsp = s.Open(Of formDsp)(s.Main.btnDSPMonitor)
            Ui.WaitUntil(Function() f.btnPowerShare.Visible)
            InDialog(Of formPowerSharing)(f.btnPowerShare,
                Sub(d)
                    Ui.WaitUntil(Function() d.txtInfo.Text.Contains("Disabled: NO"))
                    ' Two channels in parallel on 250 W (40 ohms).
                    d.cbChCount.SelectedIndex = 1
                    d.cbChLoad.SelectedIndex = 1
                    Ui.Click(d.btnSendConfig)
                    Assert.True(cfg.deviceInfo.Disable_dinamic_limiters)
                    For ch As Integer = 0 To 3
                        With cfg.adau.outProc(ch)
                            Assert.True(.limiter.enabled AndAlso .slowLimiter.enabled)
                            Assert.Equal(-12.0F, .limiter.threshold)
                            Assert.Equal(6200, .limiter.rms_tc)
                            Assert.Equal(8, .limiter.decay)
                            Assert.Equal(-12.4F, .slowLimiter.threshold)
                            Assert.Equal(50, .slowLimiter.rms_tc)
                            Assert.Equal(15, .slowLimiter.decay)
                        End With
                    Next
                    Assert.False(cfg.adau.outProc(4).limiter.enabled)
                    ' The screen prints what the device now holds.
                    Ui.WaitUntil(Function() d.txtInfo.Text.Contains("Disabled: YES"))
                    Assert.Contains("CH4 Slow limiter: RMS_TC = 50, Decay = 15, Threshold = -12.4 dB", d.txtInfo.Text)
                    Assert.True(d.labelConfigUpdated.Visible)
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ButtonsAndSettingsShowByModelFirmwareAndLevel()
        ' Level 3 on a TX400 extension: output delays, but no power sharing and no audio test.
        Using s As New AppSession(60611, password:="level3", ip:=Ip, deviceOptions:=Tx400Extension)
            Dim f As formDsp = s.Open(Of formDsp)(s.Main.btnDSPMonitor)
            Ui.WaitUntil(Function() f.btnDelays.Visible)
            Assert.False(f.btnPowerShare.Visible)
            Assert.False(f.groupAudioTestMode.Visible)
            Assert.True(f.btnConfigCobranet4.Visible)
            Assert.False(f.btnConfigCobranet5.Visible)
        End Using

        ' A master without AES, firmware 121, level 3: CobraNet inputs with their Config, no
        ' delays; its inputs' volume can be set, the compressor and linear gain need level 4, and
        ' the EQ has no pass filters.
        Using s As New AppSession(60612, password:="level3", ip:=Ip, deviceOptions:={"--plus", "0", "--etxfw", "121"})
            Dim cfg As NEO240EN.NEO_CONFIG = s.Neo.NeoConfig
            Dim f As formDsp = s.Open(Of formDsp)(s.Main.btnDSPMonitor)
            Assert.True(f.btnConfigCobranet8.Visible)
            Assert.False(f.btnDelays.Visible)
            Assert.False(f.btnPowerShare.Visible)
            s.Neo.foSetEqBar(1, 4, 1, True, NEO240EN.FILTER_TYPES.EQ_LOW, 100, 0, 2, 1, False, Nothing)
            InDialog(Of formInputConfig)(f.btnInConf4,
                Sub(d)
                    Assert.True(d.groupVolume.Enabled)
                    Assert.False(d.groupLinGain.Enabled)
                    Assert.True(d.groupCompressor.Visible)
                    Assert.False(d.groupCompressor.Enabled)
                    Assert.Equal(4, d.eqBar1_filterType.Items.Count)
                    Ui.WaitUntil(Function() d.eqBar1_filterType.Text = "Low Shelf")
                    ' -None- sends the band off.
                    d.eqBar1_filterType.SelectedIndex = 3
                    Ui.WaitUntil(Function() Not cfg.adau.inProc(3).eq_bar(0).enabled)
                    Assert.False(d.eqBar1_freq.Enabled)
                    ' The hard clip's high limit is never left under the low one.
                    d.numHardClipLOW.Value = 1
                    d.numHardClipHI.Value = 0.5D
                    Assert.Equal(1D, d.numHardClipHI.Value)
                    Ui.WaitUntil(Function() cfg.adau.inProc(3).hardClip.low = 1)
                    Assert.Equal(1.0F, cfg.adau.inProc(3).hardClip.hi)
                End Sub)
        End Using
    End Sub

End Class

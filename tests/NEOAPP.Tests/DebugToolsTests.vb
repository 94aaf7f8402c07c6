Imports System.IO
Imports System.Reflection
Imports NEOAPP

''' <summary>
''' The debug tools page (MainForm's btnDebugTools) and the tools it holds: Sime emulation, trace,
''' UDP tool, priority input, DSP registers, I2C monitor, link monitor, CobraNet info.
''' </summary>
Public Class DebugToolsTests

    Private Const IP As String = "127.0.0.7"
    ''' <summary>The Sime tool links to the device's address on the default port.</summary>
    Private Const SIME_PORT As Integer = 60000

    ''' <summary>
    ''' AppSession.Open clicks the button, pumps 300 ms and casts the main window's embedded panel.
    ''' The cast fails if the panel that opened is not the debug tools page.
    ''' </summary>
    Private Shared Function OpenPage(ByVal s As AppSession) As formDebugTools
        Return s.Open(Of formDebugTools)(s.Main.btnDebugTools)
    End Function

    ''' <summary>Presses a side button of the page and returns the tool it holds.</summary>
    Private Shared Function OpenTool(Of T As Form)(ByVal page As formDebugTools, ByVal sideButton As Button) As T
        Ui.Click(sideButton)
        Ui.Pump(200)
        ' Single() throws unless Panel2 holds exactly one control of type T. So when T is Form, it
        ' also fails if the previous tool still sits beside the new one.
        Return page.SplitContainer1.Panel2.Controls.OfType(Of T)().Single()
    End Function

    ''' <summary>Raises a grid's CellContentClick as a click on a check box cell does.</summary>
    Private Shared Sub ClickCell(ByVal grid As DataGridView, ByVal col As Integer, ByVal row As Integer)
        ' Setting a check box cell's value in code does not raise CellContentClick, so the
        ' protected handler is invoked by reflection. col and row are zero-based indexes.
        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, New Object() {New DataGridViewCellEventArgs(col, row)})
    End Sub

    <Fact>
    Public Sub PageOpensEachToolRunsDebugCommandsAndListsLogEntries()
        Using s As New AppSession(SIME_PORT, ip:=IP)
            Dim page As formDebugTools = OpenPage(s)
            ' Maps each side button to the form type it must show, so one loop checks every tool.
            Dim tools As New Dictionary(Of Button, Type) From {
                {page.btnSimeTest, GetType(formSimeEmulation)}, {page.btnCobranetInfo, GetType(formCobranetInfo)}, {page.btnAdauTest, GetType(formAdauTest)},
                {page.btnPrioConfig, GetType(formPrioInConfig)}, {page.btnTrace, GetType(formNeoTrace)}, {page.btnHercules, GetType(formUdpSckTool)},
                {page.btnLinkMonitor, GetType(formLinkMonitor)}, {page.btnI2CMonitor, GetType(formI2CMonitor)}}
            Dim previous As Form = Nothing
            For Each t As KeyValuePair(Of Button, Type) In tools
                Assert.True(t.Key.Visible, t.Key.Name & " is hidden")
                ' Opened as Form, so the Single() in OpenTool fails if the previous tool was left
                ' in the panel.
                Dim tool As Form = OpenTool(Of Form)(page, t.Key)
                Assert.IsType(t.Value, tool)
                Assert.True(tool.Visible)
                If previous IsNot Nothing Then Assert.True(previous.IsDisposed, previous.Name & " outlived the next tool")
                previous = tool
            Next

            ' Debug command: test 2 with the value typed.
            page.numTestValue1.Value = 300
            Ui.Click(page.ButtonDebug2)
            Assert.True(s.Device.WaitFor("DEBUG TEST 2 value 300"))

            ' No pump comes before the check, so ticking the box must update the driver's config
            ' before Checked returns.
            page.chkRemoteMaintenance.Checked = True
            Assert.True(s.Neo.NeoConfig.remoteMaintenance)

            Dim file As String = Path.Combine(Path.GetTempPath(), "a7 log entries.txt")
            ' The file is deleted first so that the Exists check below can only pass if this click
            ' wrote it.
            If IO.File.Exists(file) Then IO.File.Delete(file)
            ' The answer is queued before the click because the save dialog it opens is modal and
            ' would block the test.
            Ui.AnswerNextDialog("Save", file)
            Ui.Click(page.btnPrintLogEntries)
            Assert.True(IO.File.Exists(file))
            Assert.Contains("Log ", IO.File.ReadAllText(file))
            IO.File.Delete(file)
        End Using
    End Sub

    <Fact>
    Public Sub SimeSetsZoneVolumeAndMuteAndFollowsOtherClients()
        Using s As New AppSession(SIME_PORT, ip:=IP)
            Dim page As formDebugTools = OpenPage(s)
            Dim sime As formSimeEmulation = OpenTool(Of formSimeEmulation)(page, page.btnSimeTest)
            Dim zones As DataGridView = sime.dgZones
            ' Rows fill in after the tool opens, so the test waits until there is one row per zone
            ' of the driver's config.
            Ui.WaitUntil(Function() zones.RowCount = s.Neo.NeoConfig.zm.zones.Length)

            ' Column 1 is the gain. Editing it must reach the driver at once, because no pump
            ' comes before the check.
            zones.Rows(0).Cells(1).Value = -20
            Assert.Equal(-20, CInt(s.Neo.NeoConfig.zm.zones(0).gain))

            ' Both selected zones drop by 1 dB. Zone 0 goes from the -20 just set to -21, and zone
            ' 1 goes from 0 to -1.
            Ui.SelectRows(zones, 0, 1)
            Ui.Click(sime.btn1dBDown)
            Assert.Equal(-21, CInt(s.Neo.NeoConfig.zm.zones(0).gain))
            Assert.Equal(-1, CInt(s.Neo.NeoConfig.zm.zones(1).gain))

            ' Column 2 is the mute check box. Row 2 is zone index 2.
            ClickCell(zones, 2, 2)
            Assert.True(s.Neo.NeoConfig.zm.zones(2).mute)

            ' Another client (the main window's driver) changes a zone: the Sime's event refreshes the row.
            s.Neo.foSetZoneVolume(5, -30, False)
            ' The driver's zone numbers start at 1, so zone 5 is row 4. The test waits rather than
            ' asserts because the row is refreshed by the Sime's event.
            Ui.WaitUntil(Function() CInt(zones.Rows(4).Cells(1).Value) = -30)
            Ui.WaitUntil(Function() sime.textEvents.Text.Contains("changed on zone 5"))
            ' Rows the other client did not touch keep the earlier changes: the mute on row 2 and
            ' the -21 on row 0.
            Assert.Equal(True, zones.Rows(2).Cells(2).Value)
            Assert.Equal(-21, CInt(zones.Rows(0).Cells(1).Value))
        End Using
    End Sub

    <Fact>
    Public Sub SimeRoutesLocalAndSimeSourcesAndClearsRoutes()
        Using s As New AppSession(SIME_PORT, ip:=IP)
            Dim page As formDebugTools = OpenPage(s)
            Dim sime As formSimeEmulation = OpenTool(Of formSimeEmulation)(page, page.btnSimeTest)
            Dim zones As DataGridView = sime.dgZones
            Dim sz() As MELDAREL.Device.NEO240EN.sSIME_ZONE = s.Neo.NeoConfig.simeZones
            ' The test uses rows 0 to 3, so it waits for at least four.
            Ui.WaitUntil(Function() zones.RowCount > 3)

            ' A local source to zone 1, one route per call.
            Ui.SelectRows(zones, 0)
            ' The local source 12 must land in zone 0's route. The route's priority must equal the
            ' selected index of ComboBoxPrio.
            sime.numNeoSource.Value = 12
            Ui.Click(sime.btnRouteNeoSource)
            Assert.True(sz(0).routed AndAlso sz(0).route.src_isLocalSrc)
            Assert.Equal(12, CInt(sz(0).route.src_id))
            Assert.Equal(sime.ComboBoxPrio.SelectedIndex, CInt(sz(0).route.src_prio))
            ' Column 3 shows the local source routed to a zone. Column 4, checked below, shows the
            ' Sime source.
            Ui.WaitUntil(Function() CInt(zones.Rows(0).Cells(3).Value) = 12)

            ' A Sime source to zones 3 and 4 in one multi-route.
            Ui.SelectRows(zones, 2, 3)
            ' With multi-route on, both selected zones are routed in one click, with Sime id 77 on
            ' channel 2.
            sime.chkUseMultiRoute.Checked = True
            sime.numSimeId.Value = 77
            sime.numSourceChannel.Value = 2
            Ui.Click(sime.btnRouteSimeSource)
            Assert.True(sz(2).routed AndAlso sz(3).routed AndAlso Not sz(3).route.src_isLocalSrc)
            Assert.Equal(77, CInt(sz(3).route.src_id))
            Assert.Equal(2, CInt(sz(3).route.src_channel))
            Ui.WaitUntil(Function() CInt(zones.Rows(2).Cells(4).Value) = 77 AndAlso CInt(zones.Rows(3).Cells(4).Value) = 77)

            ' Only zone 0 is unrouted. Zone 2 stays routed, which shows that Unroute acts on the
            ' selection alone.
            Ui.SelectRows(zones, 0)
            Ui.Click(sime.btnUnroute)
            Assert.False(sz(0).routed)
            Assert.True(sz(2).routed)
            Ui.WaitUntil(Function() CInt(zones.Rows(0).Cells(3).Value) = 0)

            Ui.Click(sime.btnUnrouteAll)
            ' The check passes only if no element of the driver's array is still routed after
            ' Unroute All.
            Assert.DoesNotContain(sz, Function(z) z.routed)
            Ui.WaitUntil(Function() CInt(zones.Rows(3).Cells(4).Value) = 0)
        End Using
    End Sub

    <Fact>
    Public Sub SimeSetsSourcesAndGpioPins()
        Using s As New AppSession(SIME_PORT, ip:=IP)
            Dim page As formDebugTools = OpenPage(s)
            Dim sime As formSimeEmulation = OpenTool(Of formSimeEmulation)(page, page.btnSimeTest)
            Dim sources As DataGridView = sime.dgSources
            ' The source grid is expected to hold eight rows.
            Ui.WaitUntil(Function() sources.RowCount = 8)

            ' The gain is typed as text in the colSourceVol column. It must reach source index 1
            ' as -10.
            sources.Rows(1).Cells(sime.colSourceVol.Index).Value = "-10"
            Assert.Equal(-10, CInt(s.Neo.NeoConfig.zm.sources(1).gain))
            ClickCell(sources, sime.colSourceMute.Index, 3)
            Assert.True(s.Neo.NeoConfig.zm.sources(3).mute)
            ' Source 6 here is row 5, because the driver's numbers start at 1. The mute set on row
            ' 3 must survive that refresh.
            s.Neo.foSetSourceVolume(6, -33, False)
            Ui.WaitUntil(Function() CInt(sources.Rows(5).Cells(sime.colSourceVol.Index).Value) = -33)
            Ui.WaitUntil(Function() sime.textEvents.Text.Contains("changed on source 6"))
            Assert.Equal(True, sources.Rows(3).Cells(sime.colSourceMute.Index).Value)

            ' GPIO: all pins outputs, all high, then pin 1 back to input.
            Ui.Click(sime.btnAllGpioOutputs)
            ' After both buttons, every GPIO pin in the config must be an output and high.
            Ui.Click(sime.btnAllGpioHigh)
            Assert.True(s.Neo.NeoConfig.ioPins.gpio.All(Function(p) p.dirOutput AndAlso p.currValue))
            ' Pin 14's read and value labels follow the high state. Pin 15's read label stays "X".
            Ui.WaitUntil(Function() sime.labelRead14.Text = "H" AndAlso sime.labelVal14.Text = "HIGH")
            Assert.Equal("X", sime.labelRead15.Text)
            ' Clicking labelDir1 turns gpio(0) back to an input. Clicking labelVal2 sets gpio(1)
            ' low.
            Ui.Click(sime.labelDir1)
            Assert.False(s.Neo.NeoConfig.ioPins.gpio(0).dirOutput)
            Ui.Click(sime.labelVal2)
            Assert.False(s.Neo.NeoConfig.ioPins.gpio(1).currValue)
            Ui.WaitUntil(Function() sime.labelDir1.Text = "IN" AndAlso sime.labelRead2.Text = "L")
        End Using
    End Sub

    <Fact>
    Public Sub TraceListsTheDeviceLinesPingsResetsAndPauses()
        ' Each test that does not need the Sime port uses its own port, 60701 to 60708.
        Using s As New AppSession(60701, ip:=IP)
            Dim page As formDebugTools = OpenPage(s)
            Dim trace As formNeoTrace = OpenTool(Of formNeoTrace)(page, page.btnTrace)
            Assert.True(s.Device.WaitFor("TRACE LOGIN"))

            Ui.Click(trace.btnPing)
            ' The lambda captures the variable trace, not its value. When trace is reassigned
            ' below, rows() reads the new tool's grid.
            Dim rows As Func(Of IEnumerable(Of DataGridViewRow)) = Function() trace.dgTraces.Rows.Cast(Of DataGridViewRow)()
            Ui.WaitUntil(Function() rows().Any(Function(r) CStr(r.Cells(3).Value).Contains("TRACE PING")))
            ' Column 2 of the first row holds the sender's address, padded, so it is trimmed
            ' before the comparison.
            Assert.Equal(IP, CStr(rows().First().Cells(2).Value).Trim())

            Ui.Click(trace.btnReset)
            Assert.Equal(0, trace.dgTraces.RowCount)

            ' With receive off, the device still gets the ping, but after 600 ms of pumping no row
            ' has been added.
            trace.checkRxEnabled.Checked = False
            Ui.Click(trace.btnPing)
            Assert.True(s.Device.WaitFor("TRACE PING"))
            Ui.Pump(600)
            Assert.Equal(0, trace.dgTraces.RowCount)

            ' Opened again after another tool, it listens again on its port.
            OpenTool(Of formAdauTest)(page, page.btnAdauTest)
            trace = OpenTool(Of formNeoTrace)(page, page.btnTrace)
            Ui.Click(trace.btnPing)
            Ui.WaitUntil(Function() rows().Any(Function(r) CStr(r.Cells(3).Value).Contains("TRACE PING")))

            ' Leaving the page closes its tool too: the port is free for the next one.
            s.Open(Of Form)(s.Main.btnSystem)
            Assert.True(trace.IsDisposed)
            page = OpenPage(s)
            trace = OpenTool(Of formNeoTrace)(page, page.btnTrace)
            Ui.Click(trace.btnPing)
            Ui.WaitUntil(Function() rows().Any(Function(r) CStr(r.Cells(3).Value).Contains("TRACE PING")))
        End Using
    End Sub

    <Fact>
    Public Sub PriorityInputSetsSourceActivationAndGainAndReadsThemBack()
        Using s As New AppSession(60702, ip:=IP)
            Dim page As formDebugTools = OpenPage(s)
            Dim prio As formPrioInConfig = OpenTool(Of formPrioInConfig)(page, page.btnPrioConfig)
            ' The pump lets the tool's first read-back arrive before the test changes anything.
            Ui.Pump(700)

            ' Of the two radio buttons checked, Input3 is the last and stays. The driver stores it
            ' as 2, and the driver's 0 shows as Input1 further down.
            prio.rbPrioNetTX_Input1.Checked = True
            prio.rbPrioNetTX_Input3.Checked = True
            Assert.Equal(2, CInt(s.Neo.NeoConfig.adau.prioNetTxSource))
            prio.checkPrioActivate.Checked = True
            Assert.Equal(1, CInt(s.Neo.NeoConfig.adau.prioActive))
            ' The box holds a Decimal, and the driver keeps the gain as a Single, so 2.5D must
            ' arrive as 2.5F.
            prio.numLinearGain.Value = 2.5D
            Assert.Equal(2.5F, s.Neo.NeoConfig.adau.prioIn.linearGain)
            prio.scrollGainInput.Value = -20
            ' Setting TrackBar.Value does not raise Scroll, so OnScroll is invoked by reflection
            ' to run the tool's handler.
            GetType(TrackBar).GetMethod("OnScroll", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(prio.scrollGainInput, New Object() {EventArgs.Empty})
            Assert.Equal(-20, CInt(s.Neo.NeoConfig.adau.prioIn.volume_dB))
            Assert.Equal("-20", prio.labelVolume.Text)
            ' The read-back after 700 ms must not undo the Input3 choice.
            Ui.Pump(700)
            Assert.True(prio.rbPrioNetTX_Input3.Checked)

            ' Another client changes them: the screen follows.
            s.Neo.foSetPrionetTXSource(0, False)
            s.Neo.foSetPrioInConfig(1.25D, -40, False)
            Ui.WaitUntil(Function() prio.rbPrioNetTX_Input1.Checked AndAlso prio.labelVolume.Text = "-40")
            Assert.Equal(1.25D, prio.numLinearGain.Value)
            Assert.Equal(-40, prio.scrollGainInput.Value)
        End Using
    End Sub

    <Fact>
    Public Sub DspRegisterWriteTakesSeparatedHexBytes()
        Using s As New AppSession(60703, ip:=IP)
            Dim page As formDebugTools = OpenPage(s)
            Dim adau As formAdauTest = OpenTool(Of formAdauTest)(page, page.btnAdauTest)
            ' The DSP 2 choice writes into dspRegisters(1). The default DSP fills dspRegisters(0)
            ' in the last test.
            adau.rbDsp2.Checked = True
            adau.numRegAddr.Value = &H1234
            ' Space and colon both separate bytes. The text is uppercased in place, and the black
            ' fore color marks it as valid.
            adau.textValue.Text = "12 34:ab"
            Assert.Equal("12 34:AB", adau.textValue.Text)
            Assert.Equal(Color.Black, adau.textValue.ForeColor)
            Ui.Click(adau.btnSend)
            ' The register map is keyed by the UShort address, and holds the three bytes in the
            ' order typed.
            Assert.Equal(New Byte() {&H12, &H34, &HAB}, s.Neo.NeoConfig.dspRegisters(1)(&H1234US))
        End Using
    End Sub

    <Fact>
    Public Sub I2CMonitorAddsRowsResetsStopsAndSwitchesViews()
        Using s As New AppSession(60704, ip:=IP)
            Dim page As formDebugTools = OpenPage(s)
            Dim i2c As formI2CMonitor = OpenTool(Of formI2CMonitor)(page, page.btnI2CMonitor)
            ' Reads an integer from row 0 in the given column of the stats grid.
            Dim cell As Func(Of DataGridViewColumn, Integer) = Function(c) CInt(i2c.dgStats.Rows(0).Cells(c.Index).Value)
            Ui.WaitUntil(Function() i2c.dgStats.RowCount > 0)
            ' The tool polls by itself, so a transmit counter is already above zero once the first
            ' row shows.
            Assert.True(cell(i2c.col_ic_tx_ok) > 0)

            ' A DSP 1 write crosses I2C branch 0.
            s.Neo.foSetWriteAdauRegister(1, 5, New Byte() {1})
            Dim n As Integer = i2c.dgStats.RowCount
            Ui.WaitUntil(Function() i2c.dgStats.RowCount > n)
            Assert.Equal(1, cell(i2c.col_r0_ok))

            ' The branch view shows the per-branch columns and hides the total ones.
            i2c.rbViewBranches.Checked = True
            Assert.True(i2c.col_r0_ok.Visible)
            Assert.False(i2c.col_total_tx_ok.Visible)

            ' Reset empties the grid at once. The next row starts from zero, so the earlier write
            ' is no longer counted.
            Ui.Click(i2c.btnResetStats)
            Assert.Equal(0, i2c.dgStats.RowCount)
            Ui.WaitUntil(Function() i2c.dgStats.RowCount > 0)
            Assert.Equal(0, cell(i2c.col_r0_ok))

            i2c.rbStatsStop.Checked = True
            ' The first pump lets a row already on its way arrive. After that, 1.2 s with stats
            ' stopped must add no row.
            Ui.Pump(600)
            n = i2c.dgStats.RowCount
            Ui.Pump(1200)
            Assert.Equal(n, i2c.dgStats.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub LinkMonitorExchangesPacketsWithTheDeviceAndLogsThem()
        Using s As New AppSession(60705, ip:=IP)
            Dim page As formDebugTools = OpenPage(s)
            Dim lm As formLinkMonitor = OpenTool(Of formLinkMonitor)(page, page.btnLinkMonitor)
            Dim total As Func(Of Integer, Integer) = Function(row) CInt(lm.dgStats.Rows(row).Cells(1).Value)
            ' A shorter test interval, pumped in before Start, so that 60 packets come within the
            ' 10 s wait.
            lm.numTestInterval.Value = 20
            Ui.Pump(300)
            Ui.Click(lm.btnStartStop)
            Assert.Equal("STOP", lm.btnStartStop.Text)
            Ui.WaitUntil(Function() total(1) >= 60, 10000)
            Ui.Click(lm.btnStartStop)
            Assert.Equal("START", lm.btnStartStop.Text)
            ' Row 3's total stays 0. The totals of rows 0 and 1 differ by fewer than 5.
            Assert.Equal(0, total(3))
            Assert.True(total(0) - total(1) < 5)

            ' The log file sits under the driver's working path, in "link monitor logs", with the
            ' name shown on the tool. It needs a header line and at least one data line, and it is
            ' deleted afterwards.
            Dim log As String = Path.Combine(Path.GetFullPath(s.Neo.NEOLDAWorkingPath), "link monitor logs", lm.labelFileName.Text)
            Dim lines() As String = IO.File.ReadAllLines(log)
            Assert.StartsWith("Hour;Min;Sec;", lines(0))
            Assert.True(lines.Length >= 2)
            IO.File.Delete(log)

            Ui.Click(lm.btnReset)
            Assert.Equal(0, total(0))
        End Using
    End Sub

    <Fact>
    Public Sub CobranetInfoShowsTheModulesSlotsAndCounters()
        Using s As New AppSession(60706, ip:=IP)
            ' The bundle is set before the tool opens, so the tool must show it on its first read:
            ' 1234 in row 1's bundle column.
            s.Neo.foSetCobranetBundle(1, 2, 1234, False)
            Dim page As formDebugTools = OpenPage(s)
            Dim cn As formCobranetInfo = OpenTool(Of formCobranetInfo)(page, page.btnCobranetInfo)
            Ui.WaitUntil(Function() CStr(cn.dgSlots.Rows(1).Cells(cn.colBundle.Index).Value) = "1234")
            s.Neo.foSetCobranetSubmap(2, 2, 3, 5, False)
            ' After the submap change, row 9 shows 5 in the third place, with a dash in each other
            ' place.
            Ui.WaitUntil(Function() CStr(cn.dgSlots.Rows(9).Cells(cn.colSubmap.Index).Value) = "- - 5 - - - - -")
            Ui.WaitUntil(Function() CInt(cn.dgStatus.Rows(8).Cells(cn.colValue.Index).Value) > 0)
            Assert.Equal("0", CStr(cn.dgStatus.Rows(3).Cells(cn.colValue.Index).Value))
        End Using
    End Sub

    <Fact>
    Public Sub SimeRefusesOutOfRangeValuesAndChangesDuringAnEmergency()
        Using s As New AppSession(SIME_PORT, ip:=IP)
            Dim page As formDebugTools = OpenPage(s)
            Dim sime As formSimeEmulation = OpenTool(Of formSimeEmulation)(page, page.btnSimeTest)
            Dim cfg As MELDAREL.Device.NEO240EN.NEO_CONFIG = s.Neo.NeoConfig
            Ui.WaitUntil(Function() sime.dgZones.RowCount > 0 AndAlso sime.dgSources.RowCount > 0)
            ' A zone gain of 5 and a source gain of "loud" are both refused, so both gains stay 0
            ' in the config.
            sime.dgZones.Rows(0).Cells(1).Value = 5
            sime.dgSources.Rows(0).Cells(sime.colSourceVol.Index).Value = "loud"
            Assert.Equal(0, CInt(cfg.zm.zones(0).gain))
            Assert.Equal(0, CInt(cfg.zm.sources(0).gain))

            ' The device enters emergency: the Sime is told and its changes are refused.
            cfg.systemStatus.EMG_Active = True
            s.Neo.foSetRemoteMaintenance(True)
            Ui.WaitUntil(Function() sime.textEvents.Text.Contains("EMG Status Activated"))
            Assert.Equal(Color.Red, sime.LabelEMG.ForeColor)
            ' Route, 1 dB down, gain edit, mute click and all outputs are each tried during the
            ' emergency. The checks below find none of them applied.
            Ui.SelectRows(sime.dgZones, 0)
            Ui.Click(sime.btnRouteNeoSource)
            Ui.Click(sime.btn1dBDown)
            sime.dgZones.Rows(1).Cells(1).Value = -10
            ClickCell(sime.dgSources, sime.colSourceMute.Index, 0)
            Ui.Click(sime.btnAllGpioOutputs)
            Assert.False(cfg.simeZones(0).routed)
            Assert.Equal(0, CInt(cfg.zm.zones(0).gain))
            Assert.Equal(0, CInt(cfg.zm.zones(1).gain))
            Assert.False(cfg.zm.sources(0).mute)
            Assert.False(cfg.ioPins.gpio.All(Function(p) p.dirOutput))

            cfg.systemStatus.EMG_Active = False
            s.Neo.foSetRemoteMaintenance(False)
            Ui.WaitUntil(Function() sime.textEvents.Text.Contains("EMG Status Deactivated"))
            ' Row 0 is still selected from before, so the same click now routes zone 0.
            Ui.Click(sime.btnRouteNeoSource)
            Assert.True(cfg.simeZones(0).routed)
        End Using
    End Sub

    <Fact>
    Public Sub SimeWithoutADeviceStaysOpenUnlinked()
        ' The device plays on another port than the Sime's: its link fails.
        Using s As New AppSession(60707, ip:=IP)
            Dim page As formDebugTools = OpenPage(s)
            Dim sime As formSimeEmulation = OpenTool(Of formSimeEmulation)(page, page.btnSimeTest)
            Assert.False(sime.IsDisposed)
            Assert.True(sime.Visible)
            ' The device plays on port 60707, so the Sime's link fails. Its buttons must not close
            ' the tool, and the link label turns dark gray.
            Assert.Contains("No link with " & IP, sime.textEvents.Text)
            Ui.Click(sime.btnRouteNeoSource)
            Ui.Click(sime.btnUnrouteAll)
            Ui.Pump(300)
            Assert.Equal(Color.DarkGray, sime.LabelLINK.ForeColor)
            ' Opening another tool disposes the unlinked Sime as it does a linked one.
            OpenTool(Of formAdauTest)(page, page.btnAdauTest)
            Assert.True(sime.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub DspWriteRefusesWhatIsNotHexAndI2CMonitorNeedsANeoPlus()
        ' With the device options "--plus" and "0", the page hides the I2C monitor button.
        Using s As New AppSession(60708, ip:=IP, deviceOptions:={"--plus", "0"})
            Dim page As formDebugTools = OpenPage(s)
            Assert.False(page.btnI2CMonitor.Visible)

            Dim adau As formAdauTest = OpenTool(Of formAdauTest)(page, page.btnAdauTest)
            ' The "G" is not a hex digit, so the text turns red. Neither this send nor the empty
            ' one writes anything.
            adau.textValue.Text = "12 G4"
            Assert.Equal(Color.Red, adau.textValue.ForeColor)
            Ui.Click(adau.btnSend)
            adau.textValue.Text = ""
            Ui.Click(adau.btnSend)
            Assert.Empty(s.Neo.NeoConfig.dspRegisters(0))
            ' An odd digit group gets its leading zero.
            adau.textValue.Text = "ABC"
            Ui.Click(adau.btnSend)
            ' With the address box untouched, the bytes 0A and BC land under &HFFFF.
            Assert.Equal(New Byte() {&HA, &HBC}, s.Neo.NeoConfig.dspRegisters(0)(&HFFFFUS))
        End Using
    End Sub

End Class

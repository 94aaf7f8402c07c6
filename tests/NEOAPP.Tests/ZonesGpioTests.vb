Imports System.Reflection
Imports NEOAPP

''' <summary>The GPIO screen (formGPIO, MainForm's btnGPIO): live view, pins, overrides, tests, ISL manual control.</summary>
Public Class GpioTests

    ''' <summary>
    ''' Every session in this file connects to this loopback address. Only the session number and
    ''' the device options differ from one test to another.
    ''' </summary>
    Private Const Ip As String = "127.0.0.9"

    ''' <summary>A state the stand-in keeps for itself (Friend), as the device's hardware holds it.</summary>
    Friend Shared Function DeviceField(ByVal s As AppSession, ByVal name As String) As Object
        ' Reads an instance field of the device's configuration object by name through reflection,
        ' public or not. GetField returns Nothing for a name with no such field, and the GetValue
        ' call on it then throws. Callers therefore pass existing names such as statusOutTest or
        ' zmSaved.
        Return s.Neo.NeoConfig.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(s.Neo.NeoConfig)
    End Function

    <Fact>
    Public Sub ShowsTheDeviceInputsLive()
        Using s As New AppSession(60901, ip:=Ip)
            Dim f As formGPIO = s.Open(Of formGPIO)(s.Main.btnGPIO)
            ' Zone 1 must first read "Disabled", which shows the screen has drawn the device's
            ' initial state. The later wait for "Switch OFF" then sees a real change and not the
            ' first paint.
            Ui.WaitUntil(Function() f.cieStatus_Z1.Text = "Disabled")
            ' What the device's inputs read: a fire panel input enabled, an EOL fault, EPS contacts, the DIP switches, a pin high.
            s.Neo.foSetEciZonalEnable(True, 1)
            ' eol(2) is the third EOL row on screen, so labels count from one against the
            ' zero-based array. With only B set, LabelEOL3B reads On and LabelEOL3A stays Off.
            s.Neo.NeoConfig.ioPins.eol(2).B = True
            ' battNO set to True is shown as "Open" on labelBattNO, while the opposite contact,
            ' labelBattNC, reads "Close".
            s.Neo.NeoConfig.powerConfig.last_readback.battNO = True
            s.Neo.NeoConfig.etx_comm.dip_switch_status = 2
            ' gpio(4) is pin 5 on screen. labelRead5 becomes "H", while labelRead4, for gpio(3),
            ' stays "L".
            s.Neo.NeoConfig.ioPins.gpio(4).currValue = True
            ' A single wait covers both a pin label and a fire panel zone label. The label checks
            ' that follow run only after both have changed on screen.
            Ui.WaitUntil(Function() f.labelRead5.Text = "H" AndAlso f.cieStatus_Z1.Text = "Switch OFF")
            Assert.Equal("On", f.LabelEOL3B.Text)
            Assert.Equal("Off", f.LabelEOL3A.Text)
            Assert.Equal("Open", f.labelBattNO.Text)
            Assert.Equal("Close", f.labelBattNC.Text)
            Assert.Equal("1", f.LabelSW1.Text)
            Assert.Equal("0", f.LabelSW2.Text)
            Assert.Equal("L", f.labelRead4.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FlipsOnePinsDirectionAndLevel()
        Using s As New AppSession(60902, ip:=Ip)
            Dim f As formGPIO = s.Open(Of formGPIO)(s.Main.btnGPIO)
            ' labelDir3 stands for gpio(2). Waiting for "IN" lets the first refresh fill the
            ' labels before they are clicked.
            Ui.WaitUntil(Function() f.labelDir3.Text = "IN")
            ' The click writes to the device at once: dirOutput is asserted right after it, with
            ' no wait. The label texts only follow on a later refresh.
            Ui.Click(f.labelDir3)
            Assert.True(s.Neo.NeoConfig.ioPins.gpio(2).dirOutput)
            ' The value label is clicked only once the pin is an output. Reading "H" back on
            ' labelRead3 shows that the level set on the device is also what the input side
            ' reports.
            Ui.Click(f.labelVal3)
            Assert.True(s.Neo.NeoConfig.ioPins.gpio(2).currValue)
            Ui.WaitUntil(Function() f.labelRead3.Text = "H")
            Assert.Equal("OUT", f.labelDir3.Text)
            Assert.Equal("HIGH", f.labelVal3.Text)
            ' gpio(1), the neighbouring pin, must still be an input, because a click changes only
            ' its own pin.
            Assert.False(s.Neo.NeoConfig.ioPins.gpio(1).dirOutput)

            Ui.Click(f.labelDir3)
            Assert.False(s.Neo.NeoConfig.ioPins.gpio(2).dirOutput)
            ' After the pin is turned back to an input, labelVal3 hides, so no level can be set on
            ' an input pin.
            Ui.WaitUntil(Function() f.labelDir3.Text = "IN" AndAlso Not f.labelVal3.Visible)
            ' Pins the device lacks (it has 14) show XXX and do nothing.
            Assert.Equal("XXX", f.labelDir15.Text)
            ' Clicking a label of a pin the device lacks must neither throw nor grow the pin
            ' array. The length stays 14 afterwards.
            Ui.Click(f.labelDir15)
            Assert.Equal(14, s.Neo.NeoConfig.ioPins.gpio.Length)
        End Using
    End Sub

    <Fact>
    Public Sub AllPinsToOutputHighLowAndBackToInput()
        Using s As New AppSession(60903, ip:=Ip)
            Dim f As formGPIO = s.Open(Of formGPIO)(s.Main.btnGPIO)
            Ui.WaitUntil(Function() f.labelDir1.Text = "IN")
            Ui.Click(f.btnAllGpioOutputs)
            ' Switching every pin to output also drives it low, since currValue must be False on
            ' every pin right after the click.
            Assert.All(s.Neo.NeoConfig.ioPins.gpio, Sub(p) Assert.True(p.dirOutput AndAlso Not p.currValue))
            Ui.Click(f.btnAllGpioHigh)
            Assert.All(s.Neo.NeoConfig.ioPins.gpio, Sub(p) Assert.True(p.currValue))
            ' This wait checks the last value label, the first direction label and a read label in
            ' the middle. Passing it shows the screen caught up across the whole range of pins,
            ' not only one of them.
            Ui.WaitUntil(Function() f.labelVal14.Text = "HIGH" AndAlso f.labelDir1.Text = "OUT" AndAlso f.labelRead7.Text = "H")
            Ui.Click(f.btnAllGpioLow)
            Assert.All(s.Neo.NeoConfig.ioPins.gpio, Sub(p) Assert.False(p.currValue))
            Ui.WaitUntil(Function() f.labelVal14.Text = "LOW")
            Ui.Click(f.btnAllGpioInputs)
            Assert.All(s.Neo.NeoConfig.ioPins.gpio, Sub(p) Assert.False(p.dirOutput))
            Ui.WaitUntil(Function() f.labelDir14.Text = "IN")
        End Using
    End Sub

    <Fact>
    Public Sub SetsTheZoneOfEachOverrideChannel()
        Using s As New AppSession(60904, ip:=Ip)
            Dim f As formGPIO = s.Open(Of formGPIO)(s.Main.btnGPIO)
            ' numOv2Zone drives ov(1): override channels are counted from one on screen and from
            ' zero in the array.
            Ui.WaitUntil(Function() f.numOv2Zone.Value = 2)
            ' Zones go up to 1024: a zone above the designer's 100 is kept on screen.
            f.numOv2Zone.Value = 700
            Assert.Equal(700, CInt(s.Neo.NeoConfig.ioPins.ov(1).zoneId))
            ' Two seconds of pumping span several screen refreshes. The value must still read 700
            ' after them, so no refresh clamps it to the control's designer maximum.
            Ui.Pump(2000)
            Assert.Equal(700D, f.numOv2Zone.Value)
            ' Another client changes a zone: the screen follows without sending it back.
            s.Neo.foSetOverrideZone(5, 0)
            Ui.WaitUntil(Function() f.numOv5Zone.Value = 0)
            Assert.Equal(0, CInt(s.Neo.NeoConfig.ioPins.ov(4).zoneId))
            Assert.Equal(700, CInt(s.Neo.NeoConfig.ioPins.ov(1).zoneId))
        End Using
    End Sub

    <Fact>
    Public Sub OverrideTestDrivesTheRelaysWhileActive()
        Using s As New AppSession(60905, ip:=Ip)
            Dim f As formGPIO = s.Open(Of formGPIO)(s.Main.btnGPIO)
            ' Not active: the test buttons do nothing.
            Ui.Click(f.ovTest3)
            Assert.Equal("OFF", f.ovTest3.Text)
            ' Once the box is checked, each test button click toggles its own text and its own
            ' relay.
            f.checkOvTestActive.Checked = True
            Ui.Click(f.ovTest3)
            Assert.Equal("ON", f.ovTest3.Text)
            Ui.WaitUntil(Function() f.labelOverride3.Text = "ON")
            ' ovTest3 drives reles(2), the third relay. reles(1) staying off shows one button sets
            ' only its own relay.
            Assert.True(s.Neo.NeoConfig.reles(2))
            Assert.False(s.Neo.NeoConfig.reles(1))
            Ui.Click(f.btnAllOvON)
            ' "All ON" sets every relay. Waiting for labelOverride8, the last channel's label,
            ' shows the screen refreshed all eight before the array is checked.
            Ui.WaitUntil(Function() f.labelOverride8.Text = "ON")
            Assert.All(s.Neo.NeoConfig.reles, Sub(r) Assert.True(r))
            ' Unchecked: the screen stops refreshing the test and the relays fall back off.
            f.checkOvTestActive.Checked = False
            Ui.WaitUntil(Function() f.labelOverride3.Text = "OFF" AndAlso f.labelOverride8.Text = "OFF")
            Assert.All(s.Neo.NeoConfig.reles, Sub(r) Assert.False(r))
        End Using
    End Sub

    <Fact>
    Public Sub LedTestRunsWhileOn()
        Using s As New AppSession(60906, ip:=Ip)
            Dim f As formGPIO = s.Open(Of formGPIO)(s.Main.btnGPIO)
            f.rbTestLedsON.Checked = True
            ' The mode is awaited on the device and not asserted at once, because the screen sends
            ' it on its own cycle and not inside the radio's change.
            Ui.WaitUntil(Function() s.Neo.NeoConfig.systemStatus.Test_Mode)
            f.rbTestLedsOff.Checked = True
            Ui.WaitUntil(Function() Not s.Neo.NeoConfig.systemStatus.Test_Mode)
            ' On, then the panel is left: the device's test lapses once the screen stops resending it.
            f.rbTestLedsON.Checked = True
            Ui.WaitUntil(Function() s.Neo.NeoConfig.systemStatus.Test_Mode)
            ' Opening the system screen replaces the GPIO screen as the panel. Its labelTestMode
            ' must come to read "False" once the GPIO screen no longer resends the test.
            Dim sys As formSystem = s.Open(Of formSystem)(s.Main.btnSystem)
            Ui.WaitUntil(Function() sys.labelTestMode.Text = "False")
        End Using
    End Sub

    <Fact>
    Public Sub StatusOutputTestSetsTheEmgAndFltOutputs()
        Using s As New AppSession(60907, ip:=Ip)
            Dim f As formGPIO = s.Open(Of formGPIO)(s.Main.btnGPIO)
            ' The EMG and FLT controls stay disabled until the test box is checked, so neither
            ' output can be set while no test runs.
            Assert.False(f.PanelStatusOutControls.Enabled)
            f.checkStatusOutTestActive.Checked = True
            Assert.True(f.PanelStatusOutControls.Enabled)
            f.rbEMGOutOn.Checked = True
            ' statusOutTest marks the test running, and statusOutTestEmg and statusOutTestFlt hold
            ' the two outputs. Only EMG was switched on, so FLT must stay False.
            Ui.WaitUntil(Function() CBool(DeviceField(s, "statusOutTestEmg")))
            Assert.True(CBool(DeviceField(s, "statusOutTest")))
            Assert.False(CBool(DeviceField(s, "statusOutTestFlt")))
            ' Unchecking returns both outputs to off and ends the test.
            f.checkStatusOutTestActive.Checked = False
            ' Unchecking resets the radios on screen synchronously, since rbEMGOutOff is asserted
            ' with no wait. The device fields are only awaited, because they reach the device
            ' later.
            Assert.True(f.rbEMGOutOff.Checked)
            Ui.WaitUntil(Function() Not CBool(DeviceField(s, "statusOutTest")))
            Assert.False(CBool(DeviceField(s, "statusOutTestEmg")))
        End Using
    End Sub

    <Fact>
    Public Sub IslLinesUnderManualControlAndItsClear()
        Using s As New AppSession(60908, ip:=Ip)
            Dim f As formGPIO = s.Open(Of formGPIO)(s.Main.btnGPIO)
            ' isl(1) is channel 2. Its line A starts checked, and with no channel under manual
            ' control the clear button is hidden.
            Ui.WaitUntil(Function() f.chkLine2A.Checked)
            Assert.False(f.btnClearISLManualControl.Visible)
            ' Unchecking a single line puts that channel under manual control at once. Line A goes
            ' off and line B is left on.
            f.chkLine2A.Checked = False
            With s.Neo.NeoConfig.isl(1)
                Assert.True(.manualCtrl)
                Assert.False(.lineA_cur)
                Assert.True(.lineB_cur)
            End With
            Ui.WaitUntil(Function() f.labelISLManualCH2.Visible AndAlso f.btnClearISLManualControl.Visible)
            Assert.False(f.labelISLManualCH1.Visible)
            ' chkAllA turns Indeterminate because column A is now mixed: channel 2's line A is off
            ' while others are still on.
            Assert.Equal(CheckState.Indeterminate, f.chkAllA.CheckState)

            ' ALL of a column: spare lines all on, every channel under manual control.
            Ui.Click(f.chkAllSpare)
            Assert.All(s.Neo.NeoConfig.isl, Sub(c) Assert.True(c.spare_cur AndAlso c.manualCtrl))
            Ui.WaitUntil(Function() f.chkAllSpare.CheckState = CheckState.Checked AndAlso f.labelISLManualCH8.Visible)

            ' Clearing returns every channel to automatic, with line A on and spare off. The
            ' manual labels and the clear button then hide again.
            Ui.Click(f.btnClearISLManualControl)
            Assert.All(s.Neo.NeoConfig.isl, Sub(c) Assert.True(Not c.manualCtrl AndAlso c.lineA_cur AndAlso Not c.spare_cur))
            Ui.WaitUntil(Function() Not f.btnClearISLManualControl.Visible AndAlso f.chkLine2A.Checked AndAlso Not f.chkSpare1.Checked)
            Assert.False(f.labelISLManualCH2.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub OnAFourChannelExtensionTheGpioPortAndChannels5To8AreHidden()
        ' With --master 0 and --model-code 12 the device starts as a four-channel extension. The
        ' screen then hides the GPIO port and the override and fire panel channels 5 to 8.
        Using s As New AppSession(60910, ip:=Ip, deviceOptions:={"--master", "0", "--model-code", "12"})
            Dim f As formGPIO = s.Open(Of formGPIO)(s.Main.btnGPIO)
            ' The fire panel inputs move up into the GPIO port's place, once, not on every redraw.
            Ui.WaitUntil(Function() Not f.GroupBoxGPIO.Visible AndAlso Math.Abs(f.GroupCIE.Top - f.GroupBoxGPIO.Top) <= 2)
            Assert.False(f.panelOv5to8.Visible)
            Assert.False(f.cieStatus_Z5.Visible)
            Assert.True(f.cieStatus_Z4.Visible)
            Dim top As Integer = f.GroupCIE.Top
            Ui.Pump(2000)
            ' The top is read, then compared after two seconds of refreshes. A move repeated on
            ' each redraw would show up as a different Top here.
            Assert.Equal(top, f.GroupCIE.Top)
        End Using
    End Sub

    <Fact>
    Public Sub BackIsForTheScreensOutsideTheMainWindowAndClosesThem()
        Using s As New AppSession(60909, ip:=Ip)
            Dim panel As formGPIO = s.Open(Of formGPIO)(s.Main.btnGPIO)
            ' Opened inside the main window, the screen hides its Back button.
            Assert.False(panel.btnBack.Visible)
            ' These forms are built directly from the device and a position, outside the main
            ' window. There Back must show, and clicking it must dispose the form.
            Dim gpio As New formGPIO(s.Neo, Point.Empty)
            Dim zm As New formZoneManager(s.Neo, Point.Empty)
            Dim zmEx As New formZoneManagerEx(s.Neo, Point.Empty)
            ' Each form is shown and given 300 ms to lay out before Back is clicked. The form's
            ' name is passed as the assert message, so a failure names the screen.
            For Each back As KeyValuePair(Of Form, Button) In New Dictionary(Of Form, Button) From {{gpio, gpio.btnBack}, {zm, zm.btnBack}, {zmEx, zmEx.btnBack}}
                back.Key.Show()
                Ui.Pump(300)
                Assert.True(back.Value.Visible, back.Key.Name)
                Ui.Click(back.Value)
                Ui.Pump(100)
                Assert.True(back.Key.IsDisposed, back.Key.Name)
            Next
            ' Once the forms are disposed, the refresh timers of the GPIO form and the zone
            ' manager must be stopped.
            Assert.False(gpio.TimerRefresco.Enabled)
            Assert.False(zm.Timer1.Enabled)
        End Using
    End Sub
End Class

''' <summary>Grid gestures as a user makes them: a checkbox cell clicked, a cell typed in.</summary>
Friend Module GridUi

    ''' <summary>
    ''' Clicks a cell with the mouse: the grid takes the focus, ends the edit in progress, moves to the
    ''' cell and raises CellContentClick; a checkbox is toggled in edit, committed when the user leaves it.
    ''' </summary>
    Public Sub ContentClick(ByVal dg As DataGridView, ByVal col As Integer, ByVal row As Integer)
        ' Focusing first makes the grid end any edit in progress before the mouse events reach it,
        ' in the same order a real click would.
        dg.Focus()
        Ui.Pump(20)
        ' GetCellDisplayRectangle returns an empty rectangle for a cell that is not displayed, so
        ' the point would fall on the grid's top-left corner. Callers therefore click only cells
        ' in view.
        Dim r As Rectangle = dg.GetCellDisplayRectangle(col, row, False)
        Dim args As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        ' The grid's protected OnMouseDown, OnMouseUp and OnMouseClick are reached by reflection,
        ' each through its MouseEventArgs overload. Called in this order they move the current
        ' cell and raise CellContentClick, which toggles a checkbox cell in edit mode.
        For Each handler As String In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(DataGridView).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {GetType(MouseEventArgs)}, Nothing).Invoke(dg, New Object() {args})
        Next
    End Sub

    ''' <summary>Types a value into a cell and commits it (CellValueChanged); an edit in progress ends first.</summary>
    Public Sub Type(ByVal dg As DataGridView, ByVal col As Integer, ByVal row As Integer, ByVal text As String)
        ' EndEdit commits any cell still in edit, so its value-changed handler runs before the
        ' current cell moves to the new one.
        dg.EndEdit()
        dg.CurrentCell = dg.Rows(row).Cells(col)
        ' Setting Value in code raises CellValueChanged with the string exactly as passed. The
        ' form's handler must parse it, so "-12" or "2a" reach it as text.
        dg.Rows(row).Cells(col).Value = text
    End Sub

    ''' <summary>Clicks a button with the mouse: it takes the focus first (the grid left commits its edit).</summary>
    Public Sub Press(ByVal b As Button)
        ' Taking focus away from the grid commits a checkbox still in edit. The 50 ms pump lets
        ' that commit run before the button's click.
        b.Focus()
        Ui.Pump(50)
        Ui.Click(b)
    End Sub

    Public Function Cell(ByVal dg As DataGridView, ByVal col As Integer, ByVal row As Integer) As String
        ' Convert.ToString turns a Nothing value into an empty string and a Boolean into "True" or
        ' "False". These are the strings the asserts compare against.
        Return Convert.ToString(dg.Rows(row).Cells(col).Value)
    End Function
End Module

''' <summary>The zone manager of a master device (formZoneManager, MainForm's btnZoneManager).</summary>
Public Class ZoneManagerTests

    Private Const Ip As String = "127.0.0.9"

    <Fact>
    Public Sub SourcesGridSetsGainVaMuteAndNameAndShowsHiddenSources()
        Using s As New AppSession(60911, ip:=Ip)
            Dim f As formZoneManager = s.Open(Of formZoneManager)(s.Main.btnZoneManager)
            f.TabControlMain.SelectedTab = f.TabPageSources
            Dim dg As DataGridView = f.dgSources
            ' The 16 rows must be loaded before typing, or row 2 and the grid's handlers might not
            ' be in place yet.
            Ui.WaitUntil(Function() dg.Rows.Count = 16)
            Type(dg, f.colSourceGain.Index, 2, "-12")
            ' Only the VA gain value is typed here, yet gainVaEnable is asserted True afterwards.
            ' Writing a VA gain therefore also enables VA for that source.
            Type(dg, f.colSourceGainVA.Index, 2, "-20")
            ContentClick(dg, f.colSourceMute.Index, 2)
            Type(dg, f.colSourceName.Index, 2, "Paging")
            With s.Neo.NeoConfig.zm.sources(2)
                Assert.Equal(-12, CInt(.gain))
                Assert.True(.gainVaEnable)
                Assert.Equal(-20, CInt(.gainVA))
                Assert.True(.mute)
                Assert.Equal("Paging", .name)
            End With
            ' Another client changes a source: the grid follows.
            s.Neo.foSetSourceVolume(5, -3, False)
            Ui.WaitUntil(Function() Cell(dg, f.colSourceGain.Index, 4) = "-3")
            Assert.Equal("True", Cell(dg, f.colSourceMute.Index, 2))
            Assert.Equal("Paging", Cell(dg, f.colSourceName.Index, 2))

            ' A hidden source (a Sime source the device took) played by zone 2.
            Dim sources As New List(Of MELDAREL.Device.NEO240EN.sNEO240EN_ZM_SOURCE)(s.Neo.NeoConfig.zm.sources)
            ' The config array is replaced by a longer copy, with a hidden entry of id 100
            ' appended after the 16 normal sources. Zone 2's effectiveSource is then pointed at
            ' it.
            sources.Add(New MELDAREL.Device.NEO240EN.sNEO240EN_ZM_SOURCE With {.id = 100, .simeId = 7, .hidden = True, .name = "Sime 7",
                        .prioLevel = MELDAREL.Device.NEO240EN.ZM_SOURCE_PRIO_LEVELS.PRIO_2})
            s.Neo.NeoConfig.zm.sources = sources.ToArray()
            s.Neo.NeoConfig.zm.zones(1).effectiveSource = 100
            s.Neo.foSetSourceMute(1, False, False)
            f.rbHiddenSources.Checked = True
            ' The hidden grid lists only hidden entries. Column 1 shows the entry's simeId, 7, and
            ' column 5 shows "MSG" for PRIO_2. Zone 2 playing id 100 makes the active count 1.
            Ui.WaitUntil(Function() f.dgHiddenSources.Rows.Count = 1)
            Assert.True(f.PanelHiddenStats.Visible)
            Assert.Equal("7", Cell(f.dgHiddenSources, 1, 0))
            Assert.Equal("MSG", Cell(f.dgHiddenSources, 5, 0))
            Assert.Equal("Hidden sources count = 1", f.LabelHiddenSrcTotal.Text)
            Assert.Equal("Active = 1", f.LabelHiddenSrcActive.Text)
            ' The normal grid keeps its 16 rows, so the hidden entry is not listed among ordinary
            ' sources.
            Assert.Equal(16, dg.Rows.Count)
            f.rbNormalSources.Checked = True
            Assert.False(f.PanelHiddenStats.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub OutputsGridSetsVolumesFlagsAndName()
        Using s As New AppSession(60912, ip:=Ip)
            Dim f As formZoneManager = s.Open(Of formZoneManager)(s.Main.btnZoneManager)
            f.TabControlMain.SelectedTab = f.TabPageOutputs
            Dim dg As DataGridView = f.dgOutputs
            ' Each row is one output.
            Ui.WaitUntil(Function() dg.Rows.Count = 8)
            ' Zone 3's gain, then output 3's own gain: the device keeps the sum as the output's total gain.
            Type(dg, f.colOutputZoneGain.Index, 2, "-10")
            Assert.Equal(-10, CInt(s.Neo.NeoConfig.zm.zones(2).gain))
            Ui.WaitUntil(Function() Cell(dg, f.colOutputZoneGain.Index, 2) = "-10")
            Type(dg, f.colOutputGain.Index, 2, "-5")
            Assert.Equal(-15, CInt(s.Neo.NeoConfig.zm.outputs(2).gain))
            Ui.WaitUntil(Function() Cell(dg, f.colOutputTotalGain.Index, 2) = "-15")
            Assert.Equal("-5", Cell(dg, f.colOutputGain.Index, 2))
            ' The total gain is taken as typed, within -100..0.
            Type(dg, f.colOutputTotalGain.Index, 3, "20")
            Assert.Equal(0, CInt(s.Neo.NeoConfig.zm.outputs(3).gain))
            Type(dg, f.colOutputTotalGain.Index, 3, "-30")
            Assert.Equal(-30, CInt(s.Neo.NeoConfig.zm.outputs(3).gain))
            ' Loudness and EQ are set on row 1 only. outputs(0).loudness must stay False, so a
            ' click on one row never touches its neighbour.
            ContentClick(dg, f.colOutputMute.Index, 0)
            ContentClick(dg, f.colOutputLoudness.Index, 1)
            ContentClick(dg, f.colOutputEq.Index, 1)
            Type(dg, f.colOutputName.Index, 4, "Hall")
            With s.Neo.NeoConfig.zm
                Assert.True(.outputs(0).mute)
                Assert.True(.outputs(1).loudness AndAlso .outputs(1).equalizer)
                Assert.False(.outputs(0).loudness)
                Assert.Equal("Hall", .outputs(4).name)
            End With
            Ui.WaitUntil(Function() Cell(dg, f.colOutputMute.Index, 0) = "True" AndAlso Cell(dg, f.colOutputEq.Index, 1) = "True")
            Assert.Equal("Hall", Cell(dg, f.colOutputName.Index, 4))
            ' Outputs have no VA gain: the VA buttons show on the sources and zones tabs only.
            Assert.False(f.btnEnableAllVaVolumes.Visible)
        End Using
    End Sub
    <Fact>
    Public Sub ZonesGridSetsRouteVolumesNameMuteDisarmAndAllVaGains()
        Using s As New AppSession(60913, ip:=Ip)
            Dim f As formZoneManager = s.Open(Of formZoneManager)(s.Main.btnZoneManager)
            Dim dg As DataGridView = f.dgZones
            Assert.Same(f.TabPageZones, f.TabControlMain.SelectedTab)
            Ui.WaitUntil(Function() dg.Rows.Count = 8)
            ' Row 1 is zone 2. Route 12 selects source 12 for it, and typing a VA gain enables VA,
            ' as it does on the sources tab.
            Type(dg, f.colZoneSource.Index, 1, "12")
            Type(dg, f.colZoneGain.Index, 1, "-40")
            Type(dg, f.colZoneGainVA.Index, 1, "-6")
            Type(dg, f.colZoneDesc.Index, 1, "Lobby")
            ContentClick(dg, f.colZoneMute.Index, 1)
            ContentClick(dg, f.colZoneDisarm.Index, 1)
            With s.Neo.NeoConfig.zm.zones(1)
                Assert.Equal(12, CInt(.route))
                Assert.Equal(-40, CInt(.gain))
                Assert.True(.gainVaEnable)
                Assert.Equal(-6, CInt(.gainVA))
                Assert.Equal("Lobby", .desc)
                ' The description column writes desc only. The zone's name stays "Zone 2".
                Assert.Equal("Zone 2", .name)
                Assert.True(.mute AndAlso .disarm)
            End With
            Ui.WaitUntil(Function() Cell(dg, f.colZoneDisarm.Index, 1) = "True" AndAlso Cell(dg, f.colZoneSource.Index, 1) = "12")
            Assert.Equal("-40", Cell(dg, f.colZoneGain.Index, 1))
            Assert.Equal("True", Cell(dg, f.colZoneGainVaEn.Index, 1))
            ' The VA gain's box off keeps its gain.
            ContentClick(dg, f.colZoneGainVaEn.Index, 1)
            Assert.False(s.Neo.NeoConfig.zm.zones(1).gainVaEnable)
            Assert.Equal(-6, CInt(s.Neo.NeoConfig.zm.zones(1).gainVA))
            ' Refused: a source the device lacks, a gain out of range; the grid shows the device's values again.
            Type(dg, f.colZoneSource.Index, 1, "77")
            Type(dg, f.colZoneGain.Index, 1, "-120")
            Assert.Equal(12, CInt(s.Neo.NeoConfig.zm.zones(1).route))
            Assert.Equal(-40, CInt(s.Neo.NeoConfig.zm.zones(1).gain))
            Ui.WaitUntil(Function() Cell(dg, f.colZoneSource.Index, 1) = "12" AndAlso Cell(dg, f.colZoneGain.Index, 1) = "-40")

            ' The VA gain buttons: enable all, clone PA to VA (where enabled), disable all.
            Assert.True(f.btnEnableAllVaVolumes.Visible)
            Ui.Click(f.btnEnableAllVaVolumes)
            Assert.All(s.Neo.NeoConfig.zm.zones, Sub(z) Assert.True(z.gainVaEnable))
            ' Clone copies each enabled zone's PA gain into its VA gain. After Enable All every
            ' zone qualifies, so zone 2's VA becomes -40.
            Ui.Click(f.btnClonePa2Va)
            Assert.Equal(-40, CInt(s.Neo.NeoConfig.zm.zones(1).gainVA))
            Ui.WaitUntil(Function() Cell(dg, f.colZoneGainVA.Index, 1) = "-40" AndAlso Cell(dg, f.colZoneGainVaEn.Index, 5) = "True")
            Ui.Click(f.btnDisableAllVaVolumes)
            ' After Disable All, every source's VA flag is checked on the device. The zones follow
            ' on screen, with row 5's VA box reading False once the grid refreshes.
            Assert.All(s.Neo.NeoConfig.zm.sources, Sub(x) Assert.False(x.gainVaEnable))
            Ui.WaitUntil(Function() Cell(dg, f.colZoneGainVaEn.Index, 5) = "False")
        End Using
    End Sub

    <Fact>
    Public Sub OutputBecomesABackupChannelAndBacksAnother()
        Using s As New AppSession(60914, ip:=Ip)
            Dim f As formZoneManager = s.Open(Of formZoneManager)(s.Main.btnZoneManager)
            f.TabControlMain.SelectedTab = f.TabPageOutputs
            Dim dg As DataGridView = f.dgOutputs
            Ui.WaitUntil(Function() dg.Rows.Count = 8)
            ' Output 8 is zone 8's only output: confirming makes it a backup and removes zone 8.
            Ui.AnswerNextDialog("OK")
            ContentClick(dg, f.colOutputIsBkp.Index, 7)
            Assert.True(s.Neo.NeoConfig.zm.outputs(7).isBackupCh)
            Assert.Equal(7, s.Neo.NeoConfig.zm.zones.Length)
            ' Output 1 takes output 8 as its backup, with output numbers counted from one.
            Type(dg, f.colOutputBkpCh.Index, 0, "8")
            Assert.Equal(8, CInt(s.Neo.NeoConfig.zm.outputs(0).bkpChannel))
            ' Output 8 now shows zone 0, as it belongs to no zone, and the zones tab drops to 7
            ' rows.
            Ui.WaitUntil(Function() Cell(dg, f.colOutputZoneId.Index, 7) = "0" AndAlso Cell(dg, f.colOutputBkpCh.Index, 0) = "8")
            Assert.Equal("True", Cell(dg, f.colOutputIsBkp.Index, 7))
            Assert.Equal(7, f.dgZones.Rows.Count)
            ' A backup channel backs no one; cancelling the warning keeps output 2 in its zone.
            Type(dg, f.colOutputBkpCh.Index, 7, "1")
            Assert.Equal(0, CInt(s.Neo.NeoConfig.zm.outputs(7).bkpChannel))
            ' Cancel on the warning leaves output 2 a normal output, so isBackupCh stays False.
            Ui.AnswerNextDialog("Cancel")
            ContentClick(dg, f.colOutputIsBkp.Index, 1)
            Assert.False(s.Neo.NeoConfig.zm.outputs(1).isBackupCh)
            ' Unchecked: output 8 is no backup any more, and output 1 loses it.
            ContentClick(dg, f.colOutputIsBkp.Index, 7)
            Assert.False(s.Neo.NeoConfig.zm.outputs(7).isBackupCh)
            Assert.Equal(0, CInt(s.Neo.NeoConfig.zm.outputs(0).bkpChannel))
            Ui.WaitUntil(Function() Cell(dg, f.colOutputBkpCh.Index, 0) = "0")
        End Using
    End Sub
    <Fact>
    Public Sub GroupsAreEditedAddedRemovedAndConfirmed()
        Using s As New AppSession(60915, ip:=Ip)
            Dim f As formZoneManager = s.Open(Of formZoneManager)(s.Main.btnZoneManager)
            f.TabControlMain.SelectedTab = f.TabPageGroups
            Dim dg As DataGridView = f.dgGroups
            Ui.WaitUntil(Function() dg.Rows.Count = 8)
            Try
                ' Out of edit mode the grid is read-only and Add is disabled. Edit mode unlocks
                ' the selection cells.
                Assert.True(dg.ReadOnly)
                Assert.False(f.btnAddGroups.Enabled)
                Ui.Click(f.btnEditMode)
                Assert.True(f.labelEditMode.Visible)
                Assert.False(dg.Rows(0).Cells(f.colGroupsSelection.Index).ReadOnly)
                ' Add appends a row carrying the next id, 9.
                Ui.Click(f.btnAddGroups)
                Assert.Equal(9, dg.Rows.Count)
                Assert.Equal("9", Cell(dg, f.colGroupsId.Index, 8))
                ' Group 9 calls groups 1 and 2; group 8 goes.
                dg.Rows(8).Cells(f.colGroupsType.Index).Value = "SEL_GROUPS"
                ' The selection "2, 1" is stored on the device sorted, as {1, 2}.
                Type(dg, f.colGroupsSelection.Index, 8, "2, 1")
                Type(dg, f.colGroupsLabel.Index, 8, "Floors")
                ' The form fills the recursion level column itself, with 1 here, and the device
                ' later receives 1 as recursivityLevel.
                Assert.Equal("1", Cell(dg, f.colGroupRecLevel.Index, 8))
                dg.ClearSelection()
                ' Only row 7, group 8, is selected, so Remove deletes just that group.
                dg.Rows(7).Selected = True
                Ui.Click(f.btnRemoveGroup)
                Assert.Equal(8, dg.Rows.Count)
                ' The device keeps its groups until Confirm.
                Ui.Pump(600)
                Assert.Equal(8, s.Neo.NeoConfig.zm.groups.Length)
                Assert.Equal("9", Cell(dg, f.colGroupsId.Index, 7))
                Ui.Click(f.btnConfirmChanges)
                Assert.False(f.labelEditMode.Visible)
                Dim g = s.Neo.NeoConfig.zm.groups
                ' Confirm sends the whole table. The ids become 1 to 7 and then 9: group 8 is gone
                ' and nothing is renumbered.
                Assert.Equal(New Byte() {1, 2, 3, 4, 5, 6, 7, 9}, g.Select(Function(x) x.id).ToArray())
                Assert.Equal(3, CInt(g(7).type))
                Assert.Equal(New UShort() {1, 2}, g(7).itemIdList)
                Assert.Equal("Floors", g(7).desc)
                Assert.Equal(1, CInt(g(7).recursivityLevel))
                Assert.Equal("Done. Sent new config to NEO", s.Main.lblGlobalInfo.Text)
                Ui.WaitUntil(Function() dg.Rows.Count = 8 AndAlso Cell(dg, f.colGroupsType.Index, 7) = "SEL_GROUPS")

                ' Clear in edit mode, then discard: the grid shows the device's groups again.
                Ui.Click(f.btnEditMode)
                Ui.Click(f.btnClearGroups)
                ' Clear empties only the grid. Discard then reloads the device's 8 groups, which
                ' were never changed.
                Assert.Equal(0, dg.Rows.Count)
                Ui.Click(f.btnDiscardChanges)
                Assert.Equal(8, dg.Rows.Count)
                Assert.Equal(8, s.Neo.NeoConfig.zm.groups.Length)

                ' Factory reset, out of edit mode, after the warning.
                Ui.AnswerNextDialog("OK")
                ' A factory reset outside edit mode, after the warning, brings group 8 back with
                ' type 2, shown as SEL_ZONES.
                Ui.Click(f.btnGroupFactoryReset)
                Assert.Equal(8, CInt(s.Neo.NeoConfig.zm.groups(7).id))
                Assert.Equal(2, CInt(s.Neo.NeoConfig.zm.groups(7).type))
                Ui.WaitUntil(Function() Cell(dg, f.colGroupsType.Index, 7) = "SEL_ZONES")
            Finally
                ' LeaveGroupsEdition runs even when an assert fails, so the session does not close
                ' with an edition still open.
                LeaveGroupsEdition(f)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub InvalidGroupsAreRefusedAndAnEditionIsNotLostUnasked()
        Using s As New AppSession(60916, ip:=Ip)
            Dim f As formZoneManager = s.Open(Of formZoneManager)(s.Main.btnZoneManager)
            f.TabControlMain.SelectedTab = f.TabPageGroups
            Dim dg As DataGridView = f.dgGroups
            Ui.WaitUntil(Function() dg.Rows.Count = 8)
            Try
                Ui.Click(f.btnEditMode)
                ' Group 1 calls itself; group 2 and 3 call each other; a letter in a selection.
                dg.Rows(0).Cells(f.colGroupsType.Index).Value = "SEL_GROUPS"
                ' The check runs on every cell change, so the warning and the red id cell appear
                ' without pressing Confirm.
                Assert.True(f.labelGroupsWarning.Visible)
                Assert.Equal("ERROR: Self dependency detected on group", f.labelGroupsWarning.Text)
                Assert.Equal(Color.Red, dg.Rows(0).Cells(f.colGroupsId.Index).Style.ForeColor)
                ' Confirm is refused while the warning stands. Edit mode stays on and the device's
                ' group 1 keeps type 2.
                Ui.Click(f.btnConfirmChanges)
                Assert.Equal("ERROR: invalid groups configuration detected", s.Main.lblGlobalInfo.Text)
                Assert.True(f.labelEditMode.Visible)
                Assert.Equal(2, CInt(s.Neo.NeoConfig.zm.groups(0).type))
                dg.Rows(0).Cells(f.colGroupsType.Index).Value = "SEL_ZONES"
                Assert.False(f.labelGroupsWarning.Visible)
                dg.Rows(1).Cells(f.colGroupsType.Index).Value = "SEL_GROUPS"
                dg.Rows(2).Cells(f.colGroupsType.Index).Value = "SEL_GROUPS"
                Type(dg, f.colGroupsSelection.Index, 1, "3")
                Type(dg, f.colGroupsSelection.Index, 2, "2")
                ' Groups 2 and 3 selecting each other form a loop of two.
                Assert.Equal("ERROR: Detected unsafe loops (cyclic recursivity dependency)", f.labelGroupsWarning.Text)
                ' "2a" cannot be parsed, and its message replaces the loop message.
                Type(dg, f.colGroupsSelection.Index, 2, "2a")
                Assert.Equal("ERROR: Invalid selection(s) detected!", f.labelGroupsWarning.Text)

                ' Leaving the screen while editing asks first; Cancel keeps it and its edition.
                Ui.AnswerNextDialog("Cancel")
                ' Cancel on the leave prompt keeps the zone manager as the session's panel, and
                ' the typed "2a" stays in the grid.
                Ui.Click(s.Main.btnGPIO)
                Ui.Pump(300)
                Assert.Same(f, s.Panel)
                Assert.Equal("2a", Cell(dg, f.colGroupsSelection.Index, 2))
                ' OK lets the GPIO screen open and disposes the zone manager. Its unconfirmed
                ' edits never reach the device, so group 3 keeps type 2.
                Ui.AnswerNextDialog("OK")
                Assert.IsType(Of formGPIO)(s.Open(Of Form)(s.Main.btnGPIO))
                Assert.True(f.IsDisposed)
                Assert.Equal(2, CInt(s.Neo.NeoConfig.zm.groups(2).type))
            Finally
                LeaveGroupsEdition(f)
            End Try
        End Using
    End Sub
    <Fact>
    Public Sub GroupsAreExportedAndImportedInEditMode()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "a9groups.bin")
        ' The file is deleted first, so a file left by an earlier run cannot satisfy the import.
        IO.File.Delete(file)
        Using s As New AppSession(60917, ip:=Ip)
            Dim f As formZoneManager = s.Open(Of formZoneManager)(s.Main.btnZoneManager)
            f.TabControlMain.SelectedTab = f.TabPageGroups
            Dim dg As DataGridView = f.dgGroups
            Ui.WaitUntil(Function() dg.Rows.Count = 8)
            Try
                Ui.Click(f.btnEditMode)
                Type(dg, f.colGroupsLabel.Index, 0, "Ground floor")
                ' Export writes the grid's current edition, unconfirmed label included.
                Ui.AnswerNextDialog("Save", file)
                Ui.Click(f.btnExportGroupsConf)
                Assert.Equal("Export to file done successfully", s.Main.lblGlobalInfo.Text)
                Ui.Click(f.btnClearGroups)
                ' Two answers are queued in call order: first the Open dialog, then an OK for the
                ' confirmation that follows.
                Ui.AnswerNextDialog("Open", file)
                Ui.AnswerNextDialog("OK")
                Ui.Click(f.btnImportGroupsConf)
                Assert.Equal(8, dg.Rows.Count)
                Assert.Equal("Ground floor", Cell(dg, f.colGroupsLabel.Index, 0))
                Assert.Equal("New groups configuration loaded to form", s.Main.lblGlobalInfo.Text)
                ' Only Confirm sends it.
                Assert.Equal("Group 01", s.Neo.NeoConfig.zm.groups(0).desc)
                Ui.Click(f.btnConfirmChanges)
                Assert.Equal("Ground floor", s.Neo.NeoConfig.zm.groups(0).desc)
                ' A file that is no groups configuration is refused.
                Ui.Click(f.btnEditMode)
                ' Plain text is not a groups file. The import is refused and the grid keeps its 8
                ' rows.
                IO.File.WriteAllText(file, "not groups")
                Ui.AnswerNextDialog("Open", file)
                Ui.AnswerNextDialog("OK")
                Ui.Click(f.btnImportGroupsConf)
                Assert.Equal("Could not load configuration. Invalid file format?", s.Main.lblGlobalInfo.Text)
                Assert.Equal(8, dg.Rows.Count)
            Finally
                LeaveGroupsEdition(f)
            End Try
        End Using
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub BuilderRemovesAndAddsZonesAndAssignsOutputs()
        Using s As New AppSession(60918, ip:=Ip)
            Dim f As formZoneManager = s.Open(Of formZoneManager)(s.Main.btnZoneManager)
            f.TabControlMain.SelectedTab = f.TabPageZoneBuilder
            Dim zones As DataGridView = f.dgZonesBuilder
            Dim outs As DataGridView = f.dgOutputsBuilder
            Ui.WaitUntil(Function() zones.Rows.Count = 8 AndAlso outs.Rows.Count = 8)
            ' Zones 6 and 8 go; zone 7 becomes zone 6.
            zones.ClearSelection()
            ' Rows 5 and 7, which are not adjacent, are removed in one confirmed step. The zones
            ' after them renumber, so output 7 now points at zone 6 and output 8 has 0.
            zones.Rows(5).Selected = True
            zones.Rows(7).Selected = True
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.btnRemoveZones)
            Assert.Equal(6, s.Neo.NeoConfig.zm.zones.Length)
            Assert.Equal(6, CInt(s.Neo.NeoConfig.zm.outputs(6).zone))
            Assert.Equal(0, CInt(s.Neo.NeoConfig.zm.outputs(7).zone))
            Ui.WaitUntil(Function() f.labelZonesCount.Text = "Zones count = 6")

            ' Two clicks on + add two zones at once; a third would pass the outputs' count.
            Ui.Click(f.btnAddZone)
            Ui.Click(f.btnAddZone)
            Ui.Click(f.btnAddZone)
            Ui.WaitUntil(Function() f.labelZonesCount.Text = "Zones count = 8")
            Ui.Pump(1000)
            Assert.Equal(8, s.Neo.NeoConfig.zm.zones.Length)

            ' Zone 7 gets outputs 6 and 8, checked as a user clicks them (output 6 leaves zone 6).
            ContentClick(zones, 0, 6)
            Ui.WaitUntil(Function() f.ListAssignedOutputs.Items.Contains("< no channels >"))
            ' The checks on outputs 6 and 8 stay pending until Confirm, which they enable. Press
            ' moves focus first, so the last checkbox edit is committed before the click.
            ContentClick(outs, 0, 5)
            ContentClick(outs, 0, 7)
            Assert.True(f.btnConfirmAssignation.Enabled)
            Press(f.btnConfirmAssignation)
            ' Zone 7 now holds both outputs, so its size is 2, and output 6 has left zone 6.
            Assert.Equal(7, CInt(s.Neo.NeoConfig.zm.outputs(5).zone))
            Assert.Equal(7, CInt(s.Neo.NeoConfig.zm.outputs(7).zone))
            Assert.Equal(2, CInt(s.Neo.NeoConfig.zm.zones(6).size))
            Ui.WaitUntil(Function() f.ListAssignedOutputs.Items.Count = 2 AndAlso Not f.btnConfirmAssignation.Enabled)
            Assert.Equal("OutCh 6", f.ListAssignedOutputs.Items(0))
            ' Column 1 of the zones grid shows the zone's size, 2.
            Assert.Equal("2", Cell(zones, 1, 6))

            ' Undo drops unconfirmed checks.
            ContentClick(outs, 0, 0)
            Ui.Click(f.btnUndoChanges)
            Assert.Equal(False, outs.Rows(0).Cells(0).Value)
            Assert.Equal(1, CInt(s.Neo.NeoConfig.zm.outputs(0).zone))
        End Using
    End Sub

    <Fact>
    Public Sub BuilderRefusesRemovingEveryZoneAndAssigningABackup()
        Using s As New AppSession(60919, ip:=Ip)
            Dim f As formZoneManager = s.Open(Of formZoneManager)(s.Main.btnZoneManager)
            f.TabControlMain.SelectedTab = f.TabPageZoneBuilder
            Dim zones As DataGridView = f.dgZonesBuilder
            Ui.WaitUntil(Function() zones.Rows.Count = 8)
            ' Removing all 8 zones is refused even after OK.
            zones.SelectAll()
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.btnRemoveZones)
            Assert.Equal(8, s.Neo.NeoConfig.zm.zones.Length)
            ' Cancelled: nothing removed.
            zones.ClearSelection()
            zones.Rows(0).Selected = True
            Ui.AnswerNextDialog("Cancel")
            Ui.Click(f.btnRemoveZones)
            Assert.Equal(8, s.Neo.NeoConfig.zm.zones.Length)

            ' From the device side, output 3 is made a backup and a zone is added. The builder
            ' then marks output 3 with "(backup)" in column 2.
            s.Neo.foSetOutputAsBackup(3)
            s.Neo.foSetAddZones(1)
            Ui.WaitUntil(Function() zones.Rows.Count = 8 AndAlso Cell(f.dgOutputsBuilder, 2, 2).EndsWith("(backup)"))
            ' Assigning the backup output to zone 1 is refused after the warning. outputs(2).zone
            ' stays 0, and output 1 stays in zone 1.
            ContentClick(zones, 0, 0)
            ContentClick(f.dgOutputsBuilder, 0, 2)
            Ui.AnswerNextDialog("OK")
            Press(f.btnConfirmAssignation)
            Assert.Equal(0, CInt(s.Neo.NeoConfig.zm.outputs(2).zone))
            Assert.Equal(1, CInt(s.Neo.NeoConfig.zm.outputs(0).zone))
        End Using
    End Sub

    <Fact>
    Public Sub BuilderToolsResetSaveAndMoveNamesThroughAFile()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "a9names.txt")
        IO.File.Delete(file)
        Using s As New AppSession(60920, ip:=Ip)
            Dim f As formZoneManager = s.Open(Of formZoneManager)(s.Main.btnZoneManager)
            f.TabControlMain.SelectedTab = f.TabPageZoneBuilder
            Ui.WaitUntil(Function() f.dgZonesBuilder.Rows.Count = 8)
            ' Zone 2 and source 1, both counted from one, get names before the export, so the file
            ' carries them.
            s.Neo.foSetZoneExtraInfo(2, "Hall", "Main hall")
            s.Neo.foSetSourceExtraInfo(1, "Mic", "")
            Ui.AnswerNextDialog("Save", file)
            Ui.Click(f.btnExportExtraInfo)
            Assert.True(IO.File.Exists(file))

            ' Factory reset after the warning: names, zones and gains go back.
            s.Neo.foSetDeleteZone(New UShort() {8})
            s.Neo.foSetZoneVolume(1, -20, False)
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.btnFactoryReset)
            Assert.Equal(8, s.Neo.NeoConfig.zm.zones.Length)
            Assert.Equal("Zone 2", s.Neo.NeoConfig.zm.zones(1).name)
            Assert.Equal(0, CInt(s.Neo.NeoConfig.zm.zones(0).gain))
            Ui.WaitUntil(Function() Cell(f.dgZonesBuilder, 2, 1) = "Zone 2" AndAlso f.dgZonesBuilder.Rows.Count = 8)

            ' Importing writes the names and descriptions back to the device, and the builder grid
            ' shows "Hall" again.
            Ui.AnswerNextDialog("Open", file)
            Ui.Click(f.btnImportExtraInfo)
            Assert.Equal("Main hall", s.Neo.NeoConfig.zm.zones(1).desc)
            Assert.Equal("Mic", s.Neo.NeoConfig.zm.sources(0).name)
            Ui.WaitUntil(Function() Cell(f.dgZonesBuilder, 2, 1) = "Hall")

            ' Save (level 6): the device keeps these values for its next start.
            Assert.True(f.btnSaveZoneManager.Visible)
            Ui.Click(f.btnSaveZoneManager)
            ' zmSaved is the device's stored copy of the zone manager. After Save it carries the
            ' imported zone name.
            Dim saved = CType(GpioTests.DeviceField(s, "zmSaved"), MELDAREL.Device.NEO240EN.sNEO240EN_ZONE_MANAGER)
            Assert.Equal("Hall", saved.zones(1).name)
        End Using
        IO.File.Delete(file)
    End Sub

    ''' <summary>When the add-stream dialog opens (modal), fills it as the user does and presses Add (Cancel when cancel is set or Add is disabled).</summary>
    Private Shared Sub AnswerAddStream(ByVal fill As Action(Of formAddAesStream), Optional ByVal cancel As Boolean = False)
        ' A Windows Forms timer ticks on the UI thread, also inside the nested message loop of a
        ' modal ShowDialog. It can therefore reach the dialog while the click that opened it is
        ' still running.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' Only a modal formAddAesStream counts. Until one appears, each
                               ' tick returns and the timer keeps polling.
                               Dim d As formAddAesStream = Application.OpenForms.OfType(Of formAddAesStream)().FirstOrDefault(Function(x) x.Modal)
                               If d Is Nothing Then Return
                               ' The timer is stopped before filling, so a later tick cannot
                               ' answer the same dialog a second time.
                               t.Stop()
                               If fill IsNot Nothing Then fill(d)
                               ' Back closes the dialog whenever Add is disabled, so input left
                               ' invalid still returns control to the test.
                               If cancel OrElse Not d.btnAdd.Enabled Then Ui.Click(d.btnBack) Else Ui.Click(d.btnAdd)
                           End Sub
        ' The timer is started before the click that opens the dialog, because that click does not
        ' return until the dialog closes.
        t.Start()
    End Sub

    <Fact>
    Public Sub Aes67SourcesAreAddedFromAStreamOrAnAddressEditedAndRemoved()
        Using s As New AppSession(60921, ip:=Ip)
            Dim f As formZoneManager = s.Open(Of formZoneManager)(s.Main.btnZoneManager)
            f.TabControlMain.SelectedTab = f.TabPageCobranet
            Dim dg As DataGridView = f.dgCobranetSources
            Ui.WaitUntil(Function() dg.Rows.Count = 8 AndAlso f.btnClearCobranetSource.Enabled)
            Assert.Equal("AES67 Streams", f.TabPageCobranet.Text)
            ' A MELDAREL stream: the dialog shows its address as the id changes.
            Dim shown As String = Nothing
            AnswerAddStream(Sub(d)
                                shown = d.LabelStreamIP.Text
                                d.numStreamId.Value = 12
                                shown &= "|" & d.LabelStreamIP.Text
                                d.numChannel.Value = 3
                                d.textSourceName.Text = "Radio"
                            End Sub)
            Ui.Click(f.btnAddCobranetSource)
            Assert.Equal("(IP:239.1.1.1  MAC: 01:00:5E:01:01:01)|(IP:239.1.1.12  MAC: 01:00:5E:01:01:0C)", shown)
            Dim src = s.Neo.NeoConfig.zm.sources_cn.Last()
            ' The new entry gets id 17, after the 16 sources. The stream id becomes its bundle,
            ' and its name goes into the general sources list.
            Assert.Equal(17, CInt(src.id))
            Assert.Equal(12, CInt(src.cn_bundle))
            Assert.Equal(3, CInt(src.cn_channel))
            Assert.Equal("Radio", s.Neo.NeoConfig.zm.sources.Last().name)
            Ui.WaitUntil(Function() dg.Rows.Count = 9)
            ' A stream chosen by id is listed with port 5004.
            Assert.Equal("239.1.1.12:5004", Cell(dg, f.colDetails.Index, 8))

            ' A custom multicast address and port; an invalid address cannot be added.
            Dim invalidShown As Boolean
            AnswerAddStream(Sub(d)
                                d.rbAdvancedMode.Checked = True
                                d.textIP.Text = "10.0.0.1"
                                invalidShown = d.LabelInvalidAddress.Visible AndAlso Not d.btnAdd.Enabled
                                d.textIP.Text = "232.10.0.1"
                                d.numPortNumber.Value = 6000
                                d.numChannel.Value = 2
                            End Sub)
            Ui.Click(f.btnAddCobranetSource)
            Assert.True(invalidShown)
            Ui.WaitUntil(Function() dg.Rows.Count = 10)
            Assert.Equal("232.10.0.1:6000", Cell(dg, f.colDetails.Index, 9))
            Assert.Equal(2, CInt(s.Neo.NeoConfig.zm.sources_cn.Last().cn_channel))

            ' Pre-linked, as the box is clicked.
            ContentClick(dg, f.colPreLink.Index, 8)
            Assert.True(s.Neo.NeoConfig.zm.sources.First(Function(x) x.id = 17).preLinked)

            ' Removed: the selected row.
            ContentClick(dg, f.colName.Index, 8)
            Press(f.btnClearCobranetSource)
            Assert.DoesNotContain(s.Neo.NeoConfig.zm.sources_cn, Function(x) x.id = 17)
            Ui.WaitUntil(Function() dg.Rows.Count = 9)
        End Using
    End Sub

    <Fact>
    Public Sub AnAddressOfAMeldarelStreamIsNoCustomStream()
        Using s As New AppSession(60922, ip:=Ip)
            Dim f As formZoneManager = s.Open(Of formZoneManager)(s.Main.btnZoneManager)
            f.TabControlMain.SelectedTab = f.TabPageCobranet
            Ui.WaitUntil(Function() f.dgCobranetSources.Rows.Count = 8)
            AnswerAddStream(Sub(d)
                                d.rbAdvancedMode.Checked = True
                                d.textIP.Text = "239.1.1.5"
                            End Sub)
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.btnAddCobranetSource)
            Assert.Equal(8, s.Neo.NeoConfig.zm.sources_cn.Length)
            ' Cancelled: nothing added.
            AnswerAddStream(Nothing, cancel:=True)
            Ui.Click(f.btnAddCobranetSource)
            Assert.Equal(8, s.Neo.NeoConfig.zm.sources_cn.Length)
        End Using
    End Sub

    <Fact>
    Public Sub TxStreamModeAndSourcesReachTheDevice()
        Using s As New AppSession(60923, ip:=Ip)
            Dim f As formZoneManager = s.Open(Of formZoneManager)(s.Main.btnZoneManager)
            f.TabControlMain.SelectedTab = f.TabPageCobranet
            Ui.WaitUntil(Function() f.dgCobranetSources.Rows.Count = 8)
            ' Each control writes to the device at once. Unchecking source 3 turns into
            ' disabledSources {3}.
            f.numTxCobranetBundle.Value = 20
            f.comboBroadcastEnable.SelectedIndex = 2
            f.checkBroadcastSrc3.Checked = False
            f.checkAudioEncrypt.Checked = True
            With s.Neo.NeoConfig.zm.cnBroadcast
                Assert.Equal(20, CInt(.bundle))
                Assert.True(.enable)
                Assert.False(.dinamic)
                Assert.True(.encryptAudio)
                Assert.False(.sapAnnouncement)
                Assert.Equal(New Byte() {3}, .disabledSources)
            End With
            ' The Tx address follows the bundle: 20 gives 239.1.1.20.
            Assert.Equal("239.1.1.20", f.labelTxIpAddr.Text)
            ' Another client changes it: the screen follows.
            s.Neo.foSetSourcesBroacastAdv(True, True, True, False, True, 7, New Byte() {})
            Ui.WaitUntil(Function() f.numTxCobranetBundle.Value = 7)
            Assert.Equal(1, f.comboBroadcastEnable.SelectedIndex)
            Assert.True(f.checkBroadcastSrc3.Checked AndAlso f.checkPrivateMode.Checked AndAlso f.checkSapAnnounce.Checked)
            Assert.Equal("239.1.1.7", f.labelTxIpAddr.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SourcesAfterARemovedNetworkSourceKeepTheirOwnValues()
        Using s As New AppSession(60924, ip:=Ip)
            Dim f As formZoneManager = s.Open(Of formZoneManager)(s.Main.btnZoneManager)
            f.TabControlMain.SelectedTab = f.TabPageCobranet
            Ui.WaitUntil(Function() f.dgCobranetSources.Rows.Count = 8 AndAlso f.btnClearCobranetSource.Enabled)
            ' Removing the first network source leaves 15 sources. The sources grid's last row
            ' still shows id 16, so the ids are not renumbered.
            ContentClick(f.dgCobranetSources, f.colName.Index, 0)
            Press(f.btnClearCobranetSource)
            Assert.Equal(15, s.Neo.NeoConfig.zm.sources.Length)
            f.TabControlMain.SelectedTab = f.TabPageSources
            Ui.WaitUntil(Function() f.dgSources.Rows.Count = 15)
            Assert.Equal("16", Cell(f.dgSources, 0, 14))
            ' Rows index the array after the removal, not the ids: row 14 writes sources(14), and
            ' row 9 writes sources(9), whose id is 11.
            Type(f.dgSources, f.colSourceGain.Index, 14, "-8")
            ContentClick(f.dgSources, f.colSourceMute.Index, 9)
            Assert.Equal(-8, CInt(s.Neo.NeoConfig.zm.sources(14).gain))
            Assert.True(s.Neo.NeoConfig.zm.sources(9).mute)
            Assert.Equal(11, CInt(s.Neo.NeoConfig.zm.sources(9).id))
            Ui.WaitUntil(Function() Cell(f.dgSources, f.colSourceGain.Index, 14) = "-8")
        End Using
    End Sub

    <Fact>
    Public Sub OnACobranetDeviceSourcesComeFromBundles()
        ' With --plus 0, the tab, the dialog title and the id label all speak of bundles. The
        ' pre-link column and the dialog's mode panel are hidden, and no address is shown.
        Using s As New AppSession(60925, ip:=Ip, deviceOptions:={"--plus", "0"})
            Dim f As formZoneManager = s.Open(Of formZoneManager)(s.Main.btnZoneManager)
            f.TabControlMain.SelectedTab = f.TabPageCobranet
            Ui.WaitUntil(Function() f.dgCobranetSources.Rows.Count = 8)
            Assert.Equal("Cobranet Audio", f.TabPageCobranet.Text)
            Assert.False(f.colPreLink.Visible)
            Dim dialog As String = Nothing
            AnswerAddStream(Sub(d)
                                dialog = d.Text & "|" & d.PanelModeSelection.Visible & "|" & d.LabelStreamID.Text & "|" & d.LabelStreamIP.Text
                                d.numStreamId.Value = 1000
                                d.numChannel.Value = 8
                            End Sub)
            Ui.Click(f.btnAddCobranetSource)
            Assert.Equal("Add new Cobranet source|False|Bundle|", dialog)
            Assert.Equal(1000, CInt(s.Neo.NeoConfig.zm.sources_cn.Last().cn_bundle))
            Ui.WaitUntil(Function() f.dgCobranetSources.Rows.Count = 9)
            Assert.Equal("1000", Cell(f.dgCobranetSources, f.colBundle.Index, 8))
        End Using
    End Sub

    ''' <summary>Leaves the groups edition without asking, so the session closes even when a test stopped in it.</summary>
    Private Shared Sub LeaveGroupsEdition(ByVal f As formZoneManager)
        If Not f.IsDisposed Then Ui.Click(f.btnDiscardChanges)
    End Sub
End Class

''' <summary>The zone manager of a non-master device (formZoneManagerEx, MainForm's btnZoneManager with a device started --master 0).</summary>
Public Class ZoneManagerExTests

    Private Const Ip As String = "127.0.0.9"

    <Fact>
    Public Sub PrioInputVolumeAndOutputsPriority()
        Using s As New AppSession(60931, ip:=Ip, deviceOptions:={"--master", "0"})
            Dim f As formZoneManagerEx = s.Open(Of formZoneManagerEx)(s.Main.btnZoneManager)
            f.TabControlMain.SelectedTab = f.TabPageOutputs
            Dim dg As DataGridView = f.dgPrioConfig
            Ui.WaitUntil(Function() dg.Rows.Count = 8 AndAlso Cell(dg, 0, 0) = "0")
            ' Live sources are for model code 6 only.
            Assert.False(f.TabControlMain.TabPages.Contains(f.TabPage1))
            ' Setting the value writes prioInVol at once.
            f.numPrioInVolume.Value = -20
            Assert.Equal(-20, CInt(s.Neo.NeoConfig.zm_ex.prioInVol))

            ' Output 2: volume override, then offset (which turns the override off), then its gain.
            ContentClick(dg, 2, 1)
            Assert.True(s.Neo.NeoConfig.zm_ex.outputs(1).prio_modeVolOverride)
            Ui.WaitUntil(Function() Cell(dg, 2, 1) = "True")
            ContentClick(dg, 3, 1)
            With s.Neo.NeoConfig.zm_ex.outputs(1)
                Assert.True(.prio_modeVolOffset)
                Assert.False(.prio_modeVolOverride)
            End With
            Ui.WaitUntil(Function() Cell(dg, 3, 1) = "True" AndAlso Cell(dg, 2, 1) = "False")
            ' 150 is clamped to 100, and the offset mode is kept.
            Type(dg, 0, 1, "150")
            Assert.Equal(100, CInt(s.Neo.NeoConfig.zm_ex.outputs(1).prio_gain))
            Assert.True(s.Neo.NeoConfig.zm_ex.outputs(1).prio_modeVolOffset)
            Ui.WaitUntil(Function() Cell(dg, 0, 1) = "100")
            Assert.Equal(-20D, f.numPrioInVolume.Value)
            Assert.False(s.Neo.NeoConfig.zm_ex.outputs(0).prio_modeVolOffset)
        End Using
    End Sub

    <Fact>
    Public Sub BackupChannelsOfTheExtension()
        Using s As New AppSession(60932, ip:=Ip, deviceOptions:={"--master", "0"})
            Dim f As formZoneManagerEx = s.Open(Of formZoneManagerEx)(s.Main.btnZoneManager)
            f.TabControlMain.SelectedTab = f.TabPageOutputs
            Dim dg As DataGridView = f.dgBackupConfig
            Ui.WaitUntil(Function() dg.Rows.Count = 8 AndAlso Cell(dg, f.colBackupChannel.Index, 0) = "0")
            ' Row 7, output 8, becomes a backup. Output 1 then takes it, counted from one.
            ContentClick(dg, f.colIsBackup.Index, 7)
            Assert.True(s.Neo.NeoConfig.zm_ex.outputs(7).isBackupCh)
            Type(dg, f.colBackupChannel.Index, 0, "8")
            Assert.Equal(8, CInt(s.Neo.NeoConfig.zm_ex.outputs(0).bkpChannel))
            Ui.WaitUntil(Function() Cell(dg, f.colBackupChannel.Index, 0) = "8")
            ' Refused: a backup channel backs no one, and a normal output backs no one either.
            Type(dg, f.colBackupChannel.Index, 7, "1")
            Type(dg, f.colBackupChannel.Index, 1, "3")
            Assert.Equal(0, CInt(s.Neo.NeoConfig.zm_ex.outputs(7).bkpChannel))
            Assert.Equal(0, CInt(s.Neo.NeoConfig.zm_ex.outputs(1).bkpChannel))
            ' Unchecked: output 8 is a normal output again and output 1 loses its backup.
            ContentClick(dg, f.colIsBackup.Index, 7)
            Assert.False(s.Neo.NeoConfig.zm_ex.outputs(7).isBackupCh)
            Assert.Equal(0, CInt(s.Neo.NeoConfig.zm_ex.outputs(0).bkpChannel))
            Ui.WaitUntil(Function() Cell(dg, f.colBackupChannel.Index, 0) = "0" AndAlso Cell(dg, f.colBackupChannel.Index, 1) = "0")
        End Using
    End Sub

    <Fact>
    Public Sub LiveSourcesAndTheirTransmission()
        Using s As New AppSession(60933, ip:=Ip, deviceOptions:={"--master", "0", "--model-code", "6"})
            ' The device reports six live sources for its eight outputs.
            ReDim Preserve s.Neo.NeoConfig.zm_ex.liveSources(5)
            Dim f As formZoneManagerEx = s.Open(Of formZoneManagerEx)(s.Main.btnZoneManager)
            Ui.WaitUntil(Function() f.TabControlMain.TabPages.Contains(f.TabPage1))
            f.TabControlMain.SelectedTab = f.TabPage1
            Dim dg As DataGridView = f.dgLiveSources
            Ui.WaitUntil(Function() Cell(dg, f.colLiveSourcePrio.Index, 2) = "[0]  DISABLED")
            ' The priority is set through the combo's text, and "[3]  Over SIME sources" maps to
            ' OVER_SIME.
            dg.Rows(2).Cells(f.colLiveSourcePrio.Index).Value = "[3]  Over SIME sources"
            Type(dg, f.colLiveSourceVol.Index, 2, "-10")
            ContentClick(dg, f.colLiveSourceOverrideVol.Index, 2)
            With s.Neo.NeoConfig.zm_ex.liveSources(2)
                Assert.Equal(MELDAREL.Device.NEO240EN.LIVE_SOURCES_PRIO_LEVELS.OVER_SIME, .prioLevel)
                Assert.Equal(-10, CInt(.volume))
                Assert.True(.overridesSysVol)
            End With

            ' Tx: stream 30 with its address, private, encrypted, source 5 not sent.
            f.numLiveSrcTxBundle.Value = 30
            f.chkLiveSrcTxPrivate.Checked = True
            f.chkLiveSrcTxEncrypt.Checked = True
            ContentClick(dg, f.colLiveSrcTxDisabled.Index, 4)
            With s.Neo.NeoConfig.zm_ex
                Assert.Equal(30, CInt(.liveSourceTxBundle))
                Assert.True(.liveSourceTxPrivateMode AndAlso .liveSourceTxAudioEncrypt)
                Assert.False(.liveSourceTxSapAnnouncement)
                Assert.True(.liveSources(4).txDisabled)
                Assert.False(.liveSources(3).txDisabled)
            End With
            ' Bundle 30 is hex 1E, which the multicast mapping puts in the MAC's last byte.
            Ui.WaitUntil(Function() f.labelStreamIP.Text = "(IP:239.1.1.30  MAC: 01:00:5E:01:01:1E)")
            Assert.Equal("[3]  Over SIME sources", Cell(dg, f.colLiveSourcePrio.Index, 2))
            Assert.Equal("True", Cell(dg, f.colLiveSrcTxDisabled.Index, 4))
            ' Refused: a volume above 12 dB, and a volume on a row the device left empty.
            Type(dg, f.colLiveSourceVol.Index, 2, "20")
            Assert.Equal(-10, CInt(s.Neo.NeoConfig.zm_ex.liveSources(2).volume))
            Type(dg, f.colLiveSourceVol.Index, 7, "-5")
            Assert.Equal(6, s.Neo.NeoConfig.zm_ex.liveSources.Length)
        End Using
    End Sub
End Class

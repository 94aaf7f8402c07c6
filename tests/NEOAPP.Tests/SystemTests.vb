Imports System.Reflection
Imports NEOAPP
Imports MELDAREL.Device

''' <summary>The system screen (MainForm's btnSystem) and the custom time dialog it opens.</summary>
Public Class SystemTests

    ''' <summary>
    ''' Every test in this class gives the device this address. The factory reset test expects the
    ''' device to return to it as the bytes {127, 0, 0, 10}.
    ''' </summary>
    Private Const Ip As String = "127.0.0.10"

    ''' <summary>Presses btnSystem and waits until the screen shows the device.</summary>
    Friend Shared Function OpenSystem(ByVal s As AppSession) As formSystem
        ' Opens the screen through the main window's button, the way a user would.
        Dim f As formSystem = s.Open(Of formSystem)(s.Main.btnSystem)
        ' Two conditions together: the serial box equals the device's serial and the IP label is
        ' no longer empty. Callers therefore start only once the screen has been filled from the
        ' device, not from its designer defaults.
        Ui.WaitUntil(Function() f.textSerial.Text = s.Neo.NeoConfig.deviceInfo.serial AndAlso f.labelIP.Text <> "")
        Return f
    End Function

    ''' <summary>Answers the next modal dialog with this button and tells whether one came.</summary>
    Friend Shared Function Answer(ByVal buttonText As String) As Func(Of Boolean)
        ' The answer must be set up before the action that raises the dialog. A modal dialog
        ' blocks that action until it is closed, so nothing could answer it afterwards.
        Dim box As Func(Of String) = Ui.AnswerNextDialog(buttonText)
        ' The returned function is called only after the triggering action. It is True when box()
        ' gives a value and False when it gives Nothing.
        Return Function() box() IsNot Nothing
    End Function

    ''' <summary>Runs the action on the next modal form of type T once it is shown.</summary>
    Friend Shared Sub OnNextModal(Of T As Form)(ByVal action As Action(Of T))
        ' A Windows Forms timer ticks on the UI thread, so it keeps firing inside the modal
        ' dialog's own message loop. It checks the open forms every 100 ms.
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                For Each f As Form In Application.OpenForms
                                    ' The form must also be Visible. Otherwise the action could
                                    ' run on a dialog that is in OpenForms but not yet shown.
                                    If TypeOf f Is T AndAlso f.Visible Then
                                        ' The timer is stopped before the action runs. Actions
                                        ' that click or wait keep messages flowing, and a later
                                        ' tick would otherwise find the same dialog and act on it
                                        ' a second time.
                                        tm.Stop()
                                        action(CType(f, T))
                                        ' Only the first visible form of type T is handled. The
                                        ' timer stays stopped, so each call serves exactly one
                                        ' dialog.
                                        Return
                                    End If
                                Next
                            End Sub
        ' Must be started before the click that opens the dialog, because that click does not
        ' return until the dialog is closed.
        tm.Start()
    End Sub

    <Fact>
    Public Sub ShowsTheDeviceAndItsDataVersions()
        ' The serial and model given to the device process here are the values the screen is
        ' expected to show below.
        Using s As New AppSession(61001, ip:=Ip, deviceOptions:={"--serial", "4711", "--model", "NEO8060plus"})
            Dim f As formSystem = OpenSystem(s)
            Assert.Equal("4711", f.textSerial.Text)
            Assert.Equal("NEO8060plus", f.labelModel.Text)
            Assert.Equal("127.0.0.10", f.labelIP.Text)
            Assert.Equal("00:50:C2:00:00:01", f.labelMAC.Text)
            ' The screen sits inside the main window here, so it has no Back button. When
            ' formSystem is shown on its own, btnBack is visible and closes it.
            Assert.False(f.btnBack.Visible)
            ' The device's status flags, live.
            Assert.Equal("False", f.labelFLT.Text)
            ' Forcing a failure on an amplifier changes the device's fault flag. The label must
            ' change to "True" and turn blue without the screen being reopened.
            s.Neo.foSetForcedFailureOnAmplifier(1, True)
            Ui.WaitUntil(Function() f.labelFLT.Text = "True" AndAlso f.labelFLT.ForeColor = Color.Blue)

            ' The data versions table (level 5 on): device and driver versions, double-click toggles sync.
            Ui.WaitUntil(Function() f.dgDataVersions.ColumnCount > 1 AndAlso f.dgDataVersions.Rows.Count >= 3)
            ' Each data version sits one column to the right of its index in NEO_DATA_VERSIONS:
            ' index i is in column i + 1.
            Dim col As Integer = NEO240EN.NEO_DATA_VERSIONS.deviceInfo + 1
            ' Row 1 holds the version the device reports, as text.
            Assert.Equal(s.Neo.pvneo(NEO240EN.NEO_DATA_VERSIONS.deviceInfo).ToString(), f.dgDataVersions.Rows(1).Cells(col).Value)
            Assert.True(s.Neo.GetParameterSyncEnable(NEO240EN.NEO_DATA_VERSIONS.deviceInfo))
            ' OnCellContentDoubleClick is protected, so it is called by reflection. This raises
            ' the same event as a real double-click on row 0 of that column.
            GetType(DataGridView).GetMethod("OnCellContentDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.dgDataVersions, {New DataGridViewCellEventArgs(col, 0)})
            ' The sync flag is already off when the call returns. The toggle happens at once, not
            ' on the next refresh.
            Assert.False(s.Neo.GetParameterSyncEnable(NEO240EN.NEO_DATA_VERSIONS.deviceInfo))
            ' Only the look of row 0 waits for the screen's refresh, which paints the cell of a
            ' parameter that is not synchronised dark gray.
            Ui.WaitUntil(Function() f.dgDataVersions.Rows(0).Cells(col).Style.BackColor = Color.DarkGray)
        End Using
    End Sub

    <Fact>
    Public Sub SerialPlaceAndOemReachTheDevice()
        ' "--plus 0" starts a device that is no NEO Plus, which the OEM check box needs in order
        ' to be offered.
        Using s As New AppSession(61002, ip:=Ip, deviceOptions:={"--plus", "0"})
            Dim f As formSystem = OpenSystem(s)
            ' The serial box drops characters that are not digits as text is entered: "98a76"
            ' becomes "9876".
            f.textSerial.Text = "98a76"
            Assert.Equal("9876", f.textSerial.Text)
            ' The serial reaches the device only through the button; the device config holds it as
            ' soon as the click returns.
            Ui.Click(f.btnSetSerial)
            Assert.Equal("9876", s.Neo.NeoConfig.deviceInfo.serial)

            f.textPlace.Text = "Hall B"
            Ui.Click(f.btnSetPlace)
            Assert.Equal("Hall B", s.Neo.NeoConfig.deviceInfo.place)

            ' OEM mode: a master that is no NEO Plus, from level 5.
            Assert.True(f.chkOEM.Visible)
            ' A single click on the check box switches OEM mode on in the device, with no confirm
            ' button.
            Ui.Click(f.chkOEM)
            Assert.True(s.Neo.NeoConfig.deviceInfo.oemModeActive)
        End Using
    End Sub

    <Fact>
    Public Sub FeatureChecksSetTheirDeviceFlags()
        Using s As New AppSession(61003, ip:=Ip)
            Dim f As formSystem = OpenSystem(s)
            ' Reads the device's config again on every call, so each check sees the state after
            ' the click rather than a value read earlier.
            Dim di As Func(Of NEO240EN.sNEO240EN_DEVICE_INFO) = Function() s.Neo.NeoConfig.deviceInfo
            ' Pairs each check box with the device flag it must mirror. Pairs written with Not are
            ' inverted: for example, checkEnableSystemBeep is checked when Disable_system_beep is
            ' False.
            Dim flags As New Dictionary(Of CheckBox, Func(Of Boolean)) From {
                {f.checkPassL2, Function() di().passL2Enable},
                {f.checkPassL3, Function() di().passL3Enable},
                {f.checkUnderSimeCtrl, Function() di().sysUnderSimeControl},
                {f.checkPAMicInVA, Function() di().PA_MIC_in_VA_Enable},
                {f.checkPASrcInVA, Function() di().PA_SRC_in_VA_Enable},
                {f.checkPASrcInBatt, Function() di().PA_SRC_in_Batt_Enable},
                {f.checkDingDongPA, Function() di().Ptt_ding_dong_in_PA},
                {f.checkDingDongVA, Function() di().Ptt_ding_dong_in_VA},
                {f.checkEnablePttSupervision, Function() Not di().Ptt_supervision_disabled},
                {f.checkEnableSystemBeep, Function() Not di().Disable_system_beep},
                {f.checkEnableDinamicLimiters, Function() Not di().Disable_dinamic_limiters},
                {f.checkEnableCM2Supervision, Function() Not di().disableCM2Supervision},
                {f.checkEnableCM2SwitchRestart, Function() di().enableSwitchRestartOnCm2Fault},
                {f.checkEnableAudioLinkSupervision, Function() di().enableAudioLinkSupervision},
                {f.checkEnableXAudio, Function() di().enablePortXAudioOnEMG},
                {f.checkEnableXData, Function() di().enablePortXDataOnEMG},
                {f.checkUDPTriggerEcho, Function() di().enableUDPTriggerEcho},
                {f.checkEnablePaMicsOverride, Function() di().enableOverrideWithPAMics},
                {f.checkAllCallPttPa, Function() di().enableAllCallPttPa},
                {f.checkAllCallPttVa, Function() di().enableAllCallPttVa},
                {f.checkSupervisionDateTime, Function() di().enableSupervisionDateTime},
                {f.checkEnableBackupLinkSupervision, Function() Not di().disableNetworkBackupLinkSupervision},
                {f.checkEnablePortXDuringHibernation, Function() di().enablePortXDuringHibernation}}
            For Each flag In flags
                ' The box's starting state differs from one flag to the next, so each step is
                ' checked against this value rather than a fixed one.
                Dim was As Boolean = flag.Key.Checked
                ' Before any click, the box must already show what the device holds.
                Assert.True(flag.Value.Invoke() = was, flag.Key.Name & " does not show the device")
                ' A single click must flip the box and also change the device before it returns.
                Ui.Click(flag.Key)
                Assert.True(flag.Key.Checked <> was, flag.Key.Name & " did not toggle")
                Assert.True(flag.Value.Invoke() = Not was, flag.Key.Name & " did not reach the device")
                ' Lets refreshes from the device reach the screen. The box must keep the new state
                ' afterwards, rather than being reset to an older value.
                Ui.Pump(300)
                Assert.True(flag.Key.Checked <> was, flag.Key.Name & " not shown back")
            Next
        End Using
    End Sub

    ''' <summary>The dark pixels of a control as the screen shows it.</summary>
    Private Shared Function DarkPixels(ByVal c As Control) As Integer
        ' The bitmap has the control's size. CopyFromScreen takes whatever is on screen at the
        ' control's screen position, so the control must be shown and uncovered for the count to
        ' mean anything.
        Using bmp As New Bitmap(c.Width, c.Height)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.CopyFromScreen(c.PointToScreen(Point.Empty), Point.Empty, c.Size)
            End Using
            Dim n As Integer = 0
            For x As Integer = 0 To bmp.Width - 1
                For y As Integer = 0 To bmp.Height - 1
                    ' GetBrightness gives the HSL lightness from 0 (black) to 1 (white). A pixel
                    ' counts as dark below 0.3, so black digits count and a white background does
                    ' not.
                    If bmp.GetPixel(x, y).GetBrightness() < 0.3F Then n += 1
                Next
            Next
            Return n
        End Using
    End Function

    ''' <summary>Clicks the calendar with the mouse where its hit test finds what is wanted.</summary>
    Private Shared Sub ClickCalendar(ByVal cal As MonthCalendar, ByVal wanted As Func(Of MonthCalendar.HitTestInfo, Boolean))
        ' Tests every second pixel on each axis, row by row from the top-left, and clicks the
        ' first point whose hit test matches. On a 200 × 160 calendar that is at most 100 × 80 =
        ' 8000 hit tests.
        For y As Integer = 0 To cal.Height - 1 Step 2
            For x As Integer = 0 To cal.Width - 1 Step 2
                If wanted(cal.HitTest(x, y)) Then
                    Ui.ClickAt(cal, x, y)
                    Return
                End If
            Next
        Next
        ' Reached when no sampled point matches, for example when the wanted day is not on the
        ' month the calendar shows.
        Throw New Exception("nothing of the calendar to click")
    End Sub

    <Fact>
    Public Sub ClockCustomTimeUpdateNowAndRtcAdjust()
        Using s As New AppSession(61004, ip:=Ip)
            Dim f As formSystem = OpenSystem(s)
            ' A device clock years behind (older than the custom time picker's range) shows red.
            s.Neo.foSetTime(New Date(2020, 3, 4, 10, 0, 0))
            Ui.WaitUntil(Function() f.labelDateTime.Text.Contains("2020") AndAlso f.labelDateTime.ForeColor = Color.Red)

            ' Cancel leaves the clock.
            OnNextModal(Of formCustomTime)(Sub(d)
                                               ' A date is chosen on the calendar, but Cancel must
                                               ' drop it. The device year is still 2020 afterwards.
                                               d.calendar.SetDate(New Date(2031, 6, 15))
                                               Ui.Click(d.btnCancel)
                                           End Sub)
            Ui.Click(f.btnCustomTime)
            Dim t As Date
            ' Reads the device's clock into t, so the check does not depend on when the label
            ' refreshes.
            s.Neo.foGetDeviceTime(t, 500)
            Assert.Equal(2020, t.Year)

            ' Custom time: the day the user picks on the calendar (the 20th of next month), the time of
            ' day the device had. The calendar shows its days: their digits darken it.
            Dim picked As Date = New Date(Date.Today.Year, Date.Today.Month, 20).AddMonths(1)
            Dim inked As Integer
            OnNextModal(Of formCustomTime)(Sub(d)
                                               ' Gives the calendar time to paint before its pixels
                                               ' are counted; a calendar not yet painted would
                                               ' count almost no dark pixels.
                                               Ui.Pump(300)
                                               inked = DarkPixels(d.calendar)
                                               ' The next-month button is clicked first, so that
                                               ' the picked day is among the calendar's dates.
                                               ClickCalendar(d.calendar, Function(h) h.HitArea = MonthCalendar.HitArea.NextMonthButton)
                                               ' h.Time is the clicked day at midnight. It equals
                                               ' picked because picked was built from a date with
                                               ' no time of day.
                                               ClickCalendar(d.calendar, Function(h) h.HitArea = MonthCalendar.HitArea.Date AndAlso h.Time = picked)
                                               Ui.Click(d.btnOK)
                                           End Sub)
            Ui.Click(f.btnCustomTime)
            ' inked was captured inside the dialog and is checked here, after the dialog has
            ' closed. More than 900 dark pixels means the day digits were drawn.
            Assert.True(inked > 900, inked & " dark pixels")
            s.Neo.foGetDeviceTime(t, 500)
            Assert.Equal(picked, t.Date)
            ' Only the date is replaced. The hour stays at 10, from the device time set at the
            ' start of the test.
            Assert.Equal(10, t.Hour)
            Ui.WaitUntil(Function() f.labelDateTime.Text.Contains(picked.ToShortDateString()))

            ' Update now: the device takes this machine's time and the clock turns black.
            Ui.Click(f.btnUpdateDateTime)
            s.Neo.foGetDeviceTime(t, 500)
            Assert.True(Math.Abs((t - Date.Now).TotalSeconds) < 5)
            ' The label must turn black and must not show 2031, the year that was chosen and then
            ' cancelled.
            Ui.WaitUntil(Function() f.labelDateTime.ForeColor = Color.Black AndAlso Not f.labelDateTime.Text.Contains("2031"))

            ' The RTC adjust does not move until its warning is confirmed.
            f.numAdjustRtc.UpButton()
            Assert.Equal(0D, f.numAdjustRtc.Value)
            ' Clicking the RTC adjust control raises a warning, which is answered with OK.
            Dim asked As Func(Of Boolean) = SystemTests.Answer("OK")
            Ui.Click(f.numAdjustRtc)
            Assert.True(asked(), "no dialog")
            ' Once confirmed, each up button press moves the value by one step, so two presses
            ' give an rtcAdjust of 2 in the device.
            f.numAdjustRtc.UpButton()
            f.numAdjustRtc.UpButton()
            Assert.Equal(2S, s.Neo.NeoConfig.rtcAdjust)
        End Using
    End Sub

    <Fact>
    Public Sub IpEditConfirmAndDiscard()
        Using s As New AppSession(61005, ip:=Ip)
            Dim f As formSystem = OpenSystem(s)
            ' The edit shows the text boxes filled with the device's current address.
            Ui.Click(f.btnEditIP)
            Assert.True(f.textIP.Visible)
            Assert.Equal("127.0.0.10", f.textIP.Text)
            f.textIP.Text = "10.1.2.3"
            f.textSubmask.Text = "255.255.0.0"
            f.textGateway.Text = "10.1.0.1"
            ' Confirm sends address, mask and gateway as four bytes each and closes the edit in
            ' the same click.
            Ui.Click(f.btnConfirmIP)
            Assert.Equal(New Byte() {10, 1, 2, 3}, s.Neo.NeoConfig.ethConfig.ip)
            Assert.Equal(New Byte() {255, 255, 0, 0}, s.Neo.NeoConfig.ethConfig.mask)
            Assert.Equal(New Byte() {10, 1, 0, 1}, s.Neo.NeoConfig.ethConfig.gateway)
            Assert.False(f.textIP.Visible)
            Ui.Pump(300)
            ' The label shows the new address only after a refresh from the device.
            Assert.Equal("10.1.2.3", f.labelIP.Text)

            ' An address of three numbers is refused: the edit stays open, nothing is sent.
            Ui.Click(f.btnEditIP)
            ' Only three numbers: confirming shows a dialog, the edit stays open and the device
            ' keeps 10.1.2.3.
            f.textIP.Text = "10.1.9"
            Dim asked As Func(Of Boolean) = SystemTests.Answer("OK")
            Ui.Click(f.btnConfirmIP)
            Assert.True(asked(), "no dialog")
            Assert.True(f.btnConfirmIP.Visible)
            Assert.Equal(New Byte() {10, 1, 2, 3}, s.Neo.NeoConfig.ethConfig.ip)
            ' Discard leaves the edit and shows the device's address again.
            f.textIP.Text = "10.1.7.7"
            ' Discard closes the edit and sends nothing, even though the box holds another valid
            ' address.
            Ui.Click(f.btnDiscardIP)
            Assert.False(f.textIP.Visible)
            Assert.Equal(New Byte() {10, 1, 2, 3}, s.Neo.NeoConfig.ethConfig.ip)
            Ui.Pump(300)
            Assert.Equal("10.1.2.3", f.labelIP.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PasswordsAndScreenSaver()
        Using s As New AppSession(61006, ip:=Ip)
            Dim f As formSystem = OpenSystem(s)
            ' No button is needed: setting the text sends the password, which the device keeps as
            ' a number.
            f.textPassL2.Text = "4321"
            Assert.Equal(4321US, s.Neo.NeoConfig.deviceInfo.passL2)
            ' "0042" reaches the device as 42, and the refresh below shows it back as the four
            ' digits "0042".
            f.textPassL3.Text = "0042"
            Assert.Equal(42US, s.Neo.NeoConfig.deviceInfo.passL3)
            ' Not four digits: shown red, not sent.
            f.textPassL3.Text = "12a"
            Assert.Equal(Color.Red, f.textPassL3.ForeColor)
            Assert.Equal(42US, s.Neo.NeoConfig.deviceInfo.passL3)
            f.textPassL3.Text = ""
            Assert.Equal(Color.Red, f.textPassL3.BackColor)
            ' After a refresh both boxes show the device's values again, so the invalid text is
            ' replaced.
            Ui.Pump(300)
            Assert.Equal("4321", f.textPassL2.Text)
            Assert.Equal("0042", f.textPassL3.Text)

            Ui.Click(f.checkScreenSaverEnable)
            f.numScreenSaverLO.Value = 20
            f.numScreenSaverHI.Value = 90
            ' Read once, after all three controls have changed, since each change has already
            ' reached the device.
            Dim ss As NEO240EN.sSCREEN_SAVER = s.Neo.NeoConfig.deviceInfo.ScreenSaver
            Assert.True(ss.enable)
            Assert.Equal(20, ss.loLevel)
            Assert.Equal(90, ss.hiLevel)
        End Using
    End Sub

    <Fact>
    Public Sub UdpPasswordAccessAsksForAPassword()
        Using s As New AppSession(61007, ip:=Ip)
            Dim f As formSystem = OpenSystem(s)
            ' Sets the device's level-2 password, which the dialog below checks against.
            f.textPassL2.Text = "1357"
            ' A wrong password is refused; the check box goes back off.
            Dim refused As Boolean = False
            ' The handler waits inside the dialog for "Invalid Password!" before leaving, and sets
            ' refused to prove it ran.
            OnNextModal(Of formUdpPassAccess)(Sub(d)
                                                  d.txtPass.Text = "9999"
                                                  Ui.Click(d.btnSend)
                                                  Ui.WaitUntil(Function() d.lblPassState.Text = "Invalid Password!")
                                                  refused = True
                                                  Ui.Click(d.btnExit)
                                              End Sub)
            ' The click returns only after the dialog closes, so the check box and the device can
            ' be checked right after it.
            Ui.Click(f.CheckUdpPassAccess)
            Assert.True(refused)
            Assert.False(f.CheckUdpPassAccess.Checked)
            Assert.False(s.Neo.NeoConfig.deviceInfo.enableUdpPassAccess)
            ' The level-2 password grants it.
            OnNextModal(Of formUdpPassAccess)(Sub(d)
                                                  d.txtPass.Text = "1357"
                                                  Ui.Click(d.btnSend)
                                              End Sub)
            Ui.Click(f.CheckUdpPassAccess)
            Assert.True(f.CheckUdpPassAccess.Checked)
            Assert.True(s.Neo.NeoConfig.deviceInfo.enableUdpPassAccess)
        End Using
    End Sub

    ''' <summary>
    ''' Starts a second device process on the same address, at NEO240EN.FLEXNET_PORT, as an
    ''' extension. The master is then given an address of its own, so that system-wide and local
    ''' VLAN changes can be told apart on the two devices.
    ''' </summary>
    <Fact>
    Public Sub VlanOfTheSystemOrOfThisDeviceOnly()
        ' An extension (FLEXNET port 60000) that the master reaches.
        Using ext As New DeviceProcess(Ip, NEO240EN.FLEXNET_PORT, "--master", "0", "--extension", "1", "--model-code", CInt(NEO240EN.NEO_DEVICE_MODELS.NEOX_8CH_PLUS_EXT).ToString(), "--mac", "00:50:C2:00:00:0A"),
              s As New AppSession(61008, ip:=Ip)
            ' The master's own address is another one than the extension's.
            s.Neo.foSetEthernetConfig({10, 0, 0, 1}, {255, 0, 0, 0}, {10, 0, 0, 254}, {0, 0, 0, 0}, False)
            ' Adds the extension to the master's FLEXNET list.
            s.Neo.foSetAddFlexnetDevice(Ip, NEO240EN.NEO_DEVICE_MODELS.NEOX_8CH_PLUS_EXT)
            ' Waits until the master lists exactly one slave and does not mark it missing, so the
            ' master can reach the extension before the VLAN is sent.
            Ui.WaitUntil(Function() s.Neo.NeoConfig.flexnetSlaves.Length = 1 AndAlso Not s.Neo.NeoConfig.flexnetSlaves(0).missing)
            Using extNeo As New NEO240EN()
                ' A separate connection to the extension is used to read its config directly, not
                ' through the master.
                extNeo.foConnect(Ip, NEO240EN.FLEXNET_PORT, False, "test")
                Dim f As formSystem = OpenSystem(s)

                ' The whole system: master and extension.
                Ui.Click(f.btnEditVLAN)
                ' System-wide is the scope selected when the edit opens.
                Assert.True(f.rbVLANSystem.Visible AndAlso f.rbVLANSystem.Checked)
                f.numVlanData.Value = 10
                f.numVlanAudio.Value = 20
                Dim asked As Func(Of Boolean) = SystemTests.Answer("OK")
                ' Confirm asks first; OK sends both VLANs to the master and to the extension.
                Ui.Click(f.btnConfirmVLAN)
                Assert.True(asked(), "no dialog")
                Assert.Equal(10US, s.Neo.NeoConfig.ethConfig.vlan_datos)
                Assert.Equal(20US, s.Neo.NeoConfig.ethConfig.vlan_audio)
                Assert.Equal(10US, extNeo.NeoConfig.ethConfig.vlan_datos)
                Assert.Equal(20US, extNeo.NeoConfig.ethConfig.vlan_audio)
                ' The edit closes on confirm, and the labels show the values after a refresh.
                Assert.False(f.numVlanData.Visible)
                Ui.Pump(300)
                Assert.Equal("10", f.labelVLANData.Text)
                Assert.Equal("20", f.labelVLANAudio.Text)

                ' This device only; the warning refused first discards the edit.
                Ui.Click(f.btnEditVLAN)
                ' Only this device; this option is offered from firmware 302 on, as the older
                ' firmware test shows.
                f.rbVLANLocal.Checked = True
                f.numVlanData.Value = 30
                ' Cancel on the warning discards the whole edit: the numeric boxes hide and the
                ' master keeps 10.
                asked = SystemTests.Answer("Cancel")
                Ui.Click(f.btnConfirmVLAN)
                Assert.True(asked(), "no dialog")
                Assert.False(f.numVlanData.Visible)
                Assert.Equal(10US, s.Neo.NeoConfig.ethConfig.vlan_datos)
                Ui.Click(f.btnEditVLAN)
                f.rbVLANLocal.Checked = True
                f.numVlanData.Value = 30
                ' With OK, only the master takes 30; the extension keeps the 10 of the system-wide
                ' change.
                asked = SystemTests.Answer("OK")
                Ui.Click(f.btnConfirmVLAN)
                Assert.True(asked(), "no dialog")
                Assert.Equal(30US, s.Neo.NeoConfig.ethConfig.vlan_datos)
                Assert.Equal(10US, extNeo.NeoConfig.ethConfig.vlan_datos)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub OlderFirmwareRefusesEqualVlans()
        ' Firmware 301 is older than 302, so the device-only choice is not offered.
        Using s As New AppSession(61009, ip:=Ip, deviceOptions:={"--etxfw", "301"})
            Dim f As formSystem = OpenSystem(s)
            Ui.Click(f.btnEditVLAN)
            ' Before firmware 302 there is no choice of this device only.
            Assert.False(f.rbVLANLocal.Visible)
            ' Default fills 1 for data and 2 for audio in the edit, without sending them.
            Ui.Click(f.btnVLANDefault)
            Assert.Equal(1D, f.numVlanData.Value)
            Assert.Equal(2D, f.numVlanAudio.Value)
            ' Equal data and audio VLANs are refused with a dialog. The edit stays open and the
            ' device keeps 1.
            f.numVlanData.Value = 5
            f.numVlanAudio.Value = 5
            Dim asked As Func(Of Boolean) = SystemTests.Answer("OK")
            Ui.Click(f.btnConfirmVLAN)
            Assert.True(asked(), "no dialog")
            Assert.True(f.btnConfirmVLAN.Visible)
            Assert.Equal(1US, s.Neo.NeoConfig.ethConfig.vlan_datos)
            ' With the values now different, confirm sends them. No answer is set up here, so no
            ' dialog is expected.
            f.numVlanAudio.Value = 6
            Ui.Click(f.btnConfirmVLAN)
            Assert.Equal(5US, s.Neo.NeoConfig.ethConfig.vlan_datos)
            Assert.Equal(6US, s.Neo.NeoConfig.ethConfig.vlan_audio)
        End Using
    End Sub

    <Fact>
    Public Sub Cm2ConductorPriorityAndAdvancedThresholds()
        ' The CM2 custom thresholds are offered on an extension that is no NEO Plus.
        Using s As New AppSession(61010, ip:=Ip, deviceOptions:={"--plus", "0", "--master", "0", "--extension", "1"})
            Dim f As formSystem = OpenSystem(s)
            Assert.True(f.GroupBoxConductor.Visible)
            ' The priority reaches the device as soon as the value changes.
            f.numConductorPriority.Value = 7
            Assert.Equal(7, s.Neo.NeoConfig.deviceInfo.conductorPriority)

            Assert.True(f.checkCM2Advanced.Visible)
            Assert.False(f.panelCM2Advanced.Visible)
            ' Checking the box shows the threshold panel and enables advanced supervision in the
            ' device at the same time.
            Ui.Click(f.checkCM2Advanced)
            Assert.True(f.panelCM2Advanced.Visible)
            Assert.True(s.Neo.NeoConfig.cm2.advSupervision.enabled)
            ' Each threshold is sent on change, with no confirm button.
            f.numCM2RuntimeThreshold.Value = 500
            f.numCM2FatalThreshold.Value = 900
            Assert.Equal(500, s.Neo.NeoConfig.cm2.advSupervision.runtime_err_threshold)
            Assert.Equal(900, s.Neo.NeoConfig.cm2.advSupervision.fatal_err_threshold)
            ' After a refresh the panel stays visible and the value is still the one that was set.
            Ui.Pump(300)
            Assert.True(f.panelCM2Advanced.Visible)
            Assert.Equal(500D, f.numCM2RuntimeThreshold.Value)
            ' Unchecking hides the panel and disables advanced supervision in the device.
            Ui.Click(f.checkCM2Advanced)
            Assert.False(f.panelCM2Advanced.Visible)
            Assert.False(s.Neo.NeoConfig.cm2.advSupervision.enabled)
        End Using
    End Sub

    <Fact>
    Public Sub NeoInModelAsksBeforeTheChange()
        Using s As New AppSession(61011, ip:=Ip)
            Dim f As formSystem = OpenSystem(s)
            ' Switches an amplifier channel's supervision on first, so that the check below can
            ' see the device switch it off.
            s.Neo.foSetAmpChSupervisionEnable(True, 1, False)
            Assert.True(f.panelNEOInVersion.Visible AndAlso f.comboNeoIn.Enabled)
            Dim asked As Func(Of Boolean) = SystemTests.Answer("Cancel")
            ' Setting the index raises the warning at once. Cancel puts the selection back to 0
            ' and leaves the device unchanged.
            f.comboNeoIn.SelectedIndex = 1
            Assert.True(asked(), "no dialog")
            Assert.Equal(0, f.comboNeoIn.SelectedIndex)
            Assert.False(s.Neo.NeoConfig.deviceInfo.hardwareConfig.neoInSoda)
            asked = SystemTests.Answer("OK")
            ' With OK the device changes its NEO In model and switches amplifier and line
            ' supervision off.
            f.comboNeoIn.SelectedIndex = 1
            Assert.True(asked(), "no dialog")
            Assert.True(s.Neo.NeoConfig.deviceInfo.hardwareConfig.neoInSoda)
            ' The device then disables every amplifier and line supervision.
            Assert.False(s.Neo.NeoConfig.ampSupervisionConfig.chEnable(0))
            Ui.Pump(300)
            ' The refresh keeps the new selection rather than going back to the old one.
            Assert.Equal(1, f.comboNeoIn.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub FactoryResetKeepsTheNetworkWhenAsked()
        Using s As New AppSession(61012, ip:=Ip)
            Dim f As formSystem = OpenSystem(s)
            ' Place and address are changed first, so the reset has something visible to undo or
            ' keep.
            f.textPlace.Text = "Hall B"
            Ui.Click(f.btnSetPlace)
            s.Neo.foSetEthernetConfig({10, 0, 0, 1}, {255, 0, 0, 0}, {10, 0, 0, 254}, {0, 0, 0, 0}, False)

            Dim asked As Func(Of Boolean) = SystemTests.Answer("Cancel")
            ' Cancel on the warning leaves the device untouched.
            Ui.Click(f.btnLoadFactoryDefaults)
            Assert.True(asked(), "no dialog")
            Assert.Equal("Hall B", s.Neo.NeoConfig.deviceInfo.place)

            ' With the network kept, the reset must clear the place but not the address.
            f.checkKeepEthConfig.Checked = True
            asked = SystemTests.Answer("OK")
            Ui.Click(f.btnLoadFactoryDefaults)
            Assert.True(asked(), "no dialog")
            ' Waits for the device process to report the reset. The session must be connected
            ' again afterwards.
            Assert.True(s.Device.WaitFor("HARDRESET"))
            Assert.True(s.Neo.Connected)
            Assert.Null(s.Neo.NeoConfig.deviceInfo.place)
            Assert.Equal(New Byte() {10, 0, 0, 1}, s.Neo.NeoConfig.ethConfig.ip)
            Ui.WaitUntil(Function() f.labelIP.Text = "10.0.0.1")

            ' Without the network kept, the address goes back to the device's own Ip.
            f.checkKeepEthConfig.Checked = False
            asked = SystemTests.Answer("OK")
            Ui.Click(f.btnLoadFactoryDefaults)
            Assert.True(asked(), "no dialog")
            Assert.Equal(New Byte() {127, 0, 0, 10}, s.Neo.NeoConfig.ethConfig.ip)
            Ui.WaitUntil(Function() f.labelIP.Text = Ip)
        End Using
    End Sub

    <Fact>
    Public Sub AccessLevelDecidesWhatIsShown()
        ' With the level 3 password on a device that is no NEO Plus, the data versions, conductor
        ' and OEM controls are hidden and the NEO In choice is disabled.
        Using s As New AppSession(61013, ip:=Ip, password:="level3", deviceOptions:={"--plus", "0"})
            Dim f As formSystem = OpenSystem(s)
            Assert.False(f.groupBoxDataVer.Visible)
            Assert.False(f.GroupBoxConductor.Visible)
            Assert.False(f.comboNeoIn.Enabled)
            Assert.False(f.chkOEM.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub BackClosesTheScreenOutsideTheMainWindow()
        Using s As New AppSession(61014, ip:=Ip)
            ' Built directly, not through the main window, so the form is standalone and shows its
            ' Back button.
            Dim f As New formSystem(s.Neo, Point.Empty, 6)
            f.Show()
            Assert.True(f.btnBack.Visible)
            ' Back on a standalone form disposes it.
            Ui.Click(f.btnBack)
            Assert.True(f.IsDisposed)
        End Using
    End Sub

End Class

''' <summary>The serial ports screen (MainForm's btnSerialPorts): ports, VCC table, RS-485 self-test, MODBUS.</summary>
Public Class SerialPortsTests

    ''' <summary>
    ''' The same device address as the system screen tests.
    ''' </summary>
    Private Const Ip As String = "127.0.0.10"

    ''' <summary>Presses btnSerialPorts and waits for the first refresh from the device.</summary>
    Friend Shared Function OpenSerialPorts(ByVal s As AppSession) As formSerialPorts
        ' Opens the screen through the main window's button.
        Dim f As formSerialPorts = s.Open(Of formSerialPorts)(s.Main.btnSerialPorts)
        ' Waits until the VCC table has one row per VCC in the device and the address list is
        ' filled, so the first refresh has arrived.
        Ui.WaitUntil(Function() f.dgVCC.Rows.Count = s.Neo.NeoConfig.vcc.Length AndAlso f.cbAddr.Items.Count > 0)
        Return f
    End Function

    <Fact>
    Public Sub PortSettingsReachTheDevice()
        Using s As New AppSession(61101, ip:=Ip)
            Dim f As formSerialPorts = OpenSerialPorts(s)
            ' A NEO Plus lists 4800 baud first.
            Assert.Equal(19200, f.cbBaudRatesPA.SelectedItem)
            ' The item is an integer; it is sent at once as the matching SERIAL_BAUD_RATES value.
            f.cbBaudRatesPA.SelectedItem = 115200
            Assert.Equal(NEO240EN.SERIAL_BAUD_RATES.BR_115200, s.Neo.NeoConfig.serialPorts.PA.baud_rate)
            ' Parity indices map to NONE 0, EVEN 1 and ODD 2, as the checks below show.
            f.cbParityPA.SelectedIndex = 2
            Assert.Equal(NEO240EN.SERIAL_PARITY.ODD, s.Neo.NeoConfig.serialPorts.PA.parity)
            f.numStopBitsPA.Value = 2
            Assert.Equal(NEO240EN.SERIAL_STOP_BITS.TWO, s.Neo.NeoConfig.serialPorts.PA.stopBits)
            f.rbMode232PA.Checked = True
            Assert.Equal(NEO240EN.SERIAL_MODES.MODE_232, s.Neo.NeoConfig.serialPorts.PA.mode)

            ' VA baud rate and parity are sent, while its mode stays RS-485.
            f.cbBaudRatesVA.SelectedItem = 9600
            f.cbParityVA.SelectedIndex = 0
            Assert.Equal(NEO240EN.SERIAL_BAUD_RATES.BR_9600, s.Neo.NeoConfig.serialPorts.VA.baud_rate)
            Assert.Equal(NEO240EN.SERIAL_PARITY.NONE, s.Neo.NeoConfig.serialPorts.VA.parity)
            Assert.Equal(NEO240EN.SERIAL_MODES.MODE_485, s.Neo.NeoConfig.serialPorts.VA.mode)

            ' Shown back from the device by the refresh.
            s.Neo.foSetSerialPortConfig(True, NEO240EN.SERIAL_MODES.MODE_485, NEO240EN.SERIAL_BAUD_RATES.BR_38400, NEO240EN.SERIAL_PARITY.EVEN, NEO240EN.SERIAL_STOP_BITS.TWO, False)
            Ui.WaitUntil(Function() CInt(f.cbBaudRatesVA.SelectedItem) = 38400 AndAlso f.numStopBitsVA.Value = 2)
            ' EVEN is shown as index 1.
            Assert.Equal(1, f.cbParityVA.SelectedIndex)
            ' The PA port keeps the values set earlier, so the refresh does not overwrite them.
            Assert.Equal(115200, f.cbBaudRatesPA.SelectedItem)
            Assert.True(f.rbMode232PA.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub VccAddEditRemoveAndRemoveAll()
        Using s As New AppSession(61102, ip:=Ip)
            Dim f As formSerialPorts = OpenSerialPorts(s)
            ' With no VCC in the device, eight addresses are offered.
            Assert.Equal(8, f.cbAddr.Items.Count)
            f.cbAddr.SelectedItem = 3
            ' The zone items are UShort, so a boxed UShort is given for the selection to match an
            ' item.
            f.cbZones.SelectedItem = CUShort(2)
            f.textVCCinfo.Text = "lobby"
            ' Add sends address, zone and info together as one VCC.
            Ui.Click(f.btnAddVCC)
            Assert.Equal(1, s.Neo.NeoConfig.vcc.Length)
            Assert.Equal(3, s.Neo.NeoConfig.vcc(0).addr)
            Assert.Equal(2, s.Neo.NeoConfig.vcc(0).zoneId)
            Assert.Equal("lobby", s.Neo.NeoConfig.vcc(0).info)
            Ui.WaitUntil(Function() f.dgVCC.Rows.Count = 1)
            Assert.Equal("lobby", f.dgVCC.Rows(0).Cells(2).Value)
            ' The address taken is no longer offered.
            Assert.Equal(7, f.cbAddr.Items.Count)
            Assert.DoesNotContain(CObj(3), f.cbAddr.Items.Cast(Of Object)())

            ' A second VCC at address 5, keeping the zone and info still in the boxes.
            f.cbAddr.SelectedItem = 5
            Ui.Click(f.btnAddVCC)
            Ui.WaitUntil(Function() f.dgVCC.Rows.Count = 2)

            ' Editing the zone keeps the info; editing the info sends it.
            f.dgVCC.Rows(0).Cells(1).Value = 4
            Assert.Equal(4, s.Neo.NeoConfig.vcc(0).zoneId)
            Assert.Equal("lobby", s.Neo.NeoConfig.vcc(0).info)
            f.dgVCC.Rows(0).Cells(2).Value = "hall"
            Assert.Equal("hall", s.Neo.NeoConfig.vcc(0).info)

            Ui.WaitUntil(Function() f.dgVCC.Rows.Count = 2)
            ' Selects the VCC at address 5, so that only the one at 3 remains after Remove.
            f.dgVCC.Rows(1).Selected = True
            Ui.Click(f.RemoveToolStripMenuItem)
            Assert.Equal({CByte(3)}, s.Neo.NeoConfig.vcc.Select(Function(v) v.addr).ToArray())
            Ui.WaitUntil(Function() f.dgVCC.Rows.Count = 1)
            ' Remove all empties the device's list; the table empties and all eight addresses are
            ' offered again.
            Ui.Click(f.RemoveAllToolStripMenuItem)
            Assert.Empty(s.Neo.NeoConfig.vcc)
            Ui.WaitUntil(Function() f.dgVCC.Rows.Count = 0 AndAlso f.cbAddr.Items.Count = 8)
        End Using
    End Sub

    <Fact>
    Public Sub SelfTestShowsItsResult()
        Using s As New AppSession(61103, ip:=Ip)
            Dim f As formSerialPorts = OpenSerialPorts(s)
            Assert.True(f.GroupBoxSelfTest.Enabled)
            ' While the self test runs, the result reads "<in progress>" and the PA port group is
            ' disabled.
            Ui.Click(f.btnDoSelfTest)
            Assert.Equal("<in progress>", f.labelResult.Text)
            Assert.False(f.GroupBoxPAPort.Enabled)
            ' The self test takes longer, so this wait is given a larger limit than the others.
            Ui.WaitUntil(Function() f.labelResult.Text = "OK", 12000)
            Assert.True(f.GroupBoxPAPort.Enabled)
            ' The last execution label shows the device's own result time.
            Assert.Equal(s.Neo.serial_selftest_result.lastExecution.ToString(), f.labelLastExecution.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ModbusEditConfirmAndDiscard()
        Using s As New AppSession(61104, ip:=Ip)
            Dim f As formSerialPorts = OpenSerialPorts(s)
            ' The MODBUS panel stays disabled until Edit is pressed.
            Assert.False(f.ModbusModePanel.Enabled)
            Ui.Click(f.buttonEditModbus)
            Assert.True(f.buttonConfirmModbus.Visible AndAlso f.ModbusModePanel.Enabled)
            ' Index 2 is TCP: the custom field then reads as a TCP port. Indices are 0 off, 1 RTU,
            ' 2 TCP.
            f.ModbusMode.SelectedIndex = 2
            Assert.Equal("TCP Port", f.ModbusLabelCustom.Text)
            f.ModbusNumericCustom.Value = 1502
            f.ModbusAccessLvl.Value = 2
            f.ModbusLinkTimeout.Value = 30
            ' Confirm sends everything at once and hides the confirm button.
            Ui.Click(f.buttonConfirmModbus)
            Dim m As NEO240EN.sMODBUS_CONFIG = s.Neo.NeoConfig.modbusConfig
            Assert.True(m.enabled AndAlso m.mode_tcp)
            Assert.Equal(1502, m.tcp_port)
            Assert.Equal(2, m.accessLevel)
            Assert.Equal(30, m.linkTimeout)
            Assert.False(f.buttonConfirmModbus.Visible)
            Ui.WaitUntil(Function() f.ModbusNumericCustomLabelData.Text = "1502" AndAlso f.ModbusAccessLvlLabelData.Text = "2")

            ' RTU on the RS-485 bus: the VCCs give way to MODBUS.
            Ui.Click(f.buttonEditModbus)
            ' Index 1 is RTU; the same custom field now holds the RTU address.
            f.ModbusMode.SelectedIndex = 1
            f.ModbusNumericCustom.Value = 17
            ' A refresh from the device meanwhile leaves the edit as it is.
            s.Neo.foSetSerialPortConfig(True, NEO240EN.SERIAL_MODES.MODE_485, NEO240EN.SERIAL_BAUD_RATES.BR_38400, NEO240EN.SERIAL_PARITY.EVEN, NEO240EN.SERIAL_STOP_BITS.TWO, False)
            Ui.WaitUntil(Function() CInt(f.cbBaudRatesVA.SelectedItem) = 38400)
            Assert.Equal("RTU Address", f.ModbusLabelCustom.Text)
            Ui.Click(f.buttonConfirmModbus)
            Assert.True(s.Neo.NeoConfig.modbusConfig.mode_rtu)
            Assert.Equal(17, s.Neo.NeoConfig.modbusConfig.rtu_addr)
            Ui.WaitUntil(Function() f.labelModbusMode.Visible AndAlso f.ModbusNumericCustomLabelData.Text = "17")

            ' Discard: nothing sent, the device's values come back.
            Ui.Click(f.buttonEditModbus)
            ' Discard sends nothing and puts the device's RTU settings back into the controls.
            f.ModbusMode.SelectedIndex = 0
            Ui.Click(f.buttonDiscardModbus)
            Assert.True(s.Neo.NeoConfig.modbusConfig.mode_rtu)
            Assert.Equal(1, f.ModbusMode.SelectedIndex)
            Assert.Equal(17D, f.ModbusNumericCustom.Value)

            Ui.Click(f.buttonEditModbus)
            ' Confirming index 0 switches MODBUS off in the device.
            f.ModbusMode.SelectedIndex = 0
            Ui.Click(f.buttonConfirmModbus)
            Assert.False(s.Neo.NeoConfig.modbusConfig.enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ModbusRtuNeedsFirmware303Build3()
        ' Firmware 303 build 2, one build before RTU is allowed.
        Using s As New AppSession(61105, ip:=Ip, deviceOptions:={"--etxfw", "303", "--etxbuild", "2"})
            Dim f As formSerialPorts = OpenSerialPorts(s)
            Ui.Click(f.buttonEditModbus)
            Dim asked As Func(Of Boolean) = SystemTests.Answer("OK")
            ' Choosing RTU shows a dialog and puts the selection back to 0. The item is then
            ' relabelled as not available.
            f.ModbusMode.SelectedIndex = 1
            Assert.True(asked(), "no dialog")
            Assert.Equal(0, f.ModbusMode.SelectedIndex)
            Assert.Equal("MODBUS-RTU (not-available)", f.ModbusMode.Items(1))
        End Using
    End Sub

    <Fact>
    Public Sub NonMasterNeoPlusListsFrom4800AndAccessLevel3HasNoSelfTest()
        ' A device that is not a master, opened with the level 3 password.
        Using s As New AppSession(61106, ip:=Ip, password:="level3", deviceOptions:={"--master", "0"})
            Dim f As formSerialPorts = OpenSerialPorts(s)
            ' Waits until a baud rate is selected and it is 19200.
            Ui.WaitUntil(Function() f.cbBaudRatesPA.SelectedItem IsNot Nothing AndAlso CInt(f.cbBaudRatesPA.SelectedItem) = 19200)
            ' The list starts at 4800.
            Assert.Equal(4800, f.cbBaudRatesPA.Items(0))
            f.cbBaudRatesPA.SelectedItem = 9600
            Assert.Equal(NEO240EN.SERIAL_BAUD_RATES.BR_9600, s.Neo.NeoConfig.serialPorts.PA.baud_rate)
            ' At level 3 the self test group is disabled.
            Assert.False(f.GroupBoxSelfTest.Enabled)
            ' Only a master's MODBUS is edited.
            Ui.Click(f.buttonEditModbus)
            Assert.False(f.buttonConfirmModbus.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub BackAndEscapeAskWhileModbusIsEdited()
        Using s As New AppSession(61107, ip:=Ip)
            ' Built directly, so Back is offered; the first pump lets the form settle before it is
            ' used.
            Dim f As New formSerialPorts(s.Neo, Point.Empty)
            f.Show()
            Ui.Pump(300)
            Assert.True(f.btnBack.Visible)
            Ui.Click(f.buttonEditModbus)
            ' While MODBUS is being edited, Back asks first; Cancel keeps the form open.
            Dim asked As Func(Of Boolean) = SystemTests.Answer("Cancel")
            Ui.Click(f.btnBack)
            Assert.True(asked(), "no dialog")
            Assert.False(f.IsDisposed)
            asked = SystemTests.Answer("OK")
            ' OnKeyDown is protected, so it is called by reflection to send Escape, which asks the
            ' same question. With OK, the form closes.
            GetType(Form).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {New KeyEventArgs(Keys.Escape)})
            Assert.True(asked(), "no dialog")
            Assert.True(f.IsDisposed)

            ' A fresh form with no edit open closes on Back without asking; no answer is set up.
            Dim g As New formSerialPorts(s.Neo, Point.Empty)
            g.Show()
            Ui.Click(g.btnBack)
            Assert.True(g.IsDisposed)
        End Using
    End Sub
End Class

''' <summary>The supervision screen (MainForm's btnSupervision): lines, amplifiers, impedance, fire panel, power, 24 h mode.</summary>
Public Class SupervisionTests

    ''' <summary>
    ''' The same device address as the other screen tests.
    ''' </summary>
    Private Const Ip As String = "127.0.0.10"

    ''' <summary>Presses btnSupervision and waits for the first refresh from the device.</summary>
    Friend Shared Function OpenSupervision(ByVal s As AppSession) As formSupervisionConfig
        ' Opens the screen through the main window's button.
        Dim f As formSupervisionConfig = s.Open(Of formSupervisionConfig)(s.Main.btnSupervision)
        ' Waits until the tone volume shows the device's value and a status output mode is
        ' selected, both filled by the first refresh.
        Ui.WaitUntil(Function() f.numToneVolume.Value = s.Neo.NeoConfig.lineSupervisor.toneVolume_dB AndAlso f.cbStatusOutMode.SelectedIndex >= 0)
        Return f
    End Function

    <Fact>
    Public Sub TestToneAndEndOfLine()
        Using s As New AppSession(61201, ip:=Ip)
            Dim f As formSupervisionConfig = OpenSupervision(s)
            ' Each value is sent on change; the device keeps the volume as a signed byte, the
            ' frequency as a float and the period as an unsigned short.
            f.numToneVolume.Value = -12
            f.numToneFreq.Value = 18000
            f.numTestPeriod.Value = 120
            f.numFakeActThreshold.Value = 33
            Dim ls As NEO240EN.sLINE_SUPERVISOR_CONFIG = s.Neo.NeoConfig.lineSupervisor
            Assert.Equal(CSByte(-12), ls.toneVolume_dB)
            Assert.Equal(18000.0F, ls.toneFreq_Hz)
            Assert.Equal(120US, ls.testPeriod_seg)
            Assert.Equal(33, ls.fakeActThreshold)

            Assert.Equal("Disabled", f.labelStatusEOL_A2.Text)
            ' Output 2 is index 1; its A side is enabled and its B side stays off.
            Ui.Click(f.checkOut2A)
            Assert.True(s.Neo.NeoConfig.lineSupervisor.eol(1).enableA)
            Assert.False(s.Neo.NeoConfig.lineSupervisor.eol(1).enableB)
            ' The status reads "OK" after a refresh.
            Ui.WaitUntil(Function() f.labelStatusEOL_A2.Text = "OK")
            Assert.Equal("Disabled", f.labelStatusEOL_B2.Text)
            Assert.True(f.checkOut2A.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub AmplifiersThresholdsAndForcedFailure()
        Using s As New AppSession(61202, ip:=Ip)
            Dim f As formSupervisionConfig = OpenSupervision(s)
            ' Output 3 is index 2.
            Ui.Click(f.checkAmpChOut3)
            Assert.True(s.Neo.NeoConfig.ampSupervisionConfig.chEnable(2))
            f.numGainTestTolerance.Value = 5
            f.numMinSignal.Value = -45
            f.numMinAccuracy.Value = 70
            f.numLoThreshold.Value = 60
            f.numHiThreshold.Value = 75
            f.numErrorThreshold.Value = 95
            Dim a As NEO240EN.sAMP_SUPERVISION_CONFIG = s.Neo.NeoConfig.ampSupervisionConfig
            Assert.Equal(5, a.gainTestTolerance)
            Assert.Equal(CSByte(-45), a.minSignalLevel)
            Assert.Equal(70, a.minAccuracyLevel)
            Assert.Equal({60, 75, 95}, {CInt(a.tLoThreshold), a.tHiThreshold, a.tErrorThreshold})

            ' Forcing a failure on channel 4 (index 3) also raises the system fault flag;
            ' releasing it clears both.
            Ui.Click(f.btnForceFailure4)
            Assert.True(s.Neo.NeoConfig.ampSupervisionConfig.forcedFailure(3))
            Assert.True(s.Neo.NeoConfig.systemStatus.FLT_Active)
            Ui.Click(f.btnForceFailureDis4)
            Assert.False(s.Neo.NeoConfig.ampSupervisionConfig.forcedFailure(3))
            Assert.False(s.Neo.NeoConfig.systemStatus.FLT_Active)

            ' After the refresh the screen still shows what was set.
            Ui.Pump(400)
            Assert.True(f.checkAmpChOut3.Checked)
            Assert.Equal(-45D, f.numMinSignal.Value)
        End Using
    End Sub

    <Fact>
    Public Sub LineImpedanceModesNominalsProtectionAndCalibration()
        Using s As New AppSession(61203, ip:=Ip)
            Dim f As formSupervisionConfig = OpenSupervision(s)
            ' Reads the config again on every call, so each check sees the latest values.
            Dim a As Func(Of NEO240EN.sAMP_SUPERVISION_CONFIG) = Function() s.Neo.NeoConfig.ampSupervisionConfig
            ' Calibrating a line whose measure is off fails.
            Ui.Click(f.btnCalibrateLine1)
            Ui.WaitUntil(Function() f.labelCalibrationState1.Text = "Failed")

            ' Modes: index 1 measure only, 2 measure with A/B, 3 measure with class A, and 0 off,
            ' which also clears class A.
            f.ComboBoxSupMode1.SelectedIndex = 1
            Assert.True(a().lineZmeasEnable(0) AndAlso Not a().lineAbModeEnable(0) AndAlso Not a().lineClassAModeEnable(0))
            f.ComboBoxSupMode2.SelectedIndex = 2
            Assert.True(a().lineZmeasEnable(1) AndAlso a().lineAbModeEnable(1))
            f.ComboBoxSupMode3.SelectedIndex = 3
            Assert.True(a().lineZmeasEnable(2) AndAlso a().lineClassAModeEnable(2))
            f.ComboBoxSupMode3.SelectedIndex = 0
            Assert.False(a().lineZmeasEnable(2) OrElse a().lineClassAModeEnable(2))
            Ui.Click(f.btnCalibrateLine1)
            Ui.WaitUntil(Function() f.labelCalibrationState1.Text = "Calibrated")

            f.numNomImp1.Value = 100
            f.numNomImpA2.Value = 200
            f.numNomImpB2.Value = 300
            Assert.Equal(100US, a().zNominal(0))
            Assert.Equal(200US, a().zNominalA(1))
            Assert.Equal(300US, a().zNominalB(1))
            Ui.Click(f.checkProtectEnable5)
            Assert.True(a().lineProtectEnable(4))

            ' The decimal values of the numeric boxes reach the device as floats.
            f.numVMin.Value = 2.5D
            f.numIMax.Value = 7.25D
            Assert.Equal(2.5F, a().vLoThreshold)
            Assert.Equal(7.25F, a().iHiThreshold)
            f.numZHWMin.Value = 4
            f.numZUpperTolerance.Value = 35
            Assert.Equal(4US, a().zHWMin)
            Assert.Equal(35, a().zUpperTolerance)

            ' The refresh shows the modes the device holds.
            Ui.Pump(400)
            ' After the refresh the combo boxes show the modes the device holds: 1, 2 and 0.
            Assert.Equal({1, 2, 0}, {f.ComboBoxSupMode1.SelectedIndex, f.ComboBoxSupMode2.SelectedIndex, f.ComboBoxSupMode3.SelectedIndex})
            Assert.Equal(200D, f.numNomImpA2.Value)
        End Using
    End Sub

    <Fact>
    Public Sub FirePanelInputsAndOptions()
        Using s As New AppSession(61204, ip:=Ip)
            Dim f As formSupervisionConfig = OpenSupervision(s)
            Dim eci As Func(Of NEO240EN.sECI_CONFIG) = Function() s.Neo.NeoConfig.eci
            ' Zones are zero-based in the device: Z2 is index 1, Z3 is 2, Z4 is 3. Zone 1 is not
            ' enabled.
            Ui.Click(f.chkCIE_EnabledGen)
            Ui.Click(f.chkCIE_EnableZ2)
            Ui.Click(f.chkCIE_FLTGen)
            Ui.Click(f.chkCIE_FLTZ3)
            Ui.Click(f.chkCIE_NcModeGen)
            Ui.Click(f.chkCIE_NcModeZ4)
            Assert.True(eci().generalEnable AndAlso eci().zonalEnable(1) AndAlso Not eci().zonalEnable(0))
            Assert.True(eci().generalFltEnable AndAlso eci().zonalFltEnable(2))
            Assert.True(eci().generalNCMode AndAlso eci().zonalNCMode(3))

            ' The index is sent as the status output mode, with the same number.
            f.cbStatusOutMode.SelectedIndex = 2
            Ui.Click(f.chkStatusOutNormClosed)
            Assert.Equal(2, eci().statusOutFLTDISMode)
            Assert.True(eci().statusOutNormallyClosed)
            Ui.Click(f.chkEciAutoReset)
            Ui.Click(f.chkAvoidVaMsgCut)
            Ui.Click(f.chkRecOutActiveHigh)
            Assert.True(eci().enableAutoReset AndAlso eci().avoidVaMsgCutMode AndAlso s.Neo.NeoConfig.recOutActiveHigh)

            ' Enable all (level 4 on): the general input and the eight zones.
            f.tabSupervision.SelectedTab = f.tabSupervision2
            Assert.True(f.btnEnableAllCIEs.Visible)
            ' Enable all switches on every zone.
            Ui.Click(f.btnEnableAllCIEs)
            Assert.True(eci().zonalEnable.All(Function(z) z))
            ' Options set earlier are kept through the enable-all change and the refresh.
            Ui.WaitUntil(Function() f.chkCIE_EnableZ8.Checked)
            Assert.True(f.chkAvoidVaMsgCut.Checked)
            Assert.Equal(2, f.cbStatusOutMode.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub PowerSupervisionAndAcCsv()
        Using s As New AppSession(61205, ip:=Ip)
            Dim f As formSupervisionConfig = OpenSupervision(s)
            Assert.Equal("Disabled", f.labelEPS_Main_Error.Text)
            ' Main supervision and the internal monitor are switched on; battery supervision stays
            ' off.
            Ui.Click(f.checkPowerMain)
            Ui.Click(f.chkInternalPowerMonitor)
            Assert.True(s.Neo.NeoConfig.powerConfig.main_supervision AndAlso s.Neo.NeoConfig.powerConfig.internalAcDcIMonitor)
            Assert.False(s.Neo.NeoConfig.powerConfig.batt_supervision)
            ' The status labels read "Ok" after a refresh.
            Ui.WaitUntil(Function() f.labelEPS_Main_Error.Text = "Ok" AndAlso f.labelEPS_PwrInputs.Text = "Ok")
            Assert.Equal("Disabled", f.labelEPS_Batt_Error.Text)

            ' AC debug (level 5 on): the CSV is written on the device's card and read from it.
            f.tabSupervision.SelectedTab = f.tabSupervision2
            Assert.True(f.groupPowerDebug.Visible)
            ' Any older copy is deleted, so the wait below can only be met by a new file.
            Dim local As String = IO.Path.Combine(s.Neo.NEOLDAWorkingPath, "ac.csv")
            If IO.File.Exists(local) Then IO.File.Delete(local)
            Ui.Click(f.btnACStart)
            ' The read is a file transfer: the main window reports it in a dialog.
            Ui.AnswerNextDialog("OK", caption:="Info")
            Ui.Click(f.btnGetCSVFile)
            Ui.WaitUntil(Function() IO.File.Exists(local))
            Dim rows() As String = IO.File.ReadAllLines(local)
            ' A header and one data row, separated by semicolons; the row holds a True field.
            Assert.Equal(2, rows.Length)
            Assert.StartsWith("time;main_supervision", rows(0))
            Assert.Contains(";True;", rows(1))
        End Using
    End Sub

    <Fact>
    Public Sub DailyModeAndLaunchNow()
        Using s As New AppSession(61206, ip:=Ip)
            Dim f As formSupervisionConfig = OpenSupervision(s)
            Assert.True(f.group24hMode.Enabled)
            ' Launch now stays disabled until the 24 h mode is enabled in the device.
            Assert.False(f.btnLaunch24hModeNow.Enabled)
            Ui.Click(f.check24hModeEnabled)
            f.num24hModeHour.Value = 3
            f.num24hModeMinute.Value = 45
            Dim m As NEO240EN.s24H_MODE_CONFIG = s.Neo.NeoConfig.ampSupervisionConfig.config24hMode
            Assert.True(m.lineEnabled)
            Assert.Equal(3, m.hour)
            Assert.Equal(45, m.minute)
            ' The button is enabled by a refresh, not by the click itself.
            Ui.WaitUntil(Function() f.btnLaunch24hModeNow.Enabled)
            Assert.Equal("Last Execution: <not available>", f.labelLastMeasure.Text)
            Ui.Click(f.btnLaunch24hModeNow)
            ' The label reads "Last Execution: " followed by the device's last measure time.
            Ui.WaitUntil(Function() f.labelLastMeasure.Text = "Last Execution: " & s.Neo.NeoConfig.ampSupervisionConfig.config24hMode.lastMeasure.ToString())
            Assert.Equal(Date.Today, s.Neo.NeoConfig.ampSupervisionConfig.config24hMode.lastMeasure.Date)

            ' End of line is not part of the 24 h mode: the first EOL switched on says so.
            Dim asked As Func(Of Boolean) = SystemTests.Answer("OK")
            Ui.Click(f.checkOut1B)
            Assert.True(asked(), "no dialog")
            Assert.True(s.Neo.NeoConfig.lineSupervisor.eol(0).enableB)
        End Using
    End Sub

    <Fact>
    Public Sub OlderFirmwareAndLowerLevelsOfferLess()
        ' The level 3 password with firmware 127.
        Using s As New AppSession(61207, ip:=Ip, password:="level3", deviceOptions:={"--etxfw", "127"})
            Dim f As formSupervisionConfig = OpenSupervision(s)
            ' Before firmware 128 a line's measure is only off or on.
            Assert.Equal({"disabled", "ENABLE"}, f.ComboBoxSupMode1.Items.Cast(Of String)().ToArray())
            ' The A/B impedance and the protection controls are disabled.
            Assert.False(f.numNomImpA1.Enabled OrElse f.checkProtectEnable1.Enabled)
            f.ComboBoxSupMode1.SelectedIndex = 1
            Assert.True(s.Neo.NeoConfig.ampSupervisionConfig.lineZmeasEnable(0))
            Assert.False(f.group24hMode.Enabled)
            Assert.False(f.chkAvoidVaMsgCut.Enabled)
            ' Second tab; what is hidden here is hidden because of the level, not because the tab
            ' is not selected.
            f.tabSupervision.SelectedTab = f.tabSupervision2
            Assert.True(f.GroupBox10.Visible)
            Assert.False(f.btnEnableAllCIEs.Visible)
            Assert.False(f.groupPowerDebug.Visible)
            Assert.Equal("n/a", f.labelEPS_PwrInputs.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FourChannelModelShowsFourLines()
        ' A four-channel model.
        Using s As New AppSession(61208, ip:=Ip, deviceOptions:={"--model-code", CInt(NEO240EN.NEO_DEVICE_MODELS.NEOX_4CH_PLUS).ToString()})
            Dim f As formSupervisionConfig = OpenSupervision(s)
            Assert.True(f.checkOut4A.Visible)
            ' Every control of a fifth channel, in each group, is hidden.
            Assert.False(f.checkOut5A.Visible OrElse f.ComboBoxSupMode5.Visible OrElse f.btnForceFailure5.Visible OrElse f.labelCIECh5.Visible OrElse f.chkCIE_EnableZ5.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub BackAndEscapeCloseTheScreenOutsideTheMainWindow()
        Using s As New AppSession(61209, ip:=Ip)
            ' Built directly, so each tab has its own Back button.
            Dim f As New formSupervisionConfig(s.Neo, Point.Empty)
            f.Show()
            Assert.True(f.btnBack1.Visible)
            f.tabSupervision.SelectedTab = f.tabSupervision2
            Assert.True(f.btnBack2.Visible)
            ' Back on the second tab closes the form like the first one.
            Ui.Click(f.btnBack2)
            Assert.True(f.IsDisposed)
            Dim g As New formSupervisionConfig(s.Neo, Point.Empty)
            g.Show()
            ' OnKeyDown is protected, so it is called by reflection; Escape closes a standalone
            ' form.
            GetType(Form).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(g, {New KeyEventArgs(Keys.Escape)})
            Assert.True(g.IsDisposed)
            ' Embedded in the main window, Escape leaves it open.
            Dim h As formSupervisionConfig = s.Open(Of formSupervisionConfig)(s.Main.btnSupervision)
            GetType(Form).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(h, {New KeyEventArgs(Keys.Escape)})
            Assert.False(h.IsDisposed)
        End Using
    End Sub
End Class

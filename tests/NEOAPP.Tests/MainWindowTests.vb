Imports System.IO
Imports System.Reflection
Imports NEOAPP
Imports MELDAREL.Device

''' <summary>The main window's jobs from the program's start: log in, access levels, link, discovery, checks, pop-outs, restarts, messages and the panels written for it.</summary>
Public Class MainWindowTests

    Private Const IP As String = "127.0.0.5"

    ''' <summary>MainForm's configuration file (work\config.txt beside the program).</summary>
    Private Shared ReadOnly ConfigFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "work", "config.txt")

    ''' <summary>A private field of the main window.</summary>
    Private Shared Function Field(ByVal m As MainForm, ByVal name As String) As Object
        ' Reads the field through reflection because MainForm keeps it private. GetField returns
        ' Nothing for a name it does not find, so a wrong name ends in a NullReferenceException
        ' here rather than in a failed assertion.
        Return GetType(MainForm).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(m)
    End Function

    ''' <summary>Runs the action on the next shown form of type T (a dialog the program opens), as the user would answer it.</summary>
    Private Shared Sub OnNext(Of T As Form)(ByVal action As Action(Of T), Optional ByVal ms As Integer = 15000)
        ' A Windows Forms timer ticks on the UI thread, and it keeps ticking while a modal dialog
        ' runs its own message loop. That is how the action reaches a dialog that the caller's
        ' next click opens and waits on. Callers must arm it before that click.
        Dim tm As New Timer With {.Interval = 100}
        ' If no visible T shows up within ms, the timer stops and the action never runs, so a
        ' handler whose form never appears does not stay armed.
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        AddHandler tm.Tick, Sub()
                                ' Only a visible form counts, so a hidden instance of T still in
                                ' OpenForms is passed over. The first visible one is taken.
                                Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                ' The timer is stopped and disposed before the action runs. The
                                ' action may itself click buttons that open further modal loops,
                                ' and later ticks could otherwise run it a second time.
                                If f IsNot Nothing OrElse Date.Now > until Then
                                    tm.Stop()
                                    tm.Dispose()
                                    If f IsNot Nothing Then action(f)
                                End If
                            End Sub
        tm.Start()
    End Sub

    ''' <summary>
    ''' PerformClick runs the menu handler at once. The short pump afterwards lets messages and UI
    ''' timers started by the handler run before the test checks anything.
    ''' </summary>
    Private Shared Sub ClickMenu(ByVal item As ToolStripMenuItem)
        item.PerformClick()
        Ui.Pump(100)
    End Sub

    ''' <summary>Runs the action once the condition holds (checked on the message loop, also inside dialogs).</summary>
    Private Shared Sub WhenTrue(ByVal condition As Func(Of Boolean), ByVal action As Action, Optional ByVal ms As Integer = 15000)
        ' The same timer pattern as OnNext, but it polls any condition. Because it ticks inside
        ' modal loops too, it can react to a label on an open dialog while the test's own code is
        ' blocked on that dialog.
        Dim tm As New Timer With {.Interval = 100}
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        AddHandler tm.Tick, Sub()
                                ' On success the timer stops before the action, so the action runs
                                ' once. On timeout it just stops: no action and no failure. A
                                ' caller must check the outcome itself, as the UDP password test
                                ' does with its refused flag.
                                If condition() Then
                                    tm.Stop()
                                    tm.Dispose()
                                    action()
                                ElseIf Date.Now > until Then
                                    tm.Stop()
                                    tm.Dispose()
                                End If
                            End Sub
        tm.Start()
    End Sub

    ''' <summary>A second driver linked to the same device, as another client would be: it sets the device up before the program links.</summary>
    Private Shared Function OtherClient(ByVal s As AppSession) As NEO240EN
        Dim d As New NEO240EN()
        ' The keyed result's "state" entry must be 1. The event test also requires 1 from
        ' foUdpFileWriteToETXSD for a transfer that goes through.
        Assert.Equal(1, CInt(d.foConnect(s.Device.Ip, s.Device.Port, False, "test")("state")))
        Return d
    End Function

    ''' <summary>The access level the device's client list gives this link.</summary>
    Private Shared Function ClientLevel(ByVal neo As NEO240EN) As Integer
        ' The status is requested first. The level is then read from the client list entry at
        ' localIndex, which is this link's own entry.
        neo.foGetRemoteAppStatus()
        With neo.NeoConfig.remoteAppInfo
            Return .udpClients(.localIndex).levelAccess
        End With
    End Function

    ''' <summary>
    ''' An absolute gap in seconds, so a clock ahead and a clock behind count alike. A device set
    ''' three hours back gives about 10800, far above the 3000 the mismatch test requires after No.
    ''' </summary>
    Private Shared Function DeviceTimeError(ByVal d As NEO240EN) As Double
        Dim t As Date
        d.foGetDeviceTime(t, 1000)
        Return Math.Abs((t - Date.Now).TotalSeconds)
    End Function

    ''' <summary>
    ''' Covers the access-level menu across two starts of the program: listing passwords, a refused
    ''' password, switching to a remembered level 4, then a restart that reuses the stored hash and
    ''' a Forget that clears it.
    ''' </summary>
    <Fact>
    Public Sub AccessLevelMenuChangesRemembersForgetsAndShowsPasswords()
        ' The outer Finally deletes the configuration file, so the remembered hash cannot reach
        ' later tests' starts.
        Try
            Dim listed As String = Nothing
            ' No password is given and there is no link. The passwords menu and the title check
            ' below both expect this default login to be level 6.
            Using s As New AppSession(60502, connect:=False, ip:=IP)
                Dim m As MainForm = s.Main
                ' Level 6 lists the level passwords (the menu shows its items from the window's next refresh).
                Ui.WaitUntil(Function() m.ShowPasswordsToolStripMenuItem1.Available)
                ' Armed before the menu click, which blocks while formLogin is shown. The timer
                ' copies the passwords box and presses OK from inside that modal loop.
                OnNext(Of formLogin)(Sub(f)
                                         listed = f.txtPasswords.Text
                                         f.btnOK.PerformClick()
                                     End Sub)
                ClickMenu(m.ShowPasswordsToolStripMenuItem1)
                ' Checked only after ClickMenu returns, by which time the handler has filled
                ' listed and closed the dialog.
                Assert.Contains("L3: level3", listed)
                Assert.Contains("L6: level6", listed)

                ' A wrong password keeps the level; the box has the keyboard again for the next try.
                OnNext(Of formLogin)(Sub(f)
                                         f.txtPass.Text = "nope"
                                         ' The mouse's click on OK takes the focus there.
                                         f.btnOK.Focus()
                                         f.btnOK.PerformClick()
                                         ' The status text and a focus marker are joined in one
                                         ' string. If focus does not come back to the password
                                         ' box, the Equal below fails on the extra " (focus
                                         ' elsewhere)".
                                         listed = f.lblState.Text & If(f.ActiveControl Is f.txtPass, "", " (focus elsewhere)")
                                         ' Cancel leaves the dialog without a change, so the title
                                         ' must still show L6.
                                         f.btnCancel.PerformClick()
                                     End Sub)
                ClickMenu(m.ChangeAccessLevelToolStripMenuItem)
                Assert.Equal("Invalid password", listed)
                Assert.Contains("(Access level: L6)", m.Text)

                ' Level 4, remembered.
                OnNext(Of formLogin)(Sub(f)
                                         f.txtPass.Text = "level4"
                                         f.chkRemember.Checked = True
                                         f.btnOK.PerformClick()
                                     End Sub)
                ' Once formLogin accepts level 4, an Information message box follows. This second
                ' timer answers it, and its caption filter keeps it off any other modal form that
                ' has an OK button.
                Dim said As Func(Of String) = Ui.AnswerNextDialog("OK", caption:="Information")
                ClickMenu(m.ChangeAccessLevelToolStripMenuItem)
                ' Not Nothing means the Information box appeared and was answered before the menu
                ' click returned.
                Assert.NotNull(said())
                Assert.Contains("(Access level: L4)", m.Text)
                ' Level 4 shapes the window: client list shown, debug tools and the passwords menu
                ' hidden. With a password now remembered, Forget is on and Remember is off.
                Assert.Equal("User's access level changed to L4", m.lblGlobalInfo.Text)
                Assert.True(m.btnUdpClients.Visible)
                Assert.False(m.btnDebugTools.Visible)
                Assert.False(m.ShowPasswordsToolStripMenuItem1.Available)
                Assert.True(m.ForgetPasswordToolStripMenuItem1.Enabled)
                Assert.False(m.RememberPasswordToolStripMenuItem.Enabled)
                ' Remember writes a hash= line. That line is what lets the next start log in
                ' without asking.
                Assert.Contains(File.ReadAllLines(ConfigFile), Function(l) l.StartsWith("hash="))
            End Using

            ' The next start logs in with the remembered password, without asking.
            Dim main As MainForm = NEOAPP.My.MyProject.Forms.MainForm
            ' The default form instance is shown directly, not through AppSession, so no login is
            ' scripted. The L4 in the title can only come from the stored hash.
            main.Show()
            Ui.Pump(300)
            ' Finally closes and disposes this window, so a failed assertion does not leave it
            ' open for the next test.
            Try
                Assert.True(main.Visible)
                Assert.Contains("(Access level: L4)", main.Text)
                ' Forget is not yet enabled right after Show, so the test pumps until it is.
                Ui.WaitUntil(Function() main.ForgetPasswordToolStripMenuItem1.Enabled)
                ' Forget removes it from the configuration file.
                Dim warned As Func(Of String) = Ui.AnswerNextDialog("OK", caption:="Warning")
                ClickMenu(main.ForgetPasswordToolStripMenuItem1)
                Assert.NotNull(warned())
                ' The hash line is gone from the file, and the Remember and Forget menus swap
                ' back.
                Assert.DoesNotContain(File.ReadAllLines(ConfigFile), Function(l) l.StartsWith("hash="))
                Assert.True(main.RememberPasswordToolStripMenuItem.Enabled)
                Assert.False(main.ForgetPasswordToolStripMenuItem1.Enabled)
            Finally
                main.Close()
                main.Dispose()
            End Try
        Finally
            ' File.Delete does not throw when the file is missing, so this cleanup also works if
            ' the test failed early.
            File.Delete(ConfigFile)
        End Try
    End Sub

    ''' <summary>
    ''' Connect and disconnect by button and by Enter, a port with no device, and an address that is
    ''' not valid.
    ''' </summary>
    <Fact>
    Public Sub ConnectDisconnectEnterAndAnAddressWithoutDevice()
        Using s As New AppSession(60503, ip:=IP)
            Dim m As MainForm = s.Main
            Dim neo As NEO240EN = s.Neo
            Ui.WaitUntil(Function() m.labelConnected.Text = "Ready")
            Assert.True(neo.Connected)
            Assert.Equal("Disconnect", m.btnConnect.Text)
            Assert.Equal("NEO8060plus", m.labelModel.Text)
            Assert.Equal("AP: v03.06.06.01", m.labelAP.Text)
            Assert.True(neo.disableVAEventsRestrictions)
            ' Connecting stores the address and the window's current Width;Height in the
            ' configuration file.
            Assert.Contains("dev_ip=" & IP, File.ReadAllLines(ConfigFile))
            Assert.Contains("windowSize=" & m.Width & ";" & m.Height, File.ReadAllLines(ConfigFile))

            ' After the disconnect and a pump, the session's Neo is Nothing, so the program
            ' dropped its driver. The kept reference shows that link closed.
            Ui.Click(m.btnConnect)
            Ui.Pump(700)
            Assert.False(neo.Connected)
            Assert.Null(s.Neo)
            Assert.Equal("Connect", m.btnConnect.Text)
            Assert.Equal("Not connected", m.labelConnected.Text)
            Assert.False(m.btnSystem.Enabled)

            ' Enter in the address box connects as the button does.
            m.textIP.GetType().GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m.textIP, New Object() {New KeyPressEventArgs(ControlChars.Cr)})
            ' The link is made through the message loop, so the test waits for the System button
            ' rather than checking at once.
            Ui.WaitUntil(Function() m.btnSystem.Enabled)
            Assert.True(s.Neo.Connected)
            ' Disconnects again, so the failing attempt below starts from the disconnected state.
            Ui.Click(m.btnConnect)

            ' No device answers there: the program says so and stays disconnected.
            m.textIP.Text = IP & ":60999"
            Ui.Click(m.btnConnect)
            Assert.Equal("Error occurred when trying to connect to " & IP, m.lblGlobalInfo.Text)
            Assert.Equal("Connect", m.btnConnect.Text)
            ' MainForm's private Bound must be False after the failed attempt.
            Assert.False(CBool(Field(m, "Bound")))
            Ui.Pump(700)
            Assert.Equal("Not connected", m.labelConnected.Text)
            Assert.False(m.btnSystem.Enabled)

            ' Text that is not an address disables Connect.
            m.textIP.Text = "127.0.5"
            ' Three dotted parts are not a full IPv4 address. The button's Enabled follows the
            ' text as soon as it is set, with no pump.
            Assert.False(m.btnConnect.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub FindADeviceExitAndConnectLinksTheChosenDevice()
        Using s As New AppSession(60504, ip:=IP), other As New DeviceProcess(IP, 60505, "--serial", "5505", "--mac", "00:50:C2:00:05:05")
            Dim m As MainForm = s.Main
            OnNext(Of formMELDARELDiscover)(Sub(f)
                                                f.numUDPPort.Value = other.Port
                                                f.checkUnicastSend.Checked = True
                                                f.textIP.Text = other.Ip
                                                Ui.Click(f.btnDiscover)
                                                f.dgDevices.Rows(0).Selected = True
                                                Ui.Click(f.btnConnect)
                                            End Sub)
            ' The logo opens the discovery form, and the OnNext handler above drives it.
            Ui.Click(m.btnDiscLogo)
            Ui.WaitUntil(Function() m.btnSystem.Enabled)
            Assert.Equal(IP & ":60505", m.textIP.Text)
            Assert.Equal("5505", s.Neo.NeoConfig.deviceInfo.serial)
            Assert.Equal("Disconnect", m.btnConnect.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Firmware checks by level. At level 3 the firmware is refused. At level 5 the user is asked.
    ''' On an older firmware a one-off notice appears.
    ''' </summary>
    <Fact>
    Public Sub FirmwareCheckEnablesTheSideButtonsOnlyForACompatibleOrAcceptedFirmware()
        ' Level 3: a newer firmware than this program knows is refused.
        Using s As New AppSession(60506, password:="level3", connect:=False, ip:=IP, deviceOptions:={"--etxfw", "307"})
            ' At level 3 this firmware is refused outright: the status reads FW not compatible,
            ' the panel shows, and the side buttons stay off.
            s.Main.textIP.Text = IP & ":60506"
            Ui.Click(s.Main.btnConnect)
            Ui.WaitUntil(Function() s.Main.labelConnected.Text = "FW not compatible")
            Assert.True(s.Main.panelNotCompatible.Visible)
            Assert.False(s.Main.btnSystem.Enabled)
        End Using
        ' Level 5 is asked; Yes connects anyway.
        Using s As New AppSession(60507, password:="level5", connect:=False, ip:=IP, deviceOptions:={"--etxfw", "307"})
            ' Armed before Connect because the warning is modal. Yes accepts the firmware, so the
            ' not-compatible panel stays hidden.
            Dim said As Func(Of String) = Ui.AnswerNextDialog("Yes", caption:="Firmware Version Warning")
            s.Connect()
            Ui.WaitUntil(Function() said() IsNot Nothing)
            Assert.False(s.Main.panelNotCompatible.Visible)
        End Using
        ' Level 5 on an older firmware is told once that a newer one exists.
        Using s As New AppSession(60508, password:="level5", connect:=False, ip:=IP, deviceOptions:={"--etxfw", "305"})
            ' The same caption, but on the older firmware the box only informs, so it is answered
            ' with OK.
            Dim said As Func(Of String) = Ui.AnswerNextDialog("OK", caption:="Firmware Version Warning")
            s.Connect()
            Ui.WaitUntil(Function() said() IsNot Nothing)
            ' The text part comes from the dialog's private msgbox_text field. So the full match
            ' holds only for a message box form that has that field.
            Assert.Equal("Firmware Version Warning: A new firmware is available for this Neo device. Please update to the latest version.", said())
            Assert.False(s.Main.panelNotCompatible.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub DeviceDateTimeMismatchIsOfferedAndSetOnYes()
        Using s As New AppSession(60509, connect:=False, ip:=IP)
            ' The other client moves the device clock three hours back before the program links,
            ' so the program finds a mismatch on connect.
            Dim d As NEO240EN = OtherClient(s)
            d.foSetTime(Date.Now.AddHours(-3))
            ' No leaves the device clock as it was, so the gap below stays above 3000 s.
            Dim said As Func(Of String) = Ui.AnswerNextDialog("No", caption:="Date-time mismatch")
            s.Connect()
            Ui.WaitUntil(Function() said() IsNot Nothing)
            Assert.True(DeviceTimeError(d) > 3000)

            ' Disconnect and a fresh connect run the check again. This time Yes must bring the
            ' device within 5 s of the PC clock.
            Ui.Click(s.Main.btnConnect)
            said = Ui.AnswerNextDialog("Yes", caption:="Date-time mismatch")
            s.Connect()
            Ui.WaitUntil(Function() said() IsNot Nothing)
            Assert.True(DeviceTimeError(d) < 5)
            d.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub UdpPasswordIsAskedCheckedResentAfterARestartAndExitDisconnects()
        ' The UDP password: asked and refused, accepted, resent without a dialog after a device
        ' restart, forgotten on disconnect, and EXIT leaving the device.
        Using s As New AppSession(60510, connect:=False, ip:=IP)
            Dim m As MainForm = s.Main
            ' The other client sets a level-2 password of 9999 and turns on the UDP password, so
            ' the program's link must send it.
            Dim d As NEO240EN = OtherClient(s)
            d.foSetPassL2("9999", False)
            d.foSetPassUDPEnable(True)
            Dim refused As Boolean = False
            ' The handler first sends a wrong password. Two WhenTrue timers then run inside the
            ' dialog's modal loop. One marks the refusal from the status label. The other, only
            ' after that and once the box is enabled again, sends 9999.
            OnNext(Of formUdpPassAccess)(Sub(f)
                                             f.txtPass.Text = "1111"
                                             f.btnSend.PerformClick()
                                             WhenTrue(Function() f.lblPassState.Text = "Invalid Password!", Sub() refused = True)
                                             WhenTrue(Function() refused AndAlso f.txtPass.Enabled, Sub()
                                                                                                     f.txtPass.Text = "9999"
                                                                                                     f.btnSend.PerformClick()
                                                                                                 End Sub)
                                         End Sub)
            m.textIP.Text = IP & ":60510"
            Ui.Click(m.btnConnect)
            ' UdpAccessPassword, private in MainForm, keeps the accepted password. 20 s allows for
            ' the refusal and the retry.
            Ui.WaitUntil(Function() CUShort(Field(m, "UdpAccessPassword")) = 9999US, 20000)
            ' The dialog must have closed by itself once the password was accepted.
            Ui.WaitUntil(Function() Not Application.OpenForms.OfType(Of formUdpPassAccess)().Any())
            Assert.True(refused)
            Assert.True(m.btnSystem.Enabled)
            ' The device's own client list gives this link level 2, the level the password belongs
            ' to.
            Assert.Equal(2, ClientLevel(s.Neo))

            ' After a restart the device asks the new link again: the accepted password answers, no dialog.
            Dim asked As Boolean = False
            ' If the dialog shows, this records it and exits. 8 s bounds the wait, so the handler
            ' does not stay armed into the rest of the test.
            OnNext(Of formUdpPassAccess)(Sub(f)
                                             asked = True
                                             f.btnExit.PerformClick()
                                         End Sub, ms:=8000)
            Dim old As NEO240EN = s.Neo
            ClickMenu(m.NEOToolStripMenuItem)
            ' The restart gives the session a new driver. Requiring an instance other than old
            ' excludes the link from before the restart.
            Ui.WaitUntil(Function() s.Neo IsNot Nothing AndAlso s.Neo IsNot old AndAlso m.btnSystem.Enabled, 15000)
            ' Level 2 on the new link with asked still False means the kept password was resent
            ' and no dialog appeared.
            Ui.WaitUntil(Function() ClientLevel(s.Neo) = 2)
            Assert.False(asked)

            ' Disconnecting forgets it; on the next link EXIT leaves the device.
            Ui.Click(m.btnConnect)
            ' Disconnecting sets the field to 65535, the highest UShort, which the test treats as
            ' no password kept.
            Assert.Equal(65535US, CUShort(Field(m, "UdpAccessPassword")))
            ' With nothing kept, the next link shows the dialog. EXIT must end with no driver and
            ' the button back at Connect.
            OnNext(Of formUdpPassAccess)(Sub(f) f.btnExit.PerformClick())
            Ui.Click(m.btnConnect)
            Ui.WaitUntil(Function() m.btnConnect.Text = "Connect" AndAlso s.Neo Is Nothing, 10000)
            d.Dispose()
        End Using
    End Sub

    ''' <summary>
    ''' Restart orders and debug switches reach the device. The device and network board restarts
    ''' drop the link. The front panel restart keeps it.
    ''' </summary>
    <Fact>
    Public Sub RestartsReconnectAndTheDeviceOrdersReachTheDevice()
        Using s As New AppSession(60511, ip:=IP)
            Dim m As MainForm = s.Main
            ' Taken from the first driver. The later checks still read this same object after the
            ' reconnect.
            Dim cfg As NEO240EN.NEO_CONFIG = s.Neo.NeoConfig
            Dim old As NEO240EN = s.Neo
            ' Right after the click, with no pump: the restart time is within the last 5 s, the
            ' status reads Restarting, and the old link is already closed.
            ClickMenu(m.NEOToolStripMenuItem)
            Assert.True(cfg.lastNeoRestart > Date.Now.AddSeconds(-5))
            Assert.Equal("Restarting", m.labelConnected.Text)
            Assert.False(old.Connected)
            ' Then the program reports the reset and links again through a new driver. Ready marks
            ' the reconnect as finished.
            Ui.WaitUntil(Function() m.lblGlobalInfo.Text = "Device reset occured")
            Ui.WaitUntil(Function() s.Neo IsNot Nothing AndAlso s.Neo IsNot old AndAlso s.Neo.Connected, 10000)
            Ui.WaitUntil(Function() m.btnSystem.Enabled AndAlso m.labelConnected.Text = "Ready")

            ' The front panel restarts alone: the link stays.
            Dim neo As NEO240EN = s.Neo
            ClickMenu(m.FrontalToolStripMenuItem)
            Assert.True(cfg.lastFrontRestart > Date.Now.AddSeconds(-5))
            Assert.Equal("Reset Command Sent To Frontal", m.lblGlobalInfo.Text)
            Ui.Pump(600)
            ' After 600 ms the session still holds the very same driver, and it is connected.
            Assert.Same(neo, s.Neo)
            Assert.True(neo.Connected)

            ClickMenu(m.ScreenCalibrationToolStripMenuItem)
            Assert.True(cfg.screenCalibrationPending)

            ' EMG debug keeps every action allowed during EMG while enabled.
            ClickMenu(m.EnableToolStripMenuItem)
            ' Enable sets emgAllActionsUntil to a future time.
            Ui.WaitUntil(Function() cfg.emgAllActionsUntil > Date.Now)
            ClickMenu(m.DisableToolStripMenuItem)
            Ui.Pump(600)
            ' After Disable and a pump, the value must stay fixed over the next 1.1 s, which shows
            ' nothing keeps moving it forward.
            Dim last As Date = cfg.emgAllActionsUntil
            Ui.Pump(1100)
            Assert.Equal(last, cfg.emgAllActionsUntil)

            ' The network board's restart drops the link too and starts the reconnect.
            ClickMenu(m.ETXToolStripMenuItem)
            ' Like the device restart: the time is stamped, the status reads Restarting, and the
            ' link is already closed.
            Assert.True(cfg.lastEtxRestart > Date.Now.AddSeconds(-5))
            Assert.Equal("Restarting", m.labelConnected.Text)
            Assert.False(neo.Connected)
        End Using
    End Sub

    <Fact>
    Public Sub AnExtensionShowsItsMasterAndUnlinksFromIt()
        Using s As New AppSession(60512, connect:=False, ip:=IP, deviceOptions:={"--master", "0", "--extension", "1"})
            Dim m As MainForm = s.Main
            ' The extension was linked to its master (at 10.1.2.3) before the program links to it.
            Dim d As NEO240EN = OtherClient(s)
            ' A whole new slave config is written through the other client: linked, active, and
            ' the master address as four bytes.
            d.NeoConfig.flexnetSlaveConfig = New NEO240EN.sNEO240EN_FLEXNET_SLAVE_CONFIG With {.linkedToAMaster = True, .linkActive = True, .masterIP = {10, 1, 2, 3}}
            s.Connect()
            ' The extension tag replaces the status labels, and the four bytes are shown as a
            ' dotted address.
            Ui.WaitUntil(Function() m.labelExtensionUnlink.Visible)
            Assert.True(m.panelExtensionTag.Visible)
            Assert.False(m.panelStatusLabels.Visible)
            Assert.Equal("Linked to master 10.1.2.3", m.LabelExtensionInfo.Text)
            Assert.Equal("Connected", m.LabelExtensionConnection.Text)

            ' OnMouseUp is protected, so a left-button release inside the unlink label is invoked
            ' by reflection.
            m.labelExtensionUnlink.GetType().GetMethod("OnMouseUp", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m.labelExtensionUnlink, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)})
            ' Read from the other client straight after the release, before any pump, so the
            ' unlink reaches the device at once.
            Assert.False(d.NeoConfig.flexnetSlaveConfig.linkedToAMaster)
            Ui.WaitUntil(Function() Not m.labelExtensionUnlink.Visible)
            Assert.Equal(" (no master link)", m.LabelExtensionInfo.Text)
            d.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub LiveErrorsAreCountedAndTheirClickOpensTheLogsLiveTab()
        Using s As New AppSession(60513, ip:=IP)
            Dim m As MainForm = s.Main
            Assert.True(m.lblLocalErrors.Visible)
            ' Sets the fault flag on the program's own driver. The window must show the count
            ' within 8 s.
            s.Neo.NeoConfig.systemStatus.FLT_Active = True
            Ui.WaitUntil(Function() m.lblLocalErrors.Text = "Live Errors: 1", 8000)
            Assert.True(m.lblLocalErrors.Font.Bold)
            ' Clicking the count opens the logs viewer in the session panel on its second tab,
            ' index 1, and clears the bold.
            Ui.Click(m.lblLocalErrors)
            Ui.Pump(300)
            Dim logs As formLogsViewer2 = Assert.IsType(Of formLogsViewer2)(s.Panel)
            Assert.Equal(1, logs.TabControl1.SelectedIndex)
            Assert.False(m.lblLocalErrors.Font.Bold)
        End Using
    End Sub

    <Fact>
    Public Sub PanelsPopOutIntoAtMostThreeFramesAndTheSingleOnesComeBack()
        Using s As New AppSession(60514, ip:=IP)
            Dim m As MainForm = s.Main
            ' One preset is stored, so the presets panel has a row to recall once it is popped
            ' out.
            s.Neo.foSetPreset(1, "Morning", {9})
            ' The logs panel is opened before the loop and kept, so it can be found later in a
            ' frame and then back in the main window.
            Dim logs As Form = s.Open(Of Form)(m.btnLogs)
            ' Each of the three panels is opened and extracted. Extract must still be visible
            ' before each one.
            For Each b As Button In {m.btnLogs, m.btnFileTransfer, m.btnPresets}
                s.Open(Of Form)(b)
                Assert.True(m.btnExtract.Visible)
                Ui.Click(m.btnExtract)
                Ui.Pump(200)
            Next
            Dim frames As List(Of formAuxFrame) = Application.OpenForms.OfType(Of formAuxFrame)().ToList()
            Assert.Equal(3, frames.Count)
            ' The frame holding the logs panel takes the panel's title, and every frame shows the
            ' connection line.
            Assert.Contains(frames, Function(f) f.Controls.Contains(logs) AndAlso f.Text = logs.Text)
            Assert.All(frames, Sub(f) Assert.StartsWith("Connected to: NEO8060plus", f.lblConected.Text))

            ' A popped-out panel tells its own frame, not the main window.
            Dim presets As formPresets = Application.OpenForms.OfType(Of formPresets)().Single()
            ' Each panel sits in exactly one frame, so Single also checks that no panel was placed
            ' twice.
            Dim presetsFrame As formAuxFrame = frames.Single(Function(f) f.Controls.Contains(presets))
            presets.dgPresets.Rows(0).Selected = True
            Ui.Click(presets.btnRecall)
            ' The recall message goes to the frame's own label. The main window's label must not
            ' get it.
            Assert.Equal("Preset 1 recalled", presetsFrame.lblGlobalInfo.Text)
            Assert.NotEqual("Preset 1 recalled", m.lblGlobalInfo.Text)

            ' A fourth panel stays in the main window.
            s.Open(Of Form)(m.btnMeasurements)
            ' With three frames open, the fourth panel opens in the main window and Extract is
            ' hidden.
            Assert.False(m.btnExtract.Visible)

            ' The logs panel comes back from its frame, which closes.
            Ui.Click(m.btnLogs)
            ' Clicking Logs while its panel is in a frame moves it back into Panel2 and closes
            ' that frame. Two frames remain, and Extract comes back.
            Ui.Pump(300)
            Assert.Same(logs, s.Panel)
            Assert.Same(m.SplitContainerMain.Panel2, logs.Parent)
            Assert.Equal(2, Application.OpenForms.OfType(Of formAuxFrame)().Count())
            Assert.True(m.btnExtract.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' Picks the file in the next file dialog, as the user types its path. The dialog opens in the
    ''' file's folder: Mono's dialog stops on a message box when the folder it would open is gone.
    ''' </summary>
    ''' <summary>A folder of its own for the files the tests give the program (small, so file dialogs list it at once).</summary>
    Private Shared Function TestFiles() As String
        ' CreateDirectory does not fail when the folder exists, so each call returns the same full
        ' path.
        Return Directory.CreateDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "testfiles-main")).FullName
    End Function

    ''' <summary>
    ''' Sets the dialog to start in the file's own folder and arms an answer that types the full
    ''' path into the dialog's editable combo box and clicks Open. The caller then clicks the button
    ''' that opens the dialog.
    ''' </summary>
    Private Shared Sub PickFile(ByVal dialog As FileDialog, ByVal file As String)
        dialog.InitialDirectory = Path.GetDirectoryName(file)
        Ui.AnswerNextDialog("Open", fileName:=file)
    End Sub

    ''' <summary>A small WAV file (RIFF/WAVE header and a few samples) in the temp folder.</summary>
    Private Shared Function WaveFile(ByVal name As String) As String
        Dim file As String = Path.Combine(TestFiles(), name & ".wav")
        Dim data As New List(Of Byte)
        data.AddRange(Text.Encoding.ASCII.GetBytes("RIFF"))
        ' The RIFF size counts what follows this field: 36 header bytes plus 8 data bytes, 44 in
        ' all. BitConverter writes little-endian on the usual hosts, as WAV requires.
        data.AddRange(BitConverter.GetBytes(36 + 8))
        data.AddRange(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
        ' A format chunk of 16 bytes, the plain PCM layout.
        data.AddRange(BitConverter.GetBytes(16))
        ' Format 1 (PCM), then 1 channel, each as a little-endian 16-bit value.
        data.AddRange({1, 0, 1, 0})
        ' Sample rate: 8000 samples per second.
        data.AddRange(BitConverter.GetBytes(8000))
        ' Byte rate: 8000 samples × 2 bytes (one channel of 16 bits) = 16000.
        data.AddRange(BitConverter.GetBytes(16000))
        ' Block align of 2 bytes per frame, then 16 bits per sample.
        data.AddRange({2, 0, 16, 0})
        data.AddRange(Text.Encoding.ASCII.GetBytes("data"))
        ' A data chunk of 8 bytes. The zero-filled array below is four silent 16-bit samples.
        data.AddRange(BitConverter.GetBytes(8))
        data.AddRange(New Byte(7) {})
        IO.File.WriteAllBytes(file, data.ToArray())
        Return file
    End Function

    <Fact>
    Public Sub PresetsAreListedRecalledImportedUnderAChosenIdAndDeleted()
        ' The import must take the name Evening from the file name and store these four bytes
        ' unchanged.
        Dim file As String = Path.Combine(TestFiles(), "Evening.preset")
        IO.File.WriteAllBytes(file, {1, 2, 3, 4})
        Dim asked As Func(Of String) = Nothing
        Using s As New AppSession(60515, ip:=IP)
            Dim m As MainForm = s.Main
            Dim d As NEO240EN = OtherClient(s)
            ' Stored through the other client, so the panel must read the preset from the device.
            d.foSetPreset(1, "Morning", {9, 9})
            Dim p As formPresets = s.Open(Of formPresets)(m.btnPresets)
            Assert.Equal(1, p.dgPresets.Rows.Count)
            Assert.Equal("Morning", p.dgPresets.Rows(0).Cells(p.colName.Index).Value)

            p.dgPresets.Rows(0).Selected = True
            Ui.Click(p.btnRecall)
            ' The recall reaches the device at once. The grid's Active cell follows only after a
            ' refresh, so it is waited for.
            Assert.Equal(1, d.NeoConfig.activePreset)
            Assert.Equal("Preset 1 recalled", m.lblGlobalInfo.Text)
            Ui.WaitUntil(Function() CBool(p.dgPresets.Rows(0).Cells(p.colActive.Index).Value))

            ' Import: the file goes to the device under the ID chosen in the import dialog.
            PickFile(p.OpenFileDialog1, file)
            ' Two timers are armed before Import: PickFile answers the file dialog, and this
            ' handler then sets ID 2 in formImportPreset.
            OnNext(Of formImportPreset)(Sub(f)
                                            f.customID.Value = 2
                                            f.btnOK.PerformClick()
                                        End Sub)
            Ui.Click(p.btnImport)
            ' ID 2 is at index 1 and ID 1 at index 0: IDs start at 1, array indexes at 0.
            Assert.Equal("Evening", d.NeoConfig.presets(1).name)
            Assert.Equal({1, 2, 3, 4}, d.NeoConfig.presets(1).data)
            Assert.Equal("Preset 2 imported", m.lblGlobalInfo.Text)
            Ui.WaitUntil(Function() p.dgPresets.Rows.Count = 2)

            ' An ID in use asks first; Cancel keeps the stored preset.
            PickFile(p.OpenFileDialog1, file)
            OnNext(Of formImportPreset)(Sub(f)
                                            f.customID.Value = 1
                                            ' Armed inside the import dialog's handler, just
                                            ' before OK. Pressing OK leads to the confirmation
                                            ' box, which gets Cancel.
                                            asked = Ui.AnswerNextDialog("Cancel", caption:="Import Preset")
                                            f.btnOK.PerformClick()
                                        End Sub)
            Ui.Click(p.btnImport)
            Assert.NotNull(asked())
            Assert.Equal("Morning", d.NeoConfig.presets(0).name)

            ' Delete, confirmed.
            p.dgPresets.Rows(0).Selected = True
            ' No caption is given, so OK is clicked on the next modal form that has an OK button.
            Ui.AnswerNextDialog("OK")
            Ui.Click(p.btnDelete)
            Assert.False(d.NeoConfig.presets(0).used)
            ' Deleting the active preset leaves activePreset at 0.
            Assert.Equal(0, d.NeoConfig.activePreset)
            Ui.WaitUntil(Function() p.dgPresets.Rows.Count = 1)
            ' Only the imported preset 2 remains, as the first row.
            Assert.Equal("2", CStr(p.dgPresets.Rows(0).Cells(p.colId.Index).Value))
            d.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub AudioMessagesAreAddedAndDeletedOnTheDeviceAndWithoutItInTheLocalFolder()
        Dim wav As String = WaveFile("Welcome")
        ' A .wav name holding text, so the refusal must come from the content and not the
        ' extension.
        Dim notWav As String = Path.Combine(TestFiles(), "notes.wav")
        IO.File.WriteAllText(notWav, "not audio")
        Using s As New AppSession(60516, ip:=IP)
            Dim m As MainForm = s.Main
            Dim a As formAudioMessages = s.Open(Of formAudioMessages)(m.btnAudioMessages)
            PickFile(a.OpenFileDialog1, wav)
            Ui.Click(a.btnAdd)
            Dim records() As NEO240EN.sT_AUDIO_RECORD = s.Neo.NeoConfig.audioRecords
            Assert.Equal(1, records.Length)
            ' The first message gets id "01" and the file name without its extension.
            Assert.Equal("01", records(0).id)
            Assert.Equal("Welcome", records(0).name)
            ' The stored data is the whole file, header included, so the lengths match.
            Assert.Equal(New FileInfo(wav).Length, s.Neo.NeoConfig.audioRecordsData("01").Length)
            Ui.WaitUntil(Function() a.dgMessages.Rows.Count = 1)
            Assert.Equal("Welcome", a.dgMessages.Rows(0).Cells(a.colName.Index).Value)

            ' A file that is not WAV audio is refused.
            PickFile(a.OpenFileDialog1, notWav)
            Ui.Click(a.btnAdd)
            ' The refusal shows in the main window's label and adds no record.
            Assert.Equal("The file is not WAV audio", m.lblGlobalInfo.Text)
            Assert.Equal(1, s.Neo.NeoConfig.audioRecords.Length)

            a.dgMessages.Rows(0).Selected = True
            Ui.AnswerNextDialog("OK")
            Ui.Click(a.btnDelete)
            Assert.Empty(s.Neo.NeoConfig.audioRecords)
            Ui.WaitUntil(Function() a.dgMessages.Rows.Count = 0)
        End Using

        ' Without a link, messages are stored in work\messages beside the program.
        Dim folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "work", "messages")
        Try
            Using s As New AppSession(60517, connect:=False, ip:=IP)
                Dim m As MainForm = s.Main
                ' Audio messages stay enabled without a device, unlike the linked-only buttons.
                Assert.True(m.btnAudioMessages.Enabled)
                Dim a As formAudioMessages = s.Open(Of formAudioMessages)(m.btnAudioMessages)
                PickFile(a.OpenFileDialog1, wav)
                Ui.Click(a.btnAdd)
                ' Stored locally as the id, an underscore, then the name.
                Assert.True(IO.File.Exists(Path.Combine(folder, "01_Welcome.wav")))
                Ui.WaitUntil(Function() a.dgMessages.Rows.Count = 1)
                a.dgMessages.Rows(0).Selected = True
                Ui.AnswerNextDialog("OK")
                Ui.Click(a.btnDelete)
                Assert.Empty(Directory.GetFiles(folder))
                Ui.WaitUntil(Function() a.dgMessages.Rows.Count = 0)
            End Using
        Finally
            ' Deleted with its contents, so the next run starts with no stored messages.
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub MeasurementsAndVumetersShowWhatTheDeviceMeasures()
        Using s As New AppSession(60518, ip:=IP)
            Dim m As MainForm = s.Main
            ' Output 2's nominal impedance is 100. The expected values fit V = 100 × 10^(dB/20)
            ' and I = V / 100: -10 dB gives 31.6 V and 0.32 A, -20 dB gives 10.0 V and 0.10 A.
            SupervisionTests.OpenSupervision(s).numNomImp2.Value = 100
            ' Output 2's tone generator on at -10 dB, then -20 dB, then muted: OUT 2 follows, the other channels stay silent.
            Dim d As New formOutputConfig(s.Neo, 2, Point.Empty)
            d.Show()
            ' -100 shows once the dialog has loaded output 2's state. Waiting for it keeps the
            ' tone click from coming too early.
            Ui.WaitUntil(Function() d.labelToneLevel.Text = "-100")
            Ui.Click(d.rbToneOn)
            ' Measurements and Vumeters share the session panel, so each check opens both again.
            ' OUT 1 must read zero, and the other channels must read ---.
            Dim shows = Sub(voltage As String, current As String, level As String)
                            Dim f As formMeasurements = s.Open(Of formMeasurements)(m.btnMeasurements)
                            ' A grid row as four strings: name, voltage, current, impedance.
                            Dim row = Function(r As Integer) Enumerable.Range(0, 4).Select(Function(c) CStr(f.dgMeasurements.Rows(r).Cells(c).Value)).ToArray()
                            Ui.WaitUntil(Function() row(1).SequenceEqual({"OUT 2", voltage, current, "100.0"}))
                            Assert.Equal({"OUT 1", "0.0", "0.00", "0.0"}, row(0))
                            Dim v As formVumeters = s.Open(Of formVumeters)(m.btnVumeters)
                            ' GetControlFromPosition takes the column, then the row. Column 2
                            ' holds the level text, and row 1 of the outputs is OUT 2.
                            Assert.Equal(level, v.tlpOutputs.GetControlFromPosition(2, 1).Text)
                            Assert.All({v.tlpOutputs.GetControlFromPosition(2, 0), v.tlpOutputs.GetControlFromPosition(2, 7), v.tlpInputs.GetControlFromPosition(2, 1)}, Sub(l) Assert.Equal("---", l.Text))
                        End Sub
            DspTests.Drag(d.scrollToneLevel, -10)
            shows("31.6", "0.32", "-10 dB")
            ' The same table's column 1 is a progress bar, which reads 50 at -10 dB.
            Assert.Equal(50, CType(CType(s.Panel, formVumeters).tlpOutputs.GetControlFromPosition(1, 1), ProgressBar).Value)
            DspTests.Drag(d.scrollToneLevel, -20)
            shows("10.0", "0.10", "-20 dB")
            Ui.Click(d.btnMuteON)
            shows("0.0", "0.00", "---")
            d.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DeviceEventsAreShownInMessageBoxes()
        Dim file As String = Path.Combine(TestFiles(), "event.txt")
        IO.File.WriteAllText(file, "event")
        Using s As New AppSession(60519, ip:=IP)
            ' The call returns its result at once. The device's Info event comes afterwards as a
            ' message box, which the timer answers and whose caption and text must match.
            Dim info As Func(Of String) = Ui.AnswerNextDialog("OK", caption:="Info")
            Assert.Equal(1, CInt(s.Neo.foUdpFileWriteToETXSD(file)("state")))
            Ui.WaitUntil(Function() info() = "Info: File transfer success")
            Dim [error] As Func(Of String) = Ui.AnswerNextDialog("OK", caption:="Error")
            ' A missing file gives an Error event box instead.
            s.Neo.foUdpFileWriteToETXSD(Path.Combine(TestFiles(), "missing-file.txt"))
            Ui.WaitUntil(Function() [error]() = "Error: File transfer denied: read error")

            ' An event that comes while another's dialog is open is shown once that dialog is closed.
            info = Nothing
            ' Once the Info box from the good transfer is open, a failing transfer is started from
            ' inside its modal loop, and only then is the Info answer armed.
            WhenTrue(Function() Application.OpenForms.OfType(Of Form)().Any(Function(x) x.Modal AndAlso x.Text = "Info"),
                     Sub()
                         s.Neo.foUdpFileWriteToETXSD(Path.Combine(TestFiles(), "missing-file.txt"))
                         info = Ui.AnswerNextDialog("OK", caption:="Info")
                     End Sub)
            ' Armed early; its caption filter leaves the Info box to the other timer. The Error
            ' box must still appear once Info is closed.
            [error] = Ui.AnswerNextDialog("OK", caption:="Error")
            s.Neo.foUdpFileWriteToETXSD(file)
            ' info stays Nothing until WhenTrue's action has run, so this waits both for that
            ' action and for the Info box to be answered.
            Ui.WaitUntil(Function() info IsNot Nothing AndAlso info() IsNot Nothing)
            Ui.WaitUntil(Function() [error]() = "Error: File transfer denied: read error")
        End Using
    End Sub

    <Fact>
    Public Sub LoginBelowLevel3ClosesTheProgramAndTheLevelShapesTheWindow()
        Using s As New AppSession(60500, password:="wrong", connect:=False, ip:=IP)
            ' A password below level 3 closes the program: the window ends up disposed or hidden.
            Ui.WaitUntil(Function() s.Main.IsDisposed OrElse Not s.Main.Visible)
        End Using
        Using s As New AppSession(60501, password:="level3", ip:=IP)
            Assert.Contains("(Access level: L3)", s.Main.Text)
            ' Level 3 hides the debug, AES monitor, UDP clients and EMG debug entries, yet still
            ' links the device.
            Assert.False(s.Main.btnDebugTools.Visible)
            Assert.False(s.Main.btnAesMonitor.Visible)
            Assert.False(s.Main.btnUdpClients.Visible)
            Assert.False(s.Main.EnableEMGDebugConfigToolStripMenuItem.Available)
            Assert.True(s.Main.btnSystem.Enabled)
        End Using
    End Sub

End Class

Imports System.IO
Imports System.Reflection
Imports NEOAPP

''' <summary>
''' The AES67 screens: the AES monitor (MainForm's btnAesMonitor: a view per device over Slink, UDP
''' 14570 of the device stand-in) and the AES module (btnAesModule) with its embedded local monitor.
''' </summary>
Public Class AesTests

    Private Const IP As String = "127.0.0.12"

    ''' <summary>Raises a key on a control as the keyboard would (OnKeyDown / OnKeyUp are protected).</summary>
    Private Shared Sub Key(ByVal ctrl As Control, ByVal k As Keys, Optional ByVal up As Boolean = False)
        ' GetMethod with NonPublic also finds the protected OnKeyDown/OnKeyUp inherited from
        ' Control, so this works for any control or form; the handlers run at once on the calling
        ' thread, and the KeyEventArgs carries only the key, with no modifiers.
        ctrl.GetType().GetMethod(If(up, "OnKeyUp", "OnKeyDown"), BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctrl, New Object() {New KeyEventArgs(k)})
    End Sub

    ''' <summary>Runs the action on the next modal window of this type once it is shown (arm it before the click that opens it).</summary>
    Private Shared Sub WhenModal(Of T As Form)(ByVal action As Action(Of T))
        ' A Windows Forms timer ticks on the UI thread, and ShowDialog keeps pumping messages, so
        ' the tick still runs while the click that opened the dialog is blocked; that is why it
        ' must be armed first. It keeps polling every 100 ms until a visible modal T appears, then
        ' stops and runs the action once.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ' Modal excludes the main form and other non-modal windows,
                                   ' which matters when T is Form itself.
                                   Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso x.Modal)
                                   If f Is Nothing Then Return
                                   timer.Stop()
                                   action(f)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Does what brings up a message box, and returns the box's text once it has been answered with this button.</summary>
    Private Shared Function MessageAfter(ByVal action As Action, Optional ByVal answer As String = "OK") As String
        Dim message As String = Nothing
        WhenModal(Of Form)(Sub(m)
                               ' With T = Form, the first modal window shown is taken as the box.
                               ' Its text is read as the first non-empty private String field of
                               ' its runtime type, and it is stored before the button is clicked,
                               ' so the wait below can only end once the box has been read.
                               message = m.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic) _
                                   .Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(m))).First(Function(t) Not String.IsNullOrEmpty(t))
                               ' The & mnemonic marker is stripped, so "&Cancel" matches the
                               ' answer "Cancel"; First throws if the box has no such button.
                               Ui.AllControls(m).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = answer).PerformClick()
                           End Sub)
        action()
        ' If the action shows the box itself, it returns only after the box is dismissed and this
        ' wait ends at once; if the box comes later, the wait keeps pumping until the handler
        ' runs.
        Ui.WaitUntil(Function() message IsNot Nothing)
        Return message
    End Function

    ''' <summary>Types an address in the AES monitor's box and presses Enter; returns the last view.</summary>
    Private Shared Function AddView(ByVal f As formAesMonitor, ByVal address As String) As myAesView
        f.textBoxIp.Text = address
        ' The text is set directly, so the key code does not matter; only the key-up makes the
        ' monitor check the address and enable btnIp, as the test at 257 shows. Enter then adds
        ' the view.
        Key(f.textBoxIp, Keys.D2, up:=True)
        Key(f.textBoxIp, Keys.Enter)
        Ui.Pump(100)
        ' The last view in the panel is the one just added; it is Nothing if none was added, and
        ' after a refused address it is the earlier view.
        Return f.SplitContainer1.Panel2.Controls.OfType(Of myAesView)().LastOrDefault()
    End Function

    ''' <summary>The AES monitor with a view of this test's device, polling every second.</summary>
    Private Shared Function OpenView(ByVal s As AppSession) As myAesView
        Dim v As myAesView = AddView(s.Open(Of formAesMonitor)(s.Main.btnAesMonitor), IP)
        ' The default period is 5 s (asserted in MonitorPollsAtThePeriodChosen); 1 s makes
        ' counters and statuses change within the test's waits.
        v.numRequestPeriod.Value = 1
        Return v
    End Function

#Region "AES monitor"

    <Fact>
    Public Sub MonitorAddsAViewThatShowsTheDevicesPtpStatsAndRemovesIt()
        ' Each test passes its own number here, 60120 to 60134, so no two sessions share one.
        Using s As New AppSession(60120, ip:=IP)
            Dim f As formAesMonitor = s.Open(Of formAesMonitor)(s.Main.btnAesMonitor)
            Dim v As myAesView = AddView(f, IP)
            Assert.Equal("IP: " & IP, v.GroupBox1.Text)
            ' The label must show the clock identity as two upper-case hex digits per byte with no
            ' separator, e.g. {&H0A, &HFF} gives "0AFF".
            Dim identity As String = String.Concat(s.Neo.NeoConfig.aesPtpInfo.clockIdentity.Select(Function(b) b.ToString("X2")))
            Ui.WaitUntil(Function() v.lblIdentity.Text = identity)
            Assert.Equal("254", v.lblPriority1.Text)
            Assert.Equal("140", v.lblPriority2.Text)
            Assert.Equal("False", v.lblSlaveOnly.Text)

            Ui.Click(v.btnClose)
            Assert.Empty(f.SplitContainer1.Panel2.Controls.OfType(Of myAesView)())
            ' Closing the view also closes its link, so sendCommand returns False.
            Assert.False(v.slinkConnection.sendCommand(New Byte() {1}))
        End Using
    End Sub

    <Fact>
    Public Sub MonitorRefusesABadOrRepeatedAddressAndStopsItsViewsWhenLeft()
        Using s As New AppSession(60127, ip:=IP)
            Dim f As formAesMonitor = s.Open(Of formAesMonitor)(s.Main.btnAesMonitor)
            ' Three octets only: the key-up disables btnIp and paints the text OrangeRed.
            f.textBoxIp.Text = "127.0.0"
            Key(f.textBoxIp, Keys.D0, up:=True)
            Assert.False(f.btnIp.Enabled)
            Assert.Equal(Color.OrangeRed, f.textBoxIp.ForeColor)
            ' Four octets followed by a fifth group are no address.
            f.textBoxIp.Text = IP & ".5"
            Key(f.textBoxIp, Keys.D5, up:=True)
            Assert.False(f.btnIp.Enabled)
            Dim v As myAesView = AddView(f, IP)
            ' A repeated address raises a message box instead of a second view, which
            ' Assert.Single confirms.
            Assert.Equal("Device with IP " & IP & " is already being monitored.", MessageAfter(Sub() AddView(f, IP)))
            Assert.Single(f.SplitContainer1.Panel2.Controls.OfType(Of myAesView)())
            ' An address the socket can't connect to gives a view without a link, and the program goes on.
            Dim unlinked As myAesView = AddView(f, "127.255.255.255")
            ' This gives the failed connection attempt time before the link is checked.
            Ui.Pump(300)
            Assert.False(unlinked.slinkConnection.sendCommand(New Byte() {1}))

            ' Another panel replaces the monitor: its views' links close (their threads would keep the program alive).
            s.Open(Of formAesModule)(s.Main.btnAesModule)
            Assert.False(v.slinkConnection.sendCommand(New Byte() {1}))
        End Using
    End Sub

    <Fact>
    Public Sub MonitorShowsRxChannelsAndTxSlotsChosenByTheirBoxes()
        Using s As New AppSession(60121, ip:=IP)
            Dim v As myAesView = OpenView(s)
            Dim panel As Control = v.SplitContainer3.Panel2
            Ui.Click(v.cb1)
            Ui.Click(v.cb3)
            ' Channel 1 unticked: the redraw that follows shows channel 3 alone.
            Ui.Click(v.cb1)
            Ui.Pump(300)
            Dim ch As chView = panel.Controls.OfType(Of chView)().Single()
            Assert.Equal(3, ch.id)
            ' The count is parsed as a number and must be above zero, so the channel's counter is
            ' really being filled by polls.
            Ui.WaitUntil(Function() CLng(ch.lblAesCount.Text) > 0 AndAlso ch.lblAesLink.Text = "LINKED")
            ' However many channels are shown, there is one header label.
            Assert.Single(panel.Controls.OfType(Of chViewLabel)())

            Ui.Click(v.lbChAll)
            ' lbChAll ticks all eight boxes and lbChNone clears them, and the shown views follow
            ' the boxes both ways.
            Assert.Equal(8, panel.Controls.OfType(Of chView)().Count())
            Assert.True(v.cb8.Checked)
            Ui.Click(v.lbChNone)
            Assert.Empty(panel.Controls.OfType(Of chView)())
            Assert.False(v.cb3.Checked)

            Ui.Click(v.cbTx1)
            Ui.Click(v.cbTx2)
            Dim tx As aesTxChView() = panel.Controls.OfType(Of aesTxChView)().ToArray()
            ' Tx views appear in slot order, and the device reports slot 1 enabled and slot 2
            ' disabled.
            Assert.Equal({1, 2}, tx.Select(Function(t) CInt(t.id)))
            Ui.WaitUntil(Function() tx(0).lblTxEnable.Text = "ENABLED" AndAlso tx(1).lblTxEnable.Text = "DISABLED")
            Assert.Single(panel.Controls.OfType(Of aesTxChViewLabel)())
            Ui.Click(v.cbTx1)
            Ui.Pump(300)
            ' Unticking slot 1 leaves only slot 2's view.
            Assert.Equal(2, panel.Controls.OfType(Of aesTxChView)().Single().id)
        End Using
    End Sub

    <Fact>
    Public Sub MonitorKeepsAViewOfAnAddressWhereNothingAnswers()
        Using s As New AppSession(60128, ip:=IP)
            Dim f As formAesMonitor = s.Open(Of formAesMonitor)(s.Main.btnAesMonitor)
            Dim v As myAesView = AddView(f, "127.0.0.14")
            ' The link is tried again after 5 s; the view stays, with no link.
            Ui.Pump(7000)
            Assert.Same(v, f.SplitContainer1.Panel2.Controls.OfType(Of myAesView)().Single())
            ' "-" is the status a view shows while it has no link.
            Assert.Equal("-", v.lblStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MonitorDrawsTwoViewsAndAThirdAfterOneIsRemoved()
        Using s As New AppSession(60129, ip:=IP)
            Dim f As formAesMonitor = s.Open(Of formAesMonitor)(s.Main.btnAesMonitor)
            Dim panel As Control = f.SplitContainer1.Panel2
            ' A redraw that keeps raising itself is stopped here, so the test fails instead of hanging.
            Dim added As Integer = 0
            ' An exception thrown in this handler escapes from the Controls.Add that raised it, so
            ' an endless redraw ends the test.
            AddHandler panel.ControlAdded, Sub()
                                               added += 1
                                               If added > 50 Then Throw New Exception("the views are redrawn without end")
                                           End Sub
            Dim views As New List(Of myAesView)
            For Each address As String In {IP, "127.0.0.14", "127.0.0.15"}
                f.textBoxIp.Text = address
                Key(f.textBoxIp, Keys.D5, up:=True)
                ' Here the address is added with btnIp rather than Enter, and the second view is
                ' closed right after it is added, so the third is added while a gap is left
                ' between the first and the place where the second stood.
                Ui.Click(f.btnIp)
                Ui.Pump(300)
                views.Add(panel.Controls.OfType(Of myAesView)().Last())
                If views.Count = 2 Then Ui.Click(views(1).btnClose)
            Next
            ' Assert.Equal compares the sequences in order, so the first and third views must be
            ' the only ones and in that order.
            Assert.Equal({views(0), views(2)}, panel.Controls.OfType(Of myAesView)())
            ' Placed by the sizes they keep: the third view below the first, not over it.
            Assert.True(views(2).Top > views(0).Bottom, views(0).Bounds.ToString() & " " & views(2).Bounds.ToString())
            ' Three additions are expected; a few re-adds by the layout are tolerated, but ten or
            ' more would mean the views are redrawn on each change.
            Assert.True(added < 10, added & " views added")
            Dim count As String = views(0).lblPushCount.Text
            ' The period is left at its 5 s default, so 7 s allows one poll; the first view must
            ' still be polling after the second was removed.
            Ui.WaitUntil(Function() views(0).lblPushCount.Text <> count, 7000)
        End Using
    End Sub

    <Fact>
    Public Sub MonitorPollsAtThePeriodChosen()
        Using s As New AppSession(60122, ip:=IP)
            Dim v As myAesView = AddView(s.Open(Of formAesMonitor)(s.Main.btnAesMonitor), IP)
            Ui.WaitUntil(Function() v.lblIdentity.Text <> "")
            Assert.Equal(5D, v.numRequestPeriod.Value)
            v.numRequestPeriod.Value = 1
            ' Changing the numeric box sets the link's stats period straight away, with no further
            ' click.
            Assert.Equal(1, CInt(v.slinkConnection.getStatsTimerPeriod()))
            ' Every second now: a channel's count moves twice in 2.5 s.
            Ui.Click(v.cb1)
            Dim ch As chView = v.SplitContainer3.Panel2.Controls.OfType(Of chView)().Single()
            For i As Integer = 1 To 2
                ' The count is captured anew in each pass, so each pass needs a fresh change
                ' within 1.25 s; two passes in a row show the period is about a second.
                Dim count As String = ch.lblAesCount.Text
                Ui.WaitUntil(Function() ch.lblAesCount.Text <> count, 1250)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub MonitorResetsTheDevicesStatsAndRestartsIt()
        Using s As New AppSession(60123, ip:=IP)
            Dim v As myAesView = OpenView(s)
            Ui.Click(v.cb1)
            Dim ch As chView = v.SplitContainer3.Panel2.Controls.OfType(Of chView)().Single()
            Ui.WaitUntil(Function() v.lblStatus.Text = "Master", 6000)
            ' Waiting until the count passes 3000 makes a drop below 1000 after the reset
            ' distinguishable from a counter that simply kept growing.
            Ui.WaitUntil(Function() CLng(ch.lblAesCount.Text) > 3000)
            Ui.Click(v.btnReset)
            ' WaitFor checks that the device received this exact command text.
            Assert.True(s.Device.WaitFor("SLINK RESET_STATS"))
            Ui.WaitUntil(Function() CLng(ch.lblAesCount.Text) < 1000)

            Ui.Click(v.btnRestart)
            Assert.True(s.Device.WaitFor("SLINK RESTART_DEVICE"))
            ' The first poll after the restart may find the clock in either state, so both are
            ' accepted.
            Ui.WaitUntil(Function() v.lblStatus.Text = "Initializing" OrElse v.lblStatus.Text = "Listening", 3000)
        End Using
    End Sub

    <Fact>
    Public Sub MonitorShowsTheDevicesPushFailTracesAndResetsThem()
        Using s As New AppSession(60124, ip:=IP)
            Dim v As myAesView = OpenView(s)
            Ui.WaitUntil(Function() v.lblStatus.Text = "Master", 6000)
            Dim text As String = Nothing
            ' Armed before the click, because btnDebug shows the traces in a modal debugView and
            ' blocks until it closes.
            WhenModal(Of debugView)(Sub(d)
                                         text = d.TextBox1.Text
                                         d.Close()
                                     End Sub)
            v.numDebug.Value = 1
            Ui.Click(v.btnDebug)
            Ui.WaitUntil(Function() text IsNot Nothing)
            ' numDebug 1 asks for the traces and numDebug 2 resets them.
            Assert.True(s.Device.WaitFor("SLINK DEBUG 1"))
            ' The 50 slots of the ring, each once; those of the seconds before the clock locked hold their time.
            Dim rows() As String = text.Split({Environment.NewLine}, StringSplitOptions.None).Where(Function(l) l.Split(";"c).Length >= 7 AndAlso Not l.StartsWith("SendTime")).ToArray()
            Assert.Equal(50, rows.Length)
            ' A row whose first field is not 0 holds a time; between 2 and 10 such rows are
            ' accepted.
            Assert.InRange(rows.Count(Function(r) Not r.StartsWith("0;")), 2, 10)
            Assert.Contains("Second Adjust:", text)

            v.numDebug.Value = 2
            Assert.Equal("Trazas reseteadas.", MessageAfter(Sub() Ui.Click(v.btnDebug)))
            v.numDebug.Value = 1
            ' After the reset the ring is empty, so asking again gives the "no traces" message
            ' instead of a window.
            Assert.Equal("No hay trazas.", MessageAfter(Sub() Ui.Click(v.btnDebug)))
        End Using
    End Sub

    <Fact>
    Public Sub MonitorLogsEveryStatsReplyToTheCsvFileChosen()
        Dim file As String = Path.Combine(Path.GetTempPath(), "aesLog12.csv")
        ' Deleted first so that the wait below cannot be met by a file from an earlier run.
        If IO.File.Exists(file) Then IO.File.Delete(file)
        Using s As New AppSession(60125, ip:=IP)
            Dim v As myAesView = OpenView(s)
            ' The save dialog is answered with this path before the click that opens it.
            Ui.AnswerNextDialog("Save", file)
            Ui.Click(v.btnLog)
            ' Three lines: the header and two stats replies.
            Ui.WaitUntil(Function() IO.File.Exists(file) AndAlso IO.File.ReadAllLines(file).Length >= 3)
            Dim lines() As String = IO.File.ReadAllLines(file)
            Assert.StartsWith("RxCounter_1;Lost_1;", lines(0))
            ' The header and a data row must both have 101 separators, so each reply fills every
            ' column.
            Assert.Equal(101, lines(0).Split(";"c).Length - 1)
            Assert.Equal(101, lines(2).Split(";"c).Length - 1)
            ' The first column is channel 1's receive counter, which grows from one reply to the
            ' next.
            Assert.True(CLng(lines(2).Split(";"c)(0)) > CLng(lines(1).Split(";"c)(0)))
        End Using
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub MonitorSendsThePtpConfigurationAndShowsItBack()
        Using s As New AppSession(60126, ip:=IP)
            Dim v As myAesView = OpenView(s)
            Ui.WaitUntil(Function() v.lblDomain.Text = "0")
            WhenModal(Of ptpConfigure)(Sub(p)
                                            ' The dialog opens with the device's current priority
                                            ' 1, 254.
                                            Assert.Equal(254D, p.numPriority1.Value)
                                            p.numDomain.Value = 7
                                            p.numPriority1.Value = 100
                                            p.numLogAnnounceInterval.Value = -2
                                            Ui.Click(p.btnApply)
                                            ' Apply sends the settings and Cancel then only closes
                                            ' the dialog.
                                            Ui.Click(p.btnCancel)
                                        End Sub)
            Ui.Click(v.btnPtpConfig)
            ' Priority 2 is sent unchanged as 140 after the slash, and slaveOnly as 0 because it
            ' was not ticked.
            Assert.True(s.Device.WaitFor("SLINK SET_PTP_CONFIG domain 7 slaveOnly 0 priority 100/140 logAnnounce -2"))
            ' The labels change only when a later poll reports the new values back from the
            ' device.
            Ui.WaitUntil(Function() v.lblDomain.Text = "7" AndAlso v.lblPriority1.Text = "100")
        End Using
    End Sub

#End Region

#Region "AES module"

    <Fact>
    Public Sub ModuleShowsItsConfigurationAndEmbedsTheLocalMonitor()
        Using s As New AppSession(60130, ip:=IP)
            Dim f As formAesModule = s.Open(Of formAesModule)(s.Main.btnAesModule)
            Assert.Equal("192.168.0.8", f.txtStaticIp.Text)
            Assert.Equal("224.0.1.129", f.txtPtpMulticast.Text)
            Assert.Equal("140", f.txtPtpPrio2.Text)
            ' The MAC is shown as two hex digits per byte joined by dashes, e.g. {&H00, &H1A}
            ' gives "00-1A".
            Assert.Equal(String.Join("-", s.Neo.NeoConfig.deviceInfo.mipaudInfo.mac.Select(Function(b) b.ToString("X2"))), f.txtMac.Text)
            Dim m As formAesLocalMonitor = f.SplitContainer1.Panel2.Controls.OfType(Of formAesLocalMonitor)().Single()
            Assert.True(f.SplitContainer1.Panel2.Visible)
            Assert.False(m.btnBack.Visible)
            ' Eight rx slot rows are shown.
            Assert.Equal(8, m.dgRxSlots.Rows.Count)
            ' Embedded, Escape closes neither.
            Key(f, Keys.Escape)
            Key(m, Keys.Escape)
            Assert.False(f.IsDisposed OrElse m.IsDisposed)
            Ui.WaitUntil(Function() CStr(m.dgPtp.Rows(0).Cells(m.ColPtpStatus.Index).Value) = "MASTER", 6000)
            Ui.Click(f.btnMonitor)
            Assert.False(f.SplitContainer1.Panel2.Visible)
            ' Hiding the monitor side disposes the embedded monitor as well.
            Assert.True(m.IsDisposed)

            ' Back closes the panel; its side button opens it again.
            Ui.Click(f.btnBack)
            Assert.True(f.IsDisposed)
            ' The side button must give a new formAesModule and not the disposed one.
            Dim again As Form = s.Open(Of Form)(s.Main.btnAesModule)
            Assert.IsType(Of formAesModule)(again)
            Assert.False(again.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub ModuleConfirmsAnEditedConfigurationToTheDevice()
        Using s As New AppSession(60131, ip:=IP)
            Dim f As formAesModule = s.Open(Of formAesModule)(s.Main.btnAesModule)
            Ui.Click(f.btnEditMode)
            ' Edit mode does three things at once: it enables Confirm, makes the fields writable
            ' and shows the edit label.
            Assert.True(f.btnConfirmChanges.Enabled AndAlso Not f.txtStaticIp.ReadOnly AndAlso f.labelEditMode.Visible)
            f.txtStaticIp.Text = "10.0.0.20"
            f.txtSubmask.Text = "255.0.0.0"
            f.txtGateway.Text = "10.0.0.1"
            f.txtPtpDomain.Text = "5"
            f.txtPtpPrio1.Text = "100"
            Ui.Click(f.cbPtpSlaveOnly)
            Ui.Click(f.btnConfirmChanges)
            Assert.False(f.btnConfirmChanges.Enabled OrElse f.labelEditMode.Visible)

            Dim cfg As MELDAREL.Device.NEO240EN.stAES_MODULE_GENERAL_CONFIG = s.Neo.NeoConfig.aesModuleConfig
            Assert.Equal(CUInt(Net.IPAddress.Parse("10.0.0.20").Address), cfg.net.staticIp)
            Assert.Equal(CUInt(Net.IPAddress.Parse("255.0.0.0").Address), cfg.net.submask)
            Assert.Equal(5, cfg.ptp.domainNumber)
            Assert.Equal(100, cfg.ptp.priority1)
            Assert.True(cfg.ptp.slaveOnly)
            ' The live info shows what the device took; a slave-only clock finds no master.
            Ui.WaitUntil(Function() f.txtEffIp.Text = "10.0.0.20" AndAlso f.txtPtpDomain.Text = "5" AndAlso f.cbPtpSlaveOnly.Checked)
            Dim m As formAesLocalMonitor = f.SplitContainer1.Panel2.Controls.OfType(Of formAesLocalMonitor)().Single()
            ' With slave only ticked the clock cannot become master, so the local monitor must
            ' show the PTP link error and a LISTENING status.
            Ui.WaitUntil(Function() m.txtErrors.Text.Contains("ERROR_LINK_PTP") AndAlso CStr(m.dgPtp.Rows(0).Cells(m.ColPtpStatus.Index).Value) = "LISTENING", 3000)

            ' Discard puts back the texts last loaded, not those first shown.
            Ui.Click(f.btnEditMode)
            f.txtPtpDomain.Text = "9"
            f.txtStaticIp.Text = "10.9.9.9"
            Ui.Click(f.btnDiscardChanges)
            Assert.Equal("5", f.txtPtpDomain.Text)
            Assert.Equal("10.0.0.20", f.txtStaticIp.Text)
            Assert.True(f.txtStaticIp.ReadOnly)
            Assert.Equal(5, s.Neo.NeoConfig.aesModuleConfig.ptp.domainNumber)
        End Using
    End Sub

    <Fact>
    Public Sub ModuleLoadsTheDefaultNetworkAndTheExtensionsPtpDefaults()
        ' The device is started with "--master 0", which changes the PTP defaults loaded below.
        Using s As New AppSession(60132, ip:=IP, deviceOptions:={"--master", "0"})
            Dim f As formAesModule = s.Open(Of formAesModule)(s.Main.btnAesModule)
            Ui.Click(f.btnEditMode)
            f.txtStaticIp.Text = "10.1.1.1"
            f.txtGateway.Text = "10.1.1.254"
            Ui.Click(f.cbDhcp)
            Ui.Click(f.cbBroadcastFilter)
            Assert.True(f.cbDhcp.Checked)
            Ui.Click(f.btnLoadDefaultNet)
            Assert.Equal({"192.168.0.8", "255.255.255.0", "192.168.0.1"}, {f.txtStaticIp.Text, f.txtSubmask.Text, f.txtGateway.Text})
            ' Loading the default network turns DHCP off and the broadcast filter back on,
            ' whatever the boxes held.
            Assert.False(f.cbDhcp.Checked)
            Assert.True(f.cbBroadcastFilter.Checked)

            f.txtPtpMulticast.Text = "239.1.1.1"
            f.txtPtpPrio1.Text = "1"
            f.txtPtpPrio2.Text = "2"
            Ui.Click(f.btnLoadDefaultPtp)
            ' Not the master: the extension's priorities.
            Assert.Equal({"224.0.1.129", "0", "254", "130"}, {f.txtPtpMulticast.Text, f.txtPtpDomain.Text, f.txtPtpPrio1.Text, f.txtPtpPrio2.Text})
            f.txtPtpDomain.Text = "3"
            Ui.Click(f.btnConfirmChanges)
            Assert.Equal(3, s.Neo.NeoConfig.aesModuleConfig.ptp.domainNumber)
            Assert.Equal(130, s.Neo.NeoConfig.aesModuleConfig.ptp.priority2)
            ' Confirm sends the default gateway loaded before, together with the domain typed
            ' afterwards.
            Assert.Equal(CUInt(Net.IPAddress.Parse("192.168.0.1").Address), s.Neo.NeoConfig.aesModuleConfig.net.gateway)
        End Using
    End Sub

    <Fact>
    Public Sub ModuleRefusesBadInputAndAsksBeforeAnEditIsLeft()
        Using s As New AppSession(60133, ip:=IP)
            Dim f As formAesModule = s.Open(Of formAesModule)(s.Main.btnAesModule)
            Dim before As MELDAREL.Device.NEO240EN.stAES_MODULE_GENERAL_CONFIG = s.Neo.NeoConfig.aesModuleConfig
            Ui.Click(f.btnEditMode)
            f.txtStaticIp.Text = "300.1.1.1"
            ' The colour follows each text change: an octet above 255 turns it red, and a valid
            ' address turns it black again.
            Assert.Equal(Color.Red, f.txtStaticIp.ForeColor)
            f.txtStaticIp.Text = "10.1.1.1"
            Assert.Equal(Color.Black, f.txtStaticIp.ForeColor)
            f.txtPtpMulticast.Text = "192.168.1.1"
            Assert.Equal("There is an error in the input data:" & vbCrLf & "PTP IP Address must be multicast.", MessageAfter(Sub() Ui.Click(f.btnConfirmChanges)))
            ' The edit is discarded and nothing reaches the device.
            Assert.Equal("224.0.1.129", f.txtPtpMulticast.Text)
            Assert.Equal("192.168.0.8", f.txtStaticIp.Text)
            Assert.False(f.btnConfirmChanges.Enabled)

            Ui.Click(f.btnEditMode)
            f.txtPtpPrio1.Text = "300"
            ' Priority 1 of 300 is out of range; the message has no detail line.
            Assert.Equal("There is an error in the input data.", MessageAfter(Sub() Ui.Click(f.btnConfirmChanges)))
            Ui.Click(f.btnEditMode)
            f.txtGateway.Text = "0.0.0.0"
            Assert.Equal("There is an error in the input data:" & vbCrLf & "Network Configuration have an invalid parameter.", MessageAfter(Sub() Ui.Click(f.btnConfirmChanges)))
            ' The configuration is compared whole with the one read before the first edit, so none
            ' of the three refused edits reached the device.
            Assert.Equal(before, s.Neo.NeoConfig.aesModuleConfig)

            ' Leaving the panel while editing asks first: Cancel stays, OK discards and leaves.
            Ui.Click(f.btnEditMode)
            Assert.StartsWith("AES Module is being edited.", MessageAfter(Sub() s.Open(Of Form)(s.Main.btnAesMonitor), "Cancel"))
            ' Cancel keeps the module as the open panel; OK at the next line discards the edit and
            ' opens the monitor.
            Assert.Same(f, s.Panel)
            Assert.StartsWith("AES Module is being edited.", MessageAfter(Sub() s.Open(Of Form)(s.Main.btnAesMonitor)))
            Assert.IsType(Of formAesMonitor)(s.Panel)
        End Using
    End Sub

    <Fact>
    Public Sub LocalMonitorResetsTheModulesStatsAndTheModuleItself()
        Using s As New AppSession(60134, ip:=IP)
            Dim f As formAesModule = s.Open(Of formAesModule)(s.Main.btnAesModule)
            Dim m As formAesLocalMonitor = f.SplitContainer1.Panel2.Controls.OfType(Of formAesLocalMonitor)().Single()
            Dim status As Func(Of String) = Function() CStr(m.dgPtp.Rows(0).Cells(m.ColPtpStatus.Index).Value)
            Dim outOfTime As Func(Of Long) = Function() CLng(m.dgRxSlots.Rows(0).Cells(m.colOutOfTime.Index).Value)
            Ui.WaitUntil(Function() status() = "MASTER", 6000)
            ' Before the clock locked, the slots' packets came out of time.
            Assert.InRange(outOfTime(), 2000, 6000)
            Assert.Equal("True", CStr(m.dgRxSlots.Rows(0).Cells(m.colLink.Index).Value))
            Assert.Equal("", m.txtErrors.Text)

            Ui.Click(m.btnResetStats)
            ' The device's field is checked without a wait, so the reset has reached it by the
            ' time the click returns; the grid shows it only after a later poll.
            Assert.Equal(0UI, s.Neo.NeoConfig.aesRuntimeInfo.rxSlots(0).playerOutOfTime)
            Ui.WaitUntil(Function() outOfTime() = 0, 2000)

            ' The module restarts: its clock listens again and its counters start from zero.
            Ui.Click(m.btnHwReset)
            Ui.WaitUntil(Function() status() <> "MASTER" AndAlso m.txtErrors.Text.Contains("ERROR_LINK_PTP"), 2000)
            ' The counter starts again from zero, so it must stay under 1500 after the restart.
            Assert.InRange(outOfTime(), 0, 1500)
        End Using
    End Sub

#End Region
End Class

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
        ctrl.GetType().GetMethod(If(up, "OnKeyUp", "OnKeyDown"), BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctrl, New Object() {New KeyEventArgs(k)})
    End Sub

    ''' <summary>Runs the action on the next modal window of this type once it is shown (arm it before the click that opens it).</summary>
    Private Shared Sub WhenModal(Of T As Form)(ByVal action As Action(Of T))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso x.Modal)
                                   If f Is Nothing Then Return
                                   timer.Stop()
                                   action(f)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Does what brings up a message box, and returns the box's text once it has been answered with its first button.</summary>
    Private Shared Function MessageAfter(ByVal action As Action) As String
        Dim message As String = Nothing
        WhenModal(Of Form)(Sub(m)
                               message = m.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic) _
                                   .Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(m))).First(Function(t) Not String.IsNullOrEmpty(t))
                               Ui.AllControls(m).OfType(Of Button)().First().PerformClick()
                           End Sub)
        action()
        Ui.WaitUntil(Function() message IsNot Nothing)
        Return message
    End Function

    ''' <summary>Types an address in the AES monitor's box and presses Enter; returns the last view.</summary>
    Private Shared Function AddView(ByVal f As formAesMonitor, ByVal address As String) As myAesView
        f.textBoxIp.Text = address
        Key(f.textBoxIp, Keys.D2, up:=True)
        Key(f.textBoxIp, Keys.Enter)
        Ui.Pump(100)
        Return f.SplitContainer1.Panel2.Controls.OfType(Of myAesView)().LastOrDefault()
    End Function

    ''' <summary>The AES monitor with a view of this test's device, polling every second.</summary>
    Private Shared Function OpenView(ByVal s As AppSession) As myAesView
        Dim v As myAesView = AddView(s.Open(Of formAesMonitor)(s.Main.btnAesMonitor), IP)
        v.numRequestPeriod.Value = 1
        Return v
    End Function

#Region "AES monitor"

    <Fact>
    Public Sub MonitorAddsAViewThatShowsTheDevicesPtpStatsAndRemovesIt()
        Using s As New AppSession(60120, ip:=IP)
            Dim f As formAesMonitor = s.Open(Of formAesMonitor)(s.Main.btnAesMonitor)
            Dim v As myAesView = AddView(f, IP)
            Assert.Equal("IP: " & IP, v.GroupBox1.Text)
            Dim identity As String = String.Concat(s.Neo.NeoConfig.aesPtpInfo.clockIdentity.Select(Function(b) b.ToString("X2")))
            Ui.WaitUntil(Function() v.lblIdentity.Text = identity)
            Assert.Equal("254", v.lblPriority1.Text)
            Assert.Equal("140", v.lblPriority2.Text)
            Assert.Equal("False", v.lblSlaveOnly.Text)

            Ui.Click(v.btnClose)
            Assert.Empty(f.SplitContainer1.Panel2.Controls.OfType(Of myAesView)())
            Assert.False(v.slinkConnection.sendCommand(New Byte() {1}))
        End Using
    End Sub

    <Fact>
    Public Sub MonitorRefusesABadOrRepeatedAddressAndStopsItsViewsWhenLeft()
        Using s As New AppSession(60127, ip:=IP)
            Dim f As formAesMonitor = s.Open(Of formAesMonitor)(s.Main.btnAesMonitor)
            f.textBoxIp.Text = "127.0.0"
            Key(f.textBoxIp, Keys.D0, up:=True)
            Assert.False(f.btnIp.Enabled)
            Assert.Equal(Color.OrangeRed, f.textBoxIp.ForeColor)
            Dim v As myAesView = AddView(f, IP)
            Assert.Equal("Device with IP " & IP & " is already being monitored.", MessageAfter(Sub() AddView(f, IP)))
            Assert.Single(f.SplitContainer1.Panel2.Controls.OfType(Of myAesView)())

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
            Ui.Click(v.cb3)
            Dim ch As chView = panel.Controls.OfType(Of chView)().Single()
            Assert.Equal(3, ch.id)
            Ui.WaitUntil(Function() CLng(ch.lblAesCount.Text) > 0 AndAlso ch.lblAesLink.Text = "LINKED")
            Assert.Single(panel.Controls.OfType(Of chViewLabel)())

            Ui.Click(v.lbChAll)
            Assert.Equal(8, panel.Controls.OfType(Of chView)().Count())
            Assert.True(v.cb8.Checked)
            Ui.Click(v.lbChNone)
            Assert.Empty(panel.Controls.OfType(Of chView)())
            Assert.False(v.cb3.Checked)

            Ui.Click(v.cbTx1)
            Ui.Click(v.cbTx2)
            Dim tx As aesTxChView() = panel.Controls.OfType(Of aesTxChView)().ToArray()
            Assert.Equal({1, 2}, tx.Select(Function(t) CInt(t.id)))
            Ui.WaitUntil(Function() tx(0).lblTxEnable.Text = "ENABLED" AndAlso tx(1).lblTxEnable.Text = "DISABLED")
            Assert.Single(panel.Controls.OfType(Of aesTxChViewLabel)())
            Ui.Click(v.cbTx2)
            Assert.Equal(1, panel.Controls.OfType(Of aesTxChView)().Single().id)
        End Using
    End Sub

    <Fact>
    Public Sub MonitorPollsAtThePeriodChosen()
        Using s As New AppSession(60122, ip:=IP)
            Dim v As myAesView = AddView(s.Open(Of formAesMonitor)(s.Main.btnAesMonitor), IP)
            Ui.WaitUntil(Function() v.lblIdentity.Text <> "")
            Assert.Equal(5D, v.numRequestPeriod.Value)
            v.numRequestPeriod.Value = 1
            Assert.Equal(1, CInt(v.slinkConnection.getStatsTimerPeriod()))
            ' Every second now: the recorder's count moves twice in 2.5 s.
            Ui.WaitUntil(Function() v.lblStatus.Text = "Master", 6000)
            Dim push As String = v.lblPushCount.Text
            Ui.WaitUntil(Function() v.lblPushCount.Text <> push, 1500)
            push = v.lblPushCount.Text
            Ui.WaitUntil(Function() v.lblPushCount.Text <> push, 1500)
        End Using
    End Sub

    <Fact>
    Public Sub MonitorResetsTheDevicesStatsAndRestartsIt()
        Using s As New AppSession(60123, ip:=IP)
            Dim v As myAesView = OpenView(s)
            Ui.Click(v.cb1)
            Dim ch As chView = v.SplitContainer3.Panel2.Controls.OfType(Of chView)().Single()
            Ui.WaitUntil(Function() v.lblStatus.Text = "Master", 6000)
            Ui.WaitUntil(Function() CLng(ch.lblAesCount.Text) > 3000)
            Ui.Click(v.btnReset)
            Assert.True(s.Device.WaitFor("SLINK RESET_STATS"))
            Ui.WaitUntil(Function() CLng(ch.lblAesCount.Text) < 1000)

            Ui.Click(v.btnRestart)
            Assert.True(s.Device.WaitFor("SLINK RESTART_DEVICE"))
            Ui.WaitUntil(Function() v.lblStatus.Text = "Initializing" OrElse v.lblStatus.Text = "Listening", 3000)
        End Using
    End Sub

    <Fact>
    Public Sub MonitorShowsTheDevicesPushFailTracesAndResetsThem()
        Using s As New AppSession(60124, ip:=IP)
            Dim v As myAesView = OpenView(s)
            Ui.WaitUntil(Function() v.lblStatus.Text = "Master", 6000)
            Dim text As String = Nothing
            WhenModal(Of debugView)(Sub(d)
                                         text = d.TextBox1.Text
                                         d.Close()
                                     End Sub)
            v.numDebug.Value = 1
            Ui.Click(v.btnDebug)
            Ui.WaitUntil(Function() text IsNot Nothing)
            Assert.True(s.Device.WaitFor("SLINK DEBUG 1"))
            ' The 50 slots of the ring, each once; those of the seconds before the clock locked hold their time.
            Dim rows() As String = text.Split({Environment.NewLine}, StringSplitOptions.None).Where(Function(l) l.Split(";"c).Length >= 7 AndAlso Not l.StartsWith("SendTime")).ToArray()
            Assert.Equal(50, rows.Length)
            Assert.InRange(rows.Count(Function(r) Not r.StartsWith("0;")), 2, 10)
            Assert.Contains("Second Adjust:", text)

            v.numDebug.Value = 2
            Assert.Equal("Trazas reseteadas.", MessageAfter(Sub() Ui.Click(v.btnDebug)))
            v.numDebug.Value = 1
            Assert.Equal("No hay trazas.", MessageAfter(Sub() Ui.Click(v.btnDebug)))
        End Using
    End Sub

    <Fact>
    Public Sub MonitorLogsEveryStatsReplyToTheCsvFileChosen()
        Dim file As String = Path.Combine(Path.GetTempPath(), "aesLog12.csv")
        If IO.File.Exists(file) Then IO.File.Delete(file)
        Using s As New AppSession(60125, ip:=IP)
            Dim v As myAesView = OpenView(s)
            Ui.AnswerNextDialog("Save", file)
            Ui.Click(v.btnLog)
            Ui.WaitUntil(Function() IO.File.Exists(file) AndAlso IO.File.ReadAllLines(file).Length >= 3)
            Dim lines() As String = IO.File.ReadAllLines(file)
            Assert.StartsWith("RxCounter_1;Lost_1;", lines(0))
            Assert.Equal(101, lines(0).Split(";"c).Length - 1)
            Assert.Equal(101, lines(2).Split(";"c).Length - 1)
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
                                            Assert.Equal(254D, p.numPriority1.Value)
                                            p.numDomain.Value = 7
                                            p.numPriority1.Value = 100
                                            p.numLogAnnounceInterval.Value = -2
                                            Ui.Click(p.btnApply)
                                            Ui.Click(p.btnCancel)
                                        End Sub)
            Ui.Click(v.btnPtpConfig)
            Assert.True(s.Device.WaitFor("SLINK SET_PTP_CONFIG domain 7 slaveOnly 0 priority 100/140 logAnnounce -2"))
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
            Assert.Equal(String.Join("-", s.Neo.NeoConfig.deviceInfo.mipaudInfo.mac.Select(Function(b) b.ToString("X2"))), f.txtMac.Text)
            Dim m As formAesLocalMonitor = f.SplitContainer1.Panel2.Controls.OfType(Of formAesLocalMonitor)().Single()
            Assert.True(f.SplitContainer1.Panel2.Visible)
            Assert.Equal(8, m.dgRxSlots.Rows.Count)
            Ui.WaitUntil(Function() CStr(m.dgPtp.Rows(0).Cells(m.ColPtpStatus.Index).Value) = "MASTER", 6000)
            Ui.Click(f.btnMonitor)
            Assert.False(f.SplitContainer1.Panel2.Visible)
            Assert.True(m.IsDisposed)
        End Using
    End Sub

#End Region
End Class

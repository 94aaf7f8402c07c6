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
        Return GetType(MainForm).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(m)
    End Function

    ''' <summary>Runs the action on the next shown form of type T (a dialog the program opens), as the user would answer it.</summary>
    Private Shared Sub OnNext(Of T As Form)(ByVal action As Action(Of T), Optional ByVal ms As Integer = 15000)
        Dim tm As New Timer With {.Interval = 100}
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        AddHandler tm.Tick, Sub()
                                Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                If f IsNot Nothing OrElse Date.Now > until Then
                                    tm.Stop()
                                    tm.Dispose()
                                    If f IsNot Nothing Then action(f)
                                End If
                            End Sub
        tm.Start()
    End Sub

    ''' <summary>Answers the next message box with this caption by its button; the captions answered are added to seen.</summary>
    Private Shared Sub Answer(ByVal caption As String, ByVal button As String, ByVal seen As List(Of String), Optional ByVal ms As Integer = 15000)
        Dim tm As New Timer With {.Interval = 100}
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        AddHandler tm.Tick, Sub()
                                For Each f As Form In Application.OpenForms
                                    If f.Modal AndAlso f.Text = caption Then
                                        For Each b As Button In Ui.AllControls(f).OfType(Of Button)()
                                            If b.Text.Replace("&", "") = button Then
                                                tm.Stop()
                                                tm.Dispose()
                                                seen.Add(caption)
                                                b.PerformClick()
                                                Return
                                            End If
                                        Next
                                    End If
                                Next
                                If Date.Now > until Then tm.Stop() : tm.Dispose()
                            End Sub
        tm.Start()
    End Sub

    Private Shared Sub ClickMenu(ByVal item As ToolStripMenuItem)
        item.PerformClick()
        Ui.Pump(100)
    End Sub

    ''' <summary>Runs the action once the condition holds (checked on the message loop, also inside dialogs).</summary>
    Private Shared Sub WhenTrue(ByVal condition As Func(Of Boolean), ByVal action As Action, Optional ByVal ms As Integer = 15000)
        Dim tm As New Timer With {.Interval = 100}
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        AddHandler tm.Tick, Sub()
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
        Assert.Equal(1, CInt(d.foConnect(s.Device.Ip, s.Device.Port, False, "test")("state")))
        Return d
    End Function

    Private Shared Function DeviceTimeError(ByVal d As NEO240EN) As Double
        Dim t As Date
        d.foGetDeviceTime(t, 1000)
        Return Math.Abs((t - Date.Now).TotalSeconds)
    End Function

    <Fact>
    Public Sub AccessLevelMenuChangesRemembersForgetsAndShowsPasswords()
        Try
            Dim listed As String = Nothing
            Dim seen As New List(Of String)
            Using s As New AppSession(60502, connect:=False, ip:=IP)
                Dim m As MainForm = s.Main
                ' Level 6 lists the level passwords.
                Assert.True(m.ShowPasswordsToolStripMenuItem1.Available)
                OnNext(Of formLogin)(Sub(f)
                                         listed = f.txtPasswords.Text
                                         f.btnOK.PerformClick()
                                     End Sub)
                ClickMenu(m.ShowPasswordsToolStripMenuItem1)
                Assert.Contains("L3: level3", listed)
                Assert.Contains("L6: level6", listed)

                ' A wrong password keeps the level.
                OnNext(Of formLogin)(Sub(f)
                                         f.txtPass.Text = "nope"
                                         f.btnOK.PerformClick()
                                         listed = f.lblState.Text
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
                Answer("Information", "OK", seen)
                ClickMenu(m.ChangeAccessLevelToolStripMenuItem)
                Assert.Contains("Information", seen)
                Assert.Contains("(Access level: L4)", m.Text)
                Assert.Equal("User's access level changed to L4", m.lblGlobalInfo.Text)
                Assert.True(m.btnUdpClients.Visible)
                Assert.False(m.btnDebugTools.Visible)
                Assert.False(m.ShowPasswordsToolStripMenuItem1.Available)
                Assert.True(m.ForgetPasswordToolStripMenuItem1.Enabled)
                Assert.False(m.RememberPasswordToolStripMenuItem.Enabled)
                Assert.Contains(File.ReadAllLines(ConfigFile), Function(l) l.StartsWith("hash="))
            End Using

            ' The next start logs in with the remembered password, without asking.
            Dim main As MainForm = NEOAPP.My.MyProject.Forms.MainForm
            main.Show()
            Ui.Pump(300)
            Try
                Assert.True(main.Visible)
                Assert.Contains("(Access level: L4)", main.Text)
                Assert.True(main.ForgetPasswordToolStripMenuItem1.Enabled)
                ' Forget removes it from the configuration file.
                Answer("Warning", "OK", seen)
                ClickMenu(main.ForgetPasswordToolStripMenuItem1)
                Assert.Contains("Warning", seen)
                Assert.DoesNotContain(File.ReadAllLines(ConfigFile), Function(l) l.StartsWith("hash="))
                Assert.True(main.RememberPasswordToolStripMenuItem.Enabled)
                Assert.False(main.ForgetPasswordToolStripMenuItem1.Enabled)
            Finally
                main.Close()
                main.Dispose()
            End Try
        Finally
            File.Delete(ConfigFile)
        End Try
    End Sub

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
            Assert.Contains("dev_ip=" & IP, File.ReadAllLines(ConfigFile))

            Ui.Click(m.btnConnect)
            Ui.Pump(700)
            Assert.False(neo.Connected)
            Assert.Null(s.Neo)
            Assert.Equal("Connect", m.btnConnect.Text)
            Assert.Equal("Not connected", m.labelConnected.Text)
            Assert.False(m.btnSystem.Enabled)

            ' Enter in the address box connects as the button does.
            m.textIP.GetType().GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m.textIP, New Object() {New KeyPressEventArgs(ControlChars.Cr)})
            Ui.WaitUntil(Function() m.btnSystem.Enabled)
            Assert.True(s.Neo.Connected)
            Ui.Click(m.btnConnect)

            ' No device answers there: the program says so and stays disconnected.
            m.textIP.Text = IP & ":60999"
            Ui.Click(m.btnConnect)
            Assert.Equal("Error occurred when trying to connect to " & IP, m.lblGlobalInfo.Text)
            Assert.Equal("Connect", m.btnConnect.Text)
            Assert.False(CBool(Field(m, "Bound")))
            Ui.Pump(700)
            Assert.Equal("Not connected", m.labelConnected.Text)
            Assert.False(m.btnSystem.Enabled)

            ' Text that is not an address disables Connect.
            m.textIP.Text = "127.0.5"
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
            Ui.Click(m.btnDiscLogo)
            Ui.WaitUntil(Function() m.btnSystem.Enabled)
            Assert.Equal(IP & ":60505", m.textIP.Text)
            Assert.Equal("5505", s.Neo.NeoConfig.deviceInfo.serial)
            Assert.Equal("Disconnect", m.btnConnect.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FirmwareCheckEnablesTheSideButtonsOnlyForACompatibleOrAcceptedFirmware()
        ' Level 3: a newer firmware than this program knows is refused.
        Using s As New AppSession(60506, password:="level3", connect:=False, ip:=IP, deviceOptions:={"--etxfw", "307"})
            s.Main.textIP.Text = IP & ":60506"
            Ui.Click(s.Main.btnConnect)
            Ui.WaitUntil(Function() s.Main.labelConnected.Text = "FW not compatible")
            Assert.True(s.Main.panelNotCompatible.Visible)
            Assert.False(s.Main.btnSystem.Enabled)
        End Using
        ' Level 5 is asked; Yes connects anyway.
        Dim seen As New List(Of String)
        Using s As New AppSession(60507, password:="level5", connect:=False, ip:=IP, deviceOptions:={"--etxfw", "307"})
            Answer("Firmware Version Warning", "Yes", seen)
            s.Connect()
            Assert.Contains("Firmware Version Warning", seen)
            Assert.False(s.Main.panelNotCompatible.Visible)
        End Using
        ' Level 5 on an older firmware is told once that a newer one exists.
        seen.Clear()
        Using s As New AppSession(60508, password:="level5", connect:=False, ip:=IP, deviceOptions:={"--etxfw", "305"})
            Answer("Firmware Version Warning", "OK", seen)
            s.Connect()
            Assert.Equal(1, seen.Count)
            Assert.False(s.Main.panelNotCompatible.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub DeviceDateTimeMismatchIsOfferedAndSetOnYes()
        Dim seen As New List(Of String)
        Using s As New AppSession(60509, connect:=False, ip:=IP)
            Dim d As NEO240EN = OtherClient(s)
            d.foSetTime(Date.Now.AddHours(-3))
            Answer("Date-time mismatch", "No", seen)
            s.Connect()
            Assert.Contains("Date-time mismatch", seen)
            Assert.True(DeviceTimeError(d) > 3000)

            Ui.Click(s.Main.btnConnect)
            seen.Clear()
            Answer("Date-time mismatch", "Yes", seen)
            s.Connect()
            Assert.Contains("Date-time mismatch", seen)
            Assert.True(DeviceTimeError(d) < 5)
            d.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub LoginBelowLevel3ClosesTheProgramAndTheLevelShapesTheWindow()
        Using s As New AppSession(60500, password:="wrong", connect:=False, ip:=IP)
            Ui.WaitUntil(Function() s.Main.IsDisposed OrElse Not s.Main.Visible)
        End Using
        Using s As New AppSession(60501, password:="level3", ip:=IP)
            Assert.Contains("(Access level: L3)", s.Main.Text)
            Assert.False(s.Main.btnDebugTools.Visible)
            Assert.False(s.Main.btnAesMonitor.Visible)
            Assert.False(s.Main.btnUdpClients.Visible)
            Assert.False(s.Main.EnableEMGDebugConfigToolStripMenuItem.Available)
            Assert.True(s.Main.btnSystem.Enabled)
        End Using
    End Sub

End Class

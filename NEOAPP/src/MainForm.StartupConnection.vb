' Handles the main window's startup and its connection to a NEO device. The constructor styles the
' window, resolves the config file path and starts the refresh timer. OnShown then sets the
' culture, loads the saved address and, unless auto-boot is on, requires a login of level 3 or
' higher before the app stays open. btnConnect_Click toggles between building a NEO240EN link and
' tearing it down. Bound, neo, user_ip, UDP_PORT and the firmware and reconnect flags are shared
' state that both paths reset, and the discovery tool and the Enter key reach the device only
' through that same handler.
Imports MELDAREL.Device
Imports System.Globalization
Imports System.IO
Imports System.Threading
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ' NEO DLL device link
    Private WithEvents neo As MELDAREL.Device.NEO240EN = Nothing ' NOTHING BY DEFAULT - JUST AT CONNECT WE PUT THIS TO WORK!!!!

    'Agregado para acceder directamente a un monitor de enlace al prender. 
    ' Se chequea esta condicion y se pone el form de link monitor linea 253 31 de julio de 2017
    Private AUTO_BOOT_TO_LINK_MONITOR As Boolean = False 'he manually set TRUE if needed

    ''' <summary>
    ''' Set True after the first auto-boot connect opens the link monitor, so later reconnects do
    ''' not open it again.
    ''' </summary>
    Private AUTO_BOOT_TO_LINK_MONITOR_ALREADY_DONE As Boolean = False

    ' Application build number
    Private app_build_num As String = String.Empty

    ' Form loaded
    Private Iniciado As Boolean = False

    ''' <summary>
    ''' True while a device link exists; btnConnect_Click reads it to choose between disconnecting
    ''' and connecting.
    ''' </summary>
    Private Bound As Boolean = False

    Private needToUpdatePanel As Boolean = True

    Private EnableEMGCommands As Boolean = False

    ''' <summary>
    ''' Returned to idle on every connect and every disconnect.
    ''' </summary>
    Private reconnectStep As ReconnectSteps = ReconnectSteps.RECONNECT_STEP_IDLE

    ''' <summary>
    ''' This flag and the next two are reset to True, False and False on every press of the connect
    ''' button, whichever way it toggles.
    ''' </summary>
    Private linkedToValidFw As Boolean = True

    Private connectAnywayToInvalidFw As Boolean = False

    Private fwCompatibilityCheckDone As Boolean = False

    ' Latest NEO-DLL event
    Private last_event As NEO_EVENTS = NEO_EVENTS.NONE

    ' Last message from DSP
    Private lastMessageT As DateTime = DateTime.MinValue

    Private lastMessageProcess As Boolean = False

    ' NEO last local errors
    Private lastLocalErrorsT As DateTime = DateTime.MinValue

    ' Last status fault drive
    Private lastStatusFLt As Boolean = False

    ' Mode ZES80?
    Private modeZes80 As Boolean = False

    Private productionFWWarning As Boolean = True

    ''' <summary>
    ''' Shown at startup only if it passes fbCheckValidIp after LoadConfig; each connect replaces it
    ''' with the host part of textIP.
    ''' </summary>
    Private user_ip As String = "192.168.0.3"

    ''' <summary>
    ''' Taken from the login dialog, or forced to 3 on auto-boot; a level of 4 or more lifts the VA
    ''' event restrictions on the link.
    ''' </summary>
    Private userAccessLevel As Byte = 1

    ''' <summary>
    ''' Copied from checkBroadcast on each connect and handed to neo.BroadcastMode.
    ''' </summary>
    Private broadcastConnectionMode As Boolean = False

    Private gotSavedPassword As Boolean = False

    ' Enable automatic time update with PC
    Private ENABLE_TIME_AUTO_UPDATE As Boolean = False

    ''' <summary>
    ''' Cleared on every connect and disconnect.
    ''' </summary>
    Private timeCheckDone As Boolean = False

    ''' <summary>
    ''' VB array bounds are inclusive, so this holds three entries, indexed 0 to 2.
    ''' </summary>
    Private auxFrameForms(2) As formAuxFrame

    ' Logs Viewer

    ' Firmware Update Wizard

    ' DSP Monitor

    Private CustomBackColorDark As Color = Color.FromArgb(88, 88, 88)

    Private CustomBackColorSoft As Color = Color.Silver

    Private SideButtonBackColor As Color = Color.Gray

    Private SideButtonMouseOverColor As Color = Color.DimGray

    Private SideButtonMouseDownColor As Color = Color.DarkGray

    Private SideButtonTextColor As Color = Color.White

    Private SideButtonTextColorSelected As Color = Color.LightBlue

    Private SideButtonBorderColor As Color = Color.Black

    Private SideButtonBorderColorSelected As Color = Color.LightGray

    Private labelNotConnectedColor = Color.FromArgb(220, 50, 50)

    Private UdpPasswordIsNeeded As Boolean = False

    Private UserPasswordIsProccessing As Boolean = False

    ''' <summary>
    ''' 65535 is also the value restored when the user disconnects with the button itself.
    ''' </summary>
    Private UdpAccessPassword As UShort = 65535

    ''' <summary>
    ''' The constructor combines this with CONFIG_FILENAME and the application base directory,
    ''' giving e.g. &lt;base&gt;\work\config.txt.
    ''' </summary>
    Private DEFAULT_WORKING_DIR As String = "work"

    Private CONFIG_FILENAME As String = "config.txt"

    Private TAG_IP As String = "dev_ip"

    Private TAG_HASH As String = "hash"

    Private TAG_SIZE As String = "windowSize"

    Private TAG_LINK_MONITOR As String = "link_monitor"

    ''' <summary>
    ''' Default port, overwritten by a ":port" suffix typed in textIP.
    ''' </summary>
    Private UDP_PORT As Integer = 60000

    Public Sub New()
        InitializeComponent()

        ' Builds the window icon from the logo bitmap through a GDI icon handle.
        Icon = CType(System.Drawing.Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon()).Clone(), Icon)
        SplitContainerMain.Panel2.BackgroundImage = My.Resources.LOGO_MELDAREL64X

        ' Colors
        MenuStrip1.BackColor = SideButtonBackColor
        SplitContainerMain.BackColor = CustomBackColorDark
        SplitContainerMain.Panel1.BackColor = CustomBackColorDark
        SplitContainerMain.Panel2.BackColor = CustomBackColorSoft
        SplitContainerLeft.BackColor = CustomBackColorDark
        SplitContainerLeft.Panel1.BackColor = CustomBackColorDark
        SplitContainerLeft.Panel2.BackColor = CustomBackColorDark
        btnExtract.BackColor = SideButtonBackColor
        panelExtensionInfo.BackColor = MenuStrip1.BackColor
        panelStatusLabels.BackColor = SplitContainerLeft.BackColor
        panelExtensionTag.BackColor = SplitContainerLeft.BackColor

        BrandTextHelper.BrandTextControl(Me)

        ' Side buttons
        sideButtonsList = New List(Of Button)
        ' The list holds twenty buttons, but only btnZoneManager gets its hover and press colors
        ' set here.
        sideButtonsList.AddRange(New Button() {btnZoneManager, btnEvents, btnFlexnet, btnAcsinet, btnAudioMessages, btnSystem, btnSerialPorts, btnPresets, btnGPIO, btnETXComm, btnFileTransfer, btnSupervision, btnMeasurements, btnVumeters, btnUdpClients, btnDSPMonitor, btnAesModule, btnLogs, btnDebugTools, btnAesMonitor})
        btnZoneManager.FlatAppearance.MouseDownBackColor = SideButtonMouseDownColor
        btnZoneManager.FlatAppearance.MouseOverBackColor = SideButtonMouseOverColor

        ' Rewrites CONFIG_FILENAME in place, so from here on it holds the full path rather than
        ' the bare name.
        CONFIG_FILENAME = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, DEFAULT_WORKING_DIR, CONFIG_FILENAME)

        ' The timer starts before OnShown, so it already runs while the login dialog is open.
        TimerRefresco.Start()
    End Sub

    Protected Overrides Sub OnShown(e As EventArgs)
        MyBase.OnShown(e)
        CenterToScreen()
        Me.BringToFront()

        Dim buildParts() As String = Application.ProductVersion.Split("."c)
        addMessage(String.Empty)
        app_build_num = "v" & buildParts(0) & "." & buildParts(1) & "." & buildParts(2)

        ' Culture
        Dim culture As New CultureInfo(LANGUAGE)
        culture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        culture.DateTimeFormat.ShortTimePattern = "HH:mm:ss"
        culture.DateTimeFormat.LongTimePattern = "HH:mm:ss"
        Thread.CurrentThread.CurrentUICulture = culture
        Thread.CurrentThread.CurrentCulture = culture

        ' Must run before the check below, which reads the user_ip that LoadConfig may have
        ' replaced.
        LoadConfig()
        If fbCheckValidIp(user_ip) Then
            labelIP.Text = "IP: " & user_ip
            textIP.Text = user_ip
        End If

        UpdateFormLayout()
        panelConnection.BringToFront()
        btnConnect.Focus()
        RefreshFormTitle()
        RedrawLeftAndUpperBars()

        ' Login
        If AUTO_BOOT_TO_LINK_MONITOR Then
            userAccessLevel = 3
        Else
            Dim login As New formLogin("", 0, False, False)
            Me.Enabled = False
            login.StartPosition = FormStartPosition.CenterParent
            Thread.Sleep(150)
            login.ShowDialog()
            ' Any level below 3, including a cancelled dialog, closes the application.
            If login.AccessLevel < 3 Then
                login = Nothing
                ' Mono ignores Close on a disabled form.
                Me.Enabled = True
                Close()
                Return
            End If
            userAccessLevel = login.AccessLevel
            If login.savePassRequest Then
                ' Reuses the menu handler with Nothing arguments to store the password the user
                ' asked to remember.
                RememberPasswordToolStripMenuItem_Click(Nothing, Nothing)
            End If
            gotSavedPassword = login.gotSavedPassword
            login = Nothing
            Me.Enabled = True
        End If

        RefreshFormTitle()
        lastLocalErrorsT = Now
        ' The discovery handler ignores clicks until this is set, which happens only after a
        ' successful login.
        Iniciado = True

        ' PerformClick raises Click with btnConnect as the sender, so auto-boot follows the normal
        ' connect path.
        If AUTO_BOOT_TO_LINK_MONITOR Then
            btnConnect.PerformClick()
        End If
    End Sub

    Private Sub Form_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Closing is cancelled if a secondary form refuses to close; otherwise the link is closed
        ' and disposed and the config is saved.
        If CloseSecondaryForms() Then
            If neo IsNot Nothing Then
                neo.pClose()
                neo.Dispose()
            End If
            neo = Nothing
            SaveConfig(False)
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub TestMainForm_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        RedrawLeftAndUpperBars()
    End Sub

    Private Sub textIP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textIP.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            ' Enter acts as the connect button, but sender is textIP, so a disconnect made this
            ' way keeps UdpAccessPassword.
            btnConnect_Click(sender, Nothing)
            e.Handled = True
        End If
    End Sub

    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click
        Dim ip As String
        Dim parts() As String = New String() {}

        If Bound Then
            ' Disconnect
            If Not CloseSecondaryForms() Then
                Return
            End If
            If neo IsNot Nothing Then
                neo.pClose()
                neo = Nothing
                ' Only a disconnect whose sender is btnConnect forgets the UDP access password.
                If sender Is btnConnect Then
                    UdpAccessPassword = 65535
                End If
            End If
            Bound = False
            SaveConfig(False)
            timeCheckDone = False
            reconnectStep = ReconnectSteps.RECONNECT_STEP_IDLE
            labelIP.Text = "IP: 192.168.0.3"
            labelAP.Text = "AP: v00.00.00.00"
            labelBuildNum.Text = "b0.0"
            resetLocalErrorsIndicator()
            RedrawLeftAndUpperBars()
            ' Runs after Bound is cleared and the labels are reset to their placeholder values.
            CheckCompatibleFwVersion()
        Else
            ' Connect
            If ValidateIpTextBox() Then
                broadcastConnectionMode = checkBroadcast.Checked
                parts = textIP.Text.Split(":"c)
                ip = parts(0)
                If parts.Length = 2 Then
                    If Not UShort.TryParse(parts(1), UDP_PORT) Then
                        UDP_PORT = 60000
                    End If
                Else
                    UDP_PORT = 60000
                End If

                user_ip = ip
                labelIP.Text = "IP: " & user_ip
                labelAP.Text = "AP: v00.00.00.00"
                labelBuildNum.Text = "b0.0"

                ' Any earlier link is closed and disposed before a new one is created.
                If neo IsNot Nothing Then
                    neo.pClose()
                    neo.Dispose()
                    neo = Nothing
                End If

                neo = New MELDAREL.Device.NEO240EN()
                neo.pSetLanguage("en-US")
                neo.foSetTimeAutoUpdateEnable(False)
                Dim result As Collection = neo.foConnect(ip, UDP_PORT, False, BrandTextHelper.BrandText("NEOAPP " & app_build_num))
                ' Set before the result is checked, so the recursive call on failure takes the
                ' disconnect branch and undoes all the connect state.
                Bound = True
                timeCheckDone = False
                reconnectStep = ReconnectSteps.RECONNECT_STEP_IDLE

                ' A "state" of 1 in the returned collection is the only case treated as success.
                If result("state") = 1 Then
                    neo.pSetOnline(False, 0, 0, 140)
                    neo.BroadcastMode = broadcastConnectionMode
                    SaveConfig(False)
                    addMessage("Connecting to " & ip & "...")
                    ' Secondary forms from an earlier session are closed before the link monitor
                    ' can be opened for auto-boot.
                    CloseSecondaryForms()
                    If AUTO_BOOT_TO_LINK_MONITOR And Not AUTO_BOOT_TO_LINK_MONITOR_ALREADY_DONE Then
                        Me.LoadNewSecondaryForm(New formLinkMonitor(neo, Location, True, 3))
                        AUTO_BOOT_TO_LINK_MONITOR_ALREADY_DONE = True
                    End If
                    neo.disableVAEventsRestrictions = userAccessLevel >= 4
                Else
                    ' With Bound already True, this call disconnects and resets the labels before
                    ' the error message is logged.
                    btnConnect_Click(sender, e)
                    addMessage("Error occurred when trying to connect to " & ip)
                End If
            End If
            ' Cleared after every connect attempt, whether it succeeded or not.
            Me.formUdpPassAccess = Nothing
        End If

        linkedToValidFw = True
        connectAnywayToInvalidFw = False
        fwCompatibilityCheckDone = False

        ' The button text and the visible panel follow Bound, which may have flipped back during a
        ' failed connect.
        If Bound Then
            btnConnect.Text = "Disconnect"
            panelLinkedIP.BringToFront()
        Else
            btnConnect.Text = "Connect"
            panelConnection.BringToFront()
        End If
    End Sub

    Private Sub btnDiscLogo_Click(sender As Object, e As EventArgs) Handles btnDiscLogo.Click, MELDARELDiscoverToolToolStripMenuItem.Click
        If Iniciado Then
            Dim discover As New formMELDARELDiscover(True)
            textIP.Focus()
            discover.EnablePortConfiguration()
            discover.ShowDialog()
            Dim ip As String = discover.DirectConnectIp.Trim()
            ' The chosen device answers on the port the tool searched on.
            If ip.Length > 0 AndAlso discover.numUDPPort.Value <> 60000 Then ip &= ":" & discover.numUDPPort.Value.ToString()
            discover.Dispose()
            If fbCheckValidIp(ip) Then
                ' When a link is already up, the first click disconnects it and the second click
                ' connects to the newly chosen address.
                If Bound Then
                    btnConnect.Focus()
                    btnConnect.PerformClick()
                End If
                btnConnect.Focus()
                textIP.Text = ip.Trim()
                btnConnect.PerformClick()
            End If
        End If
    End Sub

End Class

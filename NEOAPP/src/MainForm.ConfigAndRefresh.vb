' Saves and restores the main form's settings in a text file of tag=value lines, checks address
' text, and runs the periodic refresh of the device status on the form. A timer tick is the main
' loop. It blocks re-entry and steps through a reconnect sequence one step per tick. Otherwise it
' updates the layout, the connection labels, a one-time clock check and the device info when the
' device event handler has flagged it. The firmware check sets linkedToValidFw, which the
' connection label reads, and uses fwCompatibilityCheckDone to ask the user and redraw the
' function buttons once per link.
Imports System.Configuration
Imports System.Threading

Imports MELDAREL.DEVICE
Imports MELDAREL.SOCKS
Imports MELDAREL.Encryption

Imports System.Reflection
Imports System.IO

Partial Public Class MainForm

#Region "Configuration"

    ''' <summary>
    ''' Rebuilds the config file from scratch with up to four lines: the IP, the window size, the
    ''' stored hash line and the link-monitor flag. The hash is carried over from the existing file
    ''' unless removeHash is True, so passing True drops it. Example: an 800x600 window with no
    ''' stored hash and the flag off gives exactly two lines, the IP tag line and the size tag line
    ''' ending "=800;600".
    ''' </summary>
    Private Sub SaveConfig(Optional removeHash As Boolean = False)

        ' Cancel save config if user is SERVER
        If user_ip = "127.0.0.1" Then Return

        ' Variables
        Dim configLines() As String = Nothing
        Dim strLine As String
        Dim index As Integer
        Dim hash As String = String.Empty

        ' Backup hash
        If System.IO.File.Exists(CONFIG_FILENAME) And removeHash = False Then
            configLines = System.IO.File.ReadAllLines(CONFIG_FILENAME)
            For index = 0 To (configLines.Length - 1)
                strLine = configLines(index)
                ' Matching uses Contains, so the first line holding TAG_HASH anywhere is kept
                ' whole, tag and value together.
                If strLine.Contains(TAG_HASH) Then
                    hash = strLine
                    Exit For
                End If
            Next
        End If

        ' Try to save config. Default values if something went wrong
        ' Backup line with device IP
        Dim configIndex As Integer = 0
        ' Four slots are the most the steps below can fill; configIndex counts the ones actually
        ' used.
        ReDim configLines(3)
        configLines(configIndex) = TAG_IP & "=" & user_ip
        configIndex += 1

        ' Backup window size
        If WindowState = FormWindowState.Maximized Then
            configLines(configIndex) = TAG_SIZE & "=maximized"
        Else
            configLines(configIndex) = TAG_SIZE & "=" & Size.Width.ToString & ";" & Size.Height.ToString
        End If
        configIndex += 1

        ' Backup hash
        If hash.Length > 5 Then
            configLines(configIndex) = hash
            configIndex += 1
        End If

        ' Backup flag to boot app with Link Monitor
        If AUTO_BOOT_TO_LINK_MONITOR Then
            configLines(configIndex) = TAG_LINK_MONITOR & "=1"
            configIndex += 1
        End If

        ' Save new config array
        ReDim Preserve configLines(configIndex - 1)
        System.IO.File.WriteAllLines(CONFIG_FILENAME, configLines)

    End Sub
    ''' <summary>
    ''' Reads the config file line by line and applies each recognized setting to the form;
    ''' unrecognized lines are ignored. Each line is tested against the IP, size and link-monitor
    ''' tags in that order, and only the first match is applied. When the file is missing, no
    ''' setting changes and only the default working directory is created if it does not exist.
    ''' </summary>
    Private Sub LoadConfig()

        Dim configTextLine As String        ' Configuration text line
        Dim WidthTemporal As UInt16 = 0     ' Temporal variable storing window width
        Dim heightTemporal As UInt16 = 0    ' Temporal variable storing window height
        Dim lines() As String               ' Lines of the config file
        Dim strings() As String             ' Some strings used to parse a line of config file
        Dim I As Integer                    ' Loop iterator
        Dim lineString As String                      ' auxiliary var
        Dim ex As Exception
        Dim tempInt As Integer

        If System.IO.File.Exists(CONFIG_FILENAME) = True Then

            lines = System.IO.File.ReadAllLines(CONFIG_FILENAME)

            For I = 0 To lines.Length - 1 Step 1

                lineString = lines(I)

                If lineString.Contains(TAG_IP) Or fbCheckValidIp(lineString) Then  ' Is the line containing the remote IP?

                    ' Remove the tag to be able to parse the line
                    configTextLine = lineString.Replace(TAG_IP, "")
                    ' Every "=" is removed, not only the separator. The rest must pass
                    ' fbCheckValidIp before user_ip and the label change; otherwise the current IP
                    ' stays.
                    configTextLine = configTextLine.Replace("=", "")

                    ' Parse the line
                    If fbCheckValidIp(configTextLine) Then
                        user_ip = configTextLine
                        labelIP.Text = configTextLine
                    End If

                ElseIf lineString.Contains(TAG_SIZE) Then                ' Is the line containing the window size?
                    Try
                        ' Remove the tag to be able to parse the line
                        configTextLine = lineString.Replace(TAG_SIZE, "")
                        configTextLine = configTextLine.Replace("=", "")

                        ' Parse the line
                        If configTextLine = "maximized" Then
                            ' Change the window state to Maximized
                            WindowState = FormWindowState.Maximized
                        Else
                            ' Expects "width;height" as SaveConfig writes it. A missing height or
                            ' text that does not convert throws, and the empty catch below keeps
                            ' the current size.
                            strings = configTextLine.Split(";")
                            WidthTemporal = Convert.ToInt16(strings(0))
                            heightTemporal = Convert.ToInt16(strings(1))
                            Size = New Point(WidthTemporal, heightTemporal)
                        End If

                    Catch ex
                        ' Do nothing
                    End Try

                ElseIf lineString.Contains(TAG_LINK_MONITOR) Then
                    configTextLine = lineString.Replace(TAG_LINK_MONITOR, "")
                    configTextLine = configTextLine.Replace("=", "").Replace(" ", "")
                    ' Only a value of 1 sets the flag. Any other value leaves
                    ' AUTO_BOOT_TO_LINK_MONITOR as it was rather than clearing it.
                    If Integer.TryParse(configTextLine, tempInt) Then
                        If tempInt = 1 Then
                            AUTO_BOOT_TO_LINK_MONITOR = True
                        End If
                    End If
                End If

            Next

        Else    ' In case there is no config filename, set a default configuration
            ' The folder path is resolved against the application base directory, not the current
            ' working directory.
            Dim path As String = IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, DEFAULT_WORKING_DIR)
            Dim oDirectoryInfo = New IO.DirectoryInfo(path)
            If oDirectoryInfo.Exists = False Then       ' Check if default working directory exists
                IO.Directory.CreateDirectory(path)
            End If
        End If

    End Sub

#End Region

#Region "Methods"
    Private Function fbCheckValidIp(ip As String) As Boolean
        Dim parsedIP As System.Net.IPAddress = Nothing
        Dim parsedPort As UInt16
        Dim strings() As String = New String(-1) {}
        If ip Is Nothing Then
            Return False
        End If

        If ip.Length < 4 Then
            Return False
        End If

        strings = ip.Split(":")
        If strings.Length <= 0 Or strings.Length > 2 Then
            Return False
        End If

        If strings.Length = 1 Then
            If Not System.Net.IPAddress.TryParse(strings(0), parsedIP) Then
                Return False
            End If
        ElseIf strings.Length = 2 Then
            If Not System.Net.IPAddress.TryParse(strings(0), parsedIP) Then
                Return False
            End If
            If Not UInt16.TryParse(strings(1), parsedPort) Then
                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Decides whether the connected device's firmware may be used and sets linkedToValidFw and the
    ''' incompatible-firmware panel to match. It also shows one-time update reminders and sets
    ''' modeZes80. Does nothing until Iniciado is True.
    ''' </summary>
    Private Sub CheckCompatibleFwVersion()

        If Iniciado = False Then Return

        Dim compatibleVersion As Boolean = False
        If neo IsNot Nothing Then
            If neo.Connected Then
                ' An earlier "connect anyway" answer, or access level 6 and above, skips the
                ' version comparison entirely.
                If connectAnywayToInvalidFw Or userAccessLevel >= 6 Then
                    compatibleVersion = True
                ElseIf neo.NeoConfig.deviceInfo.etxFwVer < 140 Then
                    compatibleVersion = neo.NeoConfig.deviceInfo.etxFwVer <= MAX_ACCEPTED_FW_VERSION_v3x
                ElseIf neo.NeoConfig.deviceInfo.etxFwVer < 300 Then
                    compatibleVersion = neo.NeoConfig.deviceInfo.etxFwVer <= MAX_ACCEPTED_FW_VERSION_v4x
                Else
                    compatibleVersion = neo.NeoConfig.deviceInfo.etxFwVer <= MAX_ACCEPTED_FW_VERSION_NEOPlus
                End If

            End If
        End If

        ' With no device object or no link, the firmware counts as valid: the panel is hidden and
        ' the connection label shows only the link state.
        If neo Is Nothing Then
            ' Not connected
            linkedToValidFw = True
            panelNotCompatible.Visible = False
            labelAP.ForeColor = Color.DarkGray
        ElseIf Not neo.Connected Then
            ' Not connected
            linkedToValidFw = True
            panelNotCompatible.Visible = False
            labelAP.ForeColor = Color.DarkGray
        ElseIf compatibleVersion = True Then
            ' If compatible, then allow connection
            linkedToValidFw = True
            panelNotCompatible.Visible = False
            labelAP.ForeColor = Color.DarkGray
        ElseIf userAccessLevel >= 5 And fwCompatibilityCheckDone = False Then
            ' Ask user if want to connect to device with an firmware version not validated
            Dim res As MsgBoxResult
            res = MessageBox.Show(BrandTextHelper.BrandText("This NEO device has a firmware version that could not be compabible with this NEOApp. Connect anyway?"), BrandTextHelper.BrandText("Firmware Version Warning"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            If res = MsgBoxResult.Yes Then
                linkedToValidFw = True
                ' Remembering the answer makes every later call treat the version as compatible
                ' through the override at the top.
                connectAnywayToInvalidFw = True
                panelNotCompatible.Visible = False
                labelAP.ForeColor = Color.DarkGray
            Else
                linkedToValidFw = False
                panelNotCompatible.Visible = True
                ' When labelNotConnectedColor holds no value, a default Color is used instead.
                labelAP.ForeColor = If(labelNotConnectedColor, New Color)
            End If
        Else
            ' Can't connect to incompatible firmware devices with access level < 5
            linkedToValidFw = False
            panelNotCompatible.Visible = True
            labelAP.ForeColor = If(labelNotConnectedColor, New Color)
        End If

        ' Show warning if firmware version is not the latest recommended for production (once per user and device)
        If neo IsNot Nothing Then
            ' These reminders apply only to NEOPlus devices at access level exactly 5.
            ' productionFWWarning is cleared after them, so they show once.
            If neo.Connected And neo.NeoConfig.deviceInfo.isNeoPlus And userAccessLevel = 5 And productionFWWarning Then
                If neo.NeoConfig.deviceInfo.etxFwVer < MAX_ACCEPTED_FW_VERSION_NEOPlus Then
                    MessageBox.Show("A new firmware is available for this Neo device. Please update to the latest version.",
                                    "Firmware Version Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
                If neo.NeoConfig.deviceInfo.master Then
                    ' And binds tighter than Or here. The warning shows when the front version is
                    ' below the limit, or equal to it with a lower build number.
                    If neo.NeoConfig.deviceInfo.frontFwVer < MAX_ACCEPTED_FW_VERSION_NEOPlus_FRONTAL Or neo.NeoConfig.deviceInfo.frontFwVer = MAX_ACCEPTED_FW_VERSION_NEOPlus_FRONTAL And neo.NeoConfig.deviceInfo.frontBuildNum < MAX_ACCEPTED_FW_VERSION_NEOPlus_FRONTAL_BUILD Then
                        MessageBox.Show("A new front panel firmware is available for this Neo device. Please update to the latest version.",
                                        "Firmware Version Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
                ' The build number is compared only when the main version equals the limit; a
                ' lower main version was already reported above.
                If neo.NeoConfig.deviceInfo.etxFwVer = MAX_ACCEPTED_FW_VERSION_NEOPlus Then
                    If neo.NeoConfig.deviceInfo.etxBuildNum < MAX_ACCEPTED_FW_VERSION_NEOPlus_BUILD Then
                        MessageBox.Show("A new firmware build is available for this Neo device. Please update to the latest version.",
                                        "Firmware Version Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
                If neo.NeoConfig.deviceInfo.mipaudInfo.fwVer < MAX_ACCEPTED_FW_VERSION_NEOPlus_MIPAUD Then
                    MessageBox.Show("A new Mipaud firmware is available for this Neo device. Please update to the latest version.",
                                    "Firmware Version Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
                productionFWWarning = False
            End If

            ' Check if device is a ZES80
            If neo Is Nothing Then
                modeZes80 = False
            ElseIf Not neo.Connected Then
                modeZes80 = False
            Else
                ' Matching is case-insensitive on the trimmed model text, so a model such as
                ' "zes80-x" counts.
                modeZes80 = neo.NeoConfig.deviceInfo.modelo.ToUpper.Trim.Contains("ZES80")
            End If

        Else
            modeZes80 = False

        End If

        ' Marks the check done for this link and redraws the function buttons so they reflect the
        ' result. The reconnect sequence resets the flag.
        If fwCompatibilityCheckDone = False Then
            fwCompatibilityCheckDone = True
            RedrawFunctionButtons()
        End If

    End Sub
    ''' <summary>
    ''' DoubleBuffered is a non-public property on controls, so it is looked up through reflection
    ''' with NonPublic binding and set on the given instance. A null control, a missing property or
    ''' any exception leaves the control unchanged.
    ''' </summary>
    Public Shared Sub ControlEnableDoubleBuffered(ctrl As Control)
        If ctrl Is Nothing Then
            Exit Sub
        Else
            Try
                Dim pi = ctrl.GetType().GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
                If pi Is Nothing Then
                    Exit Sub
                Else
                    pi.SetValue(ctrl, True, Nothing)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Function ValidateIpTextBox() As Boolean
        Dim ipPortStrings() As String = New String(-1) {}

        If textIP.Text Is Nothing Then Return False

        If textIP.Text.Length < 8 Then Return False

        If textIP.Text.Split(".").Length <> 4 Then Return False

        ipPortStrings = textIP.Text.Split(":")
        If ipPortStrings.Length < 1 Or ipPortStrings.Length > 2 Then
            Return False
        End If

        If ipPortStrings.Length = 2 Then
            Dim auxPort As UInt16
            If Not UInt16.TryParse(ipPortStrings(1), auxPort) Then Return False
        End If

        Return fbCheckValidIp(ipPortStrings(0))

    End Function
    ''' <summary>
    ''' These getters expose the newest accepted NEOPlus limits that CheckCompatibleFwVersion
    ''' compares against.
    ''' </summary>
    Public Function GetLatestETXFirmwareVersion() As Integer
        Return MAX_ACCEPTED_FW_VERSION_NEOPlus
    End Function

    Public Function GetLatestFrontFirmwareVersion() As Integer
        Return MAX_ACCEPTED_FW_VERSION_NEOPlus_FRONTAL
    End Function

    Public Function GetLatestFirmwareBuild() As Integer
        Return MAX_ACCEPTED_FW_VERSION_NEOPlus_BUILD
    End Function

    Public Function GetLatestFrontFirmwareBuild() As Integer
        Return MAX_ACCEPTED_FW_VERSION_NEOPlus_FRONTAL_BUILD
    End Function

    Public Function GetLatestMipaudFirmwareVersion() As String
        Return MAX_ACCEPTED_FW_VERSION_NEOPlus_MIPAUD
    End Function


#End Region

#Region "Subrutines"

    ''' <summary>
    ''' Only sets the flag; the timer tick runs the firmware check and the device info refresh, then
    ''' clears it.
    ''' </summary>
    Private Sub neoDataOnDate() Handles neo.data_On_Date
        'Method that marks that it is necessary to update some TabPages (is executed just one time)
        needToUpdatePanel = True
    End Sub

    ''' <summary>
    ''' Main periodic loop. The static flag stops a tick from running while an earlier one is still
    ''' inside, which can happen because the MessageBox calls here run their own message loop. While
    ''' a reconnect is in progress, each tick performs one step and returns. Any exception inside
    ''' the Try is swallowed, and Finally releases the flag.
    ''' </summary>
    Private Sub TimerRefresco_Tick(sender As Object, e As EventArgs) Handles TimerRefresco.Tick

        ' "One by one" semaphore: this method will run just one time at once
        Static semaphoreInUse As Boolean = False
        Dim DeviceTime As Date

        If semaphoreInUse Then Return
        semaphoreInUse = True

        AdjustLeftScroll()
        ' Runs before the Try, on every tick, including the reconnect ticks.
        If UdpPasswordIsNeeded Then
            ProcessUdpPassword()
        End If

        Try

            If reconnectStep <> MainForm.ReconnectSteps.RECONNECT_STEP_IDLE Then

                ' The sequence advances one step per tick: close, reopen, then done and back to
                ' idle. Any other non-idle step only increments, so each step in between takes one
                ' tick.
                Select Case reconnectStep

                    Case MainForm.ReconnectSteps.RECONNECT_STEP_CLOSE

                        ' The step is advanced first, so the next tick moves on even if closing
                        ' throws into the swallowed catch.
                        reconnectStep += 1
                        CloseSecondaryForms()
                        If neo IsNot Nothing Then
                            neo.pClose()
                            neo = Nothing
                        End If

                    Case MainForm.ReconnectSteps.RECONNECT_STEP_REOPEN

                        reconnectStep += 1

                        ' Reopen device and try to connect
                        neo = New MELDAREL.Device.NEO240EN()
                        neo.pSetLanguage("en-US")
                        ' Before the link exists, auto time update is on only when the clock check
                        ' has already happened and auto update is enabled. After a successful
                        ' connect it follows ENABLE_TIME_AUTO_UPDATE alone.
                        neo.foSetTimeAutoUpdateEnable(timeCheckDone And ENABLE_TIME_AUTO_UPDATE)
                        ' A "state" of 1 in the returned result means the connect succeeded.
                        ' Otherwise the new object stays unconnected, and the sequence still moves
                        ' on to done.
                        If neo.foConnect(user_ip, UDP_PORT, False, Nothing)("state") = 1 Then
                            neo.pSetOnline(False, 0, 0, 140)
                            neo.BroadcastMode = broadcastConnectionMode
                            neo.foSetTimeAutoUpdateEnable(ENABLE_TIME_AUTO_UPDATE)
                        End If

                    Case MainForm.ReconnectSteps.RECONNECT_STEP_DONE

                        reconnectStep = MainForm.ReconnectSteps.RECONNECT_STEP_IDLE
                        needToUpdatePanel = True
                        ' As after a connect, the check is new for the new link, so its end enables the side buttons again.
                        fwCompatibilityCheckDone = False

                    Case Else
                        reconnectStep += 1

                End Select

                Return
            End If

            ' Enable EMG actions when it is enabled
            If EnableEMGCommands And neo IsNot Nothing Then
                neo.EnableAllActionsWhenEMGActive("EMG_PASSWORD_PLACEHOLDER", 5)
            End If

            UpdateFormLayout()
            RefreshConnectionInfo()

            ' On connection, read the device time and compare it with local
            If neo IsNot Nothing AndAlso neo.Connected And timeCheckDone = False Then
                ' timeCheckDone is set once a device time read returns state 1, so the comparison
                ' and its prompt happen at most once.
                If neo.foGetDeviceTime(DeviceTime, 1000)("state") = 1 Then
                    timeCheckDone = True
                    ' A gap of 60 seconds or more in either direction prompts. Example: device
                    ' 10:00:00 against local 10:01:30 is 90 seconds.
                    If Math.Abs((DeviceTime - Date.Now).TotalSeconds) >= 60 Then
                        If MessageBox.Show("Date-time mismatch:" & vbCrLf & vbCrLf &
                                           "Device = " & DeviceTime.ToString("HH:mm:ss MM/dd/yyyy ") & vbCrLf &
                                           "Local = " & Date.Now.ToString("HH:mm:ss MM/dd/yyyy") & vbCrLf & vbCrLf &
                                           "Update?", "Date-time mismatch",
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                            ' Yes pushes the local time to the device and turns auto update on; No
                            ' turns it off in the shared flag.
                            ENABLE_TIME_AUTO_UPDATE = True
                            neo.foSetTime()
                            neo.foSetTimeAutoUpdateEnable(True)
                        Else
                            ENABLE_TIME_AUTO_UPDATE = False
                        End If
                    End If
                End If
            End If

            If needToUpdatePanel Then
                ' Runs only after the device event handler or a finished reconnect has set the
                ' flag.
                CheckCompatibleFwVersion()
                RefreshDeviceInfo()
                needToUpdatePanel = False
            End If

            ' Refresh local errors only when it's possible to read
            If (Date.Now - lastLocalErrorsT).TotalSeconds >= 5 Then
                RefreshLocalErrors()
                lastLocalErrorsT = Now()
            End If

            refreshLocalErrorsIndicator()

        Catch ex As Exception

        Finally
            ' In the end, clean the semaphore so this method can run another time
            semaphoreInUse = False
        End Try

    End Sub

    ''' <summary>
    ''' Applies the visibility rules only when the connected state, master role, user level or
    ''' saved-password state differs from the values kept in the static variables. With no device,
    ''' master counts as True, so the first tick differs from the initial False and the layout is
    ''' drawn once at start.
    ''' </summary>
    Private Sub UpdateFormLayout()
        Static deviceConnectedPrev As Boolean = False
        Static deviceIsMasterPrev As Boolean = False
        Static userLevelPrev As UInt16 = 0
        Static savedPasswordPrev As Boolean = False

        Dim deviceConnected As Boolean = False  ' True if the device is connected (UDP or COM)
        Dim deviceIsMaster As Boolean = False
        If neo Is Nothing Then
            deviceConnected = False
            deviceIsMaster = True
        Else
            deviceConnected = neo.Connected
            deviceIsMaster = neo.NeoConfig.deviceInfo.master
        End If

        ' Check if UI must be redrawn: On connect, disconnect, or user change
        If deviceIsMaster <> deviceIsMasterPrev Or deviceConnected <> deviceConnectedPrev Or userAccessLevel <> userLevelPrev Or gotSavedPassword <> savedPasswordPrev Then
            ' The title here always shows the access level, without the level 3 rule that
            ' RefreshFormTitle uses.
            Text = BrandTextHelper.BrandText("NEOAPP " + app_build_num + "  (Access level: L" + userAccessLevel.ToString() + ")")

            ' Redraw some elements of the form
            checkBroadcast.Visible = False
            btnUdpClients.Visible = userAccessLevel >= 4
            btnDebugTools.Visible = userAccessLevel >= 5
            EnableEMGDebugConfigToolStripMenuItem.Visible = userAccessLevel >= 4
            ShowPasswordsToolStripMenuItem1.Visible = userAccessLevel >= 6
            btnAesMonitor.Visible = userAccessLevel >= 6
            ' Remember and forget are opposites, so exactly one of them is enabled.
            RememberPasswordToolStripMenuItem.Enabled = Not gotSavedPassword
            ForgetPasswordToolStripMenuItem1.Enabled = gotSavedPassword

            RedrawFunctionButtons()

            ' Remember the current state for the next comparison
            userLevelPrev = userAccessLevel
            deviceConnectedPrev = deviceConnected
            deviceIsMasterPrev = deviceIsMaster
            savedPasswordPrev = gotSavedPassword

        End If
    End Sub

    ''' <summary>
    ''' Fills the model, AP, build and IP labels only for a connected device. OEM models go through
    ''' BrandText. The build text joins the main and front builds; for example, builds 12 and 3 give
    ''' "b12.3".
    ''' </summary>
    Private Sub RefreshDeviceInfo()

        If neo IsNot Nothing Then
            If neo.Connected Then
                With neo.NeoConfig.deviceInfo
                    If .oemDevice Then
                        labelModel.Text = BrandTextHelper.BrandText(.modelo)
                    Else
                        labelModel.Text = .modelo
                    End If
                    labelAP.Text = "AP: " & .ap_ver
                    labelBuildNum.Text = "b" & .etxBuildNum.ToString & "." & .frontBuildNum.ToString
                    labelIP.Text = "IP: " & user_ip
                End With
                RefreshStatusUpperBar()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Picks one status in priority order: not connected, firmware not compatible (from
    ''' linkedToValidFw), ready when OnDate is True, otherwise working.
    ''' </summary>
    Private Sub RefreshConnectionInfo()

        Dim deviceConnected As Boolean = False    ' True if the device is connected (UDP or COM)
        If neo IsNot Nothing Then
            deviceConnected = neo.Connected
        End If

        If deviceConnected = False Then
            labelConnected.Text = "Not connected"
            labelConnected.ForeColor = If(labelNotConnectedColor, New Color)
        Else
            If linkedToValidFw = False Then
                labelConnected.Text = "FW not compatible"
                labelConnected.ForeColor = If(labelNotConnectedColor, New Color)
            ElseIf neo.OnDate() Then
                labelConnected.Text = "Ready"
                labelConnected.ForeColor = Color.MediumSeaGreen
            Else
                labelConnected.Text = "Working"
                labelConnected.ForeColor = Color.Peru
            End If
        End If

    End Sub

    ''' <summary>
    ''' Levels 3 and above show the access level in the title; lower levels show only the app name
    ''' and build.
    ''' </summary>
    Private Sub RefreshFormTitle()

        If userAccessLevel >= 3 Then
            Text = BrandTextHelper.BrandText("NEOAPP " + app_build_num + "  (Access level: L" + userAccessLevel.ToString() + ")")
        Else
            Text = BrandTextHelper.BrandText("NEOAPP " + app_build_num)
        End If

    End Sub

    ''' <summary>
    ''' Acts only when the left panel height differs from the value stored in gamma. On the first
    ''' such call gamma is 0, so the original control positions are captured and no shift is
    ''' applied. Below 570 pixels (144 + 426), the splitter goes to 144 and, on later calls, the
    ''' controls sit 9 pixels right of those positions. Otherwise the splitter goes to 126 and the
    ''' controls return to the captured positions. Example: a height of 500 gives 144.
    ''' </summary>
    Private Sub AdjustLeftScroll()
        Static gamma As Integer = 0
        Static connectionPanelLocationPrev As Drawing.Point = New Point(0, 0)
        Static linkedIPLocationPrev As Drawing.Point = New Point(0, 0)
        Static labelsPanelLocationPrev As Drawing.Point = New Point(0, 0)
        Static discLogoLocationPrev As Drawing.Point = New Point(0, 0)
        Static connectButtonLocationPrev As Drawing.Point = New Point(0, 0)

        If gamma <> SplitContainerLeft.Panel2.Height Then    ' Do just when it is necessary
            If gamma = 0 Then
                connectionPanelLocationPrev = panelConnection.Location
                linkedIPLocationPrev = panelLinkedIP.Location
                labelsPanelLocationPrev = panelStatusLabels.Location
                discLogoLocationPrev = btnDiscLogo.Location
                connectButtonLocationPrev = btnConnect.Location
            End If

            If SplitContainerLeft.Panel2.Height < (144 + 426) Then   ' Adjust just to the smaller "FunctionButton" TabPage
                SplitContainerLeft.Panel2.HorizontalScroll.Maximum = 0
                SplitContainerLeft.Panel2.AutoScroll = False
                SplitContainerLeft.Panel2.VerticalScroll.Visible = False
                SplitContainerLeft.Panel2.AutoScroll = True
                SplitContainerMain.SplitterDistance = 144
                If gamma <> 0 Then  ' Ad-hoc implementation: these elements move right
                    panelConnection.Location = connectionPanelLocationPrev + New Size(9, 0)
                    panelLinkedIP.Location = linkedIPLocationPrev + New Size(9, 0)
                    panelStatusLabels.Location = labelsPanelLocationPrev + New Size(9, 0)
                    btnDiscLogo.Location = discLogoLocationPrev + New Size(9, 0)
                    btnConnect.Location = connectButtonLocationPrev + New Size(9, 0)
                End If
            Else
                SplitContainerLeft.Panel2.VerticalScroll.Visible = False
                SplitContainerLeft.Panel2.HorizontalScroll.Visible = False
                SplitContainerMain.SplitterDistance = 126
                If gamma <> 0 Then  ' Ad-hoc implementation: these elements back to the original position
                    panelConnection.Location = connectionPanelLocationPrev
                    panelLinkedIP.Location = linkedIPLocationPrev
                    panelStatusLabels.Location = labelsPanelLocationPrev
                    btnDiscLogo.Location = discLogoLocationPrev
                    btnConnect.Location = connectButtonLocationPrev
                End If
            End If

            gamma = SplitContainerLeft.Panel2.Height
        End If
    End Sub

    ''' <summary>
    ''' Moves panelExtensionInfo onto the form itself, 5 pixels from the top and right-aligned with
    ''' a 16-pixel margin. Example: a form width of 1000 and a panel width of 300 give x = 684. It
    ''' then redraws the function buttons and the upper status bar.
    ''' </summary>
    Private Sub RedrawLeftAndUpperBars()

        panelExtensionInfo.Parent = Me    ' Move to the top of form
        panelExtensionInfo.Location = New Point(Size.Width - panelExtensionInfo.Size.Width - 16, 5)   ' 5 looks better in the result window
        panelExtensionInfo.BringToFront()     ' Put in top

        'Redraw function buttons
        RedrawFunctionButtons()

        'Refresh items in the status upper bar
        RefreshStatusUpperBar()

    End Sub

#End Region

End Class

' Status-bar and event handling for the main form: it reflects the link and firmware state of
' `neo` in the upper status panels, side buttons and live-error indicator, and turns device events
' into user messages. Device event handlers only record a value in `last_event` or raise
' `UdpPasswordIsNeeded`, and `TimerEventos_Tick` later acts on those flags, showing dialogs or
' running the UDP password exchange. The live-error count comes either from the log form's error
' list or from a device request, and its indicator state lives in the shared fields `localErrors`,
' `localErrorsCount` and `notifyLocalErrors`. Transient text goes to `lblGlobalInfo` through
' `addMessage`, which stamps `lastMessageT` so the timer can blank it about three seconds later.
Imports System.IO
Imports NEOAPP.My.Resources
Imports MELDAREL.Device
Imports System.Threading

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Events recorded by the device handlers below and reported by `TimerEventos_Tick`;
    ''' `last_event` holds a single value, so a later event overwrites one the timer has not yet
    ''' shown.
    ''' </summary>
    Private Enum NEO_EVENTS As Byte
        NONE = 0
        TRANSFER_ERROR = 1
        TRANSFER_ABORTED = 2
        TRANSFER_DENIED_BUSY = 3
        TRANSFER_DENIED_NOEXIST = 4
        TRANSFER_DENIED_READ_ERROR = 5
        TRANSFER_DENIED_UNESPECIFIED = 6
        TRANSFER_SUCCESS = 7
        TRANSFER_OK_UNPLUG_NEO = 8
        RESET_OCCURED = 9
        FIRMWARE_UPDATE_SUCCESS = 10
        FIRMWARE_UPDATE_ERROR = 11
    End Enum

    Private Enum ReconnectSteps As UInt16 'Reconnection FSM steps
        RECONNECT_STEP_IDLE = 0
        RECONNECT_STEP_BEGIN = 1
        RECONNECT_STEP_WAIT1 = 2
        RECONNECT_STEP_WAIT2 = 3
        RECONNECT_STEP_WAIT3 = 4
        RECONNECT_STEP_WAIT4 = 5
        RECONNECT_STEP_CLOSE = 6
        RECONNECT_STEP_WAIT5 = 7
        RECONNECT_STEP_WAIT6 = 8
        RECONNECT_STEP_REOPEN = 9
        RECONNECT_STEP_DONE = 10
    End Enum

    'Aux frames

    'Buttons UI styles

    'Application class-level variables

#Region "GUI-FW LEVEL"
    ''' <summary>
    ''' Shows the status panels only while linked to valid firmware, picks the master or extension
    ''' layout, colours the EMG/FLT/DIS labels from the device system status, and asks for a
    ''' live-error refresh when the FLT flag turns off.
    ''' </summary>
    Private Sub RefreshStatusUpperBar()
        Dim linked As Boolean = False
        Dim isMaster As Boolean = True

        ' With no device object the form is treated as an unlinked master, so the else branch
        ' below hides every panel and greys the three labels.
        If (neo Is Nothing) Then
            linked = False
            isMaster = True
        Else
            linked = neo.Connected
            isMaster = neo.NeoConfig.deviceInfo.master
        End If

        ' Both a live connection and `linkedToValidFw` are required; without either, the branch
        ' below hides the bar rather than reading `NeoConfig`.
        If linked And Me.linkedToValidFw Then
            'Mostrar barra de estado
            Me.panelStatusLabels.Visible = isMaster 'True
            Me.panelExtensionInfo.Visible = Not isMaster
            Me.panelExtensionTag.Visible = Not isMaster

            'Dock (or not dock) panels depending of master/extension mode
            If isMaster Then
                Me.panelExtensionTag.Dock = DockStyle.None
                Me.panelStatusLabels.Dock = DockStyle.Top
            Else
                Me.panelStatusLabels.Dock = DockStyle.None
                Me.panelExtensionTag.Dock = DockStyle.Top
            End If

            'Comprobar activación de EMG en firmware
            If neo.NeoConfig.systemStatus.EMG_Active Then
                LabelStatusEMG.ForeColor = Color.Red
            Else
                LabelStatusEMG.ForeColor = Color.DimGray
            End If

            'Comprobar activación de FLT en firmware
            If neo.NeoConfig.systemStatus.FLT_Active Then
                LabelStatusFLT.ForeColor = Color.Gold
            Else
                LabelStatusFLT.ForeColor = Color.DimGray
                ' Falling edge only: when FLT was active on the previous refresh and is now clear,
                ' live errors are recounted once. For example, with `lastStatusFLt` True and FLT
                ' now False, `RefreshLocalErrors` runs and `lastStatusFLt` then becomes False, so
                ' later refreshes skip it.
                If (Me.lastStatusFLt) Then
                    'Actualizar errores locales
                    RefreshLocalErrors()
                    Me.lastLocalErrorsT = Now
                End If
            End If
            Me.lastStatusFLt = neo.NeoConfig.systemStatus.FLT_Active

            'Comprobar activación de DIS en firmware
            If neo.NeoConfig.systemStatus.DIS_Active Then
                LabelStatusDIS.ForeColor = Color.Gold
            Else
                LabelStatusDIS.ForeColor = Color.DimGray
            End If

            'Comprobar estado de extensión de flexnet en label status bar
            If (isMaster = False) Then
                ' Extension mode: the labels show whether this unit is bound to a master, that
                ' master's address and whether the link is active.
                With neo.NeoConfig.flexnetSlaveConfig
                    If .linkedToAMaster Then
                        If Not (.masterIP Is Nothing) Then
                            LabelExtensionInfo.Text &= " (Linked to master " & .masterIP(0).ToString & "." & .masterIP(1).ToString & "." & .masterIP(2).ToString & "." & .masterIP(3).ToString & ")"
                        Else
                            LabelExtensionInfo.Text &= " (Master linked, unknown IP)"
                        End If
                        If (.linkActive) Then
                            LabelExtensionConnection.Text = "Connected"
                            LabelExtensionConnection.ForeColor = Color.SeaGreen
                        Else
                            LabelExtensionConnection.Text = "Not Connected"
                            LabelExtensionConnection.ForeColor = Color.Brown
                        End If
                    End If
                    LabelExtensionConnection.Visible = .linkedToAMaster
                    labelExtensionUnlink.Visible = .linkedToAMaster

                    ' The info text is rebuilt from empty here, so anything the block above
                    ' appended is replaced by the text built below.
                    LabelExtensionInfo.Text = String.Empty
                    If .linkedToAMaster Then
                        LabelExtensionInfo.Text &= "Linked to master"

                        If Not (.masterIP Is Nothing) Then
                            LabelExtensionInfo.Text &= " " & .masterIP(0).ToString & "." & .masterIP(1).ToString & "." & .masterIP(2).ToString & "." & .masterIP(3).ToString
                        Else
                            LabelExtensionInfo.Text &= " (unknown IP)"
                        End If

                        If (.linkActive) Then
                            LabelExtensionConnection.Text = "Connected"
                            LabelExtensionConnection.ForeColor = Color.LightGreen
                        Else
                            LabelExtensionConnection.Text = "Not Connected"
                            LabelExtensionConnection.ForeColor = Color.Brown
                        End If

                    Else
                        LabelExtensionInfo.Text &= " (no master link)"
                    End If
                End With
            End If
        Else
            'Ocultar barra de estado y quitar estados de labels
            Me.panelStatusLabels.Visible = False
            Me.panelExtensionInfo.Visible = False
            Me.panelExtensionTag.Visible = False
            Me.panelExtensionTag.Dock = DockStyle.None
            Me.panelStatusLabels.Dock = DockStyle.None

            LabelStatusEMG.ForeColor = Color.DarkGray
            LabelStatusFLT.ForeColor = Color.DarkGray
            LabelStatusDIS.ForeColor = Color.DarkGray

        End If

    End Sub

    ''' <summary>
    ''' Enables the side buttons from link state, master or extension role, `modeZes80`, model code
    ''' and the firmware version in `etxFwVer`, then restyles all side buttons and highlights the
    ''' last pressed one.
    ''' </summary>
    Private Sub RedrawFunctionButtons()
        Dim linked As Boolean
        Dim isMaster As Boolean
        Dim auxExtract As Boolean
        Dim boundInIdleMode As Boolean

        linked = False
        isMaster = False
        auxExtract = False
        boundInIdleMode = True

        ' Default roles when no device exists: unlinked master with `boundInIdleMode` True, which
        ' still leaves the Logs and Audio Messages buttons enabled below.
        If (neo Is Nothing) Then
            linked = False
            isMaster = True
        Else
            ' "Linked" here also requires the firmware compatibility check to be finished, which
            ' is stricter than the test in `RefreshStatusUpperBar`.
            linked = neo.Connected And Me.linkedToValidFw And Me.fwCompatibilityCheckDone
            isMaster = neo.NeoConfig.deviceInfo.master
            boundInIdleMode = Not Me.Bound
        End If

        Me.btnZoneManager.Enabled = linked
        Me.btnGPIO.Enabled = linked
        Me.btnETXComm.Enabled = linked
        Me.btnSystem.Enabled = linked
        Me.btnFileTransfer.Enabled = linked
        Me.btnSupervision.Enabled = linked
        Me.btnMeasurements.Enabled = linked
        Me.btnVumeters.Enabled = linked
        Me.btnDSPMonitor.Enabled = linked
        Me.btnDebugTools.Enabled = linked
        ' The Logs button stays usable while not linked as long as the form is not `Bound`.
        Me.btnLogs.Enabled = If(linked, True, boundInIdleMode)
        ' `AndAlso` keeps `neo.NeoConfig` from being read when not linked; the button needs an
        ' `etxFwVer` of 300 or more.
        Me.btnAesModule.Enabled = linked AndAlso neo.NeoConfig.deviceInfo.etxFwVer >= 300

        Me.btnEvents.Enabled = linked And isMaster And (Me.modeZes80 = False)
        ' `And` binds tighter than `AndAlso`, so the model-code test, which reads `neo`, is
        ' evaluated only when linked, master and not in Z80 mode; Z80 and NEO_PLUS models never
        ' get Flexnet.
        Me.btnFlexnet.Enabled = linked And isMaster And (Me.modeZes80 = False) AndAlso ((neo.NeoConfig.deviceInfo.modelCode <> NEO240EN.NEO_DEVICE_MODELS.Z80) And (neo.NeoConfig.deviceInfo.modelCode <> NEO240EN.NEO_DEVICE_MODELS.NEO_PLUS))

        Me.btnAcsinet.Enabled = linked And isMaster And (Me.modeZes80 = False)
        ' The long label is used when unlinked or on a NeoPlus whose `etxFwVer` is above 301; any
        ' other linked device gets "ACSI Devices".
        If linked = False Then
            Me.btnAcsinet.Text = "ACSI && ACSINet"
        ElseIf neo.NeoConfig.deviceInfo.isNeoPlus And neo.NeoConfig.deviceInfo.etxFwVer > 301 Then
            Me.btnAcsinet.Text = "ACSI && ACSINet"
        Else
            Me.btnAcsinet.Text = "ACSI Devices"
        End If

        ' `And` binds tighter than `Or`, so this is (linked master outside Z80 mode) or
        ' idle-bound; the second term alone enables the button even with no device.
        Me.btnAudioMessages.Enabled = linked And isMaster And (Me.modeZes80 = False) Or boundInIdleMode

        Me.btnSerialPorts.Enabled = linked And isMaster And (Me.modeZes80 = False)
        Me.btnPresets.Enabled = linked And isMaster And (Me.modeZes80 = False)
        ' The version test below sets the final value: linked master with `etxFwVer` of 140 or
        ' more, otherwise disabled.
        Me.btnUdpClients.Enabled = linked And isMaster
        If (linked And isMaster) Then
            Me.btnUdpClients.Enabled = (neo.NeoConfig.deviceInfo.etxFwVer >= 140)
        Else
            Me.btnUdpClients.Enabled = False
        End If

        Me.btnAesMonitor.Enabled = linked

        'Auxiliar embedded frame in mainForm or just independent form
        If Iniciado And (Not (embeddedForm Is Nothing)) Then
            ' The extract button is shown only once the form is started, a form is embedded and at
            ' least one `auxFrameForms` entry is Nothing.
            For i As Integer = 0 To auxFrameForms.Length - 1
                If (auxFrameForms(i) Is Nothing) Then
                    auxExtract = True
                    Exit For
                End If
            Next i
        Else
            auxExtract = False
        End If

        Me.btnExtract.Visible = auxExtract 'Mostrar solo si existe embeddedForm

        ' Every side button is first reset to the normal style, so only the button restyled below
        ' keeps the selected look.
        If (Not Me.sideButtonsList Is Nothing) Then
            For Each b As Button In sideButtonsList
                b.FlatAppearance.BorderSize = 1
                b.FlatAppearance.BorderColor = SideButtonBorderColor
                b.ForeColor = SideButtonTextColor
                b.BackColor = SideButtonBackColor
                b.FlatAppearance.MouseOverBackColor = SideButtonMouseOverColor
                b.FlatAppearance.MouseDownBackColor = SideButtonMouseDownColor
                b.ForeColor = SideButtonTextColor
            Next b
        End If

        If (Not Me.embeddedForm Is Nothing) And (Not Me.lastPressedButton Is Nothing) Then
            ' Puts the extract button 4 pixels inside the top-right corner of the selected button;
            ' e.g. a button at (10,100) that is 200 wide with a 20-wide extract button gives
            ' (186,104).
            btnExtract.Location = New Point(Me.lastPressedButton.Location.X + Me.lastPressedButton.Width - btnExtract.Width - 4, Me.lastPressedButton.Location.Y + 4)
            btnExtract.BringToFront()

            Me.lastPressedButton.FlatAppearance.BorderSize = 2
            Me.lastPressedButton.FlatAppearance.BorderColor = SideButtonBorderColorSelected
            Me.lastPressedButton.FlatAppearance.MouseOverBackColor = SideButtonBackColor
            Me.lastPressedButton.FlatAppearance.MouseDownBackColor = SideButtonBackColor
            Me.lastPressedButton.ForeColor = SideButtonTextColorSelected
        End If
    End Sub
#End Region

#Region "TESTING"
    ''' <summary>
    ''' Opens the login dialog in its save-password mode and records the outcome in
    ''' `gotSavedPassword` before refreshing the layout.
    ''' </summary>
    Private Sub RememberPasswordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RememberPasswordToolStripMenuItem.Click
        Dim passForm As formLogin

        ' Any result other than OK, including the user cancelling, is reported as a failed save
        ' and clears `gotSavedPassword`.
        passForm = New formLogin("", Me.userAccessLevel, False, False)
        If (passForm.ShowDialog = DialogResult.OK) Then
            MessageBox.Show("Password has been saved!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.gotSavedPassword = True
        Else
            MessageBox.Show("An error occurred during the saving process!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.gotSavedPassword = False
        End If
        passForm.Dispose()

        UpdateFormLayout()
        Return
    End Sub

    Private Sub ForgetPasswordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForgetPasswordToolStripMenuItem1.Click
        If (MessageBox.Show("The saved user password will be removed, confirm?", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = DialogResult.OK) Then
            Me.gotSavedPassword = False
            SaveConfig(True) 'Eliminate saved password on config file
            UpdateFormLayout()
        End If
        Return
    End Sub

    ''' <summary>
    ''' Lets the user switch access level through the login dialog; the main form is disabled while
    ''' the dialog is open and re-enabled after it is disposed.
    ''' </summary>
    Private Sub ChangeAccessLevelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeAccessLevelToolStripMenuItem.Click
        Dim passForm As formLogin
        Dim accessChanged As Boolean

        accessChanged = False
        passForm = New formLogin("", Me.userAccessLevel, True, False)
        Me.Enabled = False

        passForm.StartPosition = FormStartPosition.CenterParent

        ' A short pause of 150 ms before the dialog opens.
        Threading.Thread.Sleep(150)
        passForm.ShowDialog()

        ' The new level is accepted only when it is 3 or higher and differs from the current one;
        ' e.g. a current level of 3 with a returned 3 changes nothing and logs no message.
        If (passForm.AccessLevel >= 3) And (passForm.AccessLevel <> Me.userAccessLevel) Then
            Me.userAccessLevel = passForm.AccessLevel
            If (passForm.savePassRequest = True) Then
                ' When the dialog asked to save the password, the save flow is run directly, which
                ' opens a second login dialog.
                RememberPasswordToolStripMenuItem_Click(Nothing, Nothing)
            Else
                Me.gotSavedPassword = False
            End If

            accessChanged = True
        End If
        passForm.Dispose()
        passForm = Nothing
        Me.Enabled = True

        If (accessChanged = True) Then
            UpdateFormLayout()
            addMessage("User's access level changed to L" & Me.userAccessLevel.ToString)
        End If

        Return
    End Sub

    Private Sub ShowPasswordsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowPasswordsToolStripMenuItem1.Click
        'Load saved password
        Dim passForm As formLogin
        passForm = New formLogin("", Me.userAccessLevel, False, True)
        passForm.ShowDialog()
        passForm.Dispose()
        Return
    End Sub

#End Region 'TESTING

#Region "APPLICATION - SPECIFIC"
    Private Sub ProcessUdpPassword()

        ' Runs only when no password exchange is already in progress;
        ' `setUserPasswordProcessState` and `udpPassAccessValid` clear that flag.
        If (Me.UserPasswordIsProccessing = False) Then
            ' Values up to 9999 (passwords are 0000 to 9999) count as a known password and are resent
            ' without asking. 65535 marks it unknown. D4 zero-pads, e.g. 42 is sent as "0042".
            If (Me.UdpAccessPassword <= 9999) Then
                'Password and state already known, verificar
                neo.foSetUserUdpPassAccess(Me.UdpAccessPassword.ToString("D4"), False)
            Else
                'Pass is unknown, needs IO with user
                If (Me.formUdpPassAccess Is Nothing) Then
                    ' Marks the exchange as running before the modal dialog opens so that re-entry
                    ' through the timer does nothing.
                    Me.UserPasswordIsProccessing = True
                    Me.formUdpPassAccess = New formUdpPassAccess(neo, Me.Location, Me, False)
                    ' Cancelling the password dialog triggers the Connect button.
                    If (Me.formUdpPassAccess.ShowDialog() = DialogResult.Cancel) Then
                        Me.btnConnect.PerformClick()
                    End If
                End If
            End If

            ' Cleared on both paths, including when a password form already exists and nothing was
            ' shown; `udpPassAccessValid` sets it again if the device rejects the password.
            Me.UdpPasswordIsNeeded = False

        End If

        Return
    End Sub

    ''' <summary>
    ''' Only raises a flag; the password work is done later on the UI timer by `ProcessUdpPassword`.
    ''' </summary>
    Private Sub passwordIsNeeded() Handles neo.evUdpPassAccessRequest
        Me.UdpPasswordIsNeeded = True
        Return
    End Sub

    ''' <summary>
    ''' Lets the password form report when its exchange has started or ended, so
    ''' `ProcessUdpPassword` and `udpPassAccessValid` see the current state.
    ''' </summary>
    Protected Friend Sub setUserPasswordProcessState(ByVal state As Boolean)
        Me.UserPasswordIsProccessing = state
        Return
    End Sub

    ''' <summary>
    ''' Handles the device's verdict on a UDP password, either from the silent resend in
    ''' `ProcessUdpPassword` or from the password form.
    ''' </summary>
    Private Sub udpPassAccessValid(ByVal passValid As Boolean) Handles neo.evUdpPassAccessValid
        If (passValid = True) Then
            Me.UdpPasswordIsNeeded = False
        Else
            ' A rejection outside a pending request forgets the stored password (65535), closes
            ' any open password form and flags a new request, so the next timer tick asks the user
            ' again.
            If (Me.UdpPasswordIsNeeded = False) Then
                'Reset local password var and pass state; close user console
                Me.UdpAccessPassword = 65535
                If (Me.formUdpPassAccess Is Nothing = False) Then
                    Me.formUdpPassAccess.Close()
                    Me.formUdpPassAccess = Nothing
                End If
                Me.UserPasswordIsProccessing = False
                Me.UdpPasswordIsNeeded = True
            End If
        End If

        ' While the form is still handling the exchange, it receives the verdict, and on success
        ' the password it holds becomes the stored one for silent resends.
        If (Me.UserPasswordIsProccessing = True) Then
            Me.formUdpPassAccess.setPassAccessValidation(passValid)
            If (passValid = True) Then
                Me.UdpAccessPassword = Me.formUdpPassAccess.getLocalPassword
            End If
        End If

        Return
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("https://support.vendor.example/")
        Return
    End Sub

    ''' <summary>
    ''' Periodic UI work: the pending UDP password request, the timed clearing of the message label
    ''' and the display of the last recorded device event.
    ''' </summary>
    Private Sub TimerEventos_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerEventos.Tick
        ' On any runtime error control jumps to the label at the end, which still resets the
        ' re-entry guard.
        On Error GoTo Err_MD1EMGEJEC_Tick
        Static Refreshing As Boolean = False

        ' The static guard makes a tick return at once while an earlier tick is still inside a
        ' modal dialog; message boxes keep the message loop, and so the timer, running.
        If (Me.Iniciado = False Or Refreshing = True) Then Return
        Refreshing = True

        'Process last password access attempt
        If (Me.UdpPasswordIsNeeded = True) Then
            ProcessUdpPassword()
        End If

        'Delete last message pass some seconds
        If (Me.lastMessageProcess = False) And (DateTime.Now - Me.lastMessageT).TotalSeconds >= 3 Then
            addMessage(String.Empty)
            ' Must follow `addMessage`, because that call sets `lastMessageProcess` back to False;
            ' the reverse order would blank the label again on every tick.
            Me.lastMessageProcess = True
        End If

        'Show events in messagebox
        If (Me.last_event <> NEO_EVENTS.NONE) Then
            ' Taken and cleared before reporting, so an event stored while a dialog is open is
            ' kept for a later tick and the same event is not shown again.
            Dim ev = last_event
            last_event = NEO_EVENTS.NONE
            Select Case ev
                Case NEO_EVENTS.TRANSFER_OK_UNPLUG_NEO
                    MessageBox.Show("File sent succesfully. Please, wait 30 seconds and then disconnect and connect NEO device from power supply to complete firmware update", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case NEO_EVENTS.TRANSFER_SUCCESS
                    MessageBox.Show("File transfer success", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case NEO_EVENTS.TRANSFER_ERROR
                    MessageBox.Show("File transfer error", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Case NEO_EVENTS.TRANSFER_DENIED_BUSY
                    MessageBox.Show("File transfer denied: system busy", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Case NEO_EVENTS.TRANSFER_DENIED_NOEXIST
                    MessageBox.Show("File transfer denied: file does not exist", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Case NEO_EVENTS.TRANSFER_DENIED_READ_ERROR
                    MessageBox.Show("File transfer denied: read error", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Case NEO_EVENTS.TRANSFER_DENIED_UNESPECIFIED
                    MessageBox.Show("File transfer denied: unknown error", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Case NEO_EVENTS.TRANSFER_ABORTED
                    MessageBox.Show("File transfer aborted", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Case NEO_EVENTS.RESET_OCCURED
                    addMessage("Device reset occured")
                Case NEO_EVENTS.FIRMWARE_UPDATE_SUCCESS
                    MessageBox.Show("Firmware update received OK", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case NEO_EVENTS.FIRMWARE_UPDATE_ERROR
                    MessageBox.Show("Firmware update error occurred", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End Select
        End If
' Error and normal paths both end here, so `Refreshing` is always released.
Err_MD1EMGEJEC_Tick:

        Refreshing = False
        Return
    End Sub

    ''' <summary>
    ''' Device handlers from here on only record an event while `Iniciado` is set; events arriving
    ''' before start-up are dropped rather than queued.
    ''' </summary>
    Private Sub FirmwareUpdateResult(ByVal ok As Boolean) Handles neo.firmware_update_result
        If Me.Iniciado = True Then
            If ok = True Then
                Me.last_event = NEO_EVENTS.FIRMWARE_UPDATE_SUCCESS
            Else
                Me.last_event = NEO_EVENTS.FIRMWARE_UPDATE_ERROR
            End If
        End If
        Return
    End Sub

    Private Sub FileTransferOk() Handles neo.udp_file_transfer_ok
        If Me.Iniciado = True Then
            ' Transfer results raised while the log form is reading logs come from that internal
            ' read and are not reported to the user.
            If (Me.formLogs Is Nothing = False) Then
                If (Me.formLogs.getReadingLogInProgress() = True) Then
                    'There is an asynchronous log reading process; skip these non-user events 
                    Return
                End If
            End If
            last_event = NEO_EVENTS.TRANSFER_SUCCESS
        End If
        Return
    End Sub

    Private Sub FileTransferError() Handles neo.udp_file_transfer_error
        If Me.Iniciado = True Then
            If (Me.formLogs Is Nothing = False) Then
                If (Me.formLogs.getReadingLogInProgress() = True) Then
                    'There is an asynchronous log reading process; skip these non-user events 
                    Return
                End If
            End If
            last_event = NEO_EVENTS.TRANSFER_ERROR
        End If
        Return
    End Sub

    Private Sub FileTransferDenied(ByVal reason As NEO240EN.UDP_TRANSFER_DENIED_REASONS) Handles neo.udp_file_transfer_denied
        If Me.Iniciado = True Then
            If (Me.formLogs Is Nothing = False) Then
                If (Me.formLogs.getReadingLogInProgress() = True) Then
                    'There is an asynchronous log reading process; skip these non-user events 
                    Return
                End If
            End If

            ' A reason not listed here leaves `last_event` unchanged.
            Select Case (reason)
                Case NEO240EN.UDP_TRANSFER_DENIED_REASONS.TRANSFER_DENIED_NOEXIST
                    last_event = NEO_EVENTS.TRANSFER_DENIED_NOEXIST
                Case NEO240EN.UDP_TRANSFER_DENIED_REASONS.TRANSFER_DENIED_READ_ERROR
                    last_event = NEO_EVENTS.TRANSFER_DENIED_READ_ERROR
                Case NEO240EN.UDP_TRANSFER_DENIED_REASONS.TRANSFER_DENIED_BUSY
                    last_event = NEO_EVENTS.TRANSFER_DENIED_BUSY
                Case NEO240EN.UDP_TRANSFER_DENIED_REASONS.TRANSFER_DENIED_UNESPECIFIED
                    last_event = NEO_EVENTS.TRANSFER_DENIED_UNESPECIFIED
            End Select
        End If
        Return
    End Sub

    Private Sub FileTransferAborted() Handles neo.udp_file_transfer_aborted
        If Me.Iniciado = True Then
            If (Me.formLogs Is Nothing = False) Then
                If (Me.formLogs.getReadingLogInProgress() = True) Then
                    'There is an asynchronous log reading process; skip these non-user events 
                    Return
                End If
            End If
            last_event = NEO_EVENTS.TRANSFER_ABORTED
        End If
        Return
    End Sub

    ''' <summary>
    ''' Unlike the transfer handlers, the firmware, unplug and reset events are recorded even while
    ''' a log read is running.
    ''' </summary>
    Private Sub UnplugNeoEvent() Handles neo.unplug_to_finish_fw_update
        If Me.Iniciado = True Then
            last_event = NEO_EVENTS.TRANSFER_OK_UNPLUG_NEO
        End If
        Return
    End Sub

    Private Sub ResetOccurred() Handles neo.device_reset_occurred
        If Me.Iniciado = True Then
            last_event = NEO_EVENTS.RESET_OCCURED
        End If
        Return
    End Sub

    'Show message in global lblStatus messages area
    Private Sub addMessage(ByVal text As String)
        ' Default message style: black, regular weight, with the form as sender.
        addMessage(text, Color.Black, False, Me)
        Return
    End Sub

    ''' <summary>
    ''' Writes the status text and restarts the three-second clearing timeout checked in
    ''' `TimerEventos_Tick`; an empty text is how the label is cleared.
    ''' </summary>
    Private Sub addMessage(ByVal text As String, ByVal color As Color, ByVal bold As Boolean, ByVal sender As Object)
        Dim newFontStyle As FontStyle

        newFontStyle = CType(If(bold, FontStyle.Bold, FontStyle.Regular), FontStyle)

        lblGlobalInfo.ForeColor = color
        SetLabelFontStyle(lblGlobalInfo, newFontStyle)
        lblGlobalInfo.Text = text

        Me.lastMessageT = DateTime.Now
        Me.lastMessageProcess = False
    End Sub

    Private Sub clearMessage()
        addMessage(String.Empty)
    End Sub

    Private Sub SetLabelFontStyle(ByVal lbl As Label, ByVal style As FontStyle)
        Dim oldFont As Font = lbl.Font
        ' Returning early when the style already matches avoids creating a new `Font` on every
        ' repeated call.
        If oldFont.Style = style Then Return
        lbl.Font = New Font(oldFont, style)
        ' The old font is disposed only when it is not the parent's `Font` object, since a label
        ' without its own font reports the parent's, and disposing that would affect the parent.
        If lbl.Parent IsNot Nothing AndAlso oldFont IsNot lbl.Parent.Font Then oldFont.Dispose()
    End Sub

    ''' <summary>
    ''' Recounts active live errors, either from the log form's error list or from a device request,
    ''' and sets `notifyLocalErrors` when a new error appears.
    ''' </summary>
    Private Sub RefreshLocalErrors()
        Dim actLoc() As Boolean = Nothing
        Dim notify As Boolean = False
        Dim forms_in_use As Boolean = False
        ' Same link condition as the button logic: connected, valid firmware and compatibility
        ' check done; otherwise the count simply stays 0.
        Dim localErrorsActive As Boolean = (Not (neo Is Nothing) AndAlso (neo.Connected = True)) And Me.linkedToValidFw And Me.fwCompatibilityCheckDone

        ' Reset first, so every path that does not assign a count leaves 0 behind.
        localErrorsCount = 0
        If (localErrorsActive) Then

            'Firmware revision 1.18 or greater needed to request live error flags and FW state (only when idle system)
            If Me.formLogs IsNot Nothing Then
                'Check any log form is in use 
                For i As Integer = 0 To Me.auxFrameForms.Length - 1
                    ' The log form counts as in use only when hosted in one of the aux frames and
                    ' showing its second tab, whose error list then supplies the count.
                    If (Me.formLogs.ParentForm Is Me.auxFrameForms(i)) Then
                        'Filter event from useless pages...
                        If (Me.formLogs.TabControl1.SelectedTab Is Me.formLogs.TabControl1.TabPages(1)) Then
                            'System events selected, use these data and skip ACSI request
                            forms_in_use = True
                            localErrorsCount = CType(Me.formLogs.listBoxErrors.Items.Count, UInt16)
                        End If
                    End If
                Next i
            End If

            'Request status from device if needed
            If forms_in_use = False AndAlso (Me.formLogs Is Nothing OrElse Me.embeddedForm IsNot Me.formLogs OrElse Me.formLogs.TabControl1.SelectedTab IsNot Me.formLogs.TabControl1.TabPages(1)) Then
                'Not forms in use requesting live events; ACSI request
                If (neo.NeoConfig.deviceInfo.etxFwVer >= 118) Then
                    ' Requests the error flag vector from the device; Nothing means the request
                    ' failed and the count stays 0.
                    actLoc = neo.foGetErrorsVector(200)
                    notify = False
                    If actLoc IsNot Nothing Then
                        ' On the first vector every true flag counts and any error at all
                        ' notifies.
                        If Me.localErrors Is Nothing Then
                            'First time events
                            For i As Integer = 0 To actLoc.Length - 1
                                If actLoc(i) = True Then localErrorsCount += 1US
                            Next i
                            notify = (localErrorsCount > 0) 'Some error?
                        Else
                            ' Later vectors notify only on a flag that was false before and is now
                            ' true; e.g. previous {F,T,F} and new {T,T,F} give a count of 2 and
                            ' notify because index 0 rose.
                            For i As Integer = 0 To Me.localErrors.Length - 1
                                If actLoc(i) = True Then
                                    localErrorsCount += 1US
                                    If Me.localErrors(i) = False Then
                                        'Local error activation
                                        notify = True
                                    End If
                                End If
                            Next i
                        End If
                        'Assume new vector
                        Me.localErrors = actLoc
                    Else
                        'Failed to get errors flags
                        localErrorsCount = 0
                    End If
                Else
                    localErrorsCount = 0
                End If
            Else
                'Usaremos la lista de errores del formulario de eventos y no hay que solicitar nada al interfaz
                If (Me.formLogs.TabControl1.SelectedTab Is Me.formLogs.TabControl1.TabPages(1)) Then
                    'System events selected, use these data and skip ACSI request
                    localErrorsCount = CType(Me.formLogs.listBoxErrors.Items.Count, UInt16)
                End If
            End If

            ' This only ever sets the notification; it is cleared by the label click,
            ' `diasableLocalErrorsNotification` or when the count reaches 0.
            If (notify = True) Then
                Me.notifyLocalErrors = True
            End If
        End If

        'Refresh now
        refreshLocalErrorsIndicator()

    End Sub


    Public Sub refreshLocalErrorsIndicator()
        ' Unlinked means the indicator is hidden and its state reset; linked shows "Live Errors:
        ' n", bold while a notification is pending.
        Dim linked As Boolean = (Not (neo Is Nothing) AndAlso (neo.Connected = True)) And Me.linkedToValidFw And Me.fwCompatibilityCheckDone

        If linked = False Then
            resetLocalErrorsIndicator()
            Me.lblLocalErrors.Visible = False
        Else
            'Visible
            Me.lblLocalErrors.Visible = True

            'Refresh notificatio state
            If Me.notifyLocalErrors = True Then
                SetLabelFontStyle(Me.lblLocalErrors, FontStyle.Bold)
            Else
                SetLabelFontStyle(Me.lblLocalErrors, FontStyle.Regular)
            End If

            'Refresh error count
            Me.lblLocalErrors.Text = "Live Errors: " & Me.localErrorsCount.ToString
            ' A count of 0 also drops a pending notification, so the label returns to regular
            ' weight on the next refresh.
            If Me.localErrorsCount > 0 Then
                Me.lblLocalErrors.ForeColor = Color.Maroon
            Else
                Me.notifyLocalErrors = False
                Me.lblLocalErrors.ForeColor = Color.Gainsboro
            End If

        End If

        Return
    End Sub

    ''' <summary>
    ''' Clears the stored vector so the next device read is treated as the first, and clears
    ''' `lastStatusFLt` so no FLT falling edge is seen until FLT is active again.
    ''' </summary>
    Public Sub resetLocalErrorsIndicator()

        Me.localErrors = Nothing
        Me.localErrorsCount = 0
        Me.lastStatusFLt = False
        Me.notifyLocalErrors = False

        Return
    End Sub

    ''' <summary>
    ''' Shows a hand cursor only while connected with errors to list, as a hint that clicking the
    ''' label opens them.
    ''' </summary>
    Private Sub SplitContainerMain_Panel2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLocalErrors.MouseEnter
        If Not (neo Is Nothing) AndAlso (neo.Connected = True) Then
            If Not (Me.localErrorsCount = 0) Then
                Me.Cursor = Cursors.Hand
            End If
        End If
    End Sub

    Private Sub SplitContainerMain_Panel2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLocalErrors.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' With errors present, opens or brings forward the log view on its second tab and then clears
    ''' the notification.
    ''' </summary>
    Private Sub lblLocalErrors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLocalErrors.Click

        Dim opened As Boolean = False
        If Me.localErrorsCount = 0 Then Exit Sub

        'Buscar si está abierta la ventana de Logs
        If (Me.formLogs Is Nothing = False) Then
            ' An aux frame that already hosts the log form is brought to the front with the second
            ' tab selected, instead of opening the form again.
            For i As Integer = 0 To Me.auxFrameForms.Length - 1
                If Me.formLogs.ParentForm Is Me.auxFrameForms(i) Then
                    Me.formLogs.TabControl1.SelectedTab = Me.formLogs.TabControl1.TabPages(1)
                    Me.auxFrameForms(i).BringToFront() 'Poner en primer plano
                    opened = True
                End If
            Next i
        End If

        If (opened = False) Then
            ' Otherwise the Logs button's own handler opens the form, and the second tab is
            ' selected if a form now exists.
            Me.btnLogs.PerformClick() 'Abrir ventana
            If (Me.formLogs Is Nothing = False) Then
                Me.formLogs.TabControl1.SelectedTab = Me.formLogs.TabControl1.TabPages(1)
            End If
        End If

        'Set notify flag
        Me.notifyLocalErrors = False
        refreshLocalErrorsIndicator()

        Return
    End Sub

    ''' <summary>
    ''' Refreshes the indicator only when a pending notification is actually cleared.
    ''' </summary>
    Public Sub diasableLocalErrorsNotification()
        If Me.notifyLocalErrors = True Then
            Me.notifyLocalErrors = False
            refreshLocalErrorsIndicator()
        End If
        Return
    End Sub

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
#End Region 'APPLICATION - SPECIFIC

End Class

' Shows and edits a device's ACSINet domain settings, its receiver and sender list, and the
' profiles of 32 ACSI addresses, with a local bus form hosted in one tab. A timer polls the shared
' NEO240EN object. The sender grid is rebuilt whenever the runtime or IP list version changes,
' while profiles and domain fields reload after the device raises data_On_Date. Any of the three
' edit bars switches the whole form and the hosted local bus form into or out of edit mode
' together; while editing, polling leaves the grids alone and control events mark which parts
' changed. Confirming validates the domain, the profiles and the local bus, builds a device table
' from the profile grid plus the local bus form, and sends only the parts flagged as changed.
Imports MELDAREL.Device
Imports NEOAPP.NEXOApp.SubForms

Public Class formAcsiNet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Device object handed in by the caller; WithEvents lets neoDataOnDate receive its
    ''' data_On_Date event, and every panel reads from its NeoConfig.
    ''' </summary>
    Private WithEvents neo As NEO240EN
    Dim parentLoc As Point = New Point(0, 0)
    ''' <summary>
    ''' True only when the constructor got a device; until then messages are dropped and every timer
    ''' tick returns at once.
    ''' </summary>
    Dim Iniciado As Boolean = False
    ''' <summary>
    ''' Set by the timer while it writes device values into controls, so change handlers can tell
    ''' these programmatic fills from user edits and leave the change flags alone.
    ''' </summary>
    Dim Automatico As Boolean = False
    Dim embedded_mode As Boolean = False
    Dim userAccessLevel As Object = 3
    ''' <summary>
    ''' Single edit state for the whole form; after every switch the three edit bars and the local
    ''' bus form are synced to it.
    ''' </summary>
    Dim editMode As Boolean = False
    ''' <summary>
    ''' Set by domain or sender-grid edits; SendNewACSINetConfiguration may also set it while
    ''' comparing, and the domain configuration is sent only when it is True.
    ''' </summary>
    Dim ACSINetGotChanges As Boolean = False
    ''' <summary>
    ''' Together with appDomainIpListParamVer, this is the version pair last drawn in the sender
    ''' grid; UpdateEditModeVisibility sets it to -1 to force the grid to be redrawn.
    ''' </summary>
    Dim ACSINetRuntimeParamVersion As Short = -1
    Dim appDomainIpListParamVer As Byte = 0
    ''' <summary>
    ''' Set by profile grid edits; together with the local bus form's own flag it decides whether
    ''' the ACSI device table is sent.
    ''' </summary>
    Dim ProfilesGotChanges As Boolean = False
    ''' <summary>
    ''' Created in formLoad, so every method that calls into it assumes Load has already run.
    ''' </summary>
    Dim localBusForm As formAcsiLocalBus = Nothing
    ''' <summary>
    ''' Set when the device reports new data (and while editing), so the next tick outside edit mode
    ''' reloads the panels.
    ''' </summary>
    Dim needToUpdatePanel As Boolean = True

#Region " Constructor & Form Events"

    ''' <summary>
    ''' When neoRef is Nothing only the designer setup runs and Iniciado stays False, which keeps
    ''' the timer and the message events idle. Otherwise the embedded flag hides the back button and
    ''' docks the form to fill its host. The 32 profile rows are created before Iniciado is set.
    ''' </summary>
    Public Sub New(ByRef neoRef As NEO240EN, loc As Point, Optional ByVal embedded As Boolean = False, Optional accessLevel As Byte = 3)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        parentLoc = loc

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        neo = neoRef

        If neoRef IsNot Nothing Then

            embedded_mode = embedded
            ' hide back button if embeded call
            btnBack.Visible = Not embedded


            If embedded_mode Then
                ' Embedded forms fill their container, with a floor of 400 by 200 pixels.
                MinimumSize = New System.Drawing.Size(400, 200)
                Dock = DockStyle.Fill
            End If

            MainForm.ControlEnableDoubleBuffered(dgAcsinetDevices)
            MainForm.ControlEnableDoubleBuffered(dgProfiles)

            userAccessLevel = accessLevel

            ' Rows must exist before the first tick, because UpdateDeviceOnDataGrid addresses them
            ' by index addr - 1.
            BuildProfilesDataGrid()

            Iniciado = True

        End If

        ' Attached even when there is no device; the Iniciado and connection checks in Timer1_Tick
        ' turn those ticks into no-ops.
        AddHandler Timer1.Tick, AddressOf Timer1_Tick
    End Sub

    ''' <summary>
    ''' The local bus form is hosted borderless inside the Local Bus tab, as a child (not top-level)
    ''' form: an MDI child of the main window may not be placed in a tab page (Mono refuses it).
    ''' </summary>
    Private Sub formLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Placed 20 px right and 40 px down from the position the caller passed, e.g. (100, 50)
        ' gives (120, 90).
        Me.Location = Point.Add(parentLoc, New Size(20, 40))
        Me.BringToFront()

        ' The hosted form shares the same device object and embedded flag; its messages are
        ' forwarded through this form's evSendInfo by localBusForm_evSendInfo.
        localBusForm = New formAcsiLocalBus(neo, New Point(0, 0), embedded_mode, 3)
        localBusForm.TopLevel = False
        localBusForm.SuspendLayout()
        localBusForm.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        localBusForm.Parent = TabPageLocalBus
        localBusForm.Dock = DockStyle.Fill
        localBusForm.ResumeLayout()
        localBusForm.Show()
        localBusForm.BringToFront()
        AddHandler localBusForm.evSendInfo, AddressOf localBusForm_evSendInfo

        ' The address button is enabled only for a nonzero domain UID, the same rule
        ' numDomainUid_ValueChanged applies later.
        acsinetAddrBtn.Enabled = numDomainUid.Value <> 0
        acsinetAddrBtn.Location = New System.Drawing.Point(185, 35)
    End Sub

    Private Sub btnBack_Click(sender As System.Object, e As System.EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape only acts when the form is not embedded. In edit mode it offers to discard the edits,
    ''' otherwise it closes the form.
    ''' </summary>
    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' usuario presionando ESCAPE
        If (e.KeyCode = Keys.Escape) And Not embedded_mode Then
            If editMode Then
                If MessageBox.Show(Me, "Configuration is being edited." + vbNewLine + vbNewLine +
                        "Discard changes?", "Configuration Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then

                    ' Discard changes (through the edit bars, so they and the local bus leave edit mode too)
                    MeldarelEditBar_EditModeChanged(False, False)
                End If
            Else
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closing during edit mode asks first, and any answer but OK cancels the close. Nothing is
    ''' sent on close, so pending edits are lost.
    ''' </summary>
    Private Sub formAcsiDevices2_FormClosing(sender As Object, e As Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If editMode Then
            If MessageBox.Show(Me, "ACSINet device's configuration is being edited." + vbNewLine + vbNewLine +
                "Discard changes and exit?", "ACSINet Configuration Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> Windows.Forms.DialogResult.OK Then
                e.Cancel = True
            End If
        End If
    End Sub

#End Region

#Region " Form Events & Properties "


    ''' <summary>
    ''' Status line sink for the host: text, color, bold flag and the originating form. Own messages
    ''' pass Me, while forwarded local bus messages keep their original sender.
    ''' </summary>
    Protected Friend Event evSendInfo(ByVal text As String, ByVal Color As System.Drawing.Color, ByVal bold As Boolean, ByVal sender As Object)

    Private Sub ShowMessage(text As String)
        ShowMessage(text, Color.Black)
    End Sub

    ''' <summary>
    ''' Messages raised before Iniciado is set are dropped without notice.
    ''' </summary>
    Private Sub ShowMessage(ByVal text As String, ByVal textColor As System.Drawing.Color)
        If Iniciado Then
            RaiseEvent evSendInfo(text, textColor, False, Me)
        End If
    End Sub

    ''' <summary>
    ''' Reports whether the device took a request (its result's "state" is 1).
    ''' </summary>
    Private Sub ShowResult(ByVal what As String, ByVal result As Collection)
        ' AndAlso keeps a Nothing result from being indexed; such a result counts as a refusal and
        ' is shown in red.
        If result IsNot Nothing AndAlso result("state") = 1 Then
            ShowMessage(what & " sent")
        Else
            ShowMessage(what & " refused by the device", Color.Red)
        End If
    End Sub

    ''' <summary>
    ''' The embedded local bus panel reports through this form.
    ''' </summary>
    Private Sub localBusForm_evSendInfo(ByVal text As String, ByVal textColor As System.Drawing.Color, ByVal bold As Boolean, ByVal sender As Object)
        If Iniciado Then
            RaiseEvent evSendInfo(text, textColor, bold, sender)
        End If
    End Sub

    ''' <summary>
    ''' Only raises the flag; the reload itself happens on the next timer tick.
    ''' </summary>
    Private Sub neoDataOnDate() Handles neo.data_On_Date
        needToUpdatePanel = True
    End Sub

    ''' <summary>
    ''' Attached in the constructor. The sender list keeps its own version check and is looked at
    ''' on every tick; profiles, local talkers and domain settings are reloaded after the device
    ''' reported new data. Nothing is reloaded in edit mode; the first tick after it reloads all,
    ''' so a discard shows the device's values again.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs)
        ' With no device, before start-up, or while disconnected, nothing is polled, the sender
        ' grid included.
        If Not Iniciado OrElse neo Is Nothing OrElse Not neo.Connected Then Exit Sub

        If editMode Then
            needToUpdatePanel = True
            Exit Sub
        End If

        If needToUpdatePanel Then
            needToUpdatePanel = False
            ' Automatico brackets the reload so that the ValueChanged and CellValueChanged
            ' handlers fired by these writes do not mark changes.
            Automatico = True
            ' Runtime talking info and domain fields refresh only after the profile table has
            ' loaded. A False return keeps the flag raised for a retry; this happens when the data
            ' is not on date or an exception occurs.
            If UpdateProfilesDataGrid(neo.NeoConfig.acsi.devicesV2) Then
                UpdateProfilesRuntimeDataGrid(neo.NeoConfig.acsi.discovered, neo.NeoConfig.acsinetRuntime.acsinetSenderStatusList)
                UpdateACSINetConfigOnPanel()
            Else
                ' not on date yet: try again on the next tick
                needToUpdatePanel = True
            End If
            Automatico = False
        End If

        ' Runs every tick but does its own version check, so it usually returns at once.
        UpdateACSINetDeviceInfoOnPanel()
    End Sub

#End Region

#Region " View & Edit ACSINet Settings "

    ''' <summary>
    ''' The panel holds both edit controls and read-only labels. Edit mode brings the edit panel to
    ''' the front. View mode refreshes the labels and also preloads the edit controls with the
    ''' device values, so the next edit session starts from them.
    ''' </summary>
    Private Sub UpdateACSINetConfigOnPanel()
        Dim isAcsinetDisabled As Boolean = False

        ' enable/disable acsinet related configuration items
        isAcsinetDisabled = (neo.NeoConfig.acsinetConfig.senderCount < 1) Or (neo.NeoConfig.acsinetConfig.domainUID = 0)
        numDomainSendersCount.Visible = editMode
        labelDevCount.Visible = Not editMode
        labelAcsinetDisabled.Visible = isAcsinetDisabled And Not editMode

        ' manage edit vs view visibility
        If editMode Then

            panelEditAcsinet.Visible = True
            panelEditAcsinet.BringToFront()

        Else

            panelEditAcsinet.Visible = False
            panelEditAcsinet.SendToBack()

            With neo.NeoConfig.acsinetConfig
                labelDomainUID.Text = .domainUID.ToString()
                labelDomainName.Text = .domainName
                labelConcurrency.Text = .concurrency.ToString()
                labelDevCount.Text = .senderCount.ToString

                ' A zero channel has the label show a default instead: the domain UID capped at
                ' 128. For example, UID 200 shows 128 and UID 5 shows 5.
                If .acsinetChannel <> 0 Then

                    ' ACSINet channel initialized
                    labelACSINetChannel.Text = .acsinetChannel.ToString

                ElseIf .domainUID > 128 Then

                    ' default ACSINet channel
                    labelACSINetChannel.Text = 128.ToString
                Else

                    ' default ACSINet channel
                    labelACSINetChannel.Text = .domainUID.ToString
                End If

                ' Capped to the control's maximum (128), since a NumericUpDown value outside its range
                ' throws.
                numDomainUid.Value = Math.Min(.domainUID, numDomainUid.Maximum)
                textDomainName.Text = .domainName
                ' Concurrency is clamped into the control's range before it is assigned; a device
                ' value above Maximum shows as Maximum.
                If .concurrency < numACSINetConcurrency.Minimum Then
                    numACSINetConcurrency.Value = numACSINetConcurrency.Minimum
                ElseIf .concurrency > numACSINetConcurrency.Maximum Then
                    numACSINetConcurrency.Value = numACSINetConcurrency.Maximum
                Else
                    numACSINetConcurrency.Value = .concurrency
                End If
                ' Assigned without clamping; numACSINetDevCount_ValueChanged ignores this change
                ' because it only acts in edit mode.
                numDomainSendersCount.Value = .senderCount
            End With

        End If
        acsinetAddrBtn.BringToFront()
    End Sub

    ''' <summary>
    ''' Rebuilds the whole receiver/sender grid from the device, but only when the runtime version
    ''' or the sender IP list version differs from the pair last drawn. It never runs in edit mode,
    ''' so user ticks in the grid survive polling. Row order is receiver 1, then receiver 2 when a
    ''' backup is configured, then one row per sender.
    ''' </summary>
    Private Sub UpdateACSINetDeviceInfoOnPanel()

        ' diplayed version should be updated?
        Dim deviceModel As String = "-"
        Dim deviceId As String = "-"
        Dim asEmbeddedDevice As Boolean = (neo.NeoConfig.deviceInfo.oemDevice)


        If (ACSINetRuntimeParamVersion = neo.NeoConfig.acsinetRuntime.paramVersion And
            appDomainIpListParamVer = neo.NeoConfig.acsinetSendersIpList.paramVer) OrElse editMode Then
            ' no need to update GUI - we are already showing the latest version
            Exit Sub
        Else
            ' update the info version code
            dgAcsinetDevices.Rows.Clear()
            ' The versions are stored before the grid is filled, so an early exit below still
            ' counts this version as shown.
            ACSINetRuntimeParamVersion = neo.NeoConfig.acsinetRuntime.paramVersion
            appDomainIpListParamVer = neo.NeoConfig.acsinetSendersIpList.paramVer

        End If

        ' acsinet disabled in this device?
        Dim senderCount As Byte = neo.NeoConfig.acsinetConfig.senderCount
        ' With 0 senders, or more than 128, the grid stays cleared.
        If senderCount < 1 Or senderCount > 128 Then
            Exit Sub
        End If

        ' show receiver info
        deviceModel = NEO240EN.foGetDeviceModelString(neo.NeoConfig.acsinetRuntime.receiverModelCode, asEmbeddedDevice)
        Dim receiverIP As String

        ' UIDs show as 8 hex digits, e.g. 255 becomes 000000FF, and a zero UID stays "-".
        ' SendNewACSINetConfiguration parses them back with base 16.
        If neo.NeoConfig.acsinetRuntime.receiverUID <> 0 Then deviceId = neo.NeoConfig.acsinetRuntime.receiverUID.ToString("X8")

        ' The first receiver row shows the device's own ethConfig address as the dotted decimal
        ' form of its four bytes.
        receiverIP = (neo.NeoConfig.ethConfig.ip(0)).ToString & "." &
                     (neo.NeoConfig.ethConfig.ip(1)).ToString & "." &
                     (neo.NeoConfig.ethConfig.ip(2)).ToString & "." &
                     (neo.NeoConfig.ethConfig.ip(3)).ToString

        ' Fill Receiver device info
        dgAcsinetDevices.Rows.Add("Receiver 1", receiverIP, False, False, deviceModel, deviceId, "-", "-", "-", "-", "-")

        ' Fill Backup Receiver device info
        If neo.NeoConfig.acsinetRuntime.receiverHasBackupConfiguration Then


            ' A zero backup model leaves the model string of the first receiver in place.
            If neo.NeoConfig.acsinetRuntime.receiverBackupModelCode <> 0 Then
                deviceModel = NEO240EN.foGetDeviceModelString(neo.NeoConfig.acsinetRuntime.receiverBackupModelCode, asEmbeddedDevice)

            End If
            If neo.NeoConfig.acsinetRuntime.receiverBackupUID <> 0 Then
                deviceId = neo.NeoConfig.acsinetRuntime.receiverBackupUID.ToString("X8")
            Else
                deviceId = "-"
            End If

            receiverIP = (neo.NeoConfig.deviceInfo.masterBkpConfig.BackupMasterIP(0)).ToString & "." &
                     (neo.NeoConfig.deviceInfo.masterBkpConfig.BackupMasterIP(1)).ToString & "." &
                     (neo.NeoConfig.deviceInfo.masterBkpConfig.BackupMasterIP(2)).ToString & "." &
                     (neo.NeoConfig.deviceInfo.masterBkpConfig.BackupMasterIP(3)).ToString
            ' Fill Receiver device info
            dgAcsinetDevices.Rows.Add("Receiver 2", receiverIP, False, False, deviceModel, deviceId, "-", "-", "-", "-", "-")

        End If

        ' add sender info rows
        dgAcsinetDevices.Rows.Add(senderCount)

        For senderId As Integer = 0 To senderCount - 1
            ' Sender numbers are 1-based.
            UpdateACSINetSenderInfoOnDatagrid(senderId + 1)
        Next

        ' only enable edit while the config is in edition: read-only by cell, so that edit mode
        ' can open the senders' cells alone (the designer's column setting would keep them all shut).
        colDevSupervision.ReadOnly = False
        colLock.ReadOnly = False
        For senderId As Integer = 0 To dgAcsinetDevices.RowCount - 1
            dgAcsinetDevices.Rows(senderId).Cells(colDevSupervision.Index).ReadOnly = True
            dgAcsinetDevices.Rows(senderId).Cells(colLock.Index).ReadOnly = True
        Next

    End Sub

    ''' <summary>
    ''' Fills one sender row from the runtime status list (entry senderId - 1) and from the sender
    ''' IP list. A senderId of 0 or less names a receiver. The "-" and "&lt;no-link&gt;" defaults
    ''' remain when the status list has no entry for this sender.
    ''' </summary>
    Private Sub UpdateACSINetSenderInfoOnDatagrid(ByVal senderId As Integer)
        ' adress array index
        Dim row As Integer
        Dim senderConfig As Integer
        Dim deviceModel As String = "-"
        Dim ACSINetSenderID As String = "-"
        Dim isTalking As String = "-"
        Dim talkingMic As String = "-"
        Dim sourceID As String = "-"
        Dim senderMicsCount As String = "-"
        Dim senderStatus As String = "<no-link>"
        Dim senderIP As String = "-"
        Dim supervision As Boolean = False
        Dim lockFlag As Boolean = False
        Dim asEmbeddedDevice As Boolean = (neo.NeoConfig.deviceInfo.oemDevice)

        ' The target row is shifted past the receiver rows: without a backup, sender 1 goes to row
        ' 1; with one, it goes to row 2.
        If (neo.NeoConfig.acsinetRuntime.receiverHasBackupConfiguration) Then
            ' counts a backup receiver
            senderConfig = senderId + 1
        Else
            ' no backup receiver
            senderConfig = senderId
        End If

        row = senderId - 1
        If neo.NeoConfig.acsinetRuntime.acsinetSenderStatusList IsNot Nothing AndAlso senderId >= 1 AndAlso senderId <= neo.NeoConfig.acsinetRuntime.acsinetSenderStatusList.Length Then

            ' get sender IP (on the config port)
            If neo.NeoConfig.acsinetSendersIpList.list IsNot Nothing Then
                ' The IP list may be shorter than the status list; senders without an entry show
                ' "-".
                If row < neo.NeoConfig.acsinetSendersIpList.list.Length Then
                    senderIP = neo.NeoConfig.acsinetSendersIpList.list(row).ip(0).ToString & "." &
                                 neo.NeoConfig.acsinetSendersIpList.list(row).ip(1).ToString & "." &
                                 neo.NeoConfig.acsinetSendersIpList.list(row).ip(2).ToString & "." &
                                 neo.NeoConfig.acsinetSendersIpList.list(row).ip(3).ToString
                Else
                    senderIP = "-"
                End If
            Else
                senderIP = "-"
            End If


            ' is sender is configured?
            supervision = neo.NeoConfig.acsinetRuntime.acsinetSenderStatusList(row).supervisionEnabled
            lockFlag = neo.NeoConfig.acsinetRuntime.acsinetSenderStatusList(row).lock

            ' Details are shown only for a linked sender that reports a nonzero model. Otherwise
            ' every detail resets to "-", and the status reads Link Error only when supervision is
            ' on.
            If Not neo.NeoConfig.acsinetRuntime.acsinetSenderStatusList(row).linkError AndAlso
               CType(neo.NeoConfig.acsinetRuntime.acsinetSenderStatusList(row).deviceModel, NEO240EN.MELDAREL_DEVICE_MODELS) > 0 Then
                deviceModel = NEO240EN.foGetDeviceModelString(neo.NeoConfig.acsinetRuntime.acsinetSenderStatusList(row).deviceModel, asEmbeddedDevice)

                If neo.NeoConfig.acsinetRuntime.acsinetSenderStatusList(row).deviceUID <> 0 Then
                    ACSINetSenderID = neo.NeoConfig.acsinetRuntime.acsinetSenderStatusList(row).deviceUID.ToString("X8")
                End If

                senderMicsCount = neo.NeoConfig.acsinetRuntime.acsinetSenderStatusList(row).micsCount.ToString

                ' logica para mostrar si el modulo está capturando audio (ON-AIR)
                ' actualiza info de acsinetRuntime.acsinetSenderStatusList(devId - 1).talking
                If neo.NeoConfig.acsinetRuntime.acsinetSenderStatusList(row).talking Then isTalking = "Yes" Else isTalking = "No"

                ' info del ID que esta transmitiendo el modulo
                If neo.NeoConfig.acsinetRuntime.acsinetSenderStatusList(row).sourceId <> 0 Then

                    sourceID = neo.NeoConfig.acsinetRuntime.acsinetSenderStatusList(row).sourceId.ToString
                End If

                ' la direccion del mic que está hablando
                If neo.NeoConfig.acsinetRuntime.acsinetSenderStatusList(row).talkingMicModel <> CType(0, NEO240EN.MELDAREL_DEVICE_MODELS) Then
                    talkingMic = neo.NeoConfig.acsinetRuntime.acsinetSenderStatusList(row).talkingMicModel.ToString &
                                     " (ACSI addr #" & neo.NeoConfig.acsinetRuntime.acsinetSenderStatusList(row).talkingMicAddr.ToString & ")"
                    ' Enum names lose their prefix and show plus as +.
                    talkingMic = talkingMic.Replace("MELDAREL_DEV_TYPE_", "").Replace("plus", "+")
                End If

                ' info sobre el ACSINet link hacia este receptor
                ' sólo acusan error los bits de INT READ FAIL, INT ACSINET FAIL, EXISTING NOT SELECTED,
                If (neo.NeoConfig.acsinetRuntime.acsinetSenderStatusList(row).statusFlags And (1 Or 2 Or 8)) <> 0 Then
                    ' Only bits 1, 2 and 8 mark an error, and every bit still shows in the hex
                    ' suffix. Flags 5 give "Error (0x05)", while flags 4 give "Ok (0x04)".
                    senderStatus = "Error"
                Else
                    senderStatus = "Ok"
                End If
                senderStatus += " (0x" & neo.NeoConfig.acsinetRuntime.acsinetSenderStatusList(row).statusFlags.ToString("X2") & ")"
            Else
                deviceModel = "-"
                ACSINetSenderID = "-"
                senderMicsCount = "-"
                isTalking = "-"
                sourceID = "-"
                talkingMic = "-"
                senderIP = "-"

                If supervision Then
                    senderStatus = "Link Error"
                Else
                    senderStatus = "<no-link>"
                End If

            End If
        End If

        Dim senderDescription As String

        ' Non-positive ids name receivers: 0 names receiver 1, or receiver 2 when a backup exists.
        ' numACSINetDevCount_ValueChanged passes such ids for new receiver rows.
        If senderId < 0 Then
            senderDescription = ("Receiver 1")
        ElseIf senderId = 0 Then

            If neo.NeoConfig.acsinetRuntime.receiverHasBackupConfiguration = False Then
                senderDescription = ("Receiver 1")
            Else
                senderDescription = ("Receiver 2")
            End If

        Else
            senderDescription = ("Sender " & senderId.ToString)
        End If

        ' SetValues fills the columns in grid order, so the argument order must match the grid's
        ' column order.
        dgAcsinetDevices.Rows(senderConfig).SetValues(senderDescription, senderIP, supervision, lockFlag, deviceModel, ACSINetSenderID, senderMicsCount, isTalking, sourceID, talkingMic, senderStatus)

    End Sub

    ''' <summary>
    ''' Creates the fixed 32 address rows. Row index equals address - 1, and the profile update, the
    ''' validation and the table build all rely on that.
    ''' </summary>
    Private Sub BuildProfilesDataGrid()
        dgProfiles.Rows.Clear()

        For addr = 1 To 32
            dgProfiles.Rows.Add("Addr #" & addr.ToString)
        Next
    End Sub

    ''' <summary>
    ''' Writes the device's stored profile for each address from 1 to 32 into its row; a False
    ''' return tells the timer to retry.
    ''' </summary>
    Private Function UpdateProfilesDataGrid(ByRef installed_devices() As NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO) As Boolean

        If editMode Then Return False

        ' si no está on_date el subsistema ACSI2 => no se puede configurar
        If Not neo.OnDate(CType(32, NEO240EN.NEO_DATA_VERSIONS)) Then Return False

        ' create a Nullable sNEO240EN_ACSI2_DEVICES_TABLE_INFO to allow storing a null value
        Dim configInfo As New Nullable(Of NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO)
        Dim successFlag As Boolean = False

        Try
            For addr As Integer = 1 To 32
                ' Reset for each address, so an address with no table entry shows defaults instead
                ' of the previous address's values; with duplicate addresses the first match wins.
                configInfo = Nothing ' this will assign null to the Nullable item
                If installed_devices IsNot Nothing Then
                    'check if there is info for this address
                    For Each dev_info In installed_devices
                        If dev_info.addr = addr Then
                            configInfo = dev_info
                            Exit For
                        End If
                    Next
                End If

                UpdateDeviceOnDataGrid(addr, configInfo)

            Next
            successFlag = True
        Catch ex As Exception
            successFlag = False
        End Try

        Return successFlag
    End Function

    ' Device supervision is consired here as "link status". We don't use the "talking" flag from the status sent by the NEO
    '(It shows only when recording)
    Private Sub UpdateProfilesRuntimeDataGrid(ByRef localDiscovered() As NEO240EN.sNEO240EN_ACSI_DISCOVERED_INFO, ByRef sendersInfo() As NEO240EN.stACSINET_SENDER_STATUS)
        If editMode Then Exit Sub

        ' si no está on_date el subsistema ACSI2 => no se puede configurar
        If Not neo.OnDate(CType(32, NEO240EN.NEO_DATA_VERSIONS)) Then Exit Sub

        ' hide device info and status columns
        dgProfiles.Columns(colDevStatus.Index).Visible = False
        dgProfiles.Columns(colDevInfo.Index).Visible = False

        ' Indexed by address - 1, so addresses 1 to 32 use entries 0 to 31.
        Dim talkingDevices(32) As Byte
        Try

            'First, we update the "Talking" column with the talking devices information
            If sendersInfo IsNot Nothing Then
                ' Put first talking local bus devices
                For Each dev In localDiscovered
                    If dev.word Then  'if it is of word kind
                        dgProfiles.Rows(dev.addr - 1).Cells(colDevTalking.Index).Value = "Local Mic"
                    End If
                    talkingDevices(dev.addr - 1) += 1
                Next
            End If
            If sendersInfo IsNot Nothing Then
                ' add remote talking devices
                For Each sender In sendersInfo
                    If sender.talking Then
                        talkingDevices(sender.talkingMicAddr - 1) += 1
                    End If
                Next
            End If

            'PUT TALKING COLUMN WITH TALKING INFO
            Dim row As Byte = 0
            For Each talkingRow As DataGridViewRow In dgProfiles.Rows
                talkingRow.Cells(colDevTalking.Index).Value = If(talkingDevices(row) <> 0, talkingDevices(row).ToString, "No")
                row += 1
            Next

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' An absent config shows priority and volumes as "0" and leaves both button lists empty.
    ''' Button lists are written comma-joined, e.g. True,False,True, which is the format
    ''' ReadProfileConfigFromDatagrid parses back.
    ''' </summary>
    Private Sub UpdateDeviceOnDataGrid(ByVal addr As Byte, ByRef configInfo As Nullable(Of NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO))
        ' Add row into dataGrid
        With dgProfiles.Rows(addr - 1)

            .Cells(colDevInfo.Index).Value = "-"
            .Cells(colDevStatus.Index).Value = "-"

            If configInfo Is Nothing Then

                .Cells(colDevPrio.Index).Value = "0"
                .Cells(colDevVAvol.Index).Value = "0"
                .Cells(colDevPAvol.Index).Value = "0"
            Else

                .Cells(colDevPrio.Index).Value = configInfo.Value.customPrio.ToString
                .Cells(colDevPAvol.Index).Value = configInfo.Value.volPA.ToString
                .Cells(colDevVAvol.Index).Value = configInfo.Value.volVA.ToString
            End If

            If configInfo Is Nothing Then

                .Cells(colBtnGroupMode.Index).Value = String.Empty
                .Cells(colBtnValues.Index).Value = String.Empty
            Else

                .Cells(colBtnGroupMode.Index).Value = String.Empty
                If configInfo.Value.btnInGroupMode IsNot Nothing Then
                    For index = 0 To configInfo.Value.btnInGroupMode.Length - 1
                        .Cells(colBtnGroupMode.Index).Value += configInfo.Value.btnInGroupMode(index).ToString()
                        If index < (configInfo.Value.btnInGroupMode.Length - 1) Then
                            .Cells(colBtnGroupMode.Index).Value += ","
                        End If
                    Next
                End If

                .Cells(colBtnValues.Index).Value = String.Empty
                If configInfo.Value.btnAssignation IsNot Nothing Then
                    For index = 0 To configInfo.Value.btnAssignation.Length - 1
                        .Cells(colBtnValues.Index).Value += configInfo.Value.btnAssignation(index).ToString()
                        If index < (configInfo.Value.btnAssignation.Length - 1) Then
                            .Cells(colBtnValues.Index).Value += ","
                        End If
                    Next
                End If
            End If
        End With
    End Sub


#End Region

#Region " Edit Mode events handler "

    ''' <summary>
    ''' All three edit bars drive the same edit state. ExitEditMode can leave editMode True when
    ''' validation fails, and the bars and the local bus form are then synced from editMode, so a
    ''' failed confirm keeps everything in edit mode.
    ''' </summary>
    Private Sub MeldarelEditBar_EditModeChanged(startEdition As Boolean, confirmChanges As Boolean) Handles MeldarelEditBarACSIBus.EditModeChanged, MeldarelEditBarProfiles.EditModeChanged, MeldarelEditBarDomain.EditModeChanged

        If startEdition Then
            EnterEditMode()
        Else
            ExitEditMode(confirmChanges)
        End If

        ' copy edit mode status to all related controls
        MeldarelEditBarACSIBus.EditModeActive = editMode
        MeldarelEditBarDomain.EditModeActive = editMode
        MeldarelEditBarProfiles.EditModeActive = editMode

        If editMode Then
            localBusForm.EnterEditMode()
        Else
            localBusForm.ExitEditMode()
        End If

    End Sub

    ''' <summary>
    ''' The change flags start clear, so only edits made during this session trigger sends.
    ''' </summary>
    Private Sub EnterEditMode()
        editMode = True
        ACSINetGotChanges = False
        ProfilesGotChanges = False
        UpdateEditModeVisibility()
    End Sub

    ''' <summary>
    ''' A discard skips straight to clearing the flags. A confirm validates and builds in sequence,
    ''' and the first failure shows a message and returns with editMode still True.
    ''' </summary>
    Private Sub ExitEditMode(confirmChanges As Boolean)
        Dim errorMessage As String = String.Empty
        Dim installed_devices() As NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO = Nothing
        Dim acsibusMode As NEO240EN.ACSI_BUS_MODES = Nothing
        Dim plugAndPlayEnabled As Boolean = True

        If confirmChanges Then

            ' Validate and construct new config
            If Not ValidateACSINetDomainConfig(errorMessage) Then
                MessageBox.Show(errorMessage, "Domain configuration error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            ElseIf Not ValidateACSINetProfilesConfig(errorMessage) Then
                MessageBox.Show(errorMessage, "Profiles configuration error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            ElseIf Not localBusForm.ValidateLocalACSIBusConfiguration(errorMessage) Then
                MessageBox.Show(errorMessage, "ACSI bus configuration error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            ElseIf Not BuildEmptyDevicesArray(installed_devices) Then
                MessageBox.Show("Error while reading configuration", "Configuration error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            ElseIf Not BuildACSINetProfilesConfig(installed_devices) Then
                MessageBox.Show("Error while reading configuration", "Configuration error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            ElseIf Not BuildACSILocalBusConfig(installed_devices, acsibusMode, plugAndPlayEnabled) Then
                MessageBox.Show("Error while reading configuration", "Configuration error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Check that the device is NEO+ ? ProfilesGotChanges=True
            If neo.NeoConfig.deviceInfo.isNeoPlus And neo.NeoConfig.acsi.devicesV2.Length = 0 Then
                ' NEO+ is not sending the ACSI devices list on NeoConfig.acsi -> force config send
                ProfilesGotChanges = True
            End If

            ' OK, send configuratios
            If ACSINetGotChanges Then
                SendNewACSINetConfiguration()
            End If

            ' The whole table is sent when either the profile grid or the local bus form changed,
            ' because both write into the same table.
            If ProfilesGotChanges Or localBusForm.GotChanges Then
                ShowResult("ACSI devices configuration", neo.foSetNewAcsi2Config(acsibusMode, plugAndPlayEnabled, installed_devices))
            End If

        End If

        editMode = False
        ACSINetGotChanges = False
        ProfilesGotChanges = False
        UpdateEditModeVisibility()

    End Sub

    ''' <summary>
    ''' Applies editMode to the grids. In edit mode it opens the supervision and lock cells of
    ''' sender rows only. Outside edit mode it forces the sender grid to be rebuilt from the device,
    ''' which discards grid edits. Profile cells get yellow backgrounds while editing, and the
    ''' domain panel switches between edit and view.
    ''' </summary>
    Private Sub UpdateEditModeVisibility()

        Dim startIndex As Integer
        If neo.NeoConfig.acsinetRuntime.receiverHasBackupConfiguration Then
            ' counts a backup receiver
            startIndex = 2
        Else
            ' no backup receiver
            startIndex = 1
        End If

        ' only enable edit while the config is in edition
        If editMode Then
            ' Rows before startIndex are receivers and stay read-only; the RowCount check covers a
            ' grid that has fewer rows than the configured count.
            For senderId As Integer = startIndex To neo.NeoConfig.acsinetConfig.senderCount + startIndex - 1
                If senderId < dgAcsinetDevices.RowCount Then
                    dgAcsinetDevices.Rows(senderId).Cells(colDevSupervision.Index).ReadOnly = False
                    dgAcsinetDevices.Rows(senderId).Cells(colLock.Index).ReadOnly = False
                End If
            Next
        Else
            ' show runtime info
            ACSINetRuntimeParamVersion = -1
            UpdateACSINetDeviceInfoOnPanel()
        End If

        ' The fixed columns stay read-only in both modes; the grid-level flag decides whether the
        ' priority and volume cells accept input.
        dgProfiles.ReadOnly = Not editMode
        colAddr.ReadOnly = True
        colDevInfo.ReadOnly = True
        colDevStatus.ReadOnly = True
        colDevTalking.ReadOnly = True
        colDevPrio.ReadOnly = False
        colDevVAvol.ReadOnly = False
        colDevPAvol.ReadOnly = False

        For row = 0 To dgProfiles.RowCount - 1
            If editMode Then
                dgProfiles.Rows(row).Cells(colDevPrio.Index).Style.BackColor = Color.LightYellow
                dgProfiles.Rows(row).Cells(colDevPAvol.Index).Style.BackColor = Color.LightYellow
                dgProfiles.Rows(row).Cells(colDevVAvol.Index).Style.BackColor = Color.LightYellow
                dgProfiles.Rows(row).Cells(colBtnEdit.Index).Style.BackColor = Color.LightYellow
                ' The button column reads Edit or View, matching the read-only flag that the
                ' buttons dialog receives.
                colBtnEdit.Text = "Edit"
            Else
                dgProfiles.Rows(row).Cells(colDevPrio.Index).Style.BackColor = Color.White
                dgProfiles.Rows(row).Cells(colDevPAvol.Index).Style.BackColor = Color.White
                dgProfiles.Rows(row).Cells(colDevVAvol.Index).Style.BackColor = Color.White
                dgProfiles.Rows(row).Cells(colBtnEdit.Index).Style.BackColor = Color.White
                colBtnEdit.Text = "View"
            End If
        Next

        ' update Domain config panel
        ACSINetGotChanges = False
        UpdateACSINetConfigOnPanel()

    End Sub

#End Region

#Region " Edit ACSINet configuration "

    ''' <summary>
    ''' Builds a full domain configuration from the edit controls and the sender grid. It sets
    ''' ACSINetGotChanges when UIDs or supervision flags differ from the device's, and sends only in
    ''' that case. The channel is sent as 0, which the view panel shows as the default derived from
    ''' the domain UID.
    ''' </summary>
    Private Sub SendNewACSINetConfiguration()
        Dim newConfig As NEO240EN.stACSINET_CONFIG
        Dim startAddr As Integer

        If neo.NeoConfig.acsinetRuntime.receiverHasBackupConfiguration Then
            ' counts a backup receiver
            startAddr = 2
        Else
            ' no backup receiver
            startAddr = 1
        End If

        newConfig.domainUID = Convert.ToUInt32(numDomainUid.Value)
        newConfig.domainName = textDomainName.Text
        newConfig.senderCount = Convert.ToByte(numDomainSendersCount.Value)
        newConfig.acsinetChannel = 0
        newConfig.concurrency = Convert.ToByte(numACSINetConcurrency.Value)
        ' With 0 senders the upper bound is -1, which gives empty lists.
        ReDim newConfig.senderUIDList(newConfig.senderCount - 1)
        ReDim newConfig.senderCfgFlagsList(newConfig.senderCount - 1)

        For senderId As Integer = 0 To newConfig.senderCount - 1
            If senderId + startAddr < dgAcsinetDevices.RowCount Then
                ' Only locked senders with a known UID keep it, and all others stay 0; a locked
                ' row showing 0000ABCD stores 43981.
                If (CBool(dgAcsinetDevices.Rows(senderId + startAddr).Cells(colLock.Index).Value) AndAlso
                    (dgAcsinetDevices.Rows(senderId + startAddr).Cells(colDevUID.Index).Value <> "-")) Then
                    newConfig.senderUIDList(senderId) = Convert.ToUInt32(CStr(dgAcsinetDevices.Rows(senderId + startAddr).Cells(colDevUID.Index).Value), 16)
                End If

                ' A UID list from the device that is too short counts as a change.
                If (senderId + startAddr) >= neo.NeoConfig.acsinetConfig.senderUIDList.Length Then
                    ACSINetGotChanges = True
                ElseIf newConfig.senderUIDList(senderId) <> neo.NeoConfig.acsinetConfig.senderUIDList(senderId) Then
                    ACSINetGotChanges = True
                End If
            End If
        Next

        ' Checked supervision sets bit 1 and keeps the device's other flag bits for existing
        ' entries, while unchecked leaves the entry at 0. A sender beyond the device's current
        ' flag list always counts as a change.
        For senderId As Integer = 0 To newConfig.senderCount - 1
            If senderId + startAddr < dgAcsinetDevices.RowCount Then
                If (senderId >= neo.NeoConfig.acsinetConfig.senderCfgFlagsList.Length) Then
                    If CBool(dgAcsinetDevices.Rows(senderId + startAddr).Cells(colDevSupervision.Index).Value) Then
                        newConfig.senderCfgFlagsList(senderId) = 1
                    End If
                    ACSINetGotChanges = True
                Else

                    If CBool(dgAcsinetDevices.Rows(senderId + startAddr).Cells(colDevSupervision.Index).Value) Then
                        newConfig.senderCfgFlagsList(senderId) = neo.NeoConfig.acsinetConfig.senderCfgFlagsList(senderId) Or 1
                    End If

                    If newConfig.senderCfgFlagsList(senderId) <> neo.NeoConfig.acsinetConfig.senderCfgFlagsList(senderId) Then
                        ACSINetGotChanges = True
                    End If
                End If
            End If
        Next

        If ACSINetGotChanges Then
            ShowResult("ACSINet domain configuration", neo.foSetACSINetConfig(newConfig))
        End If

    End Sub

    ''' <summary>
    ''' A nonzero UID needs at least one sender, and concurrency must be between 1 and 16. Offending
    ''' controls turn red and go back to black once everything passes. errorMsg is written only when
    ''' the caller passes a non-Nothing string, as ExitEditMode does with String.Empty. The change
    ''' handlers pass nothing and get only the coloring.
    ''' </summary>
    Private Function ValidateACSINetDomainConfig(Optional ByRef errorMsg As String = Nothing)

        Dim valid As Boolean = True
        If (numDomainUid.Value > 0) And (numDomainSendersCount.Value <= 0) Then
            valid = False
            If errorMsg IsNot Nothing Then errorMsg = "To setup an ACSINet Domain, must have at least 1 sender"
            numDomainSendersCount.ForeColor = Color.Red

        ElseIf (numACSINetConcurrency.Value < 1) Or (numACSINetConcurrency.Value > 16) Then
            valid = False
            numACSINetConcurrency.ForeColor = Color.Red
            If errorMsg IsNot Nothing Then errorMsg = "Invalid ACSINet concurrency (must be between " & 1.ToString & " and " & 16.ToString & ")"
        End If

        If valid Then
            numACSINetConcurrency.ForeColor = Color.Black
            numDomainSendersCount.ForeColor = Color.Black
        End If

        Return valid
    End Function

    ''' <summary>
    ''' Shared handler for name, concurrency and sender-grid edits; Automatico excludes writes made
    ''' during polling.
    ''' </summary>
    Private Sub textDomainUID_TextChanged(sender As Object, e As EventArgs) Handles textDomainName.TextChanged, numACSINetConcurrency.ValueChanged, dgAcsinetDevices.CellValueChanged
        If editMode And Not Automatico Then
            ACSINetGotChanges = True
            ValidateACSINetDomainConfig()
        End If
    End Sub

    ''' <summary>
    ''' Acts only in edit mode: resets the domain controls to their defaults and marks the domain as
    ''' changed.
    ''' </summary>
    Private Sub btnClearAcsinet_Click(sender As Object, e As EventArgs) Handles btnClearAcsinet.Click
        If editMode Then
            numDomainUid.Value = 0
            textDomainName.Text = "ACSNet Domain"
            numACSINetConcurrency.Value = 1
            numDomainSendersCount.Value = 0

            ACSINetGotChanges = True
        End If
    End Sub

    Private Sub btnCopyUID_Click(sender As Object, e As EventArgs)
        Clipboard.SetText(labelDomainUID.Text)
    End Sub

    ''' <summary>
    ''' Resizes the sender grid to the receiver rows plus the new count; with a backup receiver and
    ''' 3 senders that is 5 rows. Removal drops rows from the end. New rows are filled from device
    ''' runtime data, and new sender rows get supervision checked.
    ''' </summary>
    Private Sub numACSINetDevCount_ValueChanged(sender As Object, e As EventArgs) Handles numDomainSendersCount.ValueChanged

        Dim currentCount As Integer = 0
        Dim newItems As Integer = 0
        Dim configuration As Integer
        Dim itemsCount As Integer

        If Iniciado And Not Automatico And
           editMode AndAlso dgAcsinetDevices.Rows IsNot Nothing Then

            ACSINetGotChanges = True
            ' The row count before resizing marks where the new rows begin.
            currentCount = dgAcsinetDevices.RowCount
            If neo.NeoConfig.acsinetRuntime.receiverHasBackupConfiguration Then
                configuration = 2
            Else
                configuration = 1
            End If

            itemsCount = configuration + numDomainSendersCount.Value

            If dgAcsinetDevices.RowCount < itemsCount Then
                ' add the missing sender rows

                newItems = itemsCount - dgAcsinetDevices.RowCount
                dgAcsinetDevices.Rows.Add(newItems)

            Else
                ' remove the exceeding sender rows

                Do While dgAcsinetDevices.RowCount > itemsCount
                    dgAcsinetDevices.Rows.RemoveAt(dgAcsinetDevices.RowCount - 1)
                Loop

            End If

            ' exit if will not need to create new devices
            If newItems <= 0 Then Exit Sub

            For senderId = currentCount To currentCount + newItems - 1
                ' The row index maps back to a sender number; with configuration 2, row 2 is
                ' sender 1.
                UpdateACSINetSenderInfoOnDatagrid(1 + senderId - configuration)

                If 1 + senderId - configuration > 0 Then
                    ' let sender as enabled by default
                    dgAcsinetDevices.Rows(senderId).Cells(colDevSupervision.Index).Value = True
                End If

            Next

        End If
    End Sub

#End Region

#Region " Edit profiles "

    ''' <summary>
    ''' Button columns open the buttons dialog for that address, read-only outside edit mode. The
    ''' row is read first, and in edit mode a profile grid that fails validation opens nothing. On
    ''' OK only the two button list cells are rewritten, in the same comma-joined format, which in
    ''' edit mode also marks the profiles as changed.
    ''' </summary>
    Private Sub dgProfiles_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgProfiles.CellContentClick
        If TypeOf DirectCast(sender, DataGridView).Columns(e.ColumnIndex) Is DataGridViewButtonColumn Then
            If e.RowIndex >= 0 Then
                Dim neoDevice As NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO = Nothing

                If ReadProfileConfigFromDatagrid(neoDevice, e.RowIndex) Then
                    ' The address is the row index plus one, because rows were created in address
                    ' order.
                    neoDevice.addr = e.RowIndex + 1
                    Dim dgf = New formAcsiButtonsEdit(neoDevice, Me.Location, Not editMode)
                    If dgf.ShowDialog() = DialogResult.OK Then
                        neoDevice = dgf.GetEditedConfiguration()

                        ' update btnInGroupMode value on drid
                        dgProfiles.Item(colBtnGroupMode.Index, e.RowIndex).Value = String.Empty
                        If neoDevice.btnInGroupMode IsNot Nothing Then
                            For index = 0 To neoDevice.btnInGroupMode.Length - 1
                                dgProfiles.Item(colBtnGroupMode.Index, e.RowIndex).Value += neoDevice.btnInGroupMode(index).ToString()
                                If index < (neoDevice.btnInGroupMode.Length - 1) Then dgProfiles.Item(colBtnGroupMode.Index, e.RowIndex).Value += ","
                            Next
                        End If

                        ' update btAssignation value on datagrid
                        dgProfiles.Item(colBtnValues.Index, e.RowIndex).Value = String.Empty
                        If neoDevice.btnAssignation IsNot Nothing Then
                            For index = 0 To neoDevice.btnAssignation.Length - 1
                                dgProfiles.Item(colBtnValues.Index, e.RowIndex).Value += neoDevice.btnAssignation(index).ToString()
                                If index < (neoDevice.btnAssignation.Length - 1) Then dgProfiles.Item(colBtnValues.Index, e.RowIndex).Value += ","
                            Next
                        End If
                    End If
                    dgf.Dispose()
                    dgf = Nothing
                End If
            End If
        End If
    End Sub

    Private Sub dgProfiles_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgProfiles.CellValueChanged
        If Not Automatico And editMode Then
            ProfilesGotChanges = True
        End If
    End Sub

    ''' <summary>
    ''' Returns False outside edit mode. Empty cells become 0, numbers are clamped in place (volumes
    ''' to -100..100, priority to 0..100, so 150 becomes 100), and unparsable text turns red and
    ''' fails validation. message holds the last error found, and is set only when the caller passes
    ''' a non-Nothing string.
    ''' </summary>
    Private Function ValidateACSINetProfilesConfig(Optional ByRef message As String = Nothing) As Boolean
        ' Validate values
        Dim errorFlag As Boolean = False

        If editMode = False Then Return False

        If dgProfiles.Rows.Count <= 0 Then
            Return False
        End If

        ' test general volume parameters
        Dim val As Short
        For row = 0 To dgProfiles.Rows.Count - 1

            If dgProfiles(colDevVAvol.Index, row).Value Is Nothing Then
                dgProfiles(colDevVAvol.Index, row).Value = 0
            ElseIf Short.TryParse(dgProfiles(colDevVAvol.Index, row).Value.ToString(), val) = False Then
                dgProfiles(colDevVAvol.Index, row).Style.ForeColor = Color.Red
                errorFlag = True
                If message IsNot Nothing Then
                    message = "Invalid VA volume values"
                End If
            Else
                If val < -100 Then
                    dgProfiles(colDevVAvol.Index, row).Value = -100
                End If
                If val > 100 Then
                    dgProfiles(colDevVAvol.Index, row).Value = 100
                End If
                dgProfiles(colDevVAvol.Index, row).Style.ForeColor = Color.Black
            End If

            If dgProfiles(colDevPAvol.Index, row).Value Is Nothing Then
                dgProfiles(colDevPAvol.Index, row).Value = 0
            ElseIf Short.TryParse(dgProfiles(colDevPAvol.Index, row).Value.ToString(), val) = False Then
                dgProfiles(colDevPAvol.Index, row).Style.ForeColor = Color.Red
                errorFlag = True
                If message IsNot Nothing Then
                    message = "Invalid PA volume values"
                End If
            Else
                If val < -100 Then
                    dgProfiles(colDevPAvol.Index, row).Value = -100
                End If
                If val > 100 Then
                    dgProfiles(colDevPAvol.Index, row).Value = 100
                End If
                dgProfiles(colDevPAvol.Index, row).Style.ForeColor = Color.Black
            End If
        Next

        'TEST PRIO VALUES
        For row = 0 To dgProfiles.Rows.Count - 1

            If dgProfiles(colDevPrio.Index, row).Value Is Nothing Then
                dgProfiles(colDevPrio.Index, row).Value = 0
                dgProfiles(colDevPrio.Index, row).Style.ForeColor = Color.Black
            ElseIf Short.TryParse(dgProfiles(colDevPrio.Index, row).Value.ToString(), val) = False Then
                dgProfiles(colDevPrio.Index, row).Style.ForeColor = Color.Red
                errorFlag = True
                If message IsNot Nothing Then
                    message = "Invalid prio values"
                End If
            Else
                If val < 0 Then
                    dgProfiles(colDevPrio.Index, row).Value = 0
                End If
                If val > 100 Then
                    dgProfiles(colDevPrio.Index, row).Value = CByte(100)
                End If
                dgProfiles(colDevPrio.Index, row).Style.ForeColor = Color.Black
            End If
        Next

        Return Not errorFlag

    End Function

    ''' <summary>
    ''' Copies one row's priority, volumes and button lists into dev, which the caller owns. Returns
    ''' False for a row out of range, or in edit mode when the grid fails validation, so validation
    ''' clamps the cells before they are read.
    ''' </summary>
    Private Function ReadProfileConfigFromDatagrid(ByRef dev As NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO, ByVal rowIndex As Integer) As Boolean

        If (editMode And Not ValidateACSINetProfilesConfig()) Or (rowIndex < 0 Or rowIndex >= dgProfiles.Rows.Count) Then
            Return False
        End If

        With dgProfiles
            dev.customPrio = .Item(colDevPrio.Index, rowIndex).Value
            dev.volPA = .Item(colDevPAvol.Index, rowIndex).Value
            dev.volVA = .Item(colDevVAvol.Index, rowIndex).Value

            If .Item(colBtnGroupMode.Index, rowIndex).Value Is Nothing Then
                ReDim dev.btnInGroupMode(-1)

            ElseIf .Item(colBtnGroupMode.Index, rowIndex).Value.ToString().Length < 1 Then
                ReDim dev.btnInGroupMode(-1)

            Else 'build btnInGroupMode
                Dim values() As String = Nothing
                values = .Item(colBtnGroupMode.Index, rowIndex).Value.ToString().Trim().Split(","c)

                ' Trailing empty pieces are dropped, so "True,False," gives two entries.
                While (values.Length > 0) And (values(values.Length - 1).Length < 1)
                    ReDim Preserve values(values.Length - 2)
                End While

                ReDim dev.btnInGroupMode(values.Length - 1)
                For index = 0 To values.Length - 1
                    ' Unparsable group-mode entries become False.
                    If Not (Boolean.TryParse(values(index), dev.btnInGroupMode(index))) Then
                        dev.btnInGroupMode(index) = False
                    End If
                Next

            End If

            ' btnAssignation
            If .Item(colBtnValues.Index, rowIndex).Value Is Nothing Then
                ReDim dev.btnAssignation(-1)

            ElseIf .Item(colBtnValues.Index, rowIndex).Value.ToString().Length < 1 Then
                ReDim dev.btnAssignation(-1)
            Else
                Dim values() As String = Nothing
                values = .Item(colBtnValues.Index, rowIndex).Value.ToString().Trim().Split(","c)
                While (values.Length > 0) And (values(values.Length - 1).Length < 1)
                    ReDim Preserve values(values.Length - 2)
                End While

                ReDim dev.btnAssignation(values.Length - 1)
                For index = 0 To values.Length - 1
                    If Not (Byte.TryParse(values(index), dev.btnAssignation(index))) Then
                        ' An unparsable assignment defaults to its 1-based position, so the third
                        ' entry becomes 3.
                        dev.btnAssignation(index) = index + 1
                    End If
                Next
            End If

        End With

        Return True
    End Function

    ''' <summary>
    ''' Allocates one default entry per profile row, with address row + 1 and empty button lists;
    ''' returns False when the grid has fewer than 32 rows.
    ''' </summary>
    Private Function BuildEmptyDevicesArray(ByRef devTable() As NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO) As Boolean

        If dgProfiles.Rows Is Nothing Then
            Return False
        End If
        If dgProfiles.RowCount < 32 Then
            Return False
        End If

        ReDim devTable(dgProfiles.Rows.Count - 1)
        Dim row As Short = 0
        For row = 0 To dgProfiles.Rows.Count - 1
            With devTable(row)
                .addr = row + 1
                .type = 0
                .installed = False
                .supervision = False
                .description = String.Empty
                .customPrio = 0
                .volPA = 0
                .volVA = 0
                ReDim .btnInGroupMode(-1)
                ReDim .btnAssignation(-1)
            End With

        Next
        Return True

    End Function
    ' construye un array con las direcciones de los dispositivos conectados por ACSI en la unidad
    Private Function BuildACSINetProfilesConfig(ByRef devTable() As NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO) As Boolean
        Dim row As Short = 0
        Dim validActualConfig As Boolean = True
        Dim message As String = Nothing

        If editMode = False Then Return False

        If devTable Is Nothing Then
            Return False
        End If
        If devTable.Length <> dgProfiles.Rows.Count Then
            Return False
        End If
        If Not ValidateACSINetProfilesConfig(message) Then
            Return False
        End If


        For row = 0 To dgProfiles.Rows.Count - 1
            If Not ReadProfileConfigFromDatagrid(devTable(row), row) Then
                validActualConfig = False
                Exit For
            End If
        Next
        Return validActualConfig
    End Function

    ''' <summary>
    ''' Lets the local bus form update each table entry in place and return its bus mode and
    ''' plug-and-play setting; it reports success in every case.
    ''' </summary>
    Private Function BuildACSILocalBusConfig(ByRef devTable() As NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO, ByRef busMode As NEO240EN.ACSI_BUS_MODES, ByRef plugAndPlayEnabled As Boolean) As Boolean

        ' read local installed devices
        If devTable IsNot Nothing AndAlso devTable.Length > 0 Then
            For index = 0 To devTable.Length - 1
                localBusForm.ReadInstalledDeviceConfiguration(devTable(index))
            Next
        End If

        ' read local bus configuration
        localBusForm.ReadLocalBusConfiguration(busMode, plugAndPlayEnabled)

        Return True
    End Function

#End Region

#Region " Form tabs events handlers "

    ' this handler updates the local buse tab edit mode if required
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Switching to the local bus tab reapplies this form's edit state to the hosted form.
        If Iniciado AndAlso localBusForm IsNot Nothing AndAlso
           TabControl1.SelectedTab.Equals(TabPageLocalBus) Then

            If editMode Then
                localBusForm.EnterEditMode()
            Else
                localBusForm.ExitEditMode()
            End If

        End If
    End Sub

#End Region

    ''' <summary>
    ''' Marks changes like the other domain controls do, and also keeps the address button rule from
    ''' formLoad.
    ''' </summary>
    Private Sub numDomainUid_ValueChanged(sender As Object, e As EventArgs) Handles numDomainUid.ValueChanged
        If editMode And Not Automatico Then
            ACSINetGotChanges = True
            ValidateACSINetDomainConfig()
        End If
        acsinetAddrBtn.Enabled = numDomainUid.Value <> 0
    End Sub

    ''' <summary>
    ''' A right click selects the clicked row unless it is already selected. Menu item 0 is then
    ''' disabled whenever any selected row is a receiver.
    ''' </summary>
    Private Sub dgAcsinetDevices_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgAcsinetDevices.CellMouseDown
        Dim enable As Boolean = True
        If e.Button = MouseButtons.Right AndAlso (e.ColumnIndex <> -1 And e.RowIndex <> -1) Then
            If dgAcsinetDevices.Item(e.ColumnIndex, e.RowIndex).Selected = False Then
                dgAcsinetDevices.ClearSelection()
                dgAcsinetDevices.Rows(e.RowIndex).Selected = True
            End If
            For Each row As DataGridViewRow In Me.dgAcsinetDevices.SelectedRows
                If row.Cells(0).Value.ToString.Contains("Receiver") Then
                    enable = False
                End If
            Next
            ContextMenuStrip1.Items(0).Enabled = enable
            ContextMenuStrip1.Show(Cursor.Position.X, Cursor.Position.Y)
        End If
    End Sub

    Private Sub IdentifyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IdentifyToolStripMenuItem.Click
        Dim acsiId(15) As Byte, senderAddr As Byte, id As String(), byteAddr As Byte, bitAddr As Byte
        Dim isValidSender As Boolean = False
        If dgAcsinetDevices.SelectedRows.Count <> 0 Then
            For Each row As DataGridViewRow In Me.dgAcsinetDevices.SelectedRows
                id = row.Cells(0).Value.ToString.Split(" "c)
                If id(0).Contains("Sender") Then
                    ' The sender number comes from the row label "Sender N".
                    senderAddr = Byte.Parse(id(1))
                    If senderAddr > 0 Then
                        isValidSender = True
                        ' Each sender sets one bit in a 16-byte mask, 8 senders per byte with
                        ' sender 1 in bit 0; sender 10 gives byte 1, mask 2.
                        byteAddr = (senderAddr - 1) >> 3
                        bitAddr = 1 << ((senderAddr - 1) And 7)
                        acsiId(byteAddr) = acsiId(byteAddr) Or bitAddr
                    End If
                End If
            Next
            ' Nothing is sent when no sender row is selected.
            If isValidSender Then
                ShowResult("Identify", neo.foSetRunAcsinetIdentify(acsiId))
            End If
        End If
    End Sub

    Private Sub acsinetAddrBtn_Click(sender As Object, e As EventArgs) Handles acsinetAddrBtn.Click
        Dim acsinetAddr As formAcsinetAddr
        ' The dialog gets the domain UID converted to UInt16 and is shown modally; its result is
        ' not used.
        acsinetAddr = New formAcsinetAddr(Convert.ToUInt16(numDomainUid.Value))
        acsinetAddr.ShowDialog()
    End Sub
End Class

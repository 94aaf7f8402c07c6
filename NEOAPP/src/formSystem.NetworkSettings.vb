' Presents and edits the system and network settings of one connected device held in neo, as one
' part of the formSystem class. The constructor chooses which panels appear from the access level
' and the firmware number in neo.NeoConfig.deviceInfo.etxFwVer, then sets Iniciado last. Each
' handler then forwards one control change to a matching neo setter, but only while Iniciado is
' set, Automatico is clear and neo is connected. Code that writes controls itself raises
' Automatico around the writes, so those writes are not sent back to the device. IP and VLAN
' editing use a mode that swaps read-only labels for editors, kept in the ipEdit and vlanEdit
' flags, and shared confirm/discard handlers end that mode.
Imports NEOAPP.NEOAppExtension
Imports MELDAREL.Device

Partial Public Class formSystem
    Inherits System.Windows.Forms.Form


#Region "Declaraciones"

#End Region

    ''' <summary>
    ''' Opens the device's info and configuration. The access level decides what is shown: the data
    ''' versions from level 5, the CobraNet group and the NEO-in converter choice from level 4.
    ''' Embedded in the main window, BACK is hidden.
    ''' </summary>
    Public Sub New(ByRef neoRef As NEO240EN, ByVal loc As Point, ByVal accessLevel As Byte, Optional ByVal embedded As Boolean = False)
        InitializeComponent()
        ' The window icon is built from the bitmap resource through GetHicon and then cloned.
        Me.Icon = Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon).Clone()
        BrandTextHelper.BrandTextControl(Me)

        ' parentLoc is kept for formSystem_Load, which places the window 20 px right of and 40 px
        ' below this point.
        parentLoc = loc
        neo = neoRef
        userAccessLevel = accessLevel
        embedded_mode = embedded
        btnBack.Visible = Not embedded

        ' Access level 5 also passes the level-4 test below, so it shows both groups; level 3
        ' shows neither.
        groupBoxDataVer.Visible = accessLevel >= 5
        GroupBoxConductor.Visible = accessLevel >= 4
        ' The same device test (isNeoPlus or firmware 129 and up) is repeated in
        ' comboNeoIn_SelectedIndexChanged, so a hidden combo is also never acted on.
        panelNEOInVersion.Visible = neo.NeoConfig.deviceInfo.isNeoPlus Or neo.NeoConfig.deviceInfo.etxFwVer >= 129
        comboNeoIn.Enabled = accessLevel >= 4
        ' The options of firmware 140 on; the all-call PTTs are master-only.
        checkSupervisionDateTime.Visible = neo.NeoConfig.deviceInfo.etxFwVer >= 140
        CheckUdpPassAccess.Visible = neo.NeoConfig.deviceInfo.etxFwVer >= 140
        checkAllCallPttPa.Enabled = neo.NeoConfig.deviceInfo.etxFwVer >= 140 And neo.NeoConfig.deviceInfo.master
        checkAllCallPttVa.Enabled = checkAllCallPttPa.Enabled
        ' The RTC adjust does not move until its first click is confirmed (numAdjustRtc_Click).
        advertRtcAdjust = True
        numAdjustRtc.Increment = 0
        ' Firmware 302 on can apply VLANs to this device alone and discards a system change that
        ' does not reach every device.
        vlanLocalEditAvailable = neo.NeoConfig.deviceInfo.etxFwVer >= 302

        need2Update = True
        ' Iniciado is set only after every control is prepared, so handlers that test it ignore
        ' any events raised during InitializeComponent and the writes above.
        Iniciado = True
    End Sub

    Private Sub formSystem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Runs at load, after the constructor has stored parentLoc. For example, a parent at (100,
        ' 200) puts this window at (120, 240).
        Me.Location = Point.Add(parentLoc, New Size(20, 40))
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    Private Sub btnUpdateDateTime_Click(sender As Object, e As EventArgs) Handles btnUpdateDateTime.Click
        ' The same guard opens most handlers here: nothing runs before the constructor ends, or
        ' while Automatico marks a write made by code.
        If Not Iniciado Or Automatico Then
            Exit Sub
        End If
        If Not IsNothing(neo) AndAlso
           neo.Connected = True Then
            ' foSetTime is called without arguments, so the time it sends is chosen inside neo;
            ' formCustomTime below is the path for a chosen time.
            neo.foSetTime()
        End If
    End Sub

    Private Sub btnCustomTime_Click(sender As Object, e As EventArgs) Handles btnCustomTime.Click
        If Not Iniciado Or Automatico Then
            Exit Sub
        End If
        If Not IsNothing(neo) AndAlso
           neo.Connected = True Then
            ' The dialog is modal and is disposed right after it closes, so a new instance is made
            ' for each click.
            With New formCustomTime(neo)
                .ShowDialog()
                .Dispose()
            End With
        End If
    End Sub

    Private Sub numConductorPriority_ValueChanged(sender As Object, e As EventArgs) Handles numConductorPriority.ValueChanged
        If Not Iniciado Or Automatico Then
            Exit Sub
        End If
        If Not IsNothing(neo) AndAlso
           neo.Connected = True Then
            ' CType rounds the decimal value of the control to a whole Byte before it is sent.
            neo.foSetConductorPriority(CType(numConductorPriority.Value, Byte))
        End If
    End Sub

    ''' <summary>
    ''' Only acts while the VLAN editors are open (vlanEditActive). It writes the editors but does
    ''' not send anything; the values reach the device only through btnConfirmVLAN.
    ''' </summary>
    Private Sub btnVLANDefault_Click(sender As Object, e As EventArgs) Handles btnVLANDefault.Click
        If Not Iniciado Or Automatico Then
            Exit Sub
        End If
        If Not IsNothing(neo) AndAlso
           neo.Connected = True AndAlso
           vlanEditActive Then
            numVlanData.Value = 1
            numVlanAudio.Value = 1
            ' Below firmware 303 the audio default is 2 rather than 1. With firmware under 302,
            ' btnConfirmVLAN_Click refuses equal data and audio VLANs on most models, so a default
            ' of 1/1 could not be confirmed there.
            If neo.NeoConfig.deviceInfo.etxFwVer < 303 Then
                numVlanAudio.Value = 2
            End If
        End If
    End Sub

    Private Sub btnLoadFactoryDefaults_Click(sender As Object, e As EventArgs) Handles btnLoadFactoryDefaults.Click
        ' This handler does not test Iniciado or Automatico; it acts only after the user confirms
        ' the reset dialog.
        If Not IsNothing(neo) AndAlso
           neo.Connected = True Then
            If MessageBox.Show(BrandText("You are about to clear all existing configuration. NEO device will reboot. Confirm?"), BrandText("NEO Factory Reset"), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                ' The Keep Ethernet check box is passed with the reset request, so the choice to
                ' keep the network settings goes to the device in the same call.
                neo.foSetFactoryReset(checkKeepEthConfig.Checked)
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler serves the check box and both numeric boxes, and it always sends all three
    ''' values together. A change to any one of them therefore resends the complete screen-saver
    ''' configuration.
    ''' </summary>
    Private Sub checkScreenSaverEnable_CheckedChanged(sender As Object, e As EventArgs) Handles checkScreenSaverEnable.CheckedChanged, numScreenSaverHI.ValueChanged, numScreenSaverLO.ValueChanged
        If Not IsNothing(neo) AndAlso
           neo.Connected AndAlso
           Not Automatico Then
            neo.foSetScreenSaverConfig(checkScreenSaverEnable.Checked, numScreenSaverHI.Value, numScreenSaverLO.Value)
        End If
    End Sub

    ''' <summary>
    ''' Fills the data-version grid. Row 0 holds the version index, green when its parameter sync is
    ''' enabled. Row 1 holds neo.pvneo and row 2 holds neo.pvdll, with a DLL value shown red where
    ''' the two differ. Column 0 labels the rows. The layout is built once, guarded by
    ''' dgDataVersions_Init_Done, and the values are refreshed on every call.
    ''' </summary>
    Private Sub dgDataVersions_Update()
        ' With On Error Resume Next, any failing statement is skipped and execution goes on. For
        ' example, if pvneo is shorter than pvdll, the out-of-range reads are skipped and those
        ' cells keep their earlier values.
        On Error Resume Next

        If Not Iniciado Then
            Exit Sub
        End If

        If IsNothing(neo) Then
            Exit Sub
        End If

        If neo.Connected = False Then
            Exit Sub
        End If

        If neo.pvdll Is Nothing Then
            Exit Sub
        End If

        If neo.pvneo Is Nothing Then
            Exit Sub
        End If

        If dgDataVersions_Init_Done = False Then
            ' One column per entry of pvdll plus the label column. For example, 12 DLL versions
            ' give 13 columns, numbered 0 to 12, and indices 0 to 11 go in columns 1 to 12.
            dgDataVersions.ColumnCount = neo.pvdll.Length + 1
            dgDataVersions.Rows.Add(3)
            dgDataVersions.Rows(0).Cells(0).Value = "***"
            dgDataVersions.Rows(1).Cells(0).Value = BrandText("NEO")
            dgDataVersions.Rows(2).Cells(0).Value = "DLL"
            dgDataVersions.Rows(0).Cells(0).Style.BackColor = Color.DarkGray
            dgDataVersions.Rows(1).Cells(0).Style.BackColor = Color.DarkGray
            dgDataVersions.Rows(2).Cells(0).Style.BackColor = Color.DarkGray

            Dim dataVersionIterator As UShort

            For i As Integer = 1 To dgDataVersions.ColumnCount - 1
                dgDataVersions.Rows(0).Cells(i).Value = (i - 1).ToString

                dgDataVersions.Rows(0).Cells(i).Style.BackColor = Color.DarkGray

                dataVersionIterator = CType((i - 1), UShort)
                ' The tooltip shows the index and the NEO_DATA_VERSIONS member it converts to. If
                ' no member has that value, Enum.ToString shows the number again.
                dgDataVersions.Rows(0).Cells(i).ToolTipText = "  " & (i - 1).ToString & ": " & CType(dataVersionIterator, NEO240EN.NEO_DATA_VERSIONS).ToString

            Next
            dgDataVersions_Init_Done = True
        End If

        For i As Integer = 1 To dgDataVersions.ColumnCount - 1
            ' The colour comes from neo.GetParameterSyncEnable each time, so a toggle made by the
            ' double-click handler shows only when this method runs again.
            If neo.GetParameterSyncEnable(CType((i - 1), UShort)) = True Then
                dgDataVersions.Rows(0).Cells(i).Style.BackColor = Color.PaleGreen
            Else
                dgDataVersions.Rows(0).Cells(i).Style.BackColor = Color.DarkGray

            End If
        Next


        Dim arrVersionesDll() As Short = neo.pvdll
        Dim arrVersionesNeo() As Short = neo.pvneo

        For i As Integer = 1 To dgDataVersions.ColumnCount - 1
            dgDataVersions.Rows(1).Cells(i).Value = arrVersionesNeo((i - 1)).ToString()
        Next

        For i As Integer = 1 To dgDataVersions.ColumnCount - 1
            dgDataVersions.Rows(2).Cells(i).Value = arrVersionesDll((i - 1)).ToString()
            ' For example, a device value of 3 and a DLL value of 4 turn the DLL cell red. Setting
            ' black in the Else branch clears an earlier red once the two values match.
            If arrVersionesNeo((i - 1)) <> arrVersionesDll((i - 1)) Then
                dgDataVersions.Rows(2).Cells(i).Style.ForeColor = Color.Red
            Else
                dgDataVersions.Rows(2).Cells(i).Style.ForeColor = Color.Black

            End If
        Next

    End Sub

    Private Sub dgDataVersions_CellContentDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgDataVersions.CellContentDoubleClick
        If Iniciado AndAlso
           dgDataVersions_Init_Done Then
            ' Column 0 holds the row labels, so it is skipped. Column c toggles sync for data
            ' version c - 1, reading the current state and sending its opposite.
            If e.ColumnIndex >= 1 Then

                neo.SetParameterSyncEnable(CType((e.ColumnIndex - 1), NEO240EN.NEO_DATA_VERSIONS), Not neo.GetParameterSyncEnable(CType((e.ColumnIndex - 1), NEO240EN.NEO_DATA_VERSIONS)))


            End If

        End If

    End Sub

    Private Sub numAdjustRtc_ValueChanged(sender As Object, e As EventArgs) Handles numAdjustRtc.ValueChanged
        If Not Iniciado Or Automatico Then
            ' Salir si no hay alguno inicializado o en automático
            Exit Sub
        End If
        ' The adjustment is sent only to firmware above 127. On older firmware the value changes
        ' on screen but nothing is sent.
        If Not IsNothing(neo) AndAlso
           neo.Connected = True AndAlso ' Versión reciente de FW
           neo.NeoConfig.deviceInfo.etxFwVer > 127 Then
            neo.foSetAdjustPpmRtc(CType(numAdjustRtc.Value, Int16))
        End If
    End Sub

    Private Sub numAdjustRtc_Click(sender As Object, e As EventArgs) Handles numAdjustRtc.Click
        ' The constructor sets Increment to 0, so the arrows do not move the value. Only after
        ' this warning is accepted once does Increment become 1, and the warning is not shown
        ' again while the form stays open.
        If advertRtcAdjust Then
            If MessageBox.Show(BrandText("You are about to change RTC cycle adjust, this will influence system date and time. Confirm?"), BrandText("NEO RTC ADJUST"), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                advertRtcAdjust = False
                numAdjustRtc.Increment = 1
            End If
        End If
    End Sub

    Private Sub comboNeoIn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboNeoIn.SelectedIndexChanged
        Dim originalHardwareInput As String = Nothing
        Dim newHardwareInput As Boolean = False
        If Not Iniciado Or Automatico Then
            ' Salir si no hay alguno inicializado o en automático
            Exit Sub
        End If
        If Not IsNothing(neo) AndAlso
           neo.Connected = True AndAlso
           (neo.NeoConfig.deviceInfo.isNeoPlus Or neo.NeoConfig.deviceInfo.etxFwVer >= 129) And
           userAccessLevel >= 4 Then
            ' As the messages show, index 0 means the NEOINSOD8 converter and index 1 means
            ' NEOINSODA. A dialog appears only when the selection differs from the current
            ' hardwareConfig.neoInSoda.
            If neo.NeoConfig.deviceInfo.hardwareConfig.neoInSoda And comboNeoIn.SelectedIndex = 0 Then
                originalHardwareInput = BrandText(" NEOINSODA To NEOINSOD8. ")
                newHardwareInput = True
            ElseIf Not neo.NeoConfig.deviceInfo.hardwareConfig.neoInSoda And comboNeoIn.SelectedIndex = 1 Then
                originalHardwareInput = BrandText(" NEOINSOD8 to NEOINSODA. ")
                newHardwareInput = True
            End If
            If newHardwareInput Then
                If MessageBox.Show(BrandText("You are about to change the hardware input converter configuration from") &
                                   originalHardwareInput & vbCrLf & vbCrLf &
                                   BrandText("All Amp/Line supervisions will be disabled and system will reboot.") & vbCrLf & vbCrLf &
                                   BrandText("Confirm?"), BrandText("NEO HARDWARE NEOIN"),
                                   MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                    ' The request sends the opposite of the current flag, which the check above
                    ' has shown to match the new selection.
                    neo.foSetHwNeoInModel(Not neo.NeoConfig.deviceInfo.hardwareConfig.neoInSoda)
                Else
                    ' On cancel, the index is put back to match the hardware. That raises this
                    ' handler again, but now the selection matches, newHardwareInput stays False
                    ' and no dialog appears.
                    If neo.NeoConfig.deviceInfo.hardwareConfig.neoInSoda Then
                        comboNeoIn.SelectedIndex = 1
                    Else
                        comboNeoIn.SelectedIndex = 0
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by both all-call check boxes. The second argument is True only for checkAllCallPttVa,
    ''' so one setter carries either choice.
    ''' </summary>
    Private Sub checkAllCallPttVa_CheckedChanged(sender As Object, e As EventArgs) Handles checkAllCallPttPa.CheckedChanged, checkAllCallPttVa.CheckedChanged
        If IsNothing(neo) Then
            Exit Sub
        End If
        If neo.NeoConfig.deviceInfo.etxFwVer < 140 Then
            Exit Sub
        End If
        If Not Iniciado Or Automatico Then
            Exit Sub
        End If
        If neo.Connected = False Then
            Exit Sub
        End If
        neo.foSetAllCallPtt(sender.Checked, sender Is checkAllCallPttVa, False)
    End Sub

    Private Sub CheckUDPPassAccess_CheckedChanged(sender As Object, e As EventArgs) Handles CheckUdpPassAccess.CheckedChanged
        Dim ok As Boolean = True
        If IsNothing(neo) Then
            Exit Sub
        End If
        If neo.NeoConfig.deviceInfo.etxFwVer < 140 Then
            Exit Sub
        End If
        If Not Iniciado Or Automatico Then
            Exit Sub
        End If
        If neo.Connected = False Then
            Exit Sub
        End If

        ' Turning the option on first opens a modal password dialog, and its allowPassAccess
        ' result decides whether the change is sent. Turning it off sends at once.
        If CheckUdpPassAccess.Checked = True Then
            If Not IsNothing(fUdpPassAccess) Then
                fUdpPassAccess = Nothing
            End If
            PasswordInProcess = True
            fUdpPassAccess = New formUdpPassAccess(neo, Me.Location, Me, False)
            fUdpPassAccess.ShowDialog()
            fUdpPassAccess.BringToFront()
            ok = fUdpPassAccess.allowPassAccess
            PasswordInProcess = False
        End If
        If ok = False Then
            ' Unchecking here raises this handler again with Checked False. That call passes the
            ' guards, so it sends a disable before the outer call exits.
            CheckUdpPassAccess.Checked = False
            Exit Sub
        End If
        neo.foSetPassUDPEnable(sender.Checked)

    End Sub

    Private Sub checkSupervisionDateTime_CheckedChanged(sender As Object, e As EventArgs) Handles checkSupervisionDateTime.CheckedChanged
        If IsNothing(neo) Then
            Exit Sub
        End If
        If neo.NeoConfig.deviceInfo.etxFwVer < 140 Then
            Exit Sub
        End If
        If Not Iniciado Or Automatico Then
            Exit Sub
        End If
        If neo.Connected = False Then
            Exit Sub
        End If
        neo.foSetSupervisionDateTime(sender.Checked)
    End Sub

    Private Sub checkDisableBackupLinkSupervision_CheckedChanged(sender As Object, e As EventArgs) Handles checkEnableBackupLinkSupervision.CheckedChanged
        If IsNothing(neo) Then
            Exit Sub
        End If
        If neo.NeoConfig.deviceInfo.etxFwVer < 140 Then
            Exit Sub
        End If
        If Not Iniciado Or Automatico Then
            Exit Sub
        End If
        If neo.Connected = False Then
            Exit Sub
        End If
        ' The check box reads as "enable", but the setter takes "disable", hence the Not. For
        ' example, a cleared box sends True.
        neo.foSetBackupLinkSupervisionDisable(Not checkEnableBackupLinkSupervision.Checked)
    End Sub
    Private Sub btnEditIP_Click(sender As Object, e As EventArgs) Handles btnEditIP.Click
        If IsNothing(neo) Then
            Exit Sub
        End If
        If Not Iniciado Or Automatico Then
            Exit Sub
        End If
        If neo.Connected = False Then
            Exit Sub
        End If

        ' The editors are filled from the labels under Automatico, so textIP_TextChanged ignores
        ' these writes and ipEditGotChanges starts False.
        Automatico = True
        textIP.Text = labelIP.Text
        textSubmask.Text = labelSubMask.Text
        textGateway.Text = labelGateway.Text
        Automatico = False

        ipEditActive = True
        ipEditGotChanges = False

        textIP.Visible = ipEditActive
        textSubmask.Visible = ipEditActive
        textGateway.Visible = ipEditActive
        labelIP.Visible = Not ipEditActive
        labelSubMask.Visible = Not ipEditActive
        labelGateway.Visible = Not ipEditActive
        btnEditIP.Visible = Not ipEditActive
        btnConfirmIP.Visible = ipEditActive
        btnDiscardIP.Visible = ipEditActive

    End Sub

    ''' <summary>
    ''' Shared by Confirm and Discard. Discard, or Confirm with no valid change, goes straight to
    ''' closing the edit mode. An invalid Confirm exits early and leaves the editors open.
    ''' </summary>
    Private Sub btnConfirmIP_Click(sender As Object, e As EventArgs) Handles btnConfirmIP.Click, btnDiscardIP.Click
        Dim validIpConfiguration As Boolean = True
        Dim auxEthIP(3) As Byte
        Dim auxEthGateway(3) As Byte
        Dim auxEthNetSubMask(3) As Byte
        Dim auxEthDNS(3) As Byte
        If IsNothing(neo) Then
            Exit Sub
        End If
        If Not Iniciado Or Automatico Then
            Exit Sub
        End If
        If neo.Connected = False Then
            Exit Sub
        End If

        If sender.Equals(btnConfirmIP) AndAlso ipEditActive AndAlso ipEditGotChanges Then
            If fbCheckValidIp(textIP.Text) And fbCheckValidIp(textSubmask.Text) And fbCheckValidIp(textGateway.Text) Then


                Dim auxCadenaIP() As String = textIP.Text.Trim.Split(".")
                If auxCadenaIP.Length <> 4 Then
                    validIpConfiguration = False
                Else
                    For j As Integer = 0 To 3
                        If Not Byte.TryParse(auxCadenaIP(j), auxEthIP(j)) Then
                            validIpConfiguration = False
                        End If
                    Next
                End If
                auxCadenaIP = textSubmask.Text.Trim.Split(".")
                If auxCadenaIP.Length <> 4 Then
                    validIpConfiguration = False
                Else
                    For j As Integer = 0 To 3
                        If Not Byte.TryParse(auxCadenaIP(j), auxEthNetSubMask(j)) Then
                            validIpConfiguration = False
                        End If
                    Next
                End If
                auxCadenaIP = textGateway.Text.Trim.Split(".")
                If auxCadenaIP.Length <> 4 Then
                    validIpConfiguration = False
                Else
                    For j As Integer = 0 To 3
                        If Not Byte.TryParse(auxCadenaIP(j), auxEthGateway(j)) Then
                            validIpConfiguration = False
                        End If
                    Next
                End If
                ' No DNS editor exists on this form, so the DNS address is sent as four zero
                ' bytes.
                auxEthDNS(0) = 0
                auxEthDNS(1) = 0
                auxEthDNS(2) = 0
                auxEthDNS(3) = 0
            Else
                validIpConfiguration = False
            End If


            If validIpConfiguration = True Then
                ' The labels take the texts only when they are sent (a refused text stays in the edit).
                Automatico = True
                labelIP.Text = textIP.Text
                labelSubMask.Text = textSubmask.Text
                labelGateway.Text = textGateway.Text
                Automatico = False

                If neo.Connected = True Then
                    neo.foSetEthernetConfig(auxEthIP, auxEthNetSubMask, auxEthGateway, auxEthDNS, False)
                End If

            Else
                ' This exit keeps the editors open with the refused texts, so the user can fix
                ' them and confirm again.
                MessageBox.Show("The network configuration is not valid." & vbCrLf & "Please fix the incorrect parameters and try again.", "Invalid Network Configuration", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                Exit Sub
            End If


        End If

        ' Reached after a successful send, a Discard, or a Confirm with no changes. All three
        ' close the edit mode and show the labels again.
        ipEditActive = False
        ipEditGotChanges = False

        textIP.Visible = ipEditActive
        textSubmask.Visible = ipEditActive
        textGateway.Visible = ipEditActive
        labelIP.Visible = Not ipEditActive
        labelSubMask.Visible = Not ipEditActive
        labelGateway.Visible = Not ipEditActive
        btnEditIP.Visible = Not ipEditActive
        btnConfirmIP.Visible = ipEditActive
        btnDiscardIP.Visible = ipEditActive

    End Sub

    ''' <summary>
    ''' Opening the VLAN edit loads the editors with the device's current data and audio VLANs under
    ''' Automatico, so those writes are not sent. The System scope is preselected.
    ''' </summary>
    Private Sub btnEditVLAN_Click(sender As Object, e As EventArgs) Handles btnEditVLAN.Click
        If IsNothing(neo) Then
            Exit Sub
        End If
        If neo.NeoConfig.deviceInfo.etxFwVer < 140 Then
            Exit Sub
        End If
        If Not Iniciado Or Automatico Then
            Exit Sub
        End If
        If neo.Connected = False Then
            Exit Sub
        End If
        vlanEditActive = True
        Automatico = True
        ' Local is reset on every open. Where the radios stay hidden (not a master, or firmware
        ' below 302), the scope therefore stays System.
        rbVLANLocal.Checked = False
        rbVLANSystem.Checked = True
        numVlanData.Value = neo.NeoConfig.ethConfig.vlan_datos
        numVlanAudio.Value = neo.NeoConfig.ethConfig.vlan_audio
        Automatico = False
        vlanEditActive = True
        vlanEditGotChanges = False
        numVlanData.Visible = vlanEditActive
        numVlanAudio.Visible = vlanEditActive
        labelVLANData.Visible = Not vlanEditActive
        labelVLANAudio.Visible = Not vlanEditActive
        btnEditVLAN.Visible = Not vlanEditActive
        btnConfirmVLAN.Visible = vlanEditActive
        btnDiscardVLAN.Visible = vlanEditActive
        btnVLANDefault.Visible = vlanEditActive
        rbVLANLocal.Visible = vlanEditActive And neo.NeoConfig.deviceInfo.master And vlanLocalEditAvailable
        rbVLANSystem.Visible = vlanEditActive And neo.NeoConfig.deviceInfo.master And vlanLocalEditAvailable
        ' The warning label is shown only on extension devices, which btnConfirmVLAN_Click always
        ' sends through the device-only path.
        labelWarningVLAN.Visible = vlanEditActive And neo.NeoConfig.deviceInfo.extension

    End Sub

    Private Sub btnConfirmVLAN_Click(sender As Object, e As EventArgs) Handles btnConfirmVLAN.Click, btnDiscardVLAN.Click
        If IsNothing(neo) Then
            Exit Sub
        End If
        If neo.NeoConfig.deviceInfo.etxFwVer < 140 Then
            Exit Sub
        End If
        If Not Iniciado Or Automatico Then
            Exit Sub
        End If
        If neo.Connected = False Then
            Exit Sub
        End If
        ' The warnings below apply only when the data VLAN changes. A change to the audio VLAN
        ' alone is sent without a prompt.
        If sender.Equals(btnConfirmVLAN) AndAlso vlanEditActive AndAlso vlanEditGotChanges Then
            ' Before firmware 302, equal data and audio VLANs are refused, unless the model name
            ' contains the text checked here.
            If neo.NeoConfig.deviceInfo.etxFwVer < 302 And
               numVlanData.Value = numVlanAudio.Value And
               Not neo.NeoConfig.deviceInfo.modelo.ToUpper.Trim.Contains("ZES80") Then
                MessageBox.Show("The VLAN configuration is not valid, control_VLAN and audio_VLAN cannot have the same value." & vbCrLf & vbCrLf &
                                "Please fix this problem and try again.", "Invalid VLAN Configuration",
                                 MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If neo.NeoConfig.ethConfig.vlan_datos <> numVlanData.Value Then
                ' Local scope on a master that has flexnet slaves. Cancelling here, or in the
                ' later prompts, runs the Discard button. That closes the editors through this
                ' same handler without sending anything.
                If neo.NeoConfig.deviceInfo.master And rbVLANLocal.Checked And
                   neo.NeoConfig.flexnetSlaves IsNot Nothing AndAlso
                   neo.NeoConfig.flexnetSlaves.Length > 0 Then
                    If MessageBox.Show("IMPORTANT: control VLAN will change from " & neo.NeoConfig.ethConfig.vlan_datos.ToString & " to " & numVlanData.Value.ToString & "." & vbCrLf & vbCrLf &
                                    "This change will ONLY APPLY to the " & neo.NeoConfig.deviceInfo.modelo & " and IT COULD LOOSE LINK with the rest of the system." & vbCrLf & vbCrLf &
                                    "Are you sure to continue?", "VLAN edition warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> Windows.Forms.DialogResult.OK Then
                        btnDiscardVLAN.PerformClick()
                        Exit Sub
                    End If
                End If
                If neo.NeoConfig.deviceInfo.extension And neo.NeoConfig.flexnetSlaveConfig.linkedToAMaster Then
                    If MessageBox.Show("IMPORTANT: control VLAN will change from " & neo.NeoConfig.ethConfig.vlan_datos.ToString & " to " & numVlanData.Value.ToString & "." & vbCrLf & vbCrLf &
                                    "This change will ONLY APPLY to the " & neo.NeoConfig.deviceInfo.modelo & " and IT COULD LOOSE LINK with its controller and the rest of the system." & vbCrLf & vbCrLf &
                                    "NOTE: editing the whole system's VLAN should be done from the main controller unit." & vbCrLf & vbCrLf &
                                    "Are you sure to continue?", "VLAN edition warning",
                                                          MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> Windows.Forms.DialogResult.OK Then
                        btnDiscardVLAN.PerformClick()
                        Exit Sub
                    End If
                End If
                If neo.NeoConfig.deviceInfo.master And Not rbVLANLocal.Checked AndAlso
                   neo.NeoConfig.flexnetSlaves IsNot Nothing AndAlso
                   neo.NeoConfig.flexnetSlaves.Length > 0 Then
                    ' Both warnings cover a system-wide change. Firmware 302 and up is told that
                    ' the change is discarded if a device is not reached; older firmware is told
                    ' that some devices could miss it.
                    If vlanLocalEditAvailable Then
                        If MessageBox.Show("IMPORTANT: control VLAN will change from " & neo.NeoConfig.ethConfig.vlan_datos.ToString & " to " & numVlanData.Value.ToString & "." & vbCrLf & vbCrLf &
                                         "This change will be applied to the ENTIRE SYSTEM." & vbCrLf & vbCrLf &
                                         "Be sure that all devices are correctly linked, if not, VLAN changes will be discarded." & vbCrLf & vbCrLf &
                                         "Are you sure to continue?", "VLAN edition warning",
                                          MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> Windows.Forms.DialogResult.OK Then
                            btnDiscardVLAN.PerformClick()
                            Exit Sub
                        End If
                    Else
                        If MessageBox.Show("IMPORTANT: control VLAN will change from " & neo.NeoConfig.ethConfig.vlan_datos.ToString & " to " & numVlanData.Value.ToString & "." & vbCrLf & vbCrLf &
                                         "This change will be applied to the ENTIRE SYSTEM." & vbCrLf & vbCrLf &
                                         "Be sure that all devices are correctly linked, if not, some of them could miss the new configuration." & vbCrLf & vbCrLf &
                                         "Are you sure to continue?", "VLAN edition warning",
                                          MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> Windows.Forms.DialogResult.OK Then
                            btnDiscardVLAN.PerformClick()
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' Extensions always use the device-only call, whatever the scope radios show. A master
            ' uses it only when Local is checked.
            If rbVLANLocal.Checked = True Or neo.NeoConfig.deviceInfo.extension = True Then
                neo.foSetVLANOnDevice(numVlanData.Value, numVlanAudio.Value, True)
            Else
                neo.foSetVLAN(numVlanData.Value, numVlanAudio.Value, True)
            End If

            ' The labels take the new values only after a send; Discard leaves them unchanged.
            labelVLANData.Text = numVlanData.Value.ToString
            labelVLANAudio.Text = numVlanAudio.Value.ToString
        End If

        vlanEditActive = False
        vlanEditGotChanges = False
        numVlanData.Visible = vlanEditActive
        numVlanAudio.Visible = vlanEditActive
        labelVLANData.Visible = Not vlanEditActive
        labelVLANAudio.Visible = Not vlanEditActive
        btnEditVLAN.Visible = Not vlanEditActive
        btnConfirmVLAN.Visible = vlanEditActive
        btnDiscardVLAN.Visible = vlanEditActive
        btnVLANDefault.Visible = vlanEditActive
        rbVLANLocal.Visible = vlanEditActive And neo.NeoConfig.deviceInfo.master And vlanLocalEditAvailable
        rbVLANSystem.Visible = vlanEditActive And neo.NeoConfig.deviceInfo.master And vlanLocalEditAvailable
        labelWarningVLAN.Visible = vlanEditActive And neo.NeoConfig.deviceInfo.extension

    End Sub

    Private Sub textIP_TextChanged(sender As Object, e As EventArgs) Handles textIP.TextChanged, textSubmask.TextChanged, textGateway.TextChanged
        If IsNothing(neo) Then
            Exit Sub
        End If
        If Not Iniciado Or Automatico Then
            Exit Sub
        End If
        If neo.Connected = False Then
            Exit Sub
        End If
        ' Only a valid text marks the edit as changed, and an invalid one just turns red. Once any
        ' valid edit has set the flag it stays set, so Confirm checks all three texts again.
        If fbCheckValidIp(sender.Text) Then
            sender.ForeColor = Color.Black
            ipEditGotChanges = ipEditActive
        Else
            sender.ForeColor = Color.Red
        End If
    End Sub

    Private Function fbCheckValidIp(ByVal ip As String) As Boolean
        Dim valid As Boolean
        Dim address As System.Net.IPAddress = Nothing
        Dim port As UShort
        Dim texts(-1) As String
        If ip Is Nothing Then
            valid = False
        ElseIf ip.Length < 4 Then
            valid = False
        Else
            ' Splitting on ":" also breaks an IPv6 text into many parts, so such a text is refused
            ' by the count check.
            texts = ip.Split(":")
            If texts.Length <= 0 Or texts.Length > 2 Then
                valid = False
            Else
                If texts.Length = 1 Then
                    If Not System.Net.IPAddress.TryParse(texts(0), address) Then
                        valid = False
                    Else
                        valid = True
                    End If
                ElseIf texts.Length = 2 Then
                    If Not System.Net.IPAddress.TryParse(texts(0), address) Then
                        valid = False
                    Else
                        If Not UShort.TryParse(texts(1), port) Then
                            valid = False
                        Else
                            valid = True
                        End If
                    End If
                End If
            End If
        End If

        Return valid
    End Function

    ''' <summary>
    ''' The flag is sent together with both thresholds; the threshold panel follows the check box.
    ''' </summary>
    Private Sub checkCM2Advanced_CheckedChanged(sender As Object, e As EventArgs) Handles checkCM2Advanced.CheckedChanged
        If Not Iniciado Or Automatico Then
            Exit Sub
        End If
        If Not IsNothing(neo) AndAlso
           neo.Connected Then
            neo.foSetCM2AdvSupervision(checkCM2Advanced.Checked, numCM2RuntimeThreshold.Value, numCM2FatalThreshold.Value)
            ' The panel is shown or hidden only when the setting was sent, that is, while neo is
            ' connected.
            panelCM2Advanced.Visible = checkCM2Advanced.Checked
        End If
    End Sub

    Private Sub numCM2RuntimeThreshold_ValueChanged(sender As Object, e As EventArgs) Handles numCM2RuntimeThreshold.ValueChanged, numCM2FatalThreshold.ValueChanged
        If Not Iniciado Or Automatico Then
            Exit Sub
        End If
        If Not IsNothing(neo) AndAlso
           neo.Connected Then
            ' Either threshold change resends the flag and both thresholds together, matching the
            ' call in checkCM2Advanced_CheckedChanged.
            neo.foSetCM2AdvSupervision(checkCM2Advanced.Checked, numCM2RuntimeThreshold.Value, numCM2FatalThreshold.Value)
        End If
    End Sub

    Private Sub checkEnablePortXDuringHibernation_CheckedChanged(sender As Object, e As EventArgs) Handles checkEnablePortXDuringHibernation.CheckedChanged
        If IsNothing(neo) Then
            Exit Sub
        End If
        If neo.NeoConfig.deviceInfo.etxFwVer < 140 Then
            Exit Sub
        End If
        If Not Iniciado Or Automatico Then
            Exit Sub
        End If
        If neo.Connected = False Then
            Exit Sub
        End If
        ' Like the other firmware-140 options, the check box state is sent unchanged as the new
        ' setting.
        neo.foSetEnablePortXDuringHibernation(checkEnablePortXDuringHibernation.Checked)
    End Sub
End Class

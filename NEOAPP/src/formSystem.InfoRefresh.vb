' Loads the connected device's network settings, identity, firmware versions, option flags and
' system status into the form, and sends the user's edits back to the device one field at a time.
' UpdateInfoOnForm sets Automatico for as long as it writes to the controls, and every change
' handler exits while Automatico is set, so the refresh never writes the values it just read back
' to the device. The device raises data_On_Date, which only sets need2Update. Timer1_Tick then
' calls UpdateInfoOnForm, and it also ends the serial and place editing windows so their boxes can
' be refreshed again. A second timer reads the device clock and colours it by how far it drifts
' from the PC clock.
Imports LibDataAccess
Partial Public Class formSystem
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every device-info control from neo.NeoConfig. It runs only after start-up, while
    ''' connected, and when both the ethConfig and deviceInfo data blocks report up to date. Any
    ''' runtime error jumps to salir, which clears Automatico but skips the reset of need2Update, so
    ''' Timer1_Tick tries the refresh again on its next tick.
    ''' </summary>
    Private Sub UpdateInfoOnForm()
        On Error GoTo salir
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Then Exit Sub
        If Not neo.Connected Then Exit Sub
        If Not neo.OnDate(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.ethConfig) Then Exit Sub
        If Not neo.OnDate(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.deviceInfo) Then Exit Sub
        ' From here on, changing a control raises its Changed handler, and those handlers return
        ' early while this flag is True.
        Automatico = True

        labelVLANData.Text = neo.NeoConfig.ethConfig.vlan_datos.ToString()
        labelVLANAudio.Text = neo.NeoConfig.ethConfig.vlan_audio.ToString()

        labelIP.Text = String.Empty
        For Each c In neo.NeoConfig.ethConfig.ip
            labelIP.Text &= c.ToString & "."
        Next
        labelIP.Text = labelIP.Text.Substring(0, labelIP.Text.Length - 1)

        labelSubMask.Text = String.Empty
        For Each c In neo.NeoConfig.ethConfig.mask
            labelSubMask.Text &= c.ToString & "."
        Next
        labelSubMask.Text = labelSubMask.Text.Substring(0, labelSubMask.Text.Length - 1)

        labelGateway.Text = String.Empty
        For Each c In neo.NeoConfig.ethConfig.gateway
            labelGateway.Text &= c.ToString & "."
        Next
        labelGateway.Text = labelGateway.Text.Substring(0, labelGateway.Text.Length - 1)

        labelBLver.Text = neo.NeoConfig.deviceInfo.bootloader_ver
        labelAP.Text = neo.NeoConfig.deviceInfo.ap_ver
        ' Slaves always show a front build of 0, so etx build 12 gives "(build 12.0)" on a slave
        ' and "(build 12.34)" on a master whose front build is 34.
        labelBuildNums.Text = "(build " & neo.NeoConfig.deviceInfo.etxBuildNum.ToString()
        If neo.NeoConfig.deviceInfo.master Then
            labelBuildNums.Text &= "." & neo.NeoConfig.deviceInfo.frontBuildNum.ToString() & ")"
        Else
            labelBuildNums.Text &= ".0)"
        End If
        ' Moves the build label to sit just to the right of the AP version label, because the
        ' width of that label changes with its text.
        labelBuildNums.Location = labelAP.Location + New System.Drawing.Point(labelAP.Width, 0)
        labelOS.Text = neo.NeoConfig.deviceInfo.so_ver

        ' OEM devices show the model and manufacturer through BrandTextHelper instead of the raw
        ' strings the device reports.
        If neo.NeoConfig.deviceInfo.oemDevice Then
            labelModel.Text = BrandTextHelper.BrandText(neo.NeoConfig.deviceInfo.modelo)
        Else
            labelModel.Text = neo.NeoConfig.deviceInfo.modelo
        End If

        If neo.NeoConfig.deviceInfo.modelCode = MELDAREL.Device.NEO240EN.NEO_DEVICE_MODELS.NEO_DEV_TYPE_NEOPLUS4L Then labelModel.Text &= "-L"

        ' While the user is still typing a serial or place, the box keeps the typed text and is
        ' not overwritten. Timer1_Tick clears these flags once the editing timeout has passed.
        If Not serialEditionActive Then
            textSerial.Text = neo.NeoConfig.deviceInfo.serial
            textSerial.BackColor = Color.White
        End If

        If Not placeEditionActive Then
            textPlace.Text = neo.NeoConfig.deviceInfo.place
            textPlace.BackColor = Color.White
        End If

        ' Shown as eight upper-case hex digits, so a UID of 255 appears as 0x000000FF.
        labelInstallationVer.Text = "0x" + neo.NeoConfig.deviceInfo.deviceUID.ToString("X8")

        labelMcuRevTitle.Visible = neo.NeoConfig.deviceInfo.isNeoPlus
        labelMcuRev.Visible = neo.NeoConfig.deviceInfo.isNeoPlus
        labelMcuRev.Text = MELDAREL.Device.NEO240EN.FormatMcuRevision( neo.NeoConfig.deviceInfo.mcuRevision )

        ' The label stays blank when the device reports no MAC. Otherwise each byte becomes two
        ' hex digits joined by colons, for example 00:1A:2B:3C:4D:5E.
        labelMAC.Text = String.Empty
        If neo.NeoConfig.deviceInfo.mac IsNot Nothing Then
            For Each c In neo.NeoConfig.deviceInfo.mac
                labelMAC.Text &= c.ToString("X2") & ":"
            Next
            labelMAC.Text = labelMAC.Text.Substring(0, labelMAC.Text.Length - 1)
        End If

        If neo.NeoConfig.deviceInfo.oemDevice Then
            labelManuf.Text = BrandTextHelper.BrandText(neo.NeoConfig.deviceInfo.manufacturer)
        Else
            labelManuf.Text = neo.NeoConfig.deviceInfo.manufacturer
        End If

        labelIsOEMDevice.Visible = neo.NeoConfig.deviceInfo.oemDevice

        'mipaud 
        labelMipaudVer.Text = BrandTextHelper.BrandText(CType(CByte(neo.NeoConfig.deviceInfo.mipaudInfo.modelCode), MELDAREL.Device.NEO240EN.MELDAREL_DEVICE_MODELS).ToString().Replace("MELDAREL_DEV_TYPE_", "") & " " & neo.NeoConfig.deviceInfo.mipaudInfo.fwVer)

        ' Pads the numeric password to four digits, so 42 shows as "0042", which
        ' ValidatePasswordTextbox accepts. It then colours both boxes.
        textPassL2.Text = Convert.ToUInt16(neo.NeoConfig.deviceInfo.passL2).ToString("0000")
        textPassL3.Text = Convert.ToUInt16(neo.NeoConfig.deviceInfo.passL3).ToString("0000")
        ValidatePasswordTextbox(textPassL2)
        ValidatePasswordTextbox(textPassL3)
        checkPassL2.Checked = neo.NeoConfig.deviceInfo.passL2Enable
        checkPassL3.Checked = neo.NeoConfig.deviceInfo.passL3Enable
        CheckUdpPassAccess.Checked = neo.NeoConfig.deviceInfo.enableUdpPassAccess

        ' Most option checkboxes are ANDed with master, so a slave always shows them unchecked
        ' whatever the device holds.
        checkUnderSimeCtrl.Checked = neo.NeoConfig.deviceInfo.sysUnderSimeControl And neo.NeoConfig.deviceInfo.master

        checkPAMicInVA.Checked = neo.NeoConfig.deviceInfo.PA_MIC_in_VA_Enable And neo.NeoConfig.deviceInfo.master
        checkPASrcInVA.Checked = neo.NeoConfig.deviceInfo.PA_SRC_in_VA_Enable And neo.NeoConfig.deviceInfo.master
        checkPASrcInBatt.Checked = neo.NeoConfig.deviceInfo.PA_SRC_in_Batt_Enable And neo.NeoConfig.deviceInfo.master
        checkDingDongPA.Checked = neo.NeoConfig.deviceInfo.Ptt_ding_dong_in_PA And neo.NeoConfig.deviceInfo.master
        checkDingDongVA.Checked = neo.NeoConfig.deviceInfo.Ptt_ding_dong_in_VA And neo.NeoConfig.deviceInfo.master
        ' The device stores several options as "disabled" flags, and the form shows them inverted
        ' as "enable" checkboxes. Their handlers invert the value again before sending it.
        checkEnablePttSupervision.Checked = Not (neo.NeoConfig.deviceInfo.Ptt_supervision_disabled) And neo.NeoConfig.deviceInfo.master
        checkEnableSystemBeep.Checked = Not (neo.NeoConfig.deviceInfo.Disable_system_beep) And neo.NeoConfig.deviceInfo.master
        ' Dynamic limiters, the CM2 options, audio link supervision, supervision date/time and
        ' port X during hibernation are shown on slaves too, because they are not ANDed with
        ' master.
        checkEnableDinamicLimiters.Checked = Not (neo.NeoConfig.deviceInfo.Disable_dinamic_limiters)
        checkEnableXAudio.Checked = neo.NeoConfig.deviceInfo.enablePortXAudioOnEMG And neo.NeoConfig.deviceInfo.master
        checkEnableXData.Checked = neo.NeoConfig.deviceInfo.enablePortXDataOnEMG And neo.NeoConfig.deviceInfo.master
        checkUDPTriggerEcho.Checked = neo.NeoConfig.deviceInfo.enableUDPTriggerEcho And neo.NeoConfig.deviceInfo.master
        checkEnablePaMicsOverride.Checked = neo.NeoConfig.deviceInfo.enableOverrideWithPAMics And neo.NeoConfig.deviceInfo.master
        checkEnableCM2Supervision.Checked = Not (neo.NeoConfig.deviceInfo.disableCM2Supervision)
        checkEnableCM2SwitchRestart.Checked = neo.NeoConfig.deviceInfo.enableSwitchRestartOnCm2Fault

        checkEnableAudioLinkSupervision.Checked = neo.NeoConfig.deviceInfo.enableAudioLinkSupervision
        checkAllCallPttVa.Checked = neo.NeoConfig.deviceInfo.enableAllCallPttVa And neo.NeoConfig.deviceInfo.master
        checkAllCallPttPa.Checked = neo.NeoConfig.deviceInfo.enableAllCallPttPa And neo.NeoConfig.deviceInfo.master
        checkSupervisionDateTime.Checked = neo.NeoConfig.deviceInfo.enableSupervisionDateTime
        checkEnableBackupLinkSupervision.Checked = Not (neo.NeoConfig.deviceInfo.disableNetworkBackupLinkSupervision) And neo.NeoConfig.deviceInfo.master
        checkEnablePortXDuringHibernation.Checked = neo.NeoConfig.deviceInfo.enablePortXDuringHibernation

        ' On a slave the screen-saver controls keep whatever they last showed.
        If neo.NeoConfig.deviceInfo.master Then
            checkScreenSaverEnable.Checked = neo.NeoConfig.deviceInfo.ScreenSaver.enable And neo.NeoConfig.deviceInfo.master
            numScreenSaverLO.Value = neo.NeoConfig.deviceInfo.ScreenSaver.loLevel
            numScreenSaverHI.Value = neo.NeoConfig.deviceInfo.ScreenSaver.hiLevel
        End If

        ' Status labels are first reset to black, then turned blue when their flag is True. On a
        ' slave this block is skipped and the labels keep their previous text and colour.
        If neo.NeoConfig.deviceInfo.master Then
            labelACSIMode.ForeColor = Color.Black
            labelEMG.ForeColor = Color.Black
            labelFLT.ForeColor = Color.Black
            labelDIS.ForeColor = Color.Black
            labelEMGECI.ForeColor = Color.Black
            labelEMGEvent.ForeColor = Color.Black
            labelEMGFr.ForeColor = Color.Black
            labelEMGNet.ForeColor = Color.Black
            labelEMGBeep.ForeColor = Color.Black
            labelFLTBeep.ForeColor = Color.Black
            labelTestMode.ForeColor = Color.Black
            labelEMGsrcALERT.ForeColor = Color.Black
            labelEMGsrcEMIC.ForeColor = Color.Black
            labelEMGsrcEVAC.ForeColor = Color.Black
            labelRecordPlaying.ForeColor = Color.Black

            labelACSIMode.Text = neo.NeoConfig.systemStatus.ACSI_Mode.ToString()
            labelEMG.Text = neo.NeoConfig.systemStatus.EMG_Active.ToString()
            labelFLT.Text = neo.NeoConfig.systemStatus.FLT_Active.ToString()
            labelDIS.Text = neo.NeoConfig.systemStatus.DIS_Active.ToString()
            labelEMGECI.Text = neo.NeoConfig.systemStatus.EMG_From_ECI.ToString()
            labelEMGEvent.Text = neo.NeoConfig.systemStatus.EMG_From_Event.ToString()
            labelEMGFr.Text = neo.NeoConfig.systemStatus.EMG_From_FR.ToString()
            labelEMGNet.Text = neo.NeoConfig.systemStatus.EMG_From_NET.ToString()
            labelEMGBeep.Text = neo.NeoConfig.systemStatus.EMG_Beep_Active.ToString()
            labelFLTBeep.Text = neo.NeoConfig.systemStatus.FLT_Beep_Active.ToString()
            labelTestMode.Text = neo.NeoConfig.systemStatus.Test_Mode.ToString()
            labelEMGsrcALERT.Text = neo.NeoConfig.systemStatus.EMG_Source_ALERT.ToString()
            labelEMGsrcEMIC.Text = neo.NeoConfig.systemStatus.EMG_Source_EMIC.ToString()
            labelEMGsrcEVAC.Text = neo.NeoConfig.systemStatus.EMG_Source_EVAC.ToString()
            labelRecordPlaying.Text = neo.NeoConfig.systemStatus.Record_Playing.ToString()

            If neo.NeoConfig.systemStatus.ACSI_Mode Then labelACSIMode.ForeColor = Color.Blue
            If neo.NeoConfig.systemStatus.EMG_Active Then labelEMG.ForeColor = Color.Blue
            If neo.NeoConfig.systemStatus.FLT_Active Then labelFLT.ForeColor = Color.Blue
            If neo.NeoConfig.systemStatus.DIS_Active Then labelDIS.ForeColor = Color.Blue
            If neo.NeoConfig.systemStatus.EMG_From_ECI Then labelEMGECI.ForeColor = Color.Blue
            If neo.NeoConfig.systemStatus.EMG_From_Event Then labelEMGEvent.ForeColor = Color.Blue
            If neo.NeoConfig.systemStatus.EMG_From_FR Then labelEMGFr.ForeColor = Color.Blue
            If neo.NeoConfig.systemStatus.EMG_From_NET Then labelEMGNet.ForeColor = Color.Blue
            If neo.NeoConfig.systemStatus.EMG_Beep_Active Then labelEMGBeep.ForeColor = Color.Blue
            If neo.NeoConfig.systemStatus.FLT_Beep_Active Then labelFLTBeep.ForeColor = Color.Blue
            If neo.NeoConfig.systemStatus.Test_Mode Then labelTestMode.ForeColor = Color.Blue
            If neo.NeoConfig.systemStatus.EMG_Source_ALERT Then labelEMGsrcALERT.ForeColor = Color.Blue
            If neo.NeoConfig.systemStatus.EMG_Source_EMIC Then labelEMGsrcEMIC.ForeColor = Color.Blue
            If neo.NeoConfig.systemStatus.EMG_Source_EVAC Then labelEMGsrcEVAC.ForeColor = Color.Blue
            If neo.NeoConfig.systemStatus.Record_Playing Then labelRecordPlaying.ForeColor = Color.Blue

        End If

        numConductorPriority.Value = neo.NeoConfig.deviceInfo.conductorPriority

        ' The OEM switch is offered only on a master with etx firmware 125 or later, to users
        ' whose access level is above 4, and only on a device that is not a NeoPlus.
        chkOEM.Visible = neo.NeoConfig.deviceInfo.master AndAlso neo.NeoConfig.deviceInfo.etxFwVer >= 125 AndAlso userAccessLevel > 4 AndAlso Not neo.NeoConfig.deviceInfo.isNeoPlus
        chkOEM.Checked = neo.NeoConfig.deviceInfo.oemModeActive

        ' Firmware up to 127 shows an RTC adjustment of 0 instead of the stored value.
        If neo.NeoConfig.deviceInfo.etxFwVer > 127 Then
            numAdjustRtc.Value = neo.NeoConfig.rtcAdjust
        Else
            numAdjustRtc.Value = 0
        End If

        ' Index 1 selects the soda entry of the combo and index 0 the asc entry.
        If neo.NeoConfig.deviceInfo.hardwareConfig.neoInSoda Then
            comboNeoIn.SelectedIndex = 1 'soda
        Else
            comboNeoIn.SelectedIndex = 0 'asc
        End If

        If neo.NeoConfig.deviceInfo.etxFwVer >= 300 And neo.NeoConfig.deviceInfo.safeModeActivated Then
            SafeModeText.Show()
        Else
            SafeModeText.Hide()
        End If


        ' The CM2 advanced panel applies only to a device that is not a NeoPlus and has the
        ' extension. The panel is shown only while its checkbox is ticked.
        If Not neo.NeoConfig.deviceInfo.isNeoPlus And neo.NeoConfig.deviceInfo.extension Then
            ' no se indica la version del FW
            checkCM2Advanced.Checked = neo.NeoConfig.cm2.advSupervision.enabled
            numCM2RuntimeThreshold.Value = neo.NeoConfig.cm2.advSupervision.runtime_err_threshold
            numCM2FatalThreshold.Value = neo.NeoConfig.cm2.advSupervision.fatal_err_threshold
            checkCM2Advanced.Visible = True
            panelCM2Advanced.Visible = checkCM2Advanced.Checked
        Else
            checkCM2Advanced.Checked = False
            checkCM2Advanced.Visible = False
            panelCM2Advanced.Visible = False
        End If

        ' On a NeoPlus the firmware warning appears when the etx version is older than the latest,
        ' or the version is equal but the build is lower. For a master the same test is also made
        ' on the front version and build. For example, if the latest etx is 130 build 5, a device
        ' on 130 build 3 shows the warning and one on 130 build 5 does not.
        If neo.NeoConfig.deviceInfo.isNeoPlus Then
            labelFWError.Visible = (neo.NeoConfig.deviceInfo.etxFwVer < MainForm.GetLatestETXFirmwareVersion()) Or
                                   (neo.NeoConfig.deviceInfo.master And
                                        ((neo.NeoConfig.deviceInfo.frontFwVer < MainForm.GetLatestFrontFirmwareVersion()) Or
                                         (neo.NeoConfig.deviceInfo.frontFwVer = MainForm.GetLatestFrontFirmwareVersion() And
                                          neo.NeoConfig.deviceInfo.frontBuildNum < MainForm.GetLatestFrontFirmwareBuild()))) Or
                                   (neo.NeoConfig.deviceInfo.etxFwVer = MainForm.GetLatestETXFirmwareVersion() And neo.NeoConfig.deviceInfo.etxBuildNum < MainForm.GetLatestFirmwareBuild())

            'check for new mipaud version
            labelMipaudFWError.Visible = (neo.NeoConfig.deviceInfo.mipaudInfo.fwVer < MainForm.GetLatestMipaudFirmwareVersion())
            labelMipaudFWError.BringToFront()
        End If

        ' Reached only when the whole refresh succeeded, so a failed refresh is tried again.
        need2Update = False
        salir:
        Automatico = False
        Automatico = False
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. Each tick it greys the table on slaves, refreshes the data-versions
    ''' grid, ends editing windows that have timed out, and then runs the pending refresh. Nothing
    ''' happens while disconnected or while a password exchange is in progress.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub
        If PasswordInProcess Then Exit Sub

        If neo.NeoConfig.deviceInfo.master Then TableLayoutPanel1.ForeColor = Color.Black Else TableLayoutPanel1.ForeColor = Color.DimGray

        dgDataVersions_Update()

        If serialEditionActive Then
            ' Once the timeout has passed since the last keystroke, the serial box is released,
            ' and need2Update lets the refresh replace any unsent text with the device value.
            If (Date.Now - serialEditionTimestamp).TotalMilliseconds > SERIAL_OR_PLACE_EDITION_TIMEOUT_ms Then
                serialEditionActive = False
                need2Update = True
            End If
        End If

        If placeEditionActive Then
            If (Date.Now - placeEditionTimestamp).TotalMilliseconds > SERIAL_OR_PLACE_EDITION_TIMEOUT_ms Then
                placeEditionActive = False
                need2Update = True
            End If
        End If

        If need2Update Then
            UpdateInfoOnForm()
        End If


    End Sub


    ''' <summary>
    ''' Reads the device clock, passing 500 as the last argument. The label turns red when the last
    ''' clock read successfully differs from the PC clock by more than 60 seconds either way.
    ''' </summary>
    Private Sub TimerGetDateTime_Tick(sender As System.Object, e As System.EventArgs) Handles TimerGetDateTime.Tick
        Dim r As NEOAPP.LibNEODataAccess.NEOResponse
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub
        If PasswordInProcess Then Exit Sub
        ' Static, so the value is kept between ticks. It starts at the PC time of the first tick
        ' and is updated only by a successful read. If reads keep failing, the gap to the PC clock
        ' keeps growing and the label turns red about a minute later.
        Static lntimer2 As DateTime = Date.Now


        Dim lnDate As DateTime
        r = neo.foGetDeviceTime(lnDate, 500)
        If r("state") = MELDAREL.Device.NEO240EN.NEO_RESULT.RESULT_OK Then
            labelDateTime.Text = lnDate.ToString()
            lntimer2 = lnDate
        End If
        If (Date.Now - lntimer2).TotalSeconds > 60 Or (Date.Now - lntimer2).TotalSeconds < -60 Then
            labelDateTime.ForeColor = Color.Red
        Else
            labelDateTime.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Only sets the flag. The controls are refreshed on the next Timer1 tick.
    ''' </summary>
    Private Sub DataOnDateEvent() Handles neo.data_On_Date
        need2Update = True
    End Sub


    ''' <summary>
    ''' Each checkbox handler below sends the new state to the device only when the user changed it:
    ''' after start-up, outside UpdateInfoOnForm and while connected. The response is not checked,
    ''' and the control shows the value the device reports at the next refresh.
    ''' </summary>
    Private Sub checkPassL2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkPassL2.CheckedChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        Dim r As LibNEODataAccess.NEOResponse
        r = neo.foSetPassL2Enable(checkPassL2.Checked, False)
    End Sub

    Private Sub checkPassL3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkPassL3.CheckedChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        Dim r As LibNEODataAccess.NEOResponse
        r = neo.foSetPassL3Enable(checkPassL3.Checked, False)
    End Sub

    Private Sub checkUnderSimeCtrl_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkUnderSimeCtrl.CheckedChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub
        ' Firmware older than 121 is not sent anything, so the tick stays on screen until the next
        ' refresh overwrites it.
        If neo.NeoConfig.deviceInfo.etxFwVer < 121 Then Exit Sub
        Dim r As LibNEODataAccess.NEOResponse
        r = neo.foSetSysUnderSimeControl(checkUnderSimeCtrl.Checked, False)
    End Sub

    Private Sub checkPAMicInVA_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkPAMicInVA.CheckedChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        Dim r As LibNEODataAccess.NEOResponse
        r = neo.foSetPAMicInVAEnable(checkPAMicInVA.Checked, False)
    End Sub

    Private Sub checkPASrcInVA_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkPASrcInVA.CheckedChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        Dim r As LibNEODataAccess.NEOResponse
        r = neo.foSetPASrcInVAEnable(checkPASrcInVA.Checked, False)
    End Sub

    Private Sub checkPASrcInBatt_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkPASrcInBatt.CheckedChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        Dim r As LibNEODataAccess.NEOResponse
        r = neo.foSetPASrcInBattEnable(checkPASrcInBatt.Checked, False)
    End Sub

    Private Sub checkDingDongPA_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkDingDongPA.CheckedChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        Dim r As LibNEODataAccess.NEOResponse
        r = neo.foSetDingDongInPAEnable(checkDingDongPA.Checked, False)
    End Sub

    Private Sub checkDingDongVA_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkDingDongVA.CheckedChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        Dim r As LibNEODataAccess.NEOResponse
        r = neo.foSetDingDongInVAEnable(checkDingDongVA.Checked, False)
    End Sub

    Private Sub checkDisablePttSupervision_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkEnablePttSupervision.CheckedChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        Dim r As LibNEODataAccess.NEOResponse
        ' Sends the inverse of the checkbox, because the device stores "supervision disabled" and
        ' the box shows "enabled".
        r = neo.foSetPttMicSupervisionDisable(Not checkEnablePttSupervision.Checked, False)
    End Sub

    Private Sub checkDisableSystemBeep_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkEnableSystemBeep.CheckedChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        Dim r As LibNEODataAccess.NEOResponse
        r = neo.foSetSystemBeepDisable(Not checkEnableSystemBeep.Checked, False)
    End Sub

    Private Sub checkDinamicLimiters_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkEnableDinamicLimiters.CheckedChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        Dim r As LibNEODataAccess.NEOResponse
        r = neo.foSetDinamicLimitersDisable(Not checkEnableDinamicLimiters.Checked, False)
    End Sub

    Private Sub checkDisableCM2Supervision_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkEnableCM2Supervision.CheckedChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        Dim r As LibNEODataAccess.NEOResponse
        r = neo.foSetCM2SupervisionDisable(Not checkEnableCM2Supervision.Checked, False)
    End Sub
    Private Sub checkEnableCM2SwitchRestart_CheckedChanged(sender As Object, e As System.EventArgs) Handles checkEnableCM2SwitchRestart.CheckedChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        ' Unlike its neighbours, this call takes only the new state.
        neo.foSetEnableSwitchRestartOnCM2Fault(checkEnableCM2SwitchRestart.Checked)
    End Sub

    Private Sub enableAudioLinkSupervision_CheckedChanged(sender As Object, e As System.EventArgs) Handles checkEnableAudioLinkSupervision.CheckedChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        Dim r As LibNEODataAccess.NEOResponse
        r = neo.foSetAudioLinkSupervisionEnable(checkEnableAudioLinkSupervision.Checked, False)
    End Sub

    Private Sub checkEnableXAudio_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkEnableXAudio.CheckedChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        Dim r As LibNEODataAccess.NEOResponse
        r = neo.foSetEnablePortXAudioOnEMG(checkEnableXAudio.Checked, False)
    End Sub

    Private Sub checkEnableXData_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkEnableXData.CheckedChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        Dim r As LibNEODataAccess.NEOResponse
        r = neo.foSetEnablePortXDataOnEMG(checkEnableXData.Checked, False)
    End Sub

    Private Sub checkUDPTriggerEcho_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkUDPTriggerEcho.CheckedChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        Dim r As LibNEODataAccess.NEOResponse
        r = neo.foSetEventUDPTriggerEcho(checkUDPTriggerEcho.Checked)
    End Sub

    Private Sub checkEnablePaMicsOverride_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkEnablePaMicsOverride.CheckedChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        Dim r As LibNEODataAccess.NEOResponse
        r = neo.foSetPAMicsOverrideActivation(checkEnablePaMicsOverride.Checked)
    End Sub

    ''' <summary>
    ''' Shared by both password boxes. A value is sent only when it passes validation, so text that
    ''' is only partly typed, such as "12", turns red and is not written.
    ''' </summary>
    Private Sub textPass_TextChanged(sender As Object, e As System.EventArgs) Handles textPassL3.TextChanged, textPassL2.TextChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        If ValidatePasswordTextbox(CType(sender, TextBox)) Then
            If sender.Equals(textPassL2) Then
                neo.foSetPassL2(CType(sender, TextBox).Text, False)
            Else
                neo.foSetPassL3(CType(sender, TextBox).Text, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Checks for exactly four characters that parse as an unsigned 16-bit number, for example
    ''' "0042". The box gets a red background only when it is empty or Nothing. Other bad input,
    ''' such as "12a4" or "123", keeps a white background with red text. UpdateInfoOnForm also calls
    ''' it to colour the boxes after filling them.
    ''' </summary>
    Private Function ValidatePasswordTextbox(ByRef sender As TextBox) As Boolean
        Dim passOK As Boolean = True
        Dim showMsgEmpty As Boolean = False
        If sender.Text Is Nothing Then
            passOK = False
            showMsgEmpty = True
        ElseIf sender.Text.Length < 1 Then
            passOK = False
            showMsgEmpty = True
        ElseIf sender.Text.Length <> 4 Then
            passOK = False
        Else
            Dim n As UShort
            If Not UShort.TryParse(sender.Text, n) Then
                passOK = False
            ElseIf n < 0 Or n > 9999 Then
                passOK = False
            End If
        End If

        If passOK Then
            sender.ForeColor = Color.Black
        Else
            sender.ForeColor = Color.Red
        End If

        If showMsgEmpty Then
            sender.BackColor = Color.Red
        Else
            sender.BackColor = Color.White
        End If

        Return passOK
    End Function

    ''' <summary>
    ''' Marks the serial box as being edited, which stops UpdateInfoOnForm from overwriting it and
    ''' turns it yellow. Automatico is set because CleanSerialNum assigns textSerial.Text, which
    ''' raises this handler again. The guard then makes that nested call return straight away.
    ''' </summary>
    Private Sub textSerial_TextChanged(sender As System.Object, e As System.EventArgs) Handles textSerial.TextChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        Automatico = True
        CleanSerialNum()
        serialEditionTimestamp = Date.Now
        serialEditionActive = True
        textSerial.BackColor = Color.LightYellow
        Automatico = False
    End Sub

    ''' <summary>
    ''' Starts the same editing window for the place box. No characters are filtered here.
    ''' </summary>
    Private Sub textPlace_TextChanged(sender As Object, e As System.EventArgs) Handles textPlace.TextChanged
        If neo Is Nothing Then Exit Sub
        If Not Iniciado Or Automatico Or Not neo.Connected Then Exit Sub

        placeEditionTimestamp = Date.Now
        placeEditionActive = True
        textPlace.BackColor = Color.LightYellow
    End Sub

    ''' <summary>
    ''' Keeps only the digits 0 to 9 and moves the caret back one place if anything was removed.
    ''' Typing "a" between "12" and "3" gives "12a3" with the caret at 3, which becomes "123" with
    ''' the caret at 2. When several characters are removed at once, the caret still moves back only
    ''' one place and is then limited to the text length.
    ''' </summary>
    Private Sub CleanSerialNum()
        Dim allowed As String

        allowed = "0123456789"
        Dim clean As String = String.Empty

        Dim cursorPos As Integer = textSerial.SelectionStart
        Dim removingChars As Boolean = False
        For Each c In textSerial.Text
            If allowed.IndexOf(c) >= 0 Then
                clean = clean & c
            Else
                removingChars = True
            End If
        Next
        textSerial.Text = clean
        If removingChars And cursorPos > 0 Then
            cursorPos -= 1
        End If
        If cursorPos < textSerial.Text.Length Then
            textSerial.SelectionStart = cursorPos
        Else
            textSerial.SelectionStart = textSerial.Text.Length
        End If

    End Sub

    ''' <summary>
    ''' An empty serial is never sent. The editing flag is not cleared here, so the box stays as
    ''' typed until its timeout passes.
    ''' </summary>
    Private Sub btnSetSerial_Click(sender As System.Object, e As System.EventArgs) Handles btnSetSerial.Click
        If Not Iniciado Or Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If textSerial.TextLength <= 0 Then Exit Sub

        neo.foSetSerialNumber(textSerial.Text, False)
    End Sub

    Private Sub chkOEM_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkOEM.CheckedChanged
        If Not Iniciado Or Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        neo.foSetOem(chkOEM.Checked)
    End Sub

    ''' <summary>
    ''' Sends the place text as it is. An empty place is sent too.
    ''' </summary>
    Private Sub btnSetPlace_Click(sender As System.Object, e As System.EventArgs) Handles btnSetPlace.Click
        If Not Iniciado Or Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        neo.foSetPlace(textPlace.Text, False)
    End Sub

    ''' <summary>
    ''' Shared by both VLAN boxes. This handler writes nothing to the device. It only records that
    ''' there are changes, and only while vlanEditActive is set.
    ''' </summary>
    Private Sub numVlanData_ValueChanged(sender As System.Object, e As System.EventArgs) Handles numVlanData.ValueChanged, numVlanAudio.ValueChanged
        If Not Iniciado Or Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If vlanEditActive Then vlanEditGotChanges = True
    End Sub
End Class

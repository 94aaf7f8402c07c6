' Copies the connected device's configuration and live status from neo.NeoConfig onto this form's
' controls. UpdateForm fills the editable controls and raises Automatico while it writes them. It
' clears Need2UpdateForm only after a pass with no error. UpdatePowerStatusOnForm,
' UpdateEOLStatusOnForm and UpdateCalibrationStateOnForm turn status values into label text and
' colour; the EOL and calibration methods clear their own update flags once drawn.
' UpdateChannelCountOnForm hides the controls of channels beyond the device's output count and
' remembers the count shown in formDisplayedChannels. All of them share the per-channel control
' lists, indexed 0 to 7, except the ECI lists, where index 0 is the general control and 1 to 8 are
' the zones.
Imports MELDAREL.Device
Imports MELDAREL.Device.NEO240EN
Imports MELDAREL_CLASS

Partial Public Class formSupervisionConfig
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

    'Selecciona si esta actualizandose automaticamente

    'Arrays de controles


#End Region


#Region "Actualización de datos"

    'Actualiza la presentacion con los datos de la clase (NEO)
    Private Sub UpdateForm()
        ' Any runtime error jumps to PrevError, and the rest of the controls are skipped on that
        ' pass. One example is a device value outside a NumericUpDown's Minimum..Maximum, because
        ' setting Value then throws.
        On Error GoTo PrevError

        ' Leaves without touching any control when the form is not started, there is no device,
        ' the device is disconnected, or the configuration layout is older than
        ' NEOCONFIG_VERSION_LAYOUT_1_234. Automatico has not been raised yet, so nothing needs
        ' resetting here.
        If (Not Iniciado) OrElse (neo Is Nothing) OrElse ((Not neo.Connected) Or (Not neo.OnDate(NEO_DATA_VERSIONS.NEOCONFIG_VERSION_LAYOUT_1_234))) Then
            Exit Sub
        End If

        'Levanto el flag para que no me actualice primero datos del dispositivo sobre los componentes
        'del formulario
        Automatico = True

        numToneVolume.Value = neo.NeoConfig.lineSupervisor.toneVolume_dB
        ' The frequency is written only when it is strictly above the control's Minimum. A
        ' reported value equal to or below Minimum leaves the control showing its previous value
        ' instead of throwing.
        If neo.NeoConfig.lineSupervisor.toneFreq_Hz > numToneFreq.Minimum Then
            numToneFreq.Value = neo.NeoConfig.lineSupervisor.toneFreq_Hz
        End If
        numTestPeriod.Value = neo.NeoConfig.lineSupervisor.testPeriod_seg

        numMinAccuracy.Value = neo.NeoConfig.ampSupervisionConfig.minAccuracyLevel
        numMinSignal.Value = neo.NeoConfig.ampSupervisionConfig.minSignalLevel
        numHiThreshold.Value = neo.NeoConfig.ampSupervisionConfig.tHiThreshold
        numLoThreshold.Value = neo.NeoConfig.ampSupervisionConfig.tLoThreshold
        numErrorThreshold.Value = neo.NeoConfig.ampSupervisionConfig.tErrorThreshold
        numGainTestTolerance.Value = neo.NeoConfig.ampSupervisionConfig.gainTestTolerance

        ' chEnable is read by the same 0-based channel index as the checkbox list, so both must
        ' hold at least 8 entries.
        For iChannel = 0 To 7
            CType(listChecksAmpCh.Item(iChannel), CheckBox).Checked = neo.NeoConfig.ampSupervisionConfig.chEnable(iChannel)
        Next

        'Zs
        For iChannel = 0 To 7

            ' When the device sends no protect-enable array, the checkboxes keep whatever they
            ' showed before. The zNominal arrays on the next lines have no such check.
            If (neo.NeoConfig.ampSupervisionConfig.lineProtectEnable IsNot Nothing) Then CType(listChecksProtectEnable.Item(iChannel), CheckBox).Checked = neo.NeoConfig.ampSupervisionConfig.lineProtectEnable(iChannel)

            CType(numImpedances.Item(iChannel), NumericUpDown).Value = neo.NeoConfig.ampSupervisionConfig.zNominal(iChannel)
            CType(numImpedancesA.Item(iChannel), NumericUpDown).Value = neo.NeoConfig.ampSupervisionConfig.zNominalA(iChannel)
            CType(numImpedancesB.Item(iChannel), NumericUpDown).Value = neo.NeoConfig.ampSupervisionConfig.zNominalB(iChannel)

            'Displays the measurement mode
            Dim zMeasMode As UShort = 0 'This is the "Disabled" mode that should correspond to the FirstItem of the combo box.
            ' Maps the device flags to the combo index. Firmware below 128 knows only off/on, so
            ' it gives 0 or 1. Newer firmware gives 0 when measuring is off, 1 with neither AB nor
            ' class A set, 2 with AB only, and 3 with class A only. For example, enabled + AB true
            ' + class A false gives 2. Enabled with both AB and class A true matches no branch and
            ' stays 0.
            If neo.NeoConfig.deviceInfo.etxFwVer < 128 Then
                If neo.NeoConfig.ampSupervisionConfig.lineZmeasEnable(iChannel) = True Then
                    zMeasMode = 1
                End If
            Else
                ' On newer firmware a missing lineZmeasEnable array leaves the mode at 0 rather
                ' than failing.
                If neo.NeoConfig.ampSupervisionConfig.lineZmeasEnable IsNot Nothing Then
                    If neo.NeoConfig.ampSupervisionConfig.lineZmeasEnable(iChannel) = False Then
                        zMeasMode = 0
                    Else
                        If neo.NeoConfig.ampSupervisionConfig.lineAbModeEnable(iChannel) = False And neo.NeoConfig.ampSupervisionConfig.lineClassAModeEnable(iChannel) = False Then
                            zMeasMode = 1
                        ElseIf neo.NeoConfig.ampSupervisionConfig.lineAbModeEnable(iChannel) = True And neo.NeoConfig.ampSupervisionConfig.lineClassAModeEnable(iChannel) = False Then
                            zMeasMode = 2
                        ElseIf neo.NeoConfig.ampSupervisionConfig.lineAbModeEnable(iChannel) = False And neo.NeoConfig.ampSupervisionConfig.lineClassAModeEnable(iChannel) = True Then
                            zMeasMode = 3
                        End If
                    End If

                End If
            End If
            ' The combo's item order must follow the 0..3 mapping above. An index past its last
            ' item throws and ends the pass through PrevError.
            ComboBoxSupModes.Item(iChannel).SelectedIndex = zMeasMode

        Next

        numVMin.Value = neo.NeoConfig.ampSupervisionConfig.vLoThreshold
        numVMax.Value = neo.NeoConfig.ampSupervisionConfig.vHiThreshold
        numIMin.Value = neo.NeoConfig.ampSupervisionConfig.iLoThreshold
        numIMax.Value = neo.NeoConfig.ampSupervisionConfig.iHiThreshold
        numZHWMax.Value = neo.NeoConfig.ampSupervisionConfig.zHWMax
        numZHWMin.Value = neo.NeoConfig.ampSupervisionConfig.zHWMin
        numZLowerTolerance.Value = neo.NeoConfig.ampSupervisionConfig.zLowerTolerance
        numZUpperTolerance.Value = neo.NeoConfig.ampSupervisionConfig.zUpperTolerance
        numFakeActThreshold.Value = neo.NeoConfig.lineSupervisor.fakeActThreshold

        ' The loop is bounded by the checkbox count, not by the device array. Boxes past the
        ' array's length are cleared: with 4 EOL entries and 8 boxes, boxes 4 to 7 show unchecked.
        If neo.NeoConfig.lineSupervisor.eol IsNot Nothing Then

            For iEol = 0 To (listChecksA.Count - 1)
                If iEol < neo.NeoConfig.lineSupervisor.eol.Length Then
                    CType(listChecksA.Item(iEol), CheckBox).Checked = neo.NeoConfig.lineSupervisor.eol(iEol).enableA
                    CType(listChecksB.Item(iEol), CheckBox).Checked = neo.NeoConfig.lineSupervisor.eol(iEol).enableB
                Else
                    CType(listChecksA.Item(iEol), CheckBox).Checked = False
                    CType(listChecksB.Item(iEol), CheckBox).Checked = False
                End If

            Next

        Else

            ' With no EOL array, a fixed 0..7 is cleared, so both lists must hold at least 8
            ' checkboxes.
            For iEol = 0 To 7
                CType(listChecksA.Item(iEol), CheckBox).Checked = False
                CType(listChecksB.Item(iEol), CheckBox).Checked = False
            Next

        End If

        ' Index 0 of each ECI list is the general setting. Indexes 1 to 8 are zones, read from the
        ' zonal arrays at iEci - 1.
        CType(listChecksEciEnable.Item(0), CheckBox).Checked = neo.NeoConfig.eci.generalEnable
        CType(listChecksEciFltEnable.Item(0), CheckBox).Checked = neo.NeoConfig.eci.generalFltEnable

        CType(listChecksEciNcMode.Item(0), CheckBox).Checked = neo.NeoConfig.eci.generalNCMode
        For iEci = 1 To 8
            ' Each zonal array is checked on its own; a missing one leaves its column of
            ' checkboxes unchanged.
            If neo.NeoConfig.eci.zonalEnable IsNot Nothing Then CType(listChecksEciEnable.Item(iEci), CheckBox).Checked = neo.NeoConfig.eci.zonalEnable(iEci - 1)
            If neo.NeoConfig.eci.zonalFltEnable IsNot Nothing Then CType(listChecksEciFltEnable.Item(iEci), CheckBox).Checked = neo.NeoConfig.eci.zonalFltEnable(iEci - 1)
            If neo.NeoConfig.eci.zonalNCMode IsNot Nothing Then CType(listChecksEciNcMode.Item(iEci), CheckBox).Checked = neo.NeoConfig.eci.zonalNCMode(iEci - 1)
        Next

        'Checks if the Combo is open before modifying it. If the combo is open, modifies the SelectedIndex
        'property, closses it, and it triggers the change of the SelectedIndexChanged event, that enables the event
        'handle where the change of the selected item is done.
        'This whole code is executed every time this method is called that is when the form is refreshed, and in this
        'task it could mess if the SelectedIndexChanged event is triggered when the code wants to modify it (this method).
        'Perhaps in a non-thread environment like this (the timer triggers the form refresh and also the modfication of
        'the combobox selectedindex when the user tries to change it, so the two tasks enters each other) it was enabled when
        'the form was fully built once.
        'Perphaps if it were possible to add a delay between the user selection and the time the event is triggered, the thing
        'could work with the code as now.
        If Not cbStatusOutMode.DroppedDown Then
            ' The device value is used directly as the combo index, so the item order must match
            ' the values of statusOutFLTDISMode.
            cbStatusOutMode.SelectedIndex = neo.NeoConfig.eci.statusOutFLTDISMode
        End If
        chkStatusOutNormClosed.Checked = neo.NeoConfig.eci.statusOutNormallyClosed
        chkEciAutoReset.Checked = neo.NeoConfig.eci.enableAutoReset
        chkRecOutActiveHigh.Checked = neo.NeoConfig.recOutActiveHigh
        chkAvoidVaMsgCut.Checked = neo.NeoConfig.eci.avoidVaMsgCutMode

        'Checks if thee Zonal NC is enabled or not.
        For iEci = 0 To 8
            ' Same gate as the next six lines: allowed from firmware 126 build 10 on. Example: 126
            ' build 9 gives False, 126 build 10 gives True, 127 build 0 gives True. Changing the
            ' threshold means changing all seven copies.
            CType(listChecksEciNcMode.Item(iEci), CheckBox).Enabled = (neo.NeoConfig.deviceInfo.etxFwVer > 126) Or (neo.NeoConfig.deviceInfo.etxFwVer = 126 And neo.NeoConfig.deviceInfo.etxBuildNum >= 10)
        Next

        cbStatusOutMode.Enabled = (neo.NeoConfig.deviceInfo.etxFwVer > 126) Or (neo.NeoConfig.deviceInfo.etxFwVer = 126 And neo.NeoConfig.deviceInfo.etxBuildNum >= 10)
        chkStatusOutNormClosed.Enabled = (neo.NeoConfig.deviceInfo.etxFwVer > 126) Or (neo.NeoConfig.deviceInfo.etxFwVer = 126 And neo.NeoConfig.deviceInfo.etxBuildNum >= 10)
        chkEciAutoReset.Enabled = (neo.NeoConfig.deviceInfo.etxFwVer > 126) Or (neo.NeoConfig.deviceInfo.etxFwVer = 126 And neo.NeoConfig.deviceInfo.etxBuildNum >= 10)
        labelStatusOutMode.Enabled = (neo.NeoConfig.deviceInfo.etxFwVer > 126) Or (neo.NeoConfig.deviceInfo.etxFwVer = 126 And neo.NeoConfig.deviceInfo.etxBuildNum >= 10)
        labelECINCMode.Enabled = (neo.NeoConfig.deviceInfo.etxFwVer > 126) Or (neo.NeoConfig.deviceInfo.etxFwVer = 126 And neo.NeoConfig.deviceInfo.etxBuildNum >= 10)
        chkRecOutActiveHigh.Enabled = (neo.NeoConfig.deviceInfo.etxFwVer > 126) Or (neo.NeoConfig.deviceInfo.etxFwVer = 126 And neo.NeoConfig.deviceInfo.etxBuildNum >= 10)

        checkPowerMain.Checked = neo.NeoConfig.powerConfig.main_supervision
        checkPowerBatt.Checked = neo.NeoConfig.powerConfig.batt_supervision
        checkPowerCharger.Checked = neo.NeoConfig.powerConfig.chg_supervision

        chkInternalPowerMonitor.Checked = neo.NeoConfig.powerConfig.internalAcDcIMonitor
        ' The checkbox still shows the device value when disabled; on firmware below 142 it just
        ' can't be edited. UpdatePowerStatusOnForm uses the same 142 threshold for the power-input
        ' label.
        chkInternalPowerMonitor.Enabled = (neo.NeoConfig.deviceInfo.etxFwVer >= 142)

        If neo.NeoConfig.powerConfig.batteryMode Then
            labelBattMode.Text = "ON"
            labelBattMode.ForeColor = Color.Blue
        Else
            labelBattMode.Text = "Off"
            labelBattMode.ForeColor = Color.Black
        End If

        ' 24h mode supervision group 
        group24hMode.Enabled = (neo.NeoConfig.deviceInfo.etxFwVer >= 141)
        ' The group is enabled from firmware 141, so the beta tag shows only for exactly 141.
        ' Example: 141 is enabled and tagged, 142 is enabled without the tag, 140 is disabled.
        label24hBeta.Visible = (group24hMode.Enabled) And (neo.NeoConfig.deviceInfo.etxFwVer = 141)
        ' The 24h values are written even when the group is disabled, so they are ready if the
        ' firmware allows editing.
        check24hModeEnabled.Checked = neo.NeoConfig.ampSupervisionConfig.config24hMode.lineEnabled
        check24hModeOnlyLines.Checked = neo.NeoConfig.ampSupervisionConfig.config24hMode.ampEnable
        check24hModeSetOv24.Checked = neo.NeoConfig.ampSupervisionConfig.config24hMode.activateOverrides
        num24hModeHour.Value = neo.NeoConfig.ampSupervisionConfig.config24hMode.hour
        num24hModeMinute.Value = neo.NeoConfig.ampSupervisionConfig.config24hMode.minute

        ' The last measurement is hidden when the group is disabled, the mode is off, or the
        ' timestamp is over 365 days old. The age test also catches a default DateTime, whose year
        ' 1 value is far older than a year.
        If ((Not group24hMode.Enabled) Or (Not check24hModeEnabled.Checked)) Or ((DateTime.Now - neo.NeoConfig.ampSupervisionConfig.config24hMode.lastMeasure).TotalDays > 365.0) Then
            labelLastMeasure.Text = "Last Execution: <not available>"
        Else
            labelLastMeasure.Text = "Last Execution: " & neo.NeoConfig.ampSupervisionConfig.config24hMode.lastMeasure.ToString()
        End If

        ' The dependent controls follow the enabled checkbox's value just loaded from the device,
        ' not the group's Enabled state.
        check24hModeOnlyLines.Enabled = check24hModeEnabled.Checked
        check24hModeSetOv24.Enabled = check24hModeEnabled.Checked
        num24hModeHour.Enabled = check24hModeEnabled.Checked
        num24hModeMinute.Enabled = check24hModeEnabled.Checked
        btnLaunch24hModeNow.Enabled = check24hModeEnabled.Checked
        labelLaunchTimeTag.Enabled = check24hModeEnabled.Checked

        ' Cleared only after a full refresh, so a failed one is retried and edits in progress are
        ' not overwritten on every tick. Automatico is cleared on both exit paths. Otherwise an
        ' error would leave it stuck True.
        Need2UpdateForm = False
        Automatico = False
        ' Keeps the success path from running into the error label, which must run only when an
        ' error occurred.
        Exit Sub

PrevError:
        Automatico = False
    End Sub

    ''' <summary>
    ''' There is no Iniciado, Nothing or Connected check here, so callers must ensure neo and its
    ''' configuration exist. Each supply shows "Disabled" in grey when its supervision is off,
    ''' whatever its error flag says. Otherwise it shows red "Error" or black "Ok".
    ''' </summary>
    Private Sub UpdatePowerStatusOnForm()

        'Muestro los errores de alimentación
        If Not neo.NeoConfig.powerConfig.main_supervision Then
            labelEPS_Main_Error.Text = "Disabled"
            labelEPS_Main_Error.ForeColor = Color.DimGray
        Else
            If neo.NeoConfig.powerConfig.main_error Then
                labelEPS_Main_Error.Text = "Error"
                labelEPS_Main_Error.ForeColor = Color.Red
            Else
                labelEPS_Main_Error.Text = "Ok"
                labelEPS_Main_Error.ForeColor = Color.Black
            End If
        End If

        If Not neo.NeoConfig.powerConfig.batt_supervision Then
            labelEPS_Batt_Error.Text = "Disabled"
            labelEPS_Batt_Error.ForeColor = Color.DimGray
        Else
            If neo.NeoConfig.powerConfig.batt_error Then
                labelEPS_Batt_Error.Text = "Error"
                labelEPS_Batt_Error.ForeColor = Color.Red
            Else
                labelEPS_Batt_Error.Text = "Ok"
                labelEPS_Batt_Error.ForeColor = Color.Black
            End If
        End If


        If Not neo.NeoConfig.powerConfig.chg_supervision Then
            labelEPS_Chg_Error.Text = "Disabled"
            labelEPS_Chg_Error.ForeColor = Color.DimGray
        Else
            If neo.NeoConfig.powerConfig.chg_error Then
                labelEPS_Chg_Error.Text = "Error"
                labelEPS_Chg_Error.ForeColor = Color.Red
            Else
                labelEPS_Chg_Error.Text = "Ok"
                labelEPS_Chg_Error.ForeColor = Color.Black
            End If
        End If

        'Checks for etx version capable of internal power monitor
        If neo.NeoConfig.deviceInfo.etxFwVer < 142 Then
            labelEPS_PwrInputs.Text = "n/a"
            labelEPS_PwrInputs.ForeColor = Color.DimGray
            GoTo Done
        End If

        'Checks if the power is enabled
        If Not neo.NeoConfig.powerConfig.internalAcDcIMonitor Then
            labelEPS_PwrInputs.Text = "Disabled"
            labelEPS_PwrInputs.ForeColor = Color.DimGray
            GoTo Done
        End If

        'Now check the possibilities of the 2 power inputs
        If neo.NeoConfig.powerConfig.ac_pwr_input_error And neo.NeoConfig.powerConfig.dc_pwr_input_error Then
            labelEPS_PwrInputs.Text = "Error AC && DC"
            labelEPS_PwrInputs.ForeColor = Color.Red
            GoTo Done
        ElseIf neo.NeoConfig.powerConfig.ac_pwr_input_error Then
            labelEPS_PwrInputs.Text = "Error AC"
            labelEPS_PwrInputs.ForeColor = Color.Red
            GoTo Done
        ElseIf neo.NeoConfig.powerConfig.dc_pwr_input_error Then
            labelEPS_PwrInputs.Text = "Error DC"
            labelEPS_PwrInputs.ForeColor = Color.Red
            GoTo Done
        Else
            labelEPS_PwrInputs.Text = "Ok"
            labelEPS_PwrInputs.ForeColor = Color.Black
            GoTo Done
        End If


Done:
        Exit Sub

    End Sub

    ''' <summary>
    ''' Draws status, input pin and test-tone labels for the eight lines. The loop is a fixed 0..7,
    ''' so the eol arrays in lineSupervisor and ioPins and each label list need at least 8 entries.
    ''' </summary>
    Private Sub UpdateEOLStatusOnForm()

        If (Not Iniciado) Or (Not neo.Connected) Then Exit Sub

        If neo.NeoConfig.lineSupervisor.eol IsNot Nothing Then

            For iEol = 0 To 7
                ' A status code not listed in either Select leaves that label's previous text and
                ' colour in place. ES_LOSS is shown as "Disabled", not as a fault.
                Select Case (neo.NeoConfig.lineSupervisor.eol(iEol).statusA)
                    Case EOL_STATUS_CODES.ES_STATUS_VALID
                        labelsStatusEOLA.Item(iEol).Text = "OK"
                        labelsStatusEOLA.Item(iEol).ForeColor = Color.Green
                    Case EOL_STATUS_CODES.ES_OPEN
                        labelsStatusEOLA.Item(iEol).Text = "Open"
                        labelsStatusEOLA.Item(iEol).ForeColor = Color.Red
                    Case EOL_STATUS_CODES.ES_SHORT
                        labelsStatusEOLA.Item(iEol).Text = "Short"
                        labelsStatusEOLA.Item(iEol).ForeColor = Color.Red
                    Case EOL_STATUS_CODES.ES_LOSS
                        labelsStatusEOLA.Item(iEol).Text = "Disabled"
                        labelsStatusEOLA.Item(iEol).ForeColor = Color.Black
                    Case EOL_STATUS_CODES.ES_LLOSS
                        labelsStatusEOLA.Item(iEol).Text = "Line Failure"
                        labelsStatusEOLA.Item(iEol).ForeColor = Color.Red
                End Select

                Select Case (neo.NeoConfig.lineSupervisor.eol(iEol).statusB)
                    Case EOL_STATUS_CODES.ES_STATUS_VALID
                        labelsStatusEOLB.Item(iEol).Text = "OK"
                        labelsStatusEOLB.Item(iEol).ForeColor = Color.Green
                    Case EOL_STATUS_CODES.ES_OPEN
                        labelsStatusEOLB.Item(iEol).Text = "Open"
                        labelsStatusEOLB.Item(iEol).ForeColor = Color.Red
                    Case EOL_STATUS_CODES.ES_SHORT
                        labelsStatusEOLB.Item(iEol).Text = "Short"
                        labelsStatusEOLB.Item(iEol).ForeColor = Color.Red
                    Case EOL_STATUS_CODES.ES_LOSS
                        labelsStatusEOLB.Item(iEol).Text = "Disabled"
                        labelsStatusEOLB.Item(iEol).ForeColor = Color.Black
                    Case EOL_STATUS_CODES.ES_LLOSS
                        labelsStatusEOLB.Item(iEol).Text = "Line Failure"
                        labelsStatusEOLB.Item(iEol).ForeColor = Color.Red
                End Select

                ' The input pin state comes from ioPins, a separate source from the supervision
                ' status shown above.
                If neo.NeoConfig.ioPins.eol(iEol).A Then
                    labelsInputEOLA.Item(iEol).Text = "On"
                    labelsInputEOLA.Item(iEol).ForeColor = Color.Blue
                Else
                    labelsInputEOLA.Item(iEol).Text = "Off"
                    labelsInputEOLA.Item(iEol).ForeColor = Color.Black
                End If

                If neo.NeoConfig.ioPins.eol(iEol).B Then
                    labelsInputEOLB.Item(iEol).Text = "On"
                    labelsInputEOLB.Item(iEol).ForeColor = Color.Blue
                Else
                    labelsInputEOLB.Item(iEol).Text = "Off"
                    labelsInputEOLB.Item(iEol).ForeColor = Color.Black
                End If

                If neo.NeoConfig.lineSupervisor.eol(iEol).testToneActive Then
                    labelsTestTone.Item(iEol).Text = "On"
                    labelsTestTone.Item(iEol).ForeColor = Color.Blue
                Else
                    labelsTestTone.Item(iEol).Text = "Off"
                    labelsTestTone.Item(iEol).ForeColor = Color.Black
                End If

            Next
            ' Cleared only when the EOL array existed and was drawn; with no array the flag stays
            ' set.
            updateEOLStatus = False
        End If


    End Sub

    ''' <summary>
    ''' Shows the controls of as many channels as the device has outputs (4 or 8). Runs on every
    ''' tick; works only when the count changes.
    ''' </summary>
    Private Sub UpdateChannelCountOnForm()
        ' The count is cached in formDisplayedChannels, so a repeat call with the same count
        ' returns before touching any control.
        If neo Is Nothing Then Exit Sub
        Dim count As Integer = neo.NeoConfig.deviceInfo.outputsCount
        ' Treats a count outside 1..8 as 8. A device reporting 0, for example, shows all eight
        ' channels rather than none.
        If count < 1 Or count > 8 Then count = 8
        If count = formDisplayedChannels Then Exit Sub
        formDisplayedChannels = count

        ' Column labels exist only for channels 5 to 8, five per channel in a fixed order. Channel
        ' index 6, for example, maps to entries 10 to 14, the labels ending in 7.
        Dim channelLabels() As Control = {labelAmpSupCh5, labelCIECh5, labelEOLCh5, labelForceFail5, labeZCh5,
                                          labelAmpSupCh6, labelCIECh6, labelEOLCh6, labelForceFail6, labeZCh6,
                                          labelAmpSupCh7, labelCIECh7, labelEOLCh7, labelForceFail7, labeZCh7,
                                          labelAmpSupCh8, labelCIECh8, labelEOLCh8, labelForceFail8, labeZCh8}
        ' Three buttons per channel in the order force, force-disable, calibrate. Channel index 2
        ' uses entries 6, 7 and 8, the buttons ending in 3.
        Dim buttons() As Control = {btnForceFailure1, btnForceFailureDis1, btnCalibrateLine1, btnForceFailure2, btnForceFailureDis2, btnCalibrateLine2,
                                    btnForceFailure3, btnForceFailureDis3, btnCalibrateLine3, btnForceFailure4, btnForceFailureDis4, btnCalibrateLine4,
                                    btnForceFailure5, btnForceFailureDis5, btnCalibrateLine5, btnForceFailure6, btnForceFailureDis6, btnCalibrateLine6,
                                    btnForceFailure7, btnForceFailureDis7, btnCalibrateLine7, btnForceFailure8, btnForceFailureDis8, btnCalibrateLine8}
        For iChannel = 0 To 7
            Dim shown As Boolean = iChannel < count
            ' The ECI lists are read at iChannel + 1 because index 0 is the general control, which
            ' stays visible for every count.
            For Each c As Control In {listChecksA(iChannel), listChecksB(iChannel), listChecksAmpCh(iChannel), listChecksProtectEnable(iChannel),
                                      listChecksEciEnable(iChannel + 1), listChecksEciFltEnable(iChannel + 1), listChecksEciNcMode(iChannel + 1),
                                      labelsStatusEOLA(iChannel), labelsStatusEOLB(iChannel), labelsInputEOLA(iChannel), labelsInputEOLB(iChannel),
                                      labelsTestTone(iChannel), labelsCalibrationState(iChannel), numImpedances(iChannel), numImpedancesA(iChannel),
                                      numImpedancesB(iChannel), ComboBoxSupModes(iChannel), buttons(3 * iChannel), buttons(3 * iChannel + 1), buttons(3 * iChannel + 2)}
                c.Visible = shown
            Next
            ' Only channels 5 to 8 have header labels to toggle. Example: with a count of 4,
            ' indexes 4 to 7 hide all twenty labels; with 8, all are shown.
            If iChannel >= 4 Then
                For k = 0 To 4
                    channelLabels(5 * (iChannel - 4) + k).Visible = shown
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows each line's calibration state as the device reports it.
    ''' </summary>
    Private Sub UpdateCalibrationStateOnForm()

        If (Not Iniciado) Or (Not neo.Connected) Then Exit Sub
        ' A missing state array exits without clearing updateCalibrationState, so the flag stays
        ' set.
        If neo.NeoConfig.ampSupervisionConfig.lineCalibrationState Is Nothing Then Exit Sub

        For iLine = 0 To 7
            ' Any state other than CALIBRATED or FAILED, including values not known to the enum,
            ' is shown as "Not calibrated" in grey.
            Select Case neo.NeoConfig.ampSupervisionConfig.lineCalibrationState(iLine)
                Case LINE_CALIBRATION_STATES.CALIBRATED
                    labelsCalibrationState.Item(iLine).Text = "Calibrated"
                    labelsCalibrationState.Item(iLine).ForeColor = Color.Green
                Case LINE_CALIBRATION_STATES.FAILED
                    labelsCalibrationState.Item(iLine).Text = "Failed"
                    labelsCalibrationState.Item(iLine).ForeColor = Color.Red
                Case Else
                    labelsCalibrationState.Item(iLine).Text = "Not calibrated"
                    labelsCalibrationState.Item(iLine).ForeColor = Color.DimGray
            End Select
        Next
        ' Cleared only after all eight labels are drawn.
        updateCalibrationState = False

    End Sub

#End Region

End Class

' Sends each edit on the supervision settings form straight to the connected device through neo's
' foSet calls, one handler per group of controls, and keeps the form refreshed on a timer. Each
' handler turns the sending control into a 1-based line or amplifier number, either by its index
' in a control list or by comparing it with each control in turn. Nearly every settings handler
' returns early unless Iniciado is set, Automatico is clear and neo exists and is connected, so
' changes made while Automatico is set are never sent. The data_On_Date event only raises
' Need2UpdateForm, and Timer1 does the form refresh later, on a tick. Most handlers run under On
' Error Resume Next, so an error in a device call is dropped without notice.
Imports MELDAREL.Device.NEO240EN
Imports MELDAREL.Device.PCB4488S
Imports System.Net.Sockets

Partial Public Class formSupervisionConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All sixteen EOL checkboxes share this handler. listChecksA and listChecksB must be parallel,
    ''' with the same index for the same line, because both sides' current states are always sent
    ''' together: ticking A also resends B as it stands.
    ''' </summary>
    Private Sub btnSendEOL_Click(sender As Object, e As EventArgs) Handles checkOut6A.CheckedChanged, _
        checkOut8A.CheckedChanged, checkOut7A.CheckedChanged, checkOut5A.CheckedChanged, _
        checkOut4A.CheckedChanged, checkOut3A.CheckedChanged, checkOut2A.CheckedChanged, _
        checkOut1A.CheckedChanged, checkOut8B.CheckedChanged, checkOut7B.CheckedChanged, _
        checkOut6B.CheckedChanged, checkOut5B.CheckedChanged, checkOut3B.CheckedChanged, _
        checkOut4B.CheckedChanged, checkOut2B.CheckedChanged, checkOut1B.CheckedChanged
        Dim i As Integer

        On Error Resume Next

        If Not Me.Iniciado Or Me.Automatico Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If Not neo.Connected Or Not Me.Iniciado Then Exit Sub

        ' If checkOut3B sits at index 2 of listChecksB, the call is foSetLineSupEOLEnable(3, A3
        ' state, B3 state).
        For i = 0 To Me.listChecksA.Count - 1
            If sender.Equals(Me.listChecksA(i)) Or sender.Equals(Me.listChecksB(i)) Then
                neo.foSetLineSupEOLEnable(i + 1, Me.listChecksA(i).Checked, Me.listChecksB(i).Checked)
                Exit For
            End If
        Next

        ' After Exit For, i still holds the matched index, and it is reused here. Since And binds
        ' tighter than Or, the test reads (sender is A(i) and now ticked) or (sender is B(i) and
        ' now ticked), all while 24h line mode is enabled, so clearing a box never warns.
        If neo.NeoConfig.ampSupervisionConfig.config24hMode.lineEnabled And (sender.Equals(Me.listChecksA(i)) And Me.listChecksA(i).Checked Or sender.Equals(Me.listChecksB(i)) And Me.listChecksB(i).Checked) Then
            ' isFirst stays True only if no other EOL box on either side is ticked. The sender
            ' itself is skipped in both loops, so the warning appears only when the first EOL
            ' check of all sixteen is turned on.
            Dim isFirst As Boolean = True
            For i = 0 To Me.listChecksA.Count - 1
                If sender.Equals(Me.listChecksA(i)) Then Continue For
                If Me.listChecksA(i).Checked Then
                    isFirst = False
                    Exit For
                End If
            Next
            For i = 0 To Me.listChecksB.Count - 1
                If sender.Equals(Me.listChecksB(i)) Then Continue For
                If Me.listChecksB(i).Checked Then
                    isFirst = False
                    Exit For
                End If
            Next

            If isFirst Then MessageBox.Show("The 24h mode applies to impedance line and amplifier monitoring, not for EOL.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' The NumericUpDown's Decimal value is sent on every change, with no comparison to the stored
    ''' configuration.
    ''' </summary>
    Private Sub numFakeActThreshold_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numFakeActThreshold.ValueChanged

        On Error Resume Next

        If Not Me.Iniciado Or Me.Automatico Then Exit Sub
        If Me.neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        neo.foSetLineSupervisorFakeActThreshold(numFakeActThreshold.Value)
    End Sub
    ''' <summary>
    ''' The argument order here is enable flag first and then the 1-based line. This is the reverse
    ''' of the EOL call.
    ''' </summary>
    Private Sub checkZSupEnable_CheckedChanged(sender As Object, e As EventArgs)

        Dim i As Integer

        On Error Resume Next

        If Not Me.Iniciado Or Me.Automatico Then Exit Sub
        If Me.neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        For i = 0 To Me.listChecksLineZSupervision.Count - 1
            If sender.Equals(Me.listChecksLineZSupervision(i)) Then
                neo.foSetLineZMeasEnable(Me.listChecksLineZSupervision(i).Checked, i + 1)
            End If
        Next
    End Sub

    ''' <summary>
    ''' A line's impedance supervision mode, as the combo lists it: 0 disabled, 1 enabled, 2 A+B,
    ''' 3 class A (2 and 3 from firmware 128).
    ''' </summary>
    Private Sub ComboBoxSupMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxSupMode1.SelectedIndexChanged, ComboBoxSupMode2.SelectedIndexChanged, ComboBoxSupMode3.SelectedIndexChanged, ComboBoxSupMode4.SelectedIndexChanged, ComboBoxSupMode5.SelectedIndexChanged, ComboBoxSupMode6.SelectedIndexChanged, ComboBoxSupMode7.SelectedIndexChanged, ComboBoxSupMode8.SelectedIndexChanged
        ' The sender is typed Object, so SelectedIndex is resolved by late binding at run time.
        Dim i As Integer

        On Error Resume Next

        If Not Me.Iniciado Or Me.Automatico Then Exit Sub
        If Me.neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        ' IndexOf gives the zero-based line. A result of -1 means the control is not in
        ' ComboBoxSupModes, and a SelectedIndex of -1 means the combo was cleared. Either case
        ' exits without sending.
        i = Me.ComboBoxSupModes.IndexOf(sender)
        If i < 0 Or sender.SelectedIndex < 0 Then Exit Sub
        ' The combo index becomes three flags. Index 0 sends (False, line, False, False). Index 2
        ' sends (True, line, True, False). Index 3 sends (True, line, False, True). Index 1
        ' enables the line with neither extra mode.
        neo.foSetLineZMeasEnable(sender.SelectedIndex > 0, i + 1, sender.SelectedIndex = 2, sender.SelectedIndex = 3)
    End Sub

    ''' <summary>
    ''' This uses the same list-index pattern as impedance supervision. Every list entry is
    ''' compared, so the loop runs past the match.
    ''' </summary>
    Private Sub checkProtectEnable_CheckedChanged(sender As Object, e As EventArgs) Handles checkProtectEnable1.CheckedChanged, checkProtectEnable2.CheckedChanged, checkProtectEnable3.CheckedChanged, checkProtectEnable4.CheckedChanged, checkProtectEnable5.CheckedChanged, checkProtectEnable6.CheckedChanged, checkProtectEnable7.CheckedChanged, checkProtectEnable8.CheckedChanged
        Dim i As Integer

        On Error Resume Next

        If Not Me.Iniciado Or Me.Automatico Then Exit Sub
        If Me.neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        For i = 0 To Me.listChecksProtectEnable.Count - 1
            If sender.Equals(Me.listChecksProtectEnable(i)) Then
                neo.foSetLineProtectEnable(Me.listChecksProtectEnable(i).Checked, i + 1)
            End If
        Next
    End Sub


    Private Sub btnCalibrateLine_Click(sender As Object, e As EventArgs) Handles btnCalibrateLine8.Click, btnCalibrateLine7.Click, btnCalibrateLine6.Click, btnCalibrateLine5.Click, btnCalibrateLine4.Click, btnCalibrateLine3.Click, btnCalibrateLine2.Click, btnCalibrateLine1.Click
        Dim lineNum As Byte

        On Error Resume Next

        If Not Me.Iniciado Or Me.Automatico Then Exit Sub
        If Me.neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        ' Each If is tested on its own, and the last match wins. A Byte starts at 0 until one of
        ' the eight comparisons sets it.
        If sender.Equals(Me.btnCalibrateLine1) Then lineNum = 1
        If sender.Equals(Me.btnCalibrateLine2) Then lineNum = 2
        If sender.Equals(Me.btnCalibrateLine3) Then lineNum = 3
        If sender.Equals(Me.btnCalibrateLine4) Then lineNum = 4
        If sender.Equals(Me.btnCalibrateLine5) Then lineNum = 5
        If sender.Equals(Me.btnCalibrateLine6) Then lineNum = 6
        If sender.Equals(Me.btnCalibrateLine7) Then lineNum = 7
        If sender.Equals(Me.btnCalibrateLine8) Then lineNum = 8


        neo.foSetCalibrateLine(lineNum)
    End Sub

    ''' <summary>
    ''' The ElseIf chain leaves for any control that is not one of the eight numNomImp boxes. For
    ''' example, numNomImp4 gives lineNum 4.
    ''' </summary>
    Private Sub numNomImp_ValueChanged(sender As Object, e As EventArgs) Handles numNomImp1.ValueChanged, numNomImp2.ValueChanged, numNomImp3.ValueChanged, numNomImp4.ValueChanged, numNomImp5.ValueChanged, numNomImp6.ValueChanged, numNomImp7.ValueChanged, numNomImp8.ValueChanged
        Dim lineNum As Byte

        On Error Resume Next

        If Not Me.Iniciado Or Me.Automatico Then Exit Sub
        If Me.neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If sender.Equals(Me.numNomImp1) Then
            lineNum = 1
        ElseIf sender.Equals(Me.numNomImp2) Then
            lineNum = 2
        ElseIf sender.Equals(Me.numNomImp3) Then
            lineNum = 3
        ElseIf sender.Equals(Me.numNomImp4) Then
            lineNum = 4
        ElseIf sender.Equals(Me.numNomImp5) Then
            lineNum = 5
        ElseIf sender.Equals(Me.numNomImp6) Then
            lineNum = 6
        ElseIf sender.Equals(Me.numNomImp7) Then
            lineNum = 7
        ElseIf sender.Equals(Me.numNomImp8) Then
            lineNum = 8
        Else
            Exit Sub
        End If

        ' The value is compared with the cached zNominal entry at index lineNum - 1, so numNomImp4
        ' is checked against zNominal(3). A form refresh that writes the value the device already
        ' holds causes no write.
        If sender.value <> neo.NeoConfig.ampSupervisionConfig.zNominal(lineNum - 1) Then
            neo.foSetNominalImpedance(lineNum, sender.value)
        End If
    End Sub

    ''' <summary>
    ''' This follows the nominal impedance handler, but for side A, checked against zNominalA and
    ''' sent through foSetNominalImpedanceA.
    ''' </summary>
    Private Sub numNomImpA_ValueChanged(sender As Object, e As EventArgs) Handles numNomImpA5.ValueChanged, numNomImpA6.ValueChanged, numNomImpA7.ValueChanged, numNomImpA8.ValueChanged, numNomImpA1.ValueChanged, numNomImpA2.ValueChanged, numNomImpA3.ValueChanged, numNomImpA4.ValueChanged
        Dim lineNum As Byte

        On Error Resume Next

        If Not Me.Iniciado Or Me.Automatico Then Exit Sub
        If Me.neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If sender.Equals(Me.numNomImpA1) Then
            lineNum = 1
        ElseIf sender.Equals(Me.numNomImpA2) Then
            lineNum = 2
        ElseIf sender.Equals(Me.numNomImpA3) Then
            lineNum = 3
        ElseIf sender.Equals(Me.numNomImpA4) Then
            lineNum = 4
        ElseIf sender.Equals(Me.numNomImpA5) Then
            lineNum = 5
        ElseIf sender.Equals(Me.numNomImpA6) Then
            lineNum = 6
        ElseIf sender.Equals(Me.numNomImpA7) Then
            lineNum = 7
        ElseIf sender.Equals(Me.numNomImpA8) Then
            lineNum = 8
        Else
            Exit Sub
        End If

        If sender.value <> neo.NeoConfig.ampSupervisionConfig.zNominalA(lineNum - 1) Then
            neo.foSetNominalImpedanceA(lineNum, sender.value)
        End If
    End Sub

    ''' <summary>
    ''' This follows the nominal impedance handler, but for side B, checked against zNominalB and
    ''' sent through foSetNominalImpedanceB.
    ''' </summary>
    Private Sub numNomImpB_ValueChanged(sender As Object, e As EventArgs) Handles numNomImpB5.ValueChanged, numNomImpB6.ValueChanged, numNomImpB7.ValueChanged, numNomImpB8.ValueChanged, numNomImpB1.ValueChanged, numNomImpB2.ValueChanged, numNomImpB3.ValueChanged, numNomImpB4.ValueChanged
        Dim lineNum As Byte

        On Error Resume Next

        If Not Me.Iniciado Or Me.Automatico Then Exit Sub
        If Me.neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If sender.Equals(Me.numNomImpB1) Then
            lineNum = 1
        ElseIf sender.Equals(Me.numNomImpB2) Then
            lineNum = 2
        ElseIf sender.Equals(Me.numNomImpB3) Then
            lineNum = 3
        ElseIf sender.Equals(Me.numNomImpB4) Then
            lineNum = 4
        ElseIf sender.Equals(Me.numNomImpB5) Then
            lineNum = 5
        ElseIf sender.Equals(Me.numNomImpB6) Then
            lineNum = 6
        ElseIf sender.Equals(Me.numNomImpB7) Then
            lineNum = 7
        ElseIf sender.Equals(Me.numNomImpB8) Then
            lineNum = 8
        Else
            Exit Sub
        End If

        If sender.value <> neo.NeoConfig.ampSupervisionConfig.zNominalB(lineNum - 1) Then
            neo.foSetNominalImpedanceB(lineNum, sender.value)
        End If
    End Sub

    ''' <summary>
    ''' Any of the four boxes resends all four thresholds, in the order VMin, VMax, IMin, IMax. The
    ''' device therefore always gets a complete, current set.
    ''' </summary>
    Private Sub VI_ValueChanged(sender As Object, e As EventArgs) Handles numVMin.ValueChanged, numVMax.ValueChanged, numIMin.ValueChanged, numIMax.ValueChanged

        On Error Resume Next

        If Not Me.Iniciado Or Me.Automatico Then Exit Sub
        If Me.neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        neo.foSetAmpVIMeasureThresholds(numVMin.Value, numVMax.Value, numIMin.Value, numIMax.Value)
    End Sub


    ''' <summary>
    ''' Any one change sends all four values. The call's order, hardware min, hardware max, lower
    ''' tolerance, upper tolerance, differs from the order of the Handles list.
    ''' </summary>
    Private Sub Z_Params_ValueChanged(sender As Object, e As EventArgs) Handles numZUpperTolerance.ValueChanged, numZLowerTolerance.ValueChanged, numZHWMin.ValueChanged, numZHWMax.ValueChanged

        On Error Resume Next

        If Not Me.Iniciado Or Me.Automatico Then Exit Sub
        If Me.neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        neo.foSetLineZMeasConfig(numZHWMin.Value, numZHWMax.Value, numZLowerTolerance.Value, numZUpperTolerance.Value)
    End Sub

    ''' <summary>
    ''' The four checkboxes are always sent together, in the order main, battery, charger, internal
    ''' monitor.
    ''' </summary>
    Private Sub checkPowerMain_CheckedChanged(sender As Object, e As EventArgs) Handles chkInternalPowerMonitor.CheckedChanged, checkPowerMain.CheckedChanged, checkPowerBatt.CheckedChanged, checkPowerCharger.CheckedChanged

        On Error Resume Next

        If Not Me.Iniciado Or Me.Automatico Then Exit Sub
        If Me.neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        neo.foSetPowerSupervisionEnable(Me.checkPowerMain.Checked, Me.checkPowerBatt.Checked, checkPowerCharger.Checked, chkInternalPowerMonitor.Checked)
    End Sub

    ''' <summary>
    ''' Unlike the settings handlers, these two buttons call neo with no Iniciado, Automatico or
    ''' connection check and no error trap.
    ''' </summary>
    Private Sub btnACStart_Click(sender As Object, e As EventArgs) Handles btnACStart.Click
        Me.neo.foSetACSupervisionCreateCSV()
    End Sub

    Private Sub btnGetCSVFile_Click(sender As Object, e As EventArgs) Handles btnGetCSVFile.Click
        ' This asks for the file named ac.csv and passes empty strings for the other two
        ' arguments.
        Me.neo.foUdpFileReadFromETXSD("ac.csv", "", "")
    End Sub

    ''' <summary>
    ''' No error trap is used here, so an exception from the device call reaches the caller. ampNum
    ''' stays 0 for an unknown sender, and the ampNum &lt;&gt; 0 test then skips the call.
    ''' </summary>
    Private Sub btnForceFailure_Click(sender As Object, e As EventArgs) Handles btnForceFailure8.Click, btnForceFailure7.Click, btnForceFailure6.Click, btnForceFailure5.Click, btnForceFailure4.Click, btnForceFailure3.Click, btnForceFailure2.Click, btnForceFailure1.Click
        Dim ampNum As Byte = 0

        If Not Me.Iniciado Or Me.Automatico Then Exit Sub
        If Me.neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If sender.Equals(Me.btnForceFailure1) Then ampNum = 1
        If sender.Equals(Me.btnForceFailure2) Then ampNum = 2
        If sender.Equals(Me.btnForceFailure3) Then ampNum = 3
        If sender.Equals(Me.btnForceFailure4) Then ampNum = 4
        If sender.Equals(Me.btnForceFailure5) Then ampNum = 5
        If sender.Equals(Me.btnForceFailure6) Then ampNum = 6
        If sender.Equals(Me.btnForceFailure7) Then ampNum = 7
        If sender.Equals(Me.btnForceFailure8) Then ampNum = 8

        If ampNum <> 0 Then
            neo.foSetForcedFailureOnAmplifier(ampNum, True)
        End If
    End Sub
    ''' <summary>
    ''' This mirrors the handler above, but passes False to clear the forced failure on the chosen
    ''' amplifier.
    ''' </summary>
    Private Sub btnForceFailureDis_Click(sender As Object, e As EventArgs) Handles btnForceFailureDis8.Click, btnForceFailureDis7.Click, btnForceFailureDis6.Click, btnForceFailureDis5.Click, btnForceFailureDis4.Click, btnForceFailureDis3.Click, btnForceFailureDis2.Click, btnForceFailureDis1.Click
        Dim ampNum As Byte = 0

        If Not Me.Iniciado Or Me.Automatico Then Exit Sub
        If Me.neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        If sender.Equals(Me.btnForceFailureDis1) Then ampNum = 1
        If sender.Equals(Me.btnForceFailureDis2) Then ampNum = 2
        If sender.Equals(Me.btnForceFailureDis3) Then ampNum = 3
        If sender.Equals(Me.btnForceFailureDis4) Then ampNum = 4
        If sender.Equals(Me.btnForceFailureDis5) Then ampNum = 5
        If sender.Equals(Me.btnForceFailureDis6) Then ampNum = 6
        If sender.Equals(Me.btnForceFailureDis7) Then ampNum = 7
        If sender.Equals(Me.btnForceFailureDis8) Then ampNum = 8

        If ampNum <> 0 Then
            neo.foSetForcedFailureOnAmplifier(ampNum, False)
        End If
    End Sub

    ''' <summary>
    ''' Both back buttons close the form the same way.
    ''' </summary>
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack1.Click, btnBack2.Click
        Me.Close()
    End Sub

    Private Sub form_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form only when embedded_mode is off.
        If e.KeyCode = Keys.Escape And Not embedded_mode Then Me.Close()
    End Sub

    ''' <summary>
    ''' The handler only sets the flag. The refresh itself waits for the next Timer1 tick.
    ''' </summary>
    Private Sub Neo_OnDate_Event() Handles neo.data_On_Date
        Need2UpdateForm = True
    End Sub

    ''' <summary>
    ''' Nothing runs until the form is Iniciado, neo is connected and neo.OnDate() returns True.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        If Not Me.Iniciado Then Exit Sub
        If Me.neo Is Nothing Then Exit Sub
        If Not neo.Connected Or Not Me.Iniciado Or Not neo.OnDate() Then Exit Sub

        'Solicito los contadores de las alarmas al NEO
        UpdateChannelCountOnForm()

        'Solicito los datos de configuracion al NEO
        If Need2UpdateForm Then
            ' The full form refresh runs only on ticks after a data_On_Date event has set the
            ' flag. The alarm counters before it, and the power, EOL and calibration status after
            ' it, are refreshed on every tick that passes the checks.
            UpdateForm()
        End If

        UpdatePowerStatusOnForm()
        UpdateEOLStatusOnForm()
        UpdateCalibrationStateOnForm()
    End Sub





End Class

' Polls the device state held in `neo.NeoConfig` on each timer tick and mirrors it onto the form's
' labels, checkboxes and zone fields. The same tick re-sends any active test command: the override
' mask, the LED system test and the status-out test. The override buttons only edit the shared
' mask `override_test_values`, which reaches the device on the next tick. The heavy panel redraw
' is throttled through `updatePanelCountDown`, while `Automatico` is held True while the tick or a
' reset handler writes controls and cleared on every exit path.
Imports MELDAREL.Device.NEO240EN
Imports MELDAREL.Algoritmi

Partial Public Class formGPIO
    Inherits System.Windows.Forms.Form

    Private Sub TimerRefresco_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRefresco.Tick
        ' Any runtime error jumps to ErrorHandler, which abandons the rest of this tick, and the
        ' next tick starts again from the top.
        On Error GoTo ErrorHandler

        ' Static locals keep their values between ticks. Once a test is switched off, its "off"
        ' command is still sent on up to five more ticks. For example, cnt5Sec counts 5→4→3→2→1→0,
        ' and then sending stops.
        Static cnt5Sec As Byte = 0
        Static cnt5SecStatusOut As Byte = 0
        ' Holds the timestamp of the last readback drawn, so the six contact labels are rewritten
        ' only when a readback with a different timestamp arrives.
        Static dateLastBB As Date = Nothing

        ' Without a device or a GPIO table, nothing else in the tick can run, including the test
        ' commands below.
        If neo Is Nothing OrElse neo.NeoConfig.ioPins.gpio Is Nothing Then Exit Sub

        ' When etxFwVer is 124 or more but OnDate fails, visibility is left as it was. The status
        ' value is split bitwise: SW1 is bit 1 and SW2 is bit 0, so 2 gives SW1 "1" and SW2 "0".
        ' Values above 3 leave both labels unchanged.
        If neo.NeoConfig.deviceInfo.etxFwVer >= 124 Then
            If neo.OnDate(NEO_DATA_VERSIONS.ver_124__EPS_rev4) Then
                LabelDIPNotAvailable.Visible = False
                TableDipSwitch.Visible = True
                TableDipSwitch.BringToFront()
                If neo.NeoConfig.etx_comm.dip_switch_status = 0 Then
                    LabelSW1.Text = "0"
                    LabelSW2.Text = "0"
                ElseIf neo.NeoConfig.etx_comm.dip_switch_status = 1 Then
                    LabelSW1.Text = "0"
                    LabelSW2.Text = "1"
                ElseIf neo.NeoConfig.etx_comm.dip_switch_status = 2 Then
                    LabelSW1.Text = "1"
                    LabelSW2.Text = "0"
                ElseIf neo.NeoConfig.etx_comm.dip_switch_status = 3 Then
                    LabelSW1.Text = "1"
                    LabelSW2.Text = "1"
                End If
            End If
        Else
            LabelDIPNotAvailable.Visible = True
            LabelDIPNotAvailable.BringToFront()
            TableDipSwitch.Visible = False
        End If

        If neo.NeoConfig.deviceInfo.etxFwVer >= 124 Then

            ' Requests a fresh readback once the stored one is more than 700 ms old. The timestamp
            ' comparison below then redraws whenever that timestamp differs from the last one
            ' drawn.
            If (Date.Now - neo.NeoConfig.powerConfig.last_readback.timestamp).TotalMilliseconds > 700 Then neo.foGetEPSLastReadback()

            If dateLastBB <> neo.NeoConfig.powerConfig.last_readback.timestamp Then
                dateLastBB = neo.NeoConfig.powerConfig.last_readback.timestamp

                ' The same rule applies to all six contacts: a False flag shows "Close" in red,
                ' and a True flag shows "Open" in dark green.
                If Not neo.NeoConfig.powerConfig.last_readback.mainNC Then
                    labelMainNC.Text = "Close"
                    labelMainNC.ForeColor = Color.Red
                Else
                    labelMainNC.Text = "Open"
                    labelMainNC.ForeColor = Color.DarkGreen
                End If

                If Not neo.NeoConfig.powerConfig.last_readback.mainNO Then
                    labelMainNO.Text = "Close"
                    labelMainNO.ForeColor = Color.Red
                Else
                    labelMainNO.Text = "Open"
                    labelMainNO.ForeColor = Color.DarkGreen
                End If

                If Not neo.NeoConfig.powerConfig.last_readback.battNC Then
                    labelBattNC.Text = "Close"
                    labelBattNC.ForeColor = Color.Red
                Else
                    labelBattNC.Text = "Open"
                    labelBattNC.ForeColor = Color.DarkGreen
                End If

                If Not neo.NeoConfig.powerConfig.last_readback.battNO Then
                    labelBattNO.Text = "Close"
                    labelBattNO.ForeColor = Color.Red
                Else
                    labelBattNO.Text = "Open"
                    labelBattNO.ForeColor = Color.DarkGreen
                End If

                If Not neo.NeoConfig.powerConfig.last_readback.chgNC Then
                    labelChgNC.Text = "Close"
                    labelChgNC.ForeColor = Color.Red
                Else
                    labelChgNC.Text = "Open"
                    labelChgNC.ForeColor = Color.DarkGreen
                End If

                If Not neo.NeoConfig.powerConfig.last_readback.chgNO Then
                    labelChgNO.Text = "Close"
                    labelChgNO.ForeColor = Color.Red
                Else
                    labelChgNO.Text = "Open"
                    labelChgNO.ForeColor = Color.DarkGreen
                End If

            End If
        End If

        ' The override mask is re-sent on every tick while the test is active, so button edits
        ' take effect within one tick.
        If checkOvTestActive.Checked Then
            neo.foSetOverrideTest(override_test_values)
        End If

        ' The LED test is re-asserted on every tick while selected. After it is deselected, False
        ' is sent on the following five ticks.
        If rbTestLedsON.Checked Then
            neo.foSetSystemTest(True)
            cnt5Sec = 5
        Else
            If cnt5Sec > 0 Then
                cnt5Sec -= 1
                neo.foSetSystemTest(False)
            End If
        End If

        ' Rows 0, 1 and 2 are the Spare, Line A and Line B lists. Each master box is set from the
        ' counts: 0 checked gives Unchecked, 0 unchecked gives Checked, and anything else gives
        ' Indeterminate (e.g. 3 checked and 5 unchecked). An empty list counts as 0 checked. This
        ' runs before the ISL boxes are reloaded further down, so it reflects their state from the
        ' previous refresh plus any user edits.
        For r As Byte = 0 To 2
            Dim c As ArrayList = Nothing
            Dim checkedCount As UInt16 = 0
            Dim uncheckedCount As UInt16 = 0

            If r = 0 Then c = checksISLSpare
            If r = 1 Then c = checksISLLineA
            If r = 2 Then c = checksISLLineB

            For Each a As CheckBox In c
                If a.Checked Then
                    checkedCount += 1
                Else
                    uncheckedCount += 1
                End If
            Next

            If checkedCount = 0 Then
                checksMasterIsl(r).CheckState = CheckState.Unchecked
            ElseIf uncheckedCount = 0 Then
                checksMasterIsl(r).CheckState = CheckState.Checked
            Else
                checksMasterIsl(r).CheckState = CheckState.Indeterminate
            End If
        Next


        ' The status-out test works like the LED test: the chosen EMG and FLT outputs are sent on
        ' each tick while active, then (False, False, False) is sent on up to five ticks.
        If checkStatusOutTestActive.Checked Then
            neo.foSetStatusOutTest(True, rbEMGOutOn.Checked, rbFLTOutOn.Checked)
            cnt5SecStatusOut = 5
        Else
            If cnt5SecStatusOut > 0 Then
                neo.foSetStatusOutTest(False, False, False)
                cnt5SecStatusOut -= 1
            End If
        End If

        ' Zeroing the countdown while offline makes the first tick after reconnection do a full
        ' redraw immediately.
        If Not neo.Connected Or Not neo.OnDate(NEO_DATA_VERSIONS.release_1_2_3_4) Then
            updatePanelCountDown = 0
            Exit Sub
        End If

        ' After a full redraw the countdown is set to 6, so the next six ticks stop here and the
        ' panel is redrawn on every seventh tick.
        If updatePanelCountDown > 0 Then
            updatePanelCountDown -= 1
            Exit Sub
        End If

        ' The layout is rebuilt only when the master flag, or whether the device has fewer than 8
        ' outputs, differs from the mode the form was last set to.
        If formModeMaster <> neo.NeoConfig.deviceInfo.master Or formModeExt4Ch <> (neo.NeoConfig.deviceInfo.outputsCount < 8) Then
            SetFormMode(neo.NeoConfig.deviceInfo.master, (neo.NeoConfig.deviceInfo.outputsCount < 8))
        End If

        ' Raised while this tick writes controls and cleared at both exits.
        Automatico = True

        ' There are always 16 rows. Rows past the GPIO table show placeholders; for example, a
        ' table of 12 pins leaves rows 12–15 as "X" and "XXX". The value label is visible only for
        ' pins configured as outputs.
        For r As Byte = 0 To 15
            If r >= neo.NeoConfig.ioPins.gpio.Length Then
                labelsRead(r).Text = "X"
                labelsRead(r).ForeColor = textoLowColor
            Else
                If neo.NeoConfig.ioPins.gpio(r).currValue Then
                    labelsRead(r).Text = "H"
                    labelsRead(r).ForeColor = textoHighColor
                Else
                    labelsRead(r).Text = "L"
                    labelsRead(r).ForeColor = textoLowColor
                End If
            End If


            If r >= neo.NeoConfig.ioPins.gpio.Length Then
                labelsDir(r).Text = "XXX"
                labelsDir(r).ForeColor = textoInColor
                labelsVal(r).Visible = False
            Else
                If neo.NeoConfig.ioPins.gpio(r).dirOutput Then
                    labelsDir(r).Text = textoOut
                    labelsDir(r).ForeColor = textoOutColor
                    labelsVal(r).Visible = True
                    If neo.NeoConfig.ioPins.gpio(r).currValue Then
                        labelsVal(r).Text = textoHigh
                        labelsVal(r).ForeColor = textoHighColor
                    Else
                        labelsVal(r).Text = textoLow
                        labelsVal(r).ForeColor = textoLowColor
                    End If
                Else
                    labelsDir(r).Text = textoIn
                    labelsDir(r).ForeColor = textoInColor
                    labelsVal(r).Visible = False
                End If
            End If
        Next

        ' Eight relay states map to ON/OFF labels.
        For r As Byte = 0 To 7
            If neo.NeoConfig.reles(r) Then
                labelsOverride(r).Text = "ON"
                labelsOverride(r).ForeColor = textoHighColor
            Else
                labelsOverride(r).Text = "OFF"
                labelsOverride(r).ForeColor = textoLowColor
            End If
        Next

        ' Each zone control takes the zoneId of the matching ov entry, indexes 0–7.
        For r As Byte = 0 To 7
            ovZones(r).Value = neo.NeoConfig.ioPins.ov(r).zoneId
        Next

        ' The status text and colour both come from the same status byte, so the two helpers below
        ' must stay in step.
        For r As Byte = 0 To 7
            labelsCieZxStatus(r).Text = GetCieStatusText(neo.NeoConfig.eci.Zx_status(r))
            labelsCieZxStatus(r).ForeColor = GetCieStatusColor(neo.NeoConfig.eci.Zx_status(r))

            If neo.NeoConfig.eci.Zx_values(r) Then
                labelsCieZxValues(r).Text = "ON"
                labelsCieZxValues(r).ForeColor = Color.Green
            Else
                labelsCieZxValues(r).Text = "OFF"
                labelsCieZxValues(r).ForeColor = Color.Black
            End If
        Next

        cieStatus_EMG.Text = GetCieStatusText(neo.NeoConfig.eci.EMG_status)
        cieStatus_EMG.ForeColor = GetCieStatusColor(neo.NeoConfig.eci.EMG_status)
        If neo.NeoConfig.eci.EMG_value Then
            cieValue_EMG.Text = "ON"
            cieValue_EMG.ForeColor = Color.Green
        Else
            cieValue_EMG.Text = "OFF"
            cieValue_EMG.ForeColor = Color.Black
        End If

        cieStatus_RST.Text = GetCieStatusText(neo.NeoConfig.eci.RST_status)
        cieStatus_RST.ForeColor = GetCieStatusColor(neo.NeoConfig.eci.RST_status)
        If neo.NeoConfig.eci.RST_value Then
            cieValue_RST.Text = "ON"
            cieValue_RST.ForeColor = Color.Green
        Else
            cieValue_RST.Text = "OFF"
            cieValue_RST.ForeColor = Color.Black
        End If

        ' With no EOL data, all sixteen labels show "Off" in blue, the same as a cleared flag.
        If neo.NeoConfig.ioPins.eol Is Nothing Then
            For r As Byte = 0 To 7
                labelsEOL_A(r).Text = "Off"
                labelsEOL_A(r).ForeColor = Color.Blue
                labelsEOL_B(r).Text = "Off"
                labelsEOL_B(r).ForeColor = Color.Blue
            Next
        Else
            For r As Byte = 0 To 7
                If neo.NeoConfig.ioPins.eol(r).A Then
                    labelsEOL_A(r).Text = "On"
                    labelsEOL_A(r).ForeColor = Color.Red
                Else
                    labelsEOL_A(r).Text = "Off"
                    labelsEOL_A(r).ForeColor = Color.Blue
                End If

                If neo.NeoConfig.ioPins.eol(r).B Then
                    labelsEOL_B(r).Text = "On"
                    labelsEOL_B(r).ForeColor = Color.Red
                Else
                    labelsEOL_B(r).Text = "Off"
                    labelsEOL_B(r).ForeColor = Color.Blue
                End If
            Next
        End If

        ' Channels beyond isl.Length are hidden. pngManualCtrl ORs together the manualCtrl flags,
        ' so the clear button shows only if at least one channel is under manual control. When isl
        ' is Nothing, these controls keep their previous state.
        If neo.NeoConfig.isl IsNot Nothing Then

            Dim pngManualCtrl As Boolean = False

            For r As Byte = 0 To 7
                If r < neo.NeoConfig.isl.Length Then
                    labelsISLCh(r).Visible = True
                    checksISLLineA(r).Visible = True
                    checksISLLineB(r).Visible = True
                    checksISLSpare(r).Visible = True
                    checksISLLineA(r).Checked = neo.NeoConfig.isl(r).lineA_cur
                    checksISLLineB(r).Checked = neo.NeoConfig.isl(r).lineB_cur
                    checksISLSpare(r).Checked = neo.NeoConfig.isl(r).spare_cur
                    labelsISLManual(r).Visible = neo.NeoConfig.isl(r).manualCtrl
                    pngManualCtrl = pngManualCtrl Or neo.NeoConfig.isl(r).manualCtrl
                Else
                    labelsISLCh(r).Visible = False
                    checksISLLineA(r).Visible = False
                    checksISLLineB(r).Visible = False
                    checksISLSpare(r).Visible = False
                    labelsISLManual(r).Visible = False
                End If
            Next

            btnClearISLManualControl.Visible = pngManualCtrl
        End If

        ' Reloading the countdown starts the next throttle window, and Refresh repaints now rather
        ' than waiting for the message loop.
        updatePanelCountDown = 6
        Me.Refresh()

        Automatico = False
        Exit Sub

' Only Automatico is reset here. If the error happened before the countdown was reloaded, it stays
' at 0 and a full redraw is retried on the next tick.
ErrorHandler:
        Automatico = False

    End Sub

    ''' <summary>
    ''' Maps the six known codes (0–4 and 255) to text. Any other byte returns "Unknown".
    ''' </summary>
    Private Function GetCieStatusText(ByVal status As Byte) As String
        Dim r As String = "Unknown"

        Select Case status
            Case 0
                r = "Disabled"
            Case 3
                r = "Open Circuit"
            Case 255
                r = "Read Error"
            Case 4
                r = "Short Circuit"
            Case 1
                r = "Switch OFF"
            Case 2
                r = "Switch ON"
        End Select

        Return r
    End Function

    ''' <summary>
    ''' Colour companion to GetCieStatusText. Codes 0 and 255 share brown, and any unlisted code
    ''' falls back to black.
    ''' </summary>
    Private Function GetCieStatusColor(ByVal status As Byte) As Color
        Dim r As Color = Color.Black

        Select Case status
            Case 0
                r = Color.Brown
            Case 3
                r = Color.DarkOrchid
            Case 255
                r = Color.Brown
            Case 4
                r = Color.Red
            Case 1
                r = Color.Black
            Case 2
                r = Color.Green
        End Select

        Return r
    End Function

    ''' <summary>
    ''' Each button owns one bit of the mask, from ovTest1 = 1 to ovTest8 = 128, and XOR flips only
    ''' that bit. For example, a mask of 5 with ovTest3 (k = 4) clicked becomes 1, and the button
    ''' shows OFF. The label then follows the bit's new value.
    ''' </summary>
    Private Sub ovTest1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ovTest1.Click, ovTest2.Click, ovTest3.Click, ovTest4.Click, ovTest5.Click, ovTest6.Click, ovTest7.Click, ovTest8.Click
        If Not Iniciado Then Exit Sub
        If neo Is Nothing OrElse Not neo.Connected Then Exit Sub
        If Not checkOvTestActive.Checked Then Exit Sub

        Dim k As Byte

        If sender.equals(ovTest1) Then k = 1
        If sender.equals(ovTest2) Then k = 2
        If sender.equals(ovTest3) Then k = 4
        If sender.equals(ovTest4) Then k = 8
        If sender.equals(ovTest5) Then k = 16
        If sender.equals(ovTest6) Then k = 32
        If sender.equals(ovTest7) Then k = 64
        If sender.equals(ovTest8) Then k = 128

        ' This changes only the local mask. The device receives it on the next timer tick, while
        ' checkOvTestActive is checked.
        override_test_values = override_test_values Xor k

        If override_test_values And k Then
            sender.Text = "ON"
            sender.ForeColor = System.Drawing.Color.Red
        Else
            sender.Text = "OFF"
            sender.ForeColor = System.Drawing.Color.Blue
        End If
    End Sub

    ''' <summary>
    ''' Sets or clears all eight bits at once (255 or 0) and updates every label to match, keeping
    ''' the buttons consistent with the mask.
    ''' </summary>
    Private Sub btnAllOverrides_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAllOvON.Click, btnAllOvOFF.Click
        If Not Iniciado Then Exit Sub
        If neo Is Nothing OrElse Not neo.Connected Then Exit Sub
        If Not checkOvTestActive.Checked Then Exit Sub

        If sender.equals(btnAllOvON) Then
            override_test_values = &HFF
            ovTest1.Text = "ON" : ovTest1.ForeColor = Color.Red
            ovTest2.Text = "ON" : ovTest2.ForeColor = Color.Red
            ovTest3.Text = "ON" : ovTest3.ForeColor = Color.Red
            ovTest4.Text = "ON" : ovTest4.ForeColor = Color.Red
            ovTest5.Text = "ON" : ovTest5.ForeColor = Color.Red
            ovTest6.Text = "ON" : ovTest6.ForeColor = Color.Red
            ovTest7.Text = "ON" : ovTest7.ForeColor = Color.Red
            ovTest8.Text = "ON" : ovTest8.ForeColor = Color.Red
        Else
            override_test_values = 0
            ovTest1.Text = "OFF" : ovTest1.ForeColor = Color.Blue
            ovTest2.Text = "OFF" : ovTest2.ForeColor = Color.Blue
            ovTest3.Text = "OFF" : ovTest3.ForeColor = Color.Blue
            ovTest4.Text = "OFF" : ovTest4.ForeColor = Color.Blue
            ovTest5.Text = "OFF" : ovTest5.ForeColor = Color.Blue
            ovTest6.Text = "OFF" : ovTest6.ForeColor = Color.Blue
            ovTest7.Text = "OFF" : ovTest7.ForeColor = Color.Blue
            ovTest8.Text = "OFF" : ovTest8.ForeColor = Color.Blue
        End If
    End Sub

    ''' <summary>
    ''' The override buttons are usable only while the override test is active, matching the guards
    ''' in the click handlers.
    ''' </summary>
    Private Sub checkOvTestActive_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkOvTestActive.CheckedChanged
        btnAllOvON.Enabled = checkOvTestActive.Checked
        btnAllOvOFF.Enabled = checkOvTestActive.Checked
        ovTest1.Enabled = checkOvTestActive.Checked
        ovTest2.Enabled = checkOvTestActive.Checked
        ovTest3.Enabled = checkOvTestActive.Checked
        ovTest4.Enabled = checkOvTestActive.Checked
        ovTest5.Enabled = checkOvTestActive.Checked
        ovTest6.Enabled = checkOvTestActive.Checked
        ovTest7.Enabled = checkOvTestActive.Checked
        ovTest8.Enabled = checkOvTestActive.Checked
    End Sub

    ''' <summary>
    ''' Both status-out selections are reset to Off on every toggle, so a newly started test sends
    ''' both outputs off until the user picks otherwise. The panel is enabled only while the test is
    ''' active.
    ''' </summary>
    Private Sub checkStatusOutTestActive_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkStatusOutTestActive.CheckedChanged
        Automatico = True
        rbFLTOutOff.Checked = True
        rbEMGOutOff.Checked = True
        PanelStatusOutControls.Enabled = checkStatusOutTestActive.Checked
        Automatico = False
    End Sub

End Class

' Pushes the 24h mode settings and CIE enables from this form's controls to the connected device.
' Each 24h handler resends the whole configuration (three check boxes plus hour and minute)
' whatever control changed, and does nothing while Automatico is True or no device is connected.
Imports MELDAREL.Device

Partial Public Class formSupervisionConfig
    Inherits Form

    Private Sub check24hMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check24hModeEnabled.CheckedChanged, check24hModeSetOv24.CheckedChanged, check24hModeOnlyLines.CheckedChanged
        If Automatico Then Exit Sub
        If neo Is Nothing OrElse neo.Connected = False Then Exit Sub
        ' CByte rounds the control values and throws if one falls outside 0 to 255.
        neo.foSet24hModeConfiguration(check24hModeEnabled.Checked, check24hModeOnlyLines.Checked, check24hModeSetOv24.Checked, CByte(num24hModeHour.Value), CByte(num24hModeMinute.Value))
        ' The EOL warning appears only when the enable box itself was ticked, after the
        ' configuration has already been sent.
        If sender.Equals(check24hModeEnabled) And check24hModeEnabled.Checked = True Then
            Dim anyEolChecked As Boolean = False
            ' listChecksB is indexed by listChecksA's count, so it must hold at least as many
            ' items.
            For index = 0 To listChecksA.Count - 1
                If listChecksA.Item(index).Checked Or listChecksB.Item(index).Checked Then
                    anyEolChecked = True
                    Exit For
                End If
            Next
            If anyEolChecked Then MessageBox.Show("The 24h mode applies to impedance line and amplifier monitoring, not for EOL.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    Private Sub num24hMode_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles num24hModeMinute.ValueChanged, num24hModeHour.ValueChanged
        If Automatico Then Exit Sub
        If neo Is Nothing OrElse neo.Connected = False Then Exit Sub
        neo.foSet24hModeConfiguration(check24hModeEnabled.Checked, check24hModeOnlyLines.Checked, check24hModeSetOv24.Checked, CByte(num24hModeHour.Value), CByte(num24hModeMinute.Value))
    End Sub

    Private Sub btnLaunch24hModeNow_Click(sender As System.Object, e As System.EventArgs) Handles btnLaunch24hModeNow.Click
        If Automatico Then Exit Sub
        If neo Is Nothing OrElse neo.Connected = False Then Exit Sub
        neo.foSet24hModeLaunchNow()
    End Sub

    Private Sub btnEnableAllCIEs_Click(sender As Object, e As EventArgs) Handles btnEnableAllCIEs.Click
        ' Unlike the 24h handlers, this does not check Automatico.
        If neo Is Nothing OrElse neo.Connected = False Then Exit Sub
        neo.foSetEciGeneralEnable(True)

        ' Zones are numbered 1 to 8.
        For i = 1 To 8 Step 1
            neo.foSetEciZonalEnable(True, i)
        Next
    End Sub
End Class

' Adapts the main form to the role of the connected device, runs a timer-driven audio test
' sequence on master devices, and manages user access levels and the UDP password exchange.
' SwitchFormMode lays out inputs and outputs and records the mode in form_Master_Mode,
' form_Mode_8_Ch and form_Mode_Live_Sources, which the audio test timer reads when it enables
' controls. The password handlers share UdpPasswordIsNeeded, UserPasswordIsProccessing,
' UdpAccessPassword and formUdpPassAccess: device events set the flags and ProcessUdpPassword acts
' on them. Each change to userAccessLevel or gotSavedPassword is followed by
' updateControllersAccessLevel so menus, buttons and the debug tab match the new state.
Imports System.ComponentModel
Imports System.IO
Imports MELDAREL.Device

Partial Public Class MainFormOld
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region


    ''' <summary>
    ''' In entradas, slots 0 to 7 are inputs and slots 8 to 15 are outputs. outputsForm is how many
    ''' outputs are shown: 8 on a master or 8-channel extension, otherwise 4. For example, a
    ''' 4-output extension shows entradas 8 to 11 and hides 12 to 15.
    ''' </summary>
    Private Sub SwitchFormMode(master As Boolean, extension8ch As Boolean, liveSources As Boolean)
        Dim outputsForm As Integer
        If master Or extension8ch Then
            outputsForm = 8
        Else
            outputsForm = 4
        End If

        btnPresets.Enabled = master
        btnAudioMsg.Enabled = master
        btnEvents.Enabled = master
        btnFlexnet.Enabled = master
        btnSerialPorts.Enabled = master
        btnAcsi.Enabled = master
        ' The audio test timer recomputes this same condition on every tick, so the two places
        ' must agree.
        numTestTxBundle.Enabled = master And rbAudioTestModeON.Checked = False
        labelTxBundle.Enabled = master

        LabelExtensionInfo.Text = "NEO Extension"
        LabelExtensionInfo.Visible = Not master
        labelExtensionUnlink.Visible = Not master
        LabelExtensionConnection.Visible = Not master

        chkOutput5.Visible = master Or extension8ch
        chkOutput6.Visible = master Or extension8ch
        chkOutput7.Visible = master Or extension8ch
        chkOutput8.Visible = master Or extension8ch
        chkOutput9.Visible = master
        btnOutConf5.Visible = master Or extension8ch
        btnOutConf6.Visible = master Or extension8ch
        btnOutConf7.Visible = master Or extension8ch
        btnOutConf8.Visible = master Or extension8ch
        btnOutConf9.Visible = master
        chkOutput10.Visible = master
        btnOutConf10.Visible = master

        lineas.Item(8).Visible = master
        lineas.Item(9).Visible = master

        If master Then
            firstInputLocation = 0
            For index = 0 To 7
                entradas.Item(index).Text = "INPUT " & (index + 1).ToString
                entradas.Item(index).Enabled = True
                entradas.Item(index).Visible = True
                entradas_conf.Item(index).Visible = True
                entradas_conf.Item(index).Enabled = True
                lineas.Item(index).Visible = True
            Next
        Else
            ' With live sources, slots 1 to 4 become LIVE INPUT 1 to 4 and slots 5 to 7 are
            ' hidden. Slot 0 is left for the PRIO INPUT set after the If. On an extension the
            ' input checkboxes are shown but disabled.
            If liveSources = True Then
                For index = 1 To 7
                    entradas.Item(index).Text = "LIVE INPUT " & index.ToString
                    entradas.Item(index).Enabled = False
                    entradas.Item(index).Visible = index < 5
                    entradas_conf.Item(index).Enabled = index < 5
                    entradas_conf.Item(index).Visible = index < 5
                    lineas.Item(index).Visible = index < 5
                Next
                prioInputLocation = 0
                firstInputLocation = 1
            Else
                For index = 0 To 7
                    entradas.Item(index).Text = "INPUT " & (index + 1).ToString
                    entradas.Item(index).Enabled = False
                    entradas.Item(index).Visible = False
                    entradas_conf.Item(index).Enabled = False
                    entradas_conf.Item(index).Visible = False
                    lineas.Item(index).Visible = False
                Next
                firstInputLocation = 0
                prioInputLocation = 0
            End If
            ' prioInputLocation is 0 in both extension branches, so slot 0 always becomes an
            ' unchecked, disabled PRIO INPUT with no config button.
            entradas.Item(prioInputLocation).Text = "PRIO INPUT"
            entradas.Item(prioInputLocation).Visible = True
            entradas.Item(prioInputLocation).Checked = False
            entradas.Item(prioInputLocation).Enabled = False
            entradas_conf.Item(prioInputLocation).Visible = False

        End If

        For i = 8 To 15
            entradas.Item(i).Visible = (i - 8) < outputsForm
            entradas_conf.Item(i).Visible = (i - 8) < outputsForm
            entradas.Item(i).Enabled = master
            ' On an extension a config button stays enabled exactly when it is visible. On a
            ' master all of them are enabled.
            entradas_conf.Item(i).Enabled = master Or (i - 8) < outputsForm
            If master Then
                entradas.Item(i).Location = entradas_positions(i)
                entradas_conf.Item(i).Location = entradas_conf_positions(i)
            Else
                ' On an extension, outputs move to earlier layout slots so they follow the last
                ' visible input. With live sources, i - 3 puts output 8 in slot 5, after PRIO and
                ' the four live inputs in slots 0 to 4. Without live sources, i - 7 puts it in
                ' slot 1, right after PRIO.
                If liveSources Then
                    entradas.Item(i).Location = entradas_positions(i - 3)
                    entradas_conf.Item(i).Location = entradas_conf_positions(i - 3)
                Else
                    entradas.Item(i).Location = entradas_positions(i - 7)
                    entradas_conf.Item(i).Location = entradas_conf_positions(i - 7)
                End If
            End If
        Next

        ' The delays button appears only on a 4-channel extension whose etxFwVer is at least 140,
        ' and it is always placed at a fixed point.
        btnDelays.Visible = Not extension8ch And Not master And neo.NeoConfig.deviceInfo.etxFwVer >= 140
        btnDelays.Location = New Point(307, 131)

        ' form_Mode_8_Ch is always true on a master, and live-sources mode is never recorded for a
        ' master.
        form_Master_Mode = master
        form_Mode_8_Ch = extension8ch Or master
        form_Mode_Live_Sources = liveSources And Not master

    End Sub


    ''' <summary>
    ''' Sets the visibility of the test groups on each tick. Then, on a master with no active EMG,
    ''' it advances a state machine in cntControl by at most one step per tick. States: 0 idle, 1
    ''' send test-on, 2 to 4 verify the device took it, 5 running, 6 restore the saved broadcast, 7
    ''' and 8 verify the restore, 9 back to idle. A failed check during start-up returns to 1 to
    ''' resend. A failed check during restore returns to 6.
    ''' </summary>
    Private Sub TimerAudioTestMode_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerAudioTestMode.Tick
        On Error GoTo L0
        ' These Static values persist across ticks. dtLstAudioTestMode starts at DateTime(0), so
        ' the first send in state 1 passes the 300 ms throttle at once.
        Static dtLstAudioTestMode As DateTime = New DateTime(0)
        Static cntControl As Byte = 0
        ' Snapshot of the CobraNet broadcast settings, taken when the test starts. States 6 to 8
        ' restore it and compare against it.
        Static prevCnBroadcast As MELDAREL.Device.NEO240EN.sNEO240EN_COBRANET_BROADCAST = Nothing


        If Iniciado = True AndAlso neo IsNot Nothing Then
            If neo.Connected = False Then
                groupAudioTestMode.Visible = False
                groupLiveSourcesTest.Visible = False
            Else

                If neo.NeoConfig.deviceInfo.master = True Then
                    ' On a master, the test group needs firmware 122 or later and level 4. The
                    ' live-sources test group appears only on an extension of model MNEO240_160G
                    ' with firmware 125 or later.
                    groupAudioTestMode.Visible = (neo.NeoConfig.deviceInfo.etxFwVer >= 122) And (userAccessLevel >= 4)
                    groupLiveSourcesTest.Visible = False
                Else
                    groupAudioTestMode.Visible = userAccessLevel >= 4
                    groupLiveSourcesTest.Visible = (neo.NeoConfig.deviceInfo.etxFwVer >= 125) And (neo.NeoConfig.deviceInfo.modelCode = MELDAREL.Device.NEO240EN.NEO_DEVICE_MODELS.MNEO240_160G) And (userAccessLevel >= 4)
                End If

                numTestRxBundle.Enabled = neo.Connected And Not rbAudioTestModeON.Checked
                numTestTxBundle.Enabled = neo.Connected And form_Master_Mode And Not rbAudioTestModeON.Checked


                If neo.NeoConfig.systemStatus.EMG_Active = False AndAlso neo.NeoConfig.deviceInfo.master Then
                    ' Until the device data reaches the DISABLE_CN_OUTPUTS_DLY version the
                    ' sequence does not run, and cntControl keeps its value.
                    If neo.OnDate(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.DISABLE_CN_OUTPUTS_DLY) = False Then Exit Sub ' So far, we will assume that state rbAudioTestModeON is the actual one...
                    Dim RxBundle As UInt16 = CType(numTestRxBundle.Value, UInt16)
                    Dim TxBundle As UInt16 = CType(numTestTxBundle.Value, UInt16)

                    Dim rxBundleCn As UInt16 = 0
                    Dim isBundleValid As Boolean = True



                    ' If the user switches the test off during states 1 to 4, test-off is sent at
                    ' once and the sequence jumps to 5. On the next tick, state 5 sees the switch
                    ' off, sends test-off again and moves on to restore.
                    If rbAudioTestModeON.Checked = False And cntControl <> 0 And cntControl < 5 Then
                        neo.foSetAudioTestMode(False, RxBundle, TxBundle)
                        cntControl = 5
                        Exit Sub
                    End If

                    With neo.NeoConfig
                        Select Case cntControl
                            Case 0
                                ' The test starts only when the switch is on and the data meets
                                ' the NEOAPP_v7_5_0 version. The current broadcast is saved first
                                ' so it can be restored later.
                                If rbAudioTestModeON.Checked = True And neo.OnDate(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.NEOAPP_v7_5_0) Then
                                    cntControl = 1
                                    prevCnBroadcast = neo.NeoConfig.zm.cnBroadcast
                                End If

                            Case 1
                                If (rbAudioTestModeON.Checked = True) Then
                                    ' Sends are limited to one per 300 ms. Checks that fail in
                                    ' states 2 to 4 fall back here, so retries are also paced.
                                    If (DateTime.Now - dtLstAudioTestMode).TotalMilliseconds > 300 Then
                                        dtLstAudioTestMode = DateTime.Now
                                        neo.foSetAudioTestMode(True, RxBundle, TxBundle)
                                        cntControl += 1
                                    End If
                                Else
                                    cntControl = 5
                                End If

                            Case 2
                                isBundleValid = True
                                rxBundleCn = 0
                                ' Only sources with id 9 to 99 count. Each must carry a cn_channel
                                ' equal to its position in that group and must be on RxBundle. For
                                ' example, ids 9 to 16 with channels 1 to 8 on bundle 5 pass when
                                ' RxBundle is 5. Exactly 8 such sources are required.
                                For Each itemBroadCast In .zm.sources_cn
                                    If ((itemBroadCast.id >= 9) And (itemBroadCast.id < 100)) Then
                                        rxBundleCn = rxBundleCn + 1
                                        If (itemBroadCast.cn_channel <> rxBundleCn) Or (itemBroadCast.cn_bundle <> RxBundle) Then isBundleValid = False
                                    End If
                                Next

                                If isBundleValid And (rxBundleCn = 8) Then
                                    cntControl = cntControl + 1
                                Else
                                    cntControl = 1
                                End If


                            Case 3
                                ' Zone n must take effective source 9 + n, so zone 0 maps to 9 and
                                ' zone 7 to 16. The first mismatch sends the state back to 1 and
                                ' ends the tick.
                                For sWR = 1 To 8
                                    If .zm.zones(sWR - 1).effectiveSource <> (8 + sWR) Then
                                        cntControl = 1
                                        Exit Sub
                                    End If
                                Next
                                cntControl = cntControl + 1


                            Case 4
                                ' The device's broadcast must now match the requested TxBundle, be
                                ' enabled and not be dynamic.
                                If (.zm.cnBroadcast.bundle = TxBundle) And
                                   (.zm.cnBroadcast.enable = True) And
                                    (.zm.cnBroadcast.dinamic = False) Then
                                    cntControl = cntControl + 1
                                Else
                                    cntControl = 1
                                End If


                            Case 5
                                ' The test stays in state 5 for as long as the switch is on.
                                If (rbAudioTestModeON.Checked = False) Then
                                    neo.foSetAudioTestMode(False, RxBundle, TxBundle)
                                    cntControl = 6

                                End If

                            Case 6
                                ' Resends the saved broadcast settings. The state advances only
                                ' when the result's "state" entry is SUCCESS; otherwise the resend
                                ' is repeated on the next tick.
                                If (neo.foSetSourcesBroacast(prevCnBroadcast.enable, prevCnBroadcast.dinamic, prevCnBroadcast.privateMode, prevCnBroadcast.bundle, prevCnBroadcast.disabledSources).Item("state") = MELDAREL.Device.NEO240EN.NEO_RESULT.SUCCESS) Then
                                    cntControl = cntControl + 1
                                End If

                            Case 7
                                ' If the data is below the NEOAPP_v7_5_0 version there is no Else,
                                ' so cntControl stays at 7 until the data catches up.
                                If neo.OnDate(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.NEOAPP_v7_5_0) Then

                                    If .zm.cnBroadcast.bundle = prevCnBroadcast.bundle And
                                        .zm.cnBroadcast.enable = prevCnBroadcast.enable And
                                         .zm.cnBroadcast.dinamic = prevCnBroadcast.dinamic And
                                         .zm.cnBroadcast.privateMode = prevCnBroadcast.privateMode Then
                                        cntControl = cntControl + 1
                                    Else
                                        cntControl = 6
                                    End If
                                End If


                            Case 8
                                ' A null saved list is treated as empty. So a null or empty
                                ' current list matches an empty snapshot, and otherwise the
                                ' lengths must agree.
                                If prevCnBroadcast.disabledSources Is Nothing Then prevCnBroadcast.disabledSources = {}
                                If neo.OnDate(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.NEOAPP_v7_5_0) Then
                                    If .zm.cnBroadcast.disabledSources Is Nothing Then
                                        If prevCnBroadcast.disabledSources.Length > 0 Then
                                            cntControl = 6
                                        Else
                                            cntControl = 9
                                        End If
                                    ElseIf .zm.cnBroadcast.disabledSources.Length <= 0 Then
                                        If prevCnBroadcast.disabledSources.Length > 0 Then
                                            cntControl = 6
                                        Else
                                            cntControl = 9
                                        End If
                                    Else
                                        If .zm.cnBroadcast.disabledSources.Length <> prevCnBroadcast.disabledSources.Length Then
                                            cntControl = 6
                                        Else
                                            cntControl = 9
                                            ' Compares the lists element by element. Any
                                            ' difference sends the sequence back to 6 to restore
                                            ' again.
                                            For index = 0 To .zm.cnBroadcast.disabledSources.Length - 1
                                                If .zm.cnBroadcast.disabledSources(index) <> prevCnBroadcast.disabledSources(index) Then
                                                    cntControl = 6
                                                End If
                                            Next
                                        End If
                                    End If
                                End If


                            Case 9
                                cntControl = 0


                            Case Else
                                ' Any value outside 0 to 9 resets the sequence to idle.
                                cntControl = 0

                        End Select
                    End With
                    Exit Sub
                End If

            End If
        End If

        Exit Sub
' Reached only on a runtime error, which drops the test sequence back to state 0 and abandons a
' pending restore.
L0:
        cntControl = 0
    End Sub
    ''' <summary>
    ''' Access thresholds: level 4 shows the EMG debug item and the UDP clients button, level 5
    ''' shows broadcast mode, and level 6 shows the password list and the debug tab. btnSystem moves
    ''' up when the UDP clients button is hidden so no gap is left.
    ''' </summary>
    Private Sub updateControllersAccessLevel()
        EnableEMGDebugConfigToolStripMenuItem.Visible = (userAccessLevel >= 4)
        ShowPasswordsToolStripMenuItem1.Visible = (userAccessLevel >= 6)
        chkBroadcastMode.Visible = userAccessLevel >= 5
        btnUdpClientsInfo.Visible = userAccessLevel >= 4
        If btnUdpClientsInfo.Visible Then
            btnSystem.Location = New System.Drawing.Point(254, 103)
        Else
            btnSystem.Location = New System.Drawing.Point(254, 76)
        End If

        ' The debug tab is assumed to be the fourth page. With 3 pages at level 6, a page is added
        ' and panelHiddenFeatures is moved into it. If the level later drops below 6, page index 3
        ' is removed.
        If (tabInfoPanel.TabPages.Count < 4) And (userAccessLevel >= 6) Then
            tabInfoPanel.TabPages.Add("Debug Tools")
            tabInfoPanel.TabPages(tabInfoPanel.TabPages.Count - 1).BackColor = Color.Silver
            panelHiddenFeatures.Parent = tabInfoPanel.TabPages(tabInfoPanel.TabPages.Count - 1)
            panelHiddenFeatures.Visible = True
            panelHiddenFeatures.Location = New Point(5, 5)
        Else
            If (tabInfoPanel.TabPages.Count >= 4) AndAlso (userAccessLevel < 6) Then
                tabInfoPanel.TabPages.RemoveAt(3)
                panelHiddenFeatures.Visible = False
            End If
        End If

        ' The title shows the build number and the current level, for example "(Access level:
        ' L4)".
        Me.Text = ("NEOAPP " & app_build_num) + "  (Access level: L" & (userAccessLevel.ToString & ")")

        ' These two menu items are mutually exclusive and follow gotSavedPassword.
        RememberPasswordToolStripMenuItem.Enabled = Not gotSavedPassword
        ForgetPasswordToolStripMenuItem1.Enabled = gotSavedPassword
    End Sub

    ''' <summary>
    ''' Does nothing while a password dialog is in progress. A stored password below 9999 is sent as
    ''' four zero-padded digits, for example 42 becomes "0042". Otherwise at most one modal dialog
    ''' is opened, and cancelling it clicks btnConectar. The needed flag is cleared on both paths.
    ''' </summary>
    Private Sub ProcessUdpPassword()
        If UserPasswordIsProccessing = False Then
            If UdpAccessPassword < 9999 Then
                neo.foSetUserUdpPassAccess(UdpAccessPassword.ToString("D4"), False)
            Else
                If formUdpPassAccess Is Nothing Then
                    UserPasswordIsProccessing = True
                    formUdpPassAccess = New formUdpPassAccess(neo, Me.Location, Me, False)
                    If formUdpPassAccess.ShowDialog() = DialogResult.Cancel Then btnConectar.PerformClick()
                End If
            End If
            UdpPasswordIsNeeded = False
        End If
    End Sub

    ''' <summary>
    ''' Records only that the device asked for a password. ProcessUdpPassword acts on it.
    ''' </summary>
    Private Sub passwordIsNeeded() Handles neo.evUdpPassAccessRequest
        UdpPasswordIsNeeded = True
    End Sub

    Protected Friend Sub setUserPasswordProcessState(state As Boolean)
        UserPasswordIsProccessing = state
    End Sub

    Protected Friend Sub sendUserPassword(password As String)
        neo.foSetUserUdpPassAccess(password.ToString, False)
    End Sub

    ''' <summary>
    ''' On a rejection that was not already pending, the stored password is set to 65535. That value
    ''' is above 9999, so the next ProcessUdpPassword opens the dialog instead of resending. Any
    ''' open dialog is also closed, and processing is reset.
    ''' </summary>
    Private Sub udpPassAccessValid(passValid As Boolean) Handles neo.evUdpPassAccessValid
        If passValid Then
            UdpPasswordIsNeeded = False
        Else
            If UdpPasswordIsNeeded = False Then
                UdpAccessPassword = 65535
                If formUdpPassAccess IsNot Nothing Then
                    formUdpPassAccess.Close()
                    formUdpPassAccess = Nothing
                End If
                UserPasswordIsProccessing = False
                UdpPasswordIsNeeded = True
            End If
        End If

        ' Reached with processing still set only when a dialog is open, because the rejection path
        ' above clears it. On success, the password typed in the dialog becomes the stored
        ' password.
        If UserPasswordIsProccessing Then
            formUdpPassAccess.setPassAccessValidation(passValid)
            If passValid Then UdpAccessPassword = formUdpPassAccess.getLocalPassword()
        End If
    End Sub

    Private Sub RememberPasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RememberPasswordToolStripMenuItem.Click
        ' formLogin performs the save. DialogResult.OK is taken as success and any other result as
        ' failure.
        Dim tmpLogin As New formLogin("", userAccessLevel, False, False)
        If tmpLogin.ShowDialog() = DialogResult.OK Then
            MessageBox.Show("Password has been saved!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            gotSavedPassword = True
        Else
            MessageBox.Show("An error occurred during the saving process!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            gotSavedPassword = False
        End If
        ' Refreshes the menu items so Remember or Forget matches gotSavedPassword.
        updateControllersAccessLevel()

    End Sub

    Private Sub ForgetPasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ForgetPasswordToolStripMenuItem1.Click
        Dim data() As String = {}
        Dim dataNew() As String = {}
        Dim fileUpdate As Boolean = False

        If MessageBox.Show("The saved user password will be removed, confirm?", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = DialogResult.OK Then
            If File.Exists(CONFIG_FILENAME) Then
                data = File.ReadAllLines(CONFIG_FILENAME)
                ' Keeps every line except those containing TAG_HASH. dataNew grows by one element
                ' per kept line.
                For i = 0 To data.Length - 1
                    If data(i).Contains(TAG_HASH) Then
                        fileUpdate = True
                    Else
                        ReDim Preserve dataNew(dataNew.Length)
                        dataNew(dataNew.Length - 1) = data(i)
                    End If
                Next
                ' The file is rewritten only if a hash line was actually removed.
                If fileUpdate Then File.WriteAllLines(CONFIG_FILENAME, dataNew)
            End If
            If fileUpdate Then
                MessageBox.Show("The saved user password has been removed.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Saved user password not found!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            ' The flag is cleared even when no saved password was found in the file.
            gotSavedPassword = False
            updateControllersAccessLevel()
        End If

    End Sub

    Private Sub ChangeAccessLevelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeAccessLevelToolStripMenuItem.Click
        Dim tmpLogin As New formLogin("", userAccessLevel, True, False)
        Dim changeCompleted As Boolean = False


        ' The main form is disabled while the login dialog is shown and re-enabled afterwards.
        Me.Enabled = False
        tmpLogin.StartPosition = FormStartPosition.CenterParent
        Threading.Thread.Sleep(150)
        tmpLogin.ShowDialog()

        ' The new level is accepted only if it is 3 or higher and differs from the current level.
        ' Otherwise nothing changes and no message is logged.
        If (tmpLogin.AccessLevel >= 3) And (tmpLogin.AccessLevel <> userAccessLevel) Then
            userAccessLevel = tmpLogin.AccessLevel
            ' Runs the same save flow as the Remember menu item, which also refreshes the
            ' controls.
            If tmpLogin.savePassRequest Then RememberPasswordToolStripMenuItem_Click(Nothing, Nothing)
            changeCompleted = True
        End If
        tmpLogin.Dispose()
        tmpLogin = Nothing

        Me.Enabled = True

        If changeCompleted Then
            updateControllersAccessLevel()
            addMessage(("User's access level changed to L" & userAccessLevel.ToString))
        End If
    End Sub


    Private Sub ShowPasswordsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowPasswordsToolStripMenuItem1.Click
        Dim tmpLogin As New formLogin("", 0, True, False)
        Dim list As String() = Nothing

        ' getLevelAccessPasswords fills list. Entry 0 belongs to level L3, entry 1 to L4, and so
        ' on.
        tmpLogin.getLevelAccessPasswords(list)
        addMessage("ACCESS LEVEL PASSWORDS:")
        For i = 0 To list.Length - 1
            addMessage("L" & (i + 3).ToString & ": " & list(i))
        Next
    End Sub

    ''' <summary>
    ''' The Finally block makes sure the base form is disposed even if disposing components throws.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class

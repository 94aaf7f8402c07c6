' Manages the tool panels shown in the right half of the main window. A panel button builds or
' reuses a form, and LoadNewSecondaryForm embeds it in SplitContainerMain.Panel2 as a borderless,
' docked child, hiding or closing the previous one. The logs, DSP and firmware-update forms live
' in persistent fields so their state survives switching, and ExtractEmbeddedForm can move the
' current form into a formAuxFrame held in auxFrameForms. Closing such a frame
' (ExternalForm_FormClosed) clears the slot and any persistent field whose title matches.
' CloseSecondaryForms tears everything down and stops at the first form that refuses to close.
' Device reset menu items, IP validation and reading the build timestamp from the executable's
' header are also here.
Imports System.IO
Imports MELDAREL.Device
Imports System.Reflection


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Informacion de los formularios

    ''' <summary>
    ''' A single handler serves every panel button. Nothing happens before initialisation, or when
    ''' the same button is pressed again while its form is still embedded and open.
    ''' </summary>
    Private Sub btnZoneManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEvents.Click, btnSystem.Click, btnZoneManager.Click, btnSerialPorts.Click, btnFlexnet.Click, btnAcsinet.Click, btnFileTransfer.Click, btnPresets.Click, btnGPIO.Click, btnETXComm.Click, btnMeasurements.Click, btnVumeters.Click, btnSupervision.Click, btnAudioMessages.Click, btnUdpClients.Click, btnDSPMonitor.Click, btnLogs.Click, btnDebugTools.Click, btnAesModule.Click, btnAesMonitor.Click
        ' Stays False unless LoadNewSecondaryForm accepts the new form, so a cancelled close of
        ' the current panel leaves lastPressedButton and the bars unchanged.
        Dim formLoaded As Boolean = False
        If Not Iniciado Then Exit Sub
        ' A repeat click re-embeds only if the previous form was disposed or extracted
        ' (embeddedForm is then Nothing).
        If sender.Equals(lastPressedButton) And (embeddedForm IsNot Nothing AndAlso Not embeddedForm.IsDisposed) Then Exit Sub

        If sender.Equals(btnZoneManager) Then
            ' Master devices get formZoneManager with access level; other devices get
            ' formZoneManagerEx.
            If neo.NeoConfig.deviceInfo.master Then
                formLoaded = LoadNewSecondaryForm(New formZoneManager(neo, Me.Location, True, userAccessLevel))
            Else
                formLoaded = LoadNewSecondaryForm(New formZoneManagerEx(neo, Me.Location, True))
            End If
        ElseIf sender.Equals(btnEvents) Then
            formLoaded = LoadNewSecondaryForm(New formEvents(neo, Me.Location, True))
        ElseIf sender.Equals(btnFlexnet) Then
            formLoaded = LoadNewSecondaryForm(New formFlexnetMaster(neo, Me.Location, True, userAccessLevel))
        ElseIf sender.Equals(btnAcsinet) Then
            ' Firmware-version ranges pick the panel: below 140 formAcsiLocalBus (ACSI Devices),
            ' from 140 formAcsiNet.
            If neo.NeoConfig.deviceInfo.etxFwVer < 140 Then
                formLoaded = LoadNewSecondaryForm(New formAcsiLocalBus(neo, Me.Location, True, userAccessLevel))
            ElseIf neo.NeoConfig.deviceInfo.etxFwVer <= 301 Then
                formLoaded = LoadNewSecondaryForm(New formAcsiNet(neo, Me.Location, True, userAccessLevel))
            Else
                formLoaded = LoadNewSecondaryForm(New formAcsiNet(neo, Me.Location, True, userAccessLevel))
            End If
        ElseIf sender.Equals(btnAudioMessages) Then
            ' Without a connected device the form is built from the location only, so it opens
            ' offline.
            If neo IsNot Nothing AndAlso neo.Connected Then
                formLoaded = LoadNewSecondaryForm(New formAudioMessages(neo, Me.Location, True))
            Else
                formLoaded = LoadNewSecondaryForm(New formAudioMessages(Me.Location, True))
            End If
        ElseIf sender.Equals(btnSystem) Then
            formLoaded = LoadNewSecondaryForm(New formSystem(neo, Me.Location, userAccessLevel, True))
        ElseIf sender.Equals(btnSerialPorts) Then
            formLoaded = LoadNewSecondaryForm(New formSerialPorts(neo, Me.Location, True, userAccessLevel))
        ElseIf sender.Equals(btnPresets) Then
            formLoaded = LoadNewSecondaryForm(New formPresets(neo, Me.Location, True))
        ElseIf sender.Equals(btnGPIO) Then
            formLoaded = LoadNewSecondaryForm(New formGPIO(neo, Me.Location, True, userAccessLevel))
        ElseIf sender.Equals(btnETXComm) Then
            formLoaded = LoadNewSecondaryForm(New formETXCommTool(neo, Me.Location, True, userAccessLevel))
        ElseIf sender.Equals(btnFileTransfer) Then
            ' Set only when the form was found inside an extracted frame and pulled back, so it is
            ' not embedded twice.
            Dim exists As Boolean = False

            ' A persistent instance may be hidden behind another panel or living in an aux frame;
            ' frames are found by matching their title to the form's Text, which
            ' ExtractEmbeddedForm copies.
            If Not formFirmwareUpdate Is Nothing Then
                For i As Integer = 0 To auxFrameForms.Length - 1
                    If Not auxFrameForms(i) Is Nothing Then
                        If auxFrameForms(i).Text = formFirmwareUpdate.Text Then
                            ' Re-embedding first reparents the form out of the frame, so the frame
                            ' can then be closed without closing the form.
                            formLoaded = LoadNewSecondaryForm(formFirmwareUpdate)
                            ' The title is blanked before Close so ExternalForm_FormClosed no
                            ' longer matches it to formFirmwareUpdate and keeps the field.
                            auxFrameForms(i).Text = String.Empty
                            auxFrameForms(i).Close()
                            auxFrameForms(i) = Nothing
                            exists = True

                            Exit For
                        End If
                    End If
                Next i
            Else
                ' The first use creates the form; later clicks reuse it, because
                ' LoadNewSecondaryForm hides it while an update runs.
                formFirmwareUpdate = New formFirmwareUpdate2(neo, Me.Location, True, userAccessLevel)
            End If

            ' Reached for a new instance, and for an existing one that was only hidden, which
            ' LoadNewSecondaryForm shows again.
            If Not exists Then formLoaded = LoadNewSecondaryForm(formFirmwareUpdate)

        ElseIf sender.Equals(btnSupervision) Then
            formLoaded = LoadNewSecondaryForm(New formSupervisionConfig(neo, Me.Location, True, userAccessLevel))
        ElseIf sender.Equals(btnMeasurements) Then
            formLoaded = LoadNewSecondaryForm(New formMeasurements(neo, Me.Location, True))
        ElseIf sender.Equals(btnVumeters) Then
            formLoaded = LoadNewSecondaryForm(New formVumeters(neo, Me.Location, True))
        ElseIf sender.Equals(btnUdpClients) Then
            formLoaded = LoadNewSecondaryForm(New formUdpClientsInfo(neo, Me.Location, True))
        ElseIf sender.Equals(btnDSPMonitor) Then
            ' Same reuse scheme as the firmware form, but formDspLocal is always hidden, never
            ' closed, when another panel replaces it.
            Dim exists As Boolean = False

            If Not formDspLocal Is Nothing Then
                For i As Integer = 0 To auxFrameForms.Length - 1
                    If Not auxFrameForms(i) Is Nothing Then
                        If auxFrameForms(i).Text = formDspLocal.Text Then
                            formLoaded = LoadNewSecondaryForm(formDspLocal)
                            auxFrameForms(i).Text = String.Empty
                            auxFrameForms(i).Close()
                            auxFrameForms(i) = Nothing
                            exists = True

                            Exit For
                        End If
                    End If
                Next i
            Else
                ' Argument order differs from most panels: access level before the embed flag.
                formDspLocal = New formDsp(neo, Me.Location, userAccessLevel, True)
            End If

            If Not exists Then formLoaded = LoadNewSecondaryForm(formDspLocal)
        ElseIf sender.Equals(btnDebugTools) Then
            formLoaded = LoadNewSecondaryForm(New formDebugTools(neo, Me.Location, userAccessLevel, True))
        ElseIf sender.Equals(btnAesMonitor) Then
            formLoaded = LoadNewSecondaryForm(New formAesMonitor(neo, Me.Location, userAccessLevel, True))
        ElseIf sender.Equals(btnLogs) Then
            ' Same reuse scheme; formLogs is always hidden on switch, so the log view keeps its
            ' state.
            Dim exists As Boolean = False

            If Not formLogs Is Nothing Then
                For i As Integer = 0 To auxFrameForms.Length - 1
                    If Not auxFrameForms(i) Is Nothing Then
                        If auxFrameForms(i).Text = formLogs.Text Then

                            'Show the current status of the log view
                            formLoaded = LoadNewSecondaryForm(formLogs)
                            auxFrameForms(i).Text = String.Empty
                            auxFrameForms(i).Close()
                            auxFrameForms(i) = Nothing
                            exists = True


                            Exit For
                        End If
                    End If
                Next i
            Else
                ' Also receives Me.Text, the main window title.
                formLogs = New formLogsViewer2(neo, Me.Location, userAccessLevel, Me.Text, True)
            End If

            If Not exists Then formLoaded = LoadNewSecondaryForm(formLogs)
        ElseIf sender.Equals(btnAesModule) Then
            formLoaded = LoadNewSecondaryForm(New formAesModule(neo, Me.Location, True, userAccessLevel))
        End If

        ' Remembering the sender enables the repeat-click guard above.
        If formLoaded Then
            lastPressedButton = sender
            RedrawLeftAndUpperBars()
        End If
    End Sub

#Region "Labels de desvinculacion de extension/vinculacion maestro"
    Private Sub LabelExtensionUnlink_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles labelExtensionUnlink.MouseEnter
        ' Late-bound ForeColor on sender: hover colour.
        sender.ForeColor = System.Drawing.Color.DeepSkyBlue
    End Sub

    Private Sub LabelExtensionUnlink_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles labelExtensionUnlink.MouseLeave
        sender.ForeColor = System.Drawing.Color.LightBlue
    End Sub

    Private Sub LabelExtensionUnlink_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labelExtensionUnlink.MouseDown
        ' Pressed colour; MouseUp restores the hover colour.
        sender.ForeColor = System.Drawing.Color.OrangeRed
    End Sub

    Private Sub LabelExtensionUnlink_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labelExtensionUnlink.MouseUp
        sender.ForeColor = System.Drawing.Color.DeepSkyBlue

        ' Colour feedback runs regardless, but the unlink command needs an initialised, connected
        ' device.
        If neo Is Nothing OrElse Not Iniciado OrElse Not neo.Connected Then Exit Sub

        ' Unlinking is sent only when the device reports itself as an extension.
        If neo.NeoConfig.deviceInfo.extension Then
            If sender.Equals(labelExtensionUnlink) Then
                neo.foSetUnlinkNeoExtension()
            End If
        End If
    End Sub
#End Region

    Private Sub NEOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NEOToolStripMenuItem.Click
        If Not Iniciado OrElse neo Is Nothing OrElse Not neo.Connected Then Exit Sub

        ' A full device reset drops the link, so reconnectStep is rewound to RECONNECT_STEP_BEGIN
        ' and the label shows the restart.
        neo.foSetSoftwareReset()
        reconnectStep = ReconnectSteps.RECONNECT_STEP_BEGIN

        labelConnected.ForeColor = labelNotConnectedColor
        labelConnected.Text = "Restarting"

        addMessage("Reset Command Sent")
    End Sub

    Private Sub ETXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ETXToolStripMenuItem.Click
        If Not Iniciado OrElse neo Is Nothing OrElse Not neo.Connected Then Exit Sub

        ' Same reconnect handling as the device reset, for the ETX.
        neo.foSetResetETX()
        reconnectStep = ReconnectSteps.RECONNECT_STEP_BEGIN

        labelConnected.ForeColor = labelNotConnectedColor
        labelConnected.Text = "Restarting"

        addMessage("Reset Command Sent To ETX")
    End Sub

    Private Sub FrontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrontalToolStripMenuItem.Click
        If Not Iniciado OrElse neo Is Nothing OrElse Not neo.Connected Then Exit Sub

        ' Unlike the other two resets, this one leaves reconnectStep and the connection label
        ' untouched.
        neo.foSetResetFrontal()

        addMessage("Reset Command Sent To Frontal")
    End Sub

    Private Sub ScreenCalibrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScreenCalibrationToolStripMenuItem.Click
        If Not Iniciado OrElse neo Is Nothing OrElse Not neo.Connected Then Exit Sub

        neo.foSetOrderCalibration()
    End Sub

    Private Sub EnableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableToolStripMenuItem.Click
        ' Only flips the flag; nothing else in this file reads it.
        EnableEMGCommands = True
    End Sub

    Private Sub DisableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableToolStripMenuItem.Click
        EnableEMGCommands = False
    End Sub

    ''' <summary>
    ''' Replaces the embedded form with formObj and returns False, leaving the current one in place,
    ''' when the current form survives Close.
    ''' </summary>
    Private Function LoadNewSecondaryForm(ByRef formObj As Object) As Boolean
        If Not embeddedForm Is Nothing Then
            ' Logs and DSP forms are always kept alive by hiding; the firmware form only while
            ' getFirmwareUpdateRunning reports an update in progress.
            If embeddedForm Is formLogs Or embeddedForm Is formDspLocal Or (embeddedForm Is Me.formFirmwareUpdate AndAlso Me.formFirmwareUpdate.getFirmwareUpdateRunning()) Then
                embeddedForm.Hide()
            Else
                embeddedForm.Close()
                ' A closed firmware form is forgotten, so the next click on btnFileTransfer builds
                ' a new one.
                If embeddedForm Is Me.formFirmwareUpdate Then
                    Me.formFirmwareUpdate = Nothing
                End If

                'Si quedo abierto al salir del close (falta confirmar) no sigas con eliminarlo.
                If Not embeddedForm Is Nothing AndAlso embeddedForm.IsHandleCreated Then Return False
            End If
        End If

        embeddedForm = Nothing
        embeddedForm = formObj

        ' A non-top-level child of the panel, not an MDI child of Me: Mono refuses to put an MDI child
        ' in a panel.
        embeddedForm.TopLevel = False
        ' Like an MDI child, it has its parent before the border and dock change (their handlers read it).
        embeddedForm.Parent = SplitContainerMain.Panel2
        ' Layout is suspended so border removal and docking are applied in one pass.
        embeddedForm.SuspendLayout()
        embeddedForm.FormBorderStyle = FormBorderStyle.None
        embeddedForm.Parent = SplitContainerMain.Panel2
        embeddedForm.Dock = DockStyle.Fill
        embeddedForm.ResumeLayout()
        embeddedForm.Show()
        embeddedForm.BringToFront()

        ' Exact type matches route each form's evSendInfo to this window's addMessage;
        ' ExtractEmbeddedForm moves these same subscriptions to the frame.
        If embeddedForm.GetType() = GetType(formAcsiNet) Then
            AddHandler CType(embeddedForm, formAcsiNet).evSendInfo, AddressOf addMessage
        ElseIf embeddedForm.GetType() = GetType(formFirmwareUpdate2) Then
            ' The firmware instance is reused, so the old subscription is removed first to keep a
            ' single handler attached.
            RemoveHandler CType(embeddedForm, formFirmwareUpdate2).evSendInfo, AddressOf addMessage
            AddHandler CType(embeddedForm, formFirmwareUpdate2).evSendInfo, AddressOf addMessage
        ElseIf embeddedForm.GetType() = GetType(formPresets) Then
            AddHandler CType(embeddedForm, formPresets).evSendInfo, AddressOf addMessage
        ElseIf embeddedForm.GetType() = GetType(formAudioMessages) Then
            AddHandler CType(embeddedForm, formAudioMessages).evSendInfo, AddressOf addMessage
        ElseIf embeddedForm.GetType() = GetType(formZoneManager) Then
            AddHandler CType(embeddedForm, formZoneManager).evSendInfo, AddressOf addMessage
        ElseIf embeddedForm.GetType() = GetType(formLogsViewer2) Then
            ' formLogsViewer2 reports through notifyLocalErrorsTab instead of evSendInfo.
            AddHandler CType(embeddedForm, formLogsViewer2).notifyLocalErrorsTab, AddressOf diasableLocalErrorsNotification
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns True only when every persistent, extracted and embedded form has closed; a False
    ''' return may leave some forms already closed and others open.
    ''' </summary>
    Private Function CloseSecondaryForms() As Boolean
        'Cerramos todos los formularios abiertos si existe alguno

        'FormLogs
        If Not formLogs Is Nothing Then
            formLogs.Close()
            ' A live handle after Close means closing was cancelled, so teardown stops here.
            If Not formLogs Is Nothing AndAlso formLogs.IsHandleCreated Then Return False

            formLogs.Dispose()
            formLogs = Nothing
        End If

        'FormFirmwareUpdate
        If Not Me.formFirmwareUpdate Is Nothing Then
            Me.formFirmwareUpdate.Close()
            'Si quedo abierto al salir del close (falta confirmar) no sigas con eliminarlo.
            If Not Me.formFirmwareUpdate Is Nothing AndAlso Me.formFirmwareUpdate.IsHandleCreated Then
                Return False
            End If

            Me.formFirmwareUpdate.Dispose()
            Me.formFirmwareUpdate = Nothing
        End If

        'FormDspLocal
        If Not formDspLocal Is Nothing Then
            formDspLocal.Close()
            'Si quedo abierto al salir del close (falta confirmar) no sigas con eliminarlo.
            If Not formDspLocal Is Nothing AndAlso formDspLocal.IsHandleCreated Then
                Return False
            End If

            formDspLocal.Dispose()
            formDspLocal = Nothing
        End If

        'Si hay formularios extraidos debemos cerrarlos
        For i As Integer = 0 To auxFrameForms.Length - 1
            If Not auxFrameForms(i) Is Nothing Then
                auxFrameForms(i).Close()
                'Si quedo abierto al salir del close (falta confirmar) no sigas con eliminarlo.
                If Not auxFrameForms(i) Is Nothing AndAlso auxFrameForms(i).IsHandleCreated Then
                    Return False
                End If

                auxFrameForms(i) = Nothing
            End If
        Next i

        ' Runs after the persistent forms; if one of them was embedded, Close on an already-closed
        ' form is repeated here.
        If Not embeddedForm Is Nothing Then
            'Si no tenemos seleccionado un formulario no tenemos que cerrar nada porque nunca se ejecuto el evento de cerrar
            embeddedForm.Close()

            If Not embeddedForm Is Nothing AndAlso embeddedForm.IsHandleCreated Then Return False

            embeddedForm.Dispose()
            embeddedForm = Nothing
        End If

        RedrawLeftAndUpperBars()
        Return True
    End Function

    'CAMBIOS EN TEXBOX, VERIFICACION DE IPS
    Private Sub textIP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textIP.TextChanged

        If Not Iniciado Then Exit Sub

        ' btnConnect is usable only while the text passes ValidateIpTextBox; red text marks an
        ' invalid address.
        If ValidateIpTextBox() Then
            textIP.ForeColor = Color.Black

            btnConnect.Enabled = True
        Else
            textIP.ForeColor = Color.Red

            btnConnect.Enabled = False
        End If

    End Sub

#Region "Formularios extraidos de la aplicacion"
    Private Sub btnExtract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExtract.Click
        ' The button is hidden even when no free slot is found.
        btnExtract.Visible = False
        ExtractEmbeddedForm()
    End Sub

    Private Sub ExtractEmbeddedForm()
        Dim i As Integer
        ' Stays -1 when every slot of auxFrameForms is occupied, and then nothing is extracted.
        Dim freeIndex As Integer = -1
        Dim minWidth As UShort = 0
        Dim minHeight As UShort = 0

        If Not embeddedForm Is Nothing Then
            'Buscamos un hueco libre para el nuevo formulario
            For i = 0 To auxFrameForms.Length - 1
                If auxFrameForms(i) Is Nothing Then
                    freeIndex = i
                    Exit For
                End If
            Next i

            If freeIndex >= 0 Then
                If neo Is Nothing OrElse Not neo.Connected Then
                    ' Offline frames get no model or IP text.
                    auxFrameForms(freeIndex) = New formAuxFrame(BrandTextHelper.BrandText("NEOAPP " & app_build_num), Nothing, Nothing)
                Else
                    auxFrameForms(freeIndex) = New formAuxFrame(BrandTextHelper.BrandText("NEOAPP " & app_build_num), labelModel.Text, labelIP.Text)
                End If

                ' Stored one-based so ExternalForm_FormClosed can map it back: slot 0 gets id 1.
                auxFrameForms(freeIndex).CustomizableId = freeIndex + 1
                auxFrameForms(freeIndex).Size = embeddedForm.Size

                ' The frame minimum adds its own chrome to the form's minimum: a 600x400 form with
                ' a 150-wide lateral panel, a 50-high top and a 30-high info panel gives
                ' 600+150+20=770 by 400+50+30+45=525.
                minWidth = embeddedForm.MinimumSize.Width + auxFrameForms(freeIndex).panelLateral.Width + 20
                minHeight = embeddedForm.MinimumSize.Height + auxFrameForms(freeIndex).panelTop.Height + auxFrameForms(freeIndex).panelGlobalInfo.Height + 45
                auxFrameForms(freeIndex).MinimumSize = New Size(minWidth, minHeight)

                ' The title is the key that the panel buttons and ExternalForm_FormClosed use to
                ' find the persistent form inside this frame.
                auxFrameForms(freeIndex).Text = embeddedForm.Text
                AddHandler auxFrameForms(freeIndex).FormClosed, AddressOf ExternalForm_FormClosed

                ' A child of the frame, not an MDI child: under Mono a form that was an MDI child
                ' keeps its MDI handlers and fails when it comes back to the main window.
                embeddedForm.Parent = auxFrameForms(freeIndex)
                embeddedForm.Dock = DockStyle.Fill
                embeddedForm.BringToFront()

                auxFrameForms(freeIndex).BringToFront()
                auxFrameForms(freeIndex).Show()

                ' Messages from the moved form now go to the frame's own addMessage instead of the
                ' main window's status.
                If embeddedForm.GetType() = GetType(formAcsiNet) Then
                    RemoveHandler CType(embeddedForm, formAcsiNet).evSendInfo, AddressOf addMessage
                    AddHandler CType(embeddedForm, formAcsiNet).evSendInfo, AddressOf auxFrameForms(freeIndex).addMessage
                ElseIf embeddedForm.GetType() = GetType(formFirmwareUpdate2) Then
                    RemoveHandler CType(embeddedForm, formFirmwareUpdate2).evSendInfo, AddressOf addMessage
                    AddHandler CType(embeddedForm, formFirmwareUpdate2).evSendInfo, AddressOf auxFrameForms(freeIndex).addMessage
                ElseIf embeddedForm.GetType() = GetType(formPresets) Then
                    RemoveHandler CType(embeddedForm, formPresets).evSendInfo, AddressOf addMessage
                    AddHandler CType(embeddedForm, formPresets).evSendInfo, AddressOf auxFrameForms(freeIndex).addMessage
                ElseIf embeddedForm.GetType() = GetType(formAudioMessages) Then
                    RemoveHandler CType(embeddedForm, formAudioMessages).evSendInfo, AddressOf addMessage
                    AddHandler CType(embeddedForm, formAudioMessages).evSendInfo, AddressOf auxFrameForms(freeIndex).addMessage
                ElseIf embeddedForm.GetType() = GetType(formZoneManager) Then
                    RemoveHandler CType(embeddedForm, formZoneManager).evSendInfo, AddressOf addMessage
                    AddHandler CType(embeddedForm, formZoneManager).evSendInfo, AddressOf auxFrameForms(freeIndex).addMessage
                End If

                ' The status shown for the departed form is cleared, and dropping embeddedForm
                ' keeps the next LoadNewSecondaryForm from hiding or closing a form that now
                ' belongs to the frame.
                clearMessage()
                embeddedForm = Nothing
                RedrawLeftAndUpperBars()
            End If
        End If
    End Sub

    Private Sub ExternalForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ' CustomizableId is read late-bound from the frame that raised the event.
        Dim form_index As Integer = CInt(sender.CustomizableId.ToString())

        ' Ids outside 1..auxFrameForms.Length leave the slots untouched, but the bars are still
        ' redrawn.
        If form_index >= 1 And form_index <= auxFrameForms.Length Then
            ' Titles are compared so that closing a frame that held a persistent form also forgets
            ' that form; the next button click then creates a new instance.
            If Not formLogs Is Nothing AndAlso auxFrameForms(form_index - 1).Text = formLogs.Text Then
                formLogs = Nothing
            End If

            If Not Me.formFirmwareUpdate Is Nothing AndAlso auxFrameForms(form_index - 1).Text = Me.formFirmwareUpdate.Text Then
                Me.formFirmwareUpdate = Nothing
            End If

            If Not formDspLocal Is Nothing AndAlso auxFrameForms(form_index - 1).Text = formDspLocal.Text Then
                formDspLocal = Nothing
            End If

            auxFrameForms(form_index - 1) = Nothing
        End If

        RedrawLeftAndUpperBars()
    End Sub
#End Region

#Region "Link timestamp"
    Private Function RetrieveLinkerTimestamp() As DateTime
        ' The location of the assembly that called this method, read as a file on disk.
        Dim filePath As String = System.Reflection.Assembly.GetCallingAssembly().Location
        ' Offset 60 of the DOS header holds the file offset of the PE header; the linker timestamp
        ' follows 8 bytes into it.
        Const c_PeHeaderOffset As Integer = 60
        Const c_LinkerTimestampOffset As Integer = 8
        ' Only the first 2048 bytes are read, so the PE header must begin within them.
        Dim b(2047) As Byte
        Dim s As Stream = Nothing

        Try
            s = New FileStream(filePath, FileMode.Open, FileAccess.Read)
            s.Read(b, 0, 2048)
        Finally
            If Not (s Is Nothing) Then
                s.Close()
            End If
        End Try

        ' Example: if offset 60 holds 128, the timestamp is read from bytes 128 to 131.
        Dim i As Integer = BitConverter.ToInt32(b, c_PeHeaderOffset)
        ' Seconds since 1970-01-01 UTC as written by the linker.
        Dim SecondsSince1970 As Integer = BitConverter.ToInt32(b, i + c_LinkerTimestampOffset)
        Dim dt As DateTime = New DateTime(1970, 1, 1, 0, 0, 0)

        dt = dt.AddSeconds(SecondsSince1970)
        ' Converts to local time using only the whole-hour part of the offset; a +5:30 zone adds 5
        ' hours.
        dt = dt.AddHours(TimeZone.CurrentTimeZone.GetUtcOffset(dt).Hours)

        Return dt
    End Function
#End Region

End Class

' Lets the user update the connected device's firmware, either from images embedded as byte-array
' resources or from a local file. It also sends, reads, deletes and checks single files on the two
' SD cards, and formats those cards. The constructor and the Load handler build the firmware grid
' through PopulateFirmwareList, which reads each resource through ExtractFirmwareInfo, filters it
' against the device model and preselects a default row. An update request goes through
' ProcessFirmwareUpdateOrder to the Plus or Classic path; each runs its checks and dialogs and, on
' an accepted order, sets firmwareUpdateRunning. Timer1 then polls neo.FileTransferStatus to drive
' buttons and progress bars, and it is the only place that clears firmwareUpdateRunning once
' sending stops; micrelVer, used by the Classic path, arrives asynchronously through the
' register-read event requested in the Load handler.
Imports MELDAREL.Device
Imports System.IO
Imports System.Resources
Imports System.ComponentModel
Imports System.Text.RegularExpressions

Public Class formFirmwareUpdate2

    Private Const SHOW_BUILD_VERSION As Boolean = True

    'Firmware required versions
    Private Const FIRMWARE_v4x_version As UShort = 42  'MELDAREL-SP20-N108-PRG-NEO-SW-00116-01A-ee

    'Firmware required versions
    Private Const FIRMWARE_v4x_BUILD_etx As UShort = 8
    ''' <summary>
    ''' With FIRMWARE_v4x_BUILD_etx above, this and the Plus constants below form the build suffix
    ''' "(bE.F)" that PopulateFirmwareList appends to version texts in the grid: the v4x pair is
    ''' used for classic entries, the Plus pair for entries on a Plus device.
    ''' </summary>
    Private Const FIRMWARE_v4x_BUILD_front As UShort = 1
    Private Const FIRMWARE_Plus_version As UShort = 1
    Private Const FIRMWARE_Plus_BUILD_etx As UShort = 1
    Private Const FIRMWARE_Plus_BUILD_front As UShort = 1

    ''' <summary>
    ''' Device connection passed in by the caller; every device command on this form goes through
    ''' it, and its evSdFormatResult and evCommToolRegValReceived events are handled here.
    ''' </summary>
    Dim WithEvents neo As NEO240EN
    ''' <summary>
    ''' Stays False until the constructor finishes, so handlers fired while controls are being set
    ''' up (check changes, grid selection) return without acting.
    ''' </summary>
    Dim Iniciado As Boolean = False
    Dim Automatico As Boolean = False

    ''' <summary>
    ''' Time of the last ShowMessage; Timer1 clears labelInfo once more than 3 seconds have passed
    ''' since it.
    ''' </summary>
    Dim lastMessage As Date

    ''' <summary>
    ''' Owner location passed to the constructor; the Load handler places this form 220 px right of
    ''' it and 100 px below it.
    ''' </summary>
    Dim parentLoc As New Point(0, 0)

    ''' <summary>
    ''' Replaced by the constructor's accessLevel. Level 3 or more shows the local-file button and
    ''' enables the frontal SD format, 4 or more the ETX SD format, 5 or more allows advanced mode
    ''' and overriding a model mismatch, and 6 or more shows the resource-key column.
    ''' </summary>
    Dim userAccessLevel As Byte = 4

    ''' <summary>
    ''' Set just before a format order is sent, so evSdFormatResultHandler reports only results of
    ''' orders sent from this form.
    ''' </summary>
    Dim formatSdOrderSent As Boolean = False
    ''' <summary>
    ''' One-way switch set by btnSwitchMode_Click; nothing in this class sets it back. It changes
    ''' the grid columns, loosens the filters, moves the OEM choice to the radio buttons and turns
    ''' off the default-row preselection.
    ''' </summary>
    Dim advancedMode As Boolean = False
    ''' <summary>
    ''' True from an accepted update order until Timer1 sees that the transfer is no longer sending;
    ''' while True, the button that started the update becomes its abort button and closing the form
    ''' asks for confirmation.
    ''' </summary>
    Dim firmwareUpdateRunning As Boolean = False
    ''' <summary>
    ''' Records which button started the running update, so Timer1 turns that one into the abort
    ''' button and PopulateFirmwareList places the progress bar and label under it.
    ''' </summary>
    Dim firmwareUpdateFromEmbeddedFile As Boolean = False

    ''' <summary>
    ''' Name of the project backup file that btnReadNEOcBackup_Click looks up on, and reads from,
    ''' the ETX SD card.
    ''' </summary>
    Const NEOc_PROJECT_BACKUP_FILENAME As String = "PRJCFG.BKP"

    ''' <summary>
    ''' Register addresses requested in the Load handler; etxRegValuesReceived accepts a reply only
    ''' if it carries exactly these addresses in this order.
    ''' </summary>
    Dim etxRegAddrs() As Byte = New Byte() {&H0, &H1}
    ''' <summary>
    ''' Stays 0 until a matching register reply arrives; 0 is neither of the two revisions the
    ''' Classic path accepts, so an update started before the reply gets a confirmation dialog.
    ''' </summary>
    Dim micrelVer As UShort = 0

    ''' <summary>
    ''' Raised by ShowMessage with every status text, always black and not bold, so an owner can
    ''' mirror the form's messages.
    ''' </summary>
    Protected Friend Event evSendInfo(ByVal text As String, Color As System.Drawing.Color, ByVal bold As Boolean, ByVal sender As Object)
    ''' <summary>
    ''' Order matters here: neo must be set before ShowMessage and PopulateFirmwareList use it, and
    ''' Iniciado is set only after the grid is filled, so selection events from the first fill are
    ''' ignored.
    ''' </summary>
    Public Sub New(ByRef neoRef As NEO240EN, ByVal loc As Point, Optional ByVal embedded As Boolean = False, Optional accessLevel As Byte = 3)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.Icon = Icon.FromHandle((My.Resources.Resources.LOGO_MELDAREL64X.GetHicon())).Clone
        BrandTextHelper.BrandTextControl(Me)

        rbFwMELDAREL.Text = "MELDAREL"
        rbFwOEM.Text = "OEM"

        parentLoc = loc
        neo = neoRef

        ShowMessage("")
        userAccessLevel = accessLevel
        btnBack.Visible = Not embedded
        ' First fill of the grid, before the form has a handle; the Load handler fills it again.
        PopulateFirmwareList()
        btnAdvMode.Visible = (accessLevel >= 5)
        btnSendFwFile.Visible = (accessLevel >= 3)
        ' Lets a firmware file be dropped on the update group; the drag handlers accept exactly
        ' one file.
        GroupFwUpdate.AllowDrop = True

        Iniciado = True

        ' For example, etxFwVer 120 with etxBuildNum 7 still enables the ETX button at level 4,
        ' while the frontal button needs etxFwVer of at least 125 and level 3.
        btnFormatEtxSD.Enabled = ((neo.NeoConfig.deviceInfo.etxFwVer >= 125) Or (neo.NeoConfig.deviceInfo.etxBuildNum >= 7)) And (userAccessLevel >= 4)
        btnFormatFrSD.Enabled = (neo.NeoConfig.deviceInfo.etxFwVer >= 125) And (userAccessLevel >= 3)
    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Location = parentLoc + New Size(220, 100)
        Me.BringToFront()
        ' Again now the grid has its handle: Mono's grid makes its first row current when it gets
        ' one, which loses the default version chosen in New.
        PopulateFirmwareList()

        ' Asks the device for the registers in etxRegAddrs; the answer arrives later through
        ' evCommToolRegValReceived and sets micrelVer.
        neo.foGetETXCommReadRegisters(etxRegAddrs)

    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click

        Me.Close()

    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        ' Goes through FormClosing, so a running update still asks before the form closes.
        If e.KeyCode = Keys.Escape Then Me.Close()

    End Sub

    Private Sub dgFirmwareList_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgFirmwareList.CellDoubleClick

        ' Double-click runs the same path as btnUpdateFirmware through PerformClick.
        If dgFirmwareList.SelectedRows IsNot Nothing Then btnUpdateFirmware.PerformClick()

    End Sub

    ''' <summary>
    ''' Serves both as start and as abort. While an update runs it sends the abort order. Otherwise
    ''' it writes the selected embedded image to a temporary file in the working folder and passes
    ''' that path to ProcessFirmwareUpdateOrder with isEmbeddedFile True.
    ''' </summary>
    Private Sub btnUpdateFirmware_Click(sender As Object, e As EventArgs) Handles btnUpdateFirmware.Click

        If Not Iniciado Then Exit Sub

        If dgFirmwareList.SelectedRows Is Nothing Then Exit Sub
        If dgFirmwareList.SelectedRows.Count <= 0 Then Exit Sub

        ' The resource key of the selected row, read from the file-name column even when that
        ' column is hidden.
        Dim embeddedFileName As String = CStr(dgFirmwareList.SelectedRows(0).Cells(colFwFileName.Index).Value)
        Dim extension As String, _commit As String
        Dim oemSelection As Boolean

        Dim id As Integer = System.Diagnostics.Process.GetCurrentProcess.Id

        'file name to commit file
        extension = id.ToString("X4")
        _commit = String.Empty

        If firmwareUpdateRunning Then

            'This order must abort file transfer (or firmware update not started yet)
            neo.foUdpFileAbortTransfers()

        Else

            ' In advanced mode the OEM radio button picks the resource set; otherwise the device's
            ' oemDevice flag does. This is the same rule PopulateFirmwareList uses, so the key is
            ' looked up in the set it came from.
            If advancedMode Then
                oemSelection = rbFwOEM.Checked
            Else
                oemSelection = neo.NeoConfig.deviceInfo.oemDevice
            End If

            'Set a temporal file name
            For arIndex As Integer = 1 To 99

                ' Slots 1 to 99 (hex 01 to 63) are tried in turn. For process id 4660 the first
                ' name is 1234_01.tmp in the working folder. Deleting an absent file does not
                ' throw, so the first slot whose old file is absent or deletable is taken.
                _commit = Path.Combine(IO.Path.GetFullPath(neo.NEOLDAWorkingPath), extension & "_" & arIndex.ToString("X2") & ".tmp")
                Try
                    File.Delete(_commit)
                Catch ex As Exception
                    ' A slot whose file cannot be deleted is skipped; if all 99 fail, _commit ends
                    ' empty and the error message below is shown.
                    _commit = String.Empty
                    Continue For
                End Try
                Exit For

            Next

            'new file slot found
            If _commit.Length > 4 Then

                'Save file to PC
                Try
                    ' The resource set is chosen by series and OEM selection in the same way as in
                    ' PopulateFirmwareList and ExtractFirmwareInfo.
                    If neo.NeoConfig.deviceInfo.isNeoPlus Then

                        If oemSelection Then
                            File.WriteAllBytes(_commit, DirectCast(My.Resources.ResourcesFWPlusOEM.ResourceManager.GetObject(embeddedFileName), Byte()))
                        Else
                            File.WriteAllBytes(_commit, DirectCast(My.Resources.ResourcesFWPlus.ResourceManager.GetObject(embeddedFileName), Byte()))
                        End If

                    Else

                        If oemSelection Then
                            File.WriteAllBytes(_commit, DirectCast(My.Resources.ResourcesFWOEM.ResourceManager.GetObject(embeddedFileName), Byte()))
                        Else
                            File.WriteAllBytes(_commit, DirectCast(My.Resources.ResourcesFW.ResourceManager.GetObject(embeddedFileName), Byte()))
                        End If

                    End If

                    'Process file update
                    ProcessFirmwareUpdateOrder(_commit, True)
                    ' After a 100 ms pause the temp file is deleted whether or not
                    ' ProcessFirmwareUpdateOrder accepted the order; an exception anywhere in this
                    ' block shows the same error text as a failed slot search.
                    System.Threading.Thread.Sleep(100)
                    File.Delete(_commit)
                    _commit = String.Empty

                Catch ex As Exception

                    ShowMessage("Unexpected Error On temp file creation")

                End Try

            Else

                ShowMessage("Unexpected Error On temp file creation")

            End If

        End If

    End Sub

    ''' <summary>
    ''' Same dual role as btnUpdateFirmware_Click: it aborts while an update runs, otherwise it lets
    ''' the user pick a .bin or .nfw file and sends it with isEmbeddedFile False.
    ''' </summary>
    Private Sub btnSendFirmware_Click(sender As Object, e As EventArgs) Handles btnSendFwFile.Click

        If Not Iniciado Then Exit Sub

        If firmwareUpdateRunning Then

            neo.foUdpFileAbortTransfers()

        Else

            OpenFileDialog1.Filter = "Firmware Files(*.bin;*.nfw)|*.bin;*.nfw|All files (*.*)|*.*"
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                ProcessFirmwareUpdateOrder(OpenFileDialog1.FileName)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Sends only the bare file name as an update order, with both flags False; no file content is
    ''' read here. The 255-character limit is checked on the full text, path included, before the
    ''' directory is dropped.
    ''' </summary>
    Private Sub btnFwUpdateDontSend_Click(sender As Object, e As EventArgs) Handles btnFwUpdateDontSend.Click


        'Set a new Firmware Update Order on NEO
        Dim fn As String = textFirmName.Text

        If fn.Length > 255 Then
            ShowMessage("Error: file name too long")
            Exit Sub
        End If

        Dim res As Collection = neo.foSetNEOFirmwareUpdate(IO.Path.GetFileName(fn), False, False)
        ' The result Collection is read by its state key; any value other than RESUL_OK shows the
        ' error.
        If res("state") <> NEO240EN.NEO_RESULT.RESUL_OK Then
            'Mensaje de error en la actualizacion
            ShowMessage(BrandTextHelper.BrandText("ERROR: can't send firmware to NEO"))
        End If

    End Sub

    'Actualizar los valores tomando los valores un timer

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        'Remove old message
        If (Date.Now - lastMessage).TotalSeconds > 3 Then
            ' A message stays visible for a little over 3 seconds, depending on how often the
            ' timer ticks.
            labelInfo.Text = ""
        End If

        If neo IsNot Nothing Then
            If neo.Connected Then

                ' Frontal controls are usable only on a master device; the file-transfer and
                ' maintenance groups are locked during an update.
                GroupBoxFrontal.Enabled = neo.NeoConfig.deviceInfo.master
                GroupFileTransfer.Enabled = Not firmwareUpdateRunning
                GroupOthers.Enabled = Not firmwareUpdateRunning

                ' While the update file is still being sent, the grid is locked and only the
                ' button that started the update stays enabled, relabelled as the abort button.
                If neo.FileTransferStatus.sending And firmwareUpdateRunning Then

                    pbFwProgress.Visible = True
                    labelUpdateFileName.Visible = True
                    dgFirmwareList.Enabled = False
                    If firmwareUpdateFromEmbeddedFile Then
                        btnUpdateFirmware.Text = "Abort Firmware Update"
                        btnSendFwFile.Text = "Update From Local File"
                        btnUpdateFirmware.Enabled = True
                        btnSendFwFile.Enabled = False
                    Else
                        btnUpdateFirmware.Text = "Update to Selected Version"
                        btnSendFwFile.Text = "Abort Firmware Update"
                        btnUpdateFirmware.Enabled = False
                        btnSendFwFile.Enabled = True
                    End If

                    pbFwProgress.Value = neo.FileTransferStatus.progress

                ElseIf firmwareUpdateRunning Then

                    ' The first tick after sending stops ends the update on this form: the layout
                    ' is restored and both flags are cleared. No other code sets
                    ' firmwareUpdateRunning back to False, so this depends on Timer1 running.
                    pbFwProgress.Visible = False
                    labelUpdateFileName.Visible = False
                    dgFirmwareList.Enabled = True
                    btnUpdateFirmware.Text = "Update to Selected Version"
                    btnSendFwFile.Text = "Update From Local File"
                    ' The update button comes back enabled only if a row is selected.
                    btnUpdateFirmware.Enabled = dgFirmwareList.SelectedRows.Count > 0
                    btnSendFwFile.Enabled = True
                    pbFwProgress.Value = 0
                    firmwareUpdateRunning = False
                    firmwareUpdateFromEmbeddedFile = False

                End If

                ' The generic transfer panel shows for receives and for sends that are not a
                ' firmware update, and never in advanced mode.
                panelTransferStatus.Visible = Not advancedMode And (neo.FileTransferStatus.recieving Or (neo.FileTransferStatus.sending And Not firmwareUpdateRunning))

                If neo.FileTransferStatus.recieving Or (neo.FileTransferStatus.sending And Not firmwareUpdateRunning) Then
                    ProgressBar1.Value = neo.FileTransferStatus.progress
                    If neo.FileTransferStatus.sending Then LabelTime.Text = "TX Elapsed Time: "
                    If neo.FileTransferStatus.recieving Then LabelTime.Text = "RX Elapsed Time: "
                    ' Elapsed time is built as two-digit minutes and seconds, e.g. 75 s shows as
                    ' 01:15; TimeSpan.Minutes wraps at 60, so hours are not shown.
                    LabelTime.Text = LabelTime.Text + neo.FileTransferStatus.elapsedTime.Minutes.ToString("D2")
                    LabelTime.Text = LabelTime.Text + ":"
                    LabelTime.Text = LabelTime.Text + neo.FileTransferStatus.elapsedTime.Seconds.ToString("D2")

                    LabelFileName.Text = neo.FileTransferStatus.remoteFileName

                End If

            End If
        End If

    End Sub

    Private Sub btnReadNEOcBackup_Click(sender As Object, e As EventArgs) Handles btnReadNEOcBackup.Click

        If Not Iniciado Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        'Request for a file (PRJCFG.BKP) existence on NEO (Attention: extension .bkp is allowed)
        Dim resp As Collection = neo.foCheckFileExistsOnEtx(NEOc_PROJECT_BACKUP_FILENAME)
        ' The backup is read only after the device confirms it exists; a missing file and other
        ' failures get different messages.
        If resp("state") = NEO240EN.NEO_RESULT.RESUL_OK Then

            Dim dlg As New SaveFileDialog
            dlg.InitialDirectory = IO.Path.GetFullPath(neo.NEOLDAWorkingPath)
            dlg.FileName = "NEOc_backup_project.neo"
            dlg.Filter = "NEO Configurator project (*.neo) | *.neo"
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' The chosen path is split into folder and bare name, and the device file is saved
                ' under the name the user typed rather than under PRJCFG.BKP.
                Dim destFolder As String = IO.Path.GetFullPath(System.IO.Path.GetDirectoryName(dlg.FileName))

                'Get NEOc backup file from internal memory
                neo.foUdpFileReadFromETXSD(NEOc_PROJECT_BACKUP_FILENAME, destFolder, IO.Path.GetFileName(dlg.FileName))

            End If

        Else
            If resp("state") = NEO240EN.NEO_RESULT.RESUL_FILE_NOT_EXISTS Then
                ShowMessage(BrandTextHelper.BrandText("There is no backup NEOc project on internal memory"))

            Else
                ShowMessage(BrandTextHelper.BrandText("Can't read file from NEO internal memory"))
            End If
        End If

    End Sub

    Private Sub btnAbort_Click(sender As Object, e As EventArgs) Handles btnAbort.Click

        ' Sends the same abort order the update buttons send while an update runs.
        neo.foUdpFileAbortTransfers()

    End Sub

    Private Sub btnBrowseFile_Click(sender As Object, e As EventArgs) Handles btnBrowseFile.Click

        OpenFileDialog1.Filter = "All files (*.*)|*.*"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' The picked full path goes into textFirmName, which the send, read, delete and check
            ' handlers all read.
            textFirmName.Text = OpenFileDialog1.FileName

        End If


    End Sub

    'Frontal micro transfer commands

    Private Sub btnSendFilePIC_Click(sender As Object, e As EventArgs) Handles btnSendFilePIC.Click

        ' Static keeps _run between clicks on this form. It is set while the handler is inside the
        ' device call and cleared on every exit, so a click that re-enters the handler during that
        ' call does nothing.
        Static _run As Boolean = False
        Dim filename As String

        If Not _run Then
            _run = True

            filename = textFirmName.Text

            ' Sending needs the full path of an existing local file, while the read and delete
            ' handlers use only the name part.
            If filename Is Nothing Or Not File.Exists(filename) Then
                ShowMessage("ERROR: file doesn't exist")
                _run = False
                Exit Sub
            End If
            ShowMessage("")

            ' The send runs in the background as a transfer; its progress appears in
            ' panelTransferStatus through Timer1.
            neo.foUdpFileWriteToPICSD(filename)

            filename = Nothing
            _run = False

        End If

    End Sub

    Private Sub btnReadFilePIC_Click(sender As Object, e As EventArgs) Handles btnReadFilePIC.Click

        Static _run As Boolean = False
        Dim fullpath As String

        If Not _run Then
            _run = True

            ' Only the name part is used; with textFirmName holding C:\fw\a.bin it is a.bin, 5
            ' characters, inside the accepted range of 4 to 255.
            fullpath = IO.Path.GetFileName(textFirmName.Text)

            If fullpath.Length < 4 Then
                ShowMessage("ERROR: file name too short")
                _run = False
                Exit Sub
            End If
            If fullpath.Length > 255 Then
                ShowMessage("ERROR: file name too long")
                _run = False
                Exit Sub
            End If
            ShowMessage("")

            ' Empty strings are passed for the destination folder and name, unlike
            ' btnReadNEOcBackup_Click, which passes both.
            neo.foUdpFileReadFromPICSD(fullpath, "", "")
            fullpath = Nothing
            _run = False

        End If

    End Sub

    Private Sub btnSendFileETX_Click(sender As Object, e As EventArgs) Handles btnSendFileETX.Click

        Static _run As Boolean = False
        Dim filename As String

        If Not _run Then
            _run = True

            filename = textFirmName.Text

            If filename Is Nothing Or Not File.Exists(filename) Then
                ShowMessage("ERROR: file doesn't exist")
                _run = False
                Exit Sub
            End If
            ShowMessage("")

            ' Same checks as the frontal send; only the target card differs.
            neo.foUdpFileWriteToETXSD(filename)

            filename = Nothing
            _run = False

        End If
    End Sub

    Private Sub btnReadFileETX_Click(sender As Object, e As EventArgs) Handles btnReadFileETX.Click

        Static _run As Boolean = False
        Dim fullpath As String

        If Not _run Then
            _run = True

            fullpath = IO.Path.GetFileName(textFirmName.Text)

            If fullpath.Length < 4 Then
                ShowMessage("ERROR: file name too short")
                _run = False
                Exit Sub
            End If
            If fullpath.Length > 255 Then
                ShowMessage("ERROR: file name too long")
                _run = False
                Exit Sub
            End If
            ShowMessage("")

            ' Same name checks as the frontal read, with empty destination folder and name.
            neo.foUdpFileReadFromETXSD(fullpath, "", "")
            fullpath = Nothing
            _run = False

        End If
    End Sub

    Private Sub btnDeleteETX_Click(sender As Object, e As EventArgs) Handles btnDeleteETX.Click

        Static _run As Boolean = False
        Dim fullpath As String

        If Not _run Then
            _run = True

            fullpath = IO.Path.GetFileName(textFirmName.Text)

            If fullpath.Length < 4 Then
                ShowMessage("ERROR: file name too short")
                _run = False
                Exit Sub
            End If
            If fullpath.Length > 255 Then
                ShowMessage("ERROR: file name too long")
                _run = False
                Exit Sub
            End If
            ShowMessage("")

            ' Deletes by bare name after the same 4 to 255 length checks as the read handlers.
            neo.foUdpFileDeleteFromETXSD(fullpath)
            fullpath = Nothing
            _run = False

        End If
    End Sub

    Private Sub btnDeletePIC_Click(sender As Object, e As EventArgs) Handles btnDeletePIC.Click

        Static _run As Boolean = False
        Dim fullpath As String

        If Not _run Then
            _run = True

            fullpath = IO.Path.GetFileName(textFirmName.Text)

            If fullpath.Length < 4 Then
                ShowMessage("ERROR: file name too short")
                _run = False
                Exit Sub
            End If
            If fullpath.Length > 255 Then
                ShowMessage("ERROR: file name too long")
                _run = False
                Exit Sub
            End If
            ShowMessage("")

            ' Frontal counterpart of btnDeleteETX_Click, with the same length checks.
            neo.foUdpFileDeleteFromPICSD(fullpath)
            fullpath = Nothing
            _run = False

        End If
    End Sub

    ''' <summary>
    ''' Results arriving while formatSdOrderSent is False are ignored. The flag is cleared before
    ''' the dialog opens, so a second result for the same order is not shown.
    ''' </summary>
    Private Sub evSdFormatResultHandler(success As Boolean, sdCardId As Byte) Handles neo.evSdFormatResult

        'SD format order finished
        If formatSdOrderSent Then

            Dim msg As String

            formatSdOrderSent = False
            ' Card id 1 is reported as the ETX card; every other id is reported as the frontal
            ' card.
            If sdCardId = 1 Then
                msg = "ETX SD card"
            Else
                msg = "Frontal SD card"
            End If

            If success Then
                MessageBox.Show(msg & " formatted successfully", "Done", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(msg & " format ERROR", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End If

    End Sub

    Private Sub btnFormatSD_Click(sender As Object, e As EventArgs) Handles btnFormatFrSD.Click, btnFormatEtxSD.Click

        ' One handler serves both format buttons, and sender tells which card to format. The flag
        ' is set only if the user confirms, just before the order goes out.
        If sender.Equals(btnFormatFrSD) Then

            If MessageBox.Show("Frontal SD will be formatted and all audio records will be lost. Continue?", "SD format", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then

                formatSdOrderSent = True
                neo.foSetFormatFrontalSDCard()

            End If

        Else

            If MessageBox.Show("ETX SD will be formatted and saved configurations on it will be lost. Continue?", "SD format", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then

                formatSdOrderSent = True
                neo.foSetFormatETXSDCard()

            End If

        End If

    End Sub

    Private Sub btnCheckExists_Click(sender As Object, e As EventArgs) Handles btnCheckExistsETX.Click, btnCheckExistsFr.Click

        Dim result As NEO240EN.NEO_RESULT
        Dim msgres As String

        ' Checks the name exactly as typed, path included, unlike the read and delete handlers,
        ' which strip the directory.
        If sender.Equals(btnCheckExistsETX) Then

            result = neo.foCheckFileExistsOnEtx(textFirmName.Text)("state")

        Else
            result = neo.foCheckFileExistsOnFrontal(textFirmName.Text)("state")

        End If

        If result = NEO240EN.NEO_RESULT.RESUL_OK Then
            msgres = "Yes, file exists"

        ElseIf result = NEO240EN.NEO_RESULT.RESUL_FILE_NOT_EXISTS Then
            msgres = "No, file does not exist"

        Else
            ' Any other result is shown by its enum name through ToString.
            msgres = "Check file exists error: " & result.ToString

        End If
        ShowMessage(msgres)

    End Sub


    Private Sub btnSendFirmware_DragDrop(sender As Object, e As DragEventArgs) Handles GroupFwUpdate.DragDrop, btnSendFwFile.DragDrop
        ' Only a drop of exactly one file starts an update; the dropped path then goes through the
        ' same checks as a picked file.
        Dim arreglo() As String = e.Data.GetData(DataFormats.FileDrop)
        If arreglo Is Nothing Then Exit Sub
        If arreglo.Length <> 1 Then Exit Sub

        ProcessFirmwareUpdateOrder(arreglo(0))

    End Sub

    Private Sub btnSendFirmware_DragEnter(sender As Object, e As DragEventArgs) Handles GroupFwUpdate.DragEnter, btnSendFwFile.DragEnter

        ' An Effect of None makes the drop unavailable, so DragDrop is raised only for a single
        ' file.
        Dim arreglo() As String = e.Data.GetData(DataFormats.FileDrop)
        If arreglo Is Nothing Then
            e.Effect = DragDropEffects.None
            Exit Sub
        End If

        If arreglo.Length <> 1 Then
            e.Effect = DragDropEffects.None
            Exit Sub
        End If

        'Estan copiando ficheros al control
        e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub rbFwMELDAREL_CheckedChanged(sender As Object, e As EventArgs) Handles rbFwMELDAREL.CheckedChanged

        ' Only in advanced mode does the OEM choice change the list, so the rebuild is skipped
        ' otherwise.
        If Not Iniciado Then Exit Sub
        If Not advancedMode Then Exit Sub

        PopulateFirmwareList()

    End Sub

    Private Sub chkMELDAREL_CheckedChanged(sender As Object, e As EventArgs) Handles chkAnyModel.CheckedChanged

        ' chkAnyModel lifts the model filter in PopulateFirmwareList; like the OEM choice, it
        ' takes effect only in advanced mode.
        If Not Iniciado Then Exit Sub
        If Not advancedMode Then Exit Sub

        PopulateFirmwareList()

    End Sub

    Private Sub btnSwitchMode_Click(sender As Object, e As EventArgs) Handles btnAdvMode.Click

        If Not Iniciado Then Exit Sub
        ' Checks the level again, although the button is already hidden below level 5.
        If userAccessLevel < 5 Then Exit Sub

        advancedMode = True
        btnAdvMode.Visible = False

        GroupFileTransfer.Visible = False
        panelTransferStatus.Visible = False
        ' The group grows by the hidden file-transfer group's height plus 100 px and becomes 250
        ' px wider; PopulateFirmwareList then uses the new height as its limit for the grid
        ' height.
        GroupFwUpdate.Height += (GroupFileTransfer.Height + 100)
        GroupFwUpdate.Width += 250
        dgFirmwareList.Width += 250

        ' panelAdvMode is moved into the update group and pinned to its top right corner, 4 px
        ' from the top.
        panelAdvMode.Parent = GroupFwUpdate
        panelAdvMode.Location = New Point(GroupFwUpdate.Width - panelAdvMode.Width, 4)
        panelAdvMode.BringToFront()
        ' The OEM radio starts from oemDevice or oemModeActive, while basic mode looks only at
        ' oemDevice.
        rbFwOEM.Checked = neo.NeoConfig.deviceInfo.oemDevice Or neo.NeoConfig.deviceInfo.oemModeActive

        PopulateFirmwareList()

    End Sub

    Private Sub dgFirmwareList_SelectionChanged(sender As Object, e As EventArgs) Handles dgFirmwareList.SelectionChanged

        If Not Iniciado Then Exit Sub

        ' During an update send, the button stays off whatever is selected; Timer1 enables it
        ' again when sending ends.
        If neo.FileTransferStatus.sending And firmwareUpdateRunning Then
            btnUpdateFirmware.Enabled = False
            Exit Sub
        End If

        btnUpdateFirmware.Enabled = dgFirmwareList.SelectedRows.Count > 0

    End Sub

    Private Sub btnAdvMode_MouseEnter(sender As Object, e As EventArgs) Handles btnAdvMode.MouseEnter

        btnAdvMode.ForeColor = Color.Black

    End Sub

    Private Sub btnAdvMode_MouseLeave(sender As Object, e As EventArgs) Handles btnAdvMode.MouseLeave

        btnAdvMode.ForeColor = Color.DimGray

    End Sub

    Private Sub formFirmwareUpdate2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' Closing asks only while an update is running. Cancelling the dialog keeps the form open;
        ' OK sends the abort order and lets the form close.
        If Not firmwareUpdateRunning Then Exit Sub
        If MessageBox.Show(Me, "There is a firmware update in process." & vbCrLf & vbCrLf & "Abort and exit?", "Firmware Update Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) <> Windows.Forms.DialogResult.OK Then

            e.Cancel = True

        Else

            neo.foUdpFileAbortTransfers()

        End If

    End Sub

    Private Sub ShowMessage(ByVal texto As String)

        'Mostrar un mensaje en la barra de estado
        labelInfo.Text = texto
        lastMessage = Date.Now

        'Pass this message to subscribers
        RaiseEvent evSendInfo(texto, Color.Black, False, Me)


    End Sub

    Private Sub ProcessFirmwareUpdateOrder(ByVal filename As String, Optional ByVal isEmbeddedFile As Boolean = False)

        ' Nothing happens, and no message is shown, without a connected device.
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub

        ' The series reported by the device picks the check sequence; both paths end in the same
        ' foSetNEOFirmwareUpdate call and result handling.
        If neo.NeoConfig.deviceInfo.isNeoPlus Then
            ProcessFirmwareUpdateOrderPlus(filename, isEmbeddedFile)
        Else
            ProcessFirmwareUpdateOrderClassic(filename, isEmbeddedFile)
        End If

    End Sub

    ''' <summary>
    ''' Checks in order that the file exists, that it passes fCheckValidFirmwareFile, and that it is
    ''' an infocard image or a frontal image. One of three branches (frontal, model code 8, other)
    ''' then asks or refuses. Finally an embedded file gets a version confirmation unless a model
    ''' override was already confirmed.
    ''' </summary>
    Private Sub ProcessFirmwareUpdateOrderPlus(ByVal filename As String, Optional ByVal isEmbeddedFile As Boolean = False)

        Dim msgTitle As String, msgBody As String
        Dim modelCheckOverrided As Boolean = False
        Dim frontalUpdate As Boolean = False
        Dim mipaudUpdate As Boolean = False

        If filename Is Nothing Then Exit Sub
        If Not File.Exists(filename) Then Exit Sub

        'get selected file target model
        Dim targetModel As String = NEO240EN.fGetNeoModelStringFromFirmwareFile(filename)
        Dim infocard As New InfocardExtractor.infocard_handy_t
        ' Drops the Prototype suffix, as ExtractFirmwareInfo does for the grid, so the message
        ' names the model as listed.
        targetModel = targetModel.Trim.Replace("MIPAUD Prototype", "MIPAUD")
        ' True when an infocard can be extracted from the file; only then is devModelCode read,
        ' and code 8 selects the mipaudUpdate branch below.
        Dim binFileMode As Boolean = InfocardExtractor.extractInfocardFromFile(filename, infocard)
        frontalUpdate = NEO240EN.fCheckValidFrontalFW(filename)
        If binFileMode Then
            mipaudUpdate = (infocard.devModelCode = 8)
        End If

        If Not NEO240EN.fCheckValidFirmwareFile(filename) Then

            msgBody = "Selected firmware file is invalid or corrupt."
            MessageBox.Show(msgBody, "Invalid firmware file", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        End If

        ' The dispatcher already required isNeoPlus, so this refuses files that are neither
        ' infocard images nor frontal images.
        If neo.NeoConfig.deviceInfo.isNeoPlus And Not (binFileMode Or frontalUpdate) Then
            msgBody = BrandTextHelper.BrandText("This firmware file is for NEO series and cannot be loaded" & vbCrLf & "into this device (which is NEO+ series).")
            MessageBox.Show(msgBody, "Firmware not compatible", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' A frontal image takes priority over the other two branches, even when it also carries an
        ' infocard with code 8.
        If frontalUpdate Then

            'main firmware on a plus device
            If neo.NeoConfig.deviceInfo.master Then

                msgTitle = "Frontal firmware update"
                msgBody = "This is a frontal firmware update."
                msgBody = msgBody & vbCrLf & vbCrLf & "Do you want to continue?"
                If MessageBox.Show(msgBody, msgTitle, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then Exit Sub

            Else

                msgTitle = "Forbidden operation"
                msgBody = BrandTextHelper.BrandText("This is a NEO master frontal firmware file and")
                msgBody = msgBody & vbCrLf & BrandTextHelper.BrandText(" connected device is a NEO Extension.")
                MessageBox.Show(msgBody, msgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub

            End If

        ElseIf mipaudUpdate Then

            'mipaud update
            msgTitle = "AES Module firmware update"
            msgBody = "This file contains a firmware update for the"
            msgBody = msgBody & vbCrLf & "internal AES module (MIPAUD)."
            msgBody = msgBody & vbCrLf & vbCrLf & "Do you want to continue?"
            If MessageBox.Show(msgBody, msgTitle, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then Exit Sub

        Else

            'net firmware update: check device model
            If Not neo.fCheckFirmwareModelIsValid(filename) Then

                'warning message
                msgTitle = "Model Missmatch"
                msgBody = "This firmware file is targeted for model " & targetModel & " and" & _
                    " connected device is a " & neo.NeoConfig.deviceInfo.modelo
                ' modelCode 4 appends _L directly after modelo, and code 0 appends standalone with
                ' no space.
                If neo.NeoConfig.deviceInfo.modelCode = 4 Then msgBody = msgBody & "_L"
                If CInt(neo.NeoConfig.deviceInfo.modelCode) = 0 Then msgBody = msgBody & "standalone"
                msgBody = msgBody & "."

                ' A model mismatch is final below level 5; at 5 or more the user may go on, and
                ' that confirmation replaces the later embedded-file question.
                If userAccessLevel < 5 Then
                    MessageBox.Show(msgBody, msgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else
                    msgBody = msgBody & vbCrLf & vbCrLf & "Continue anyway?"
                    If MessageBox.Show(msgBody, msgTitle, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) <> Windows.Forms.DialogResult.OK Then Exit Sub
                    modelCheckOverrided = True
                End If

            End If

        End If

        If isEmbeddedFile And Not modelCheckOverrided Then
            Dim question As String
            Dim title As String
            ' Shows deviceInfo.ap_ver as the current version in the question.
            question = BrandTextHelper.BrandText("Are you sure to update NEO firmware from " & neo.NeoConfig.deviceInfo.ap_ver & " to the selected version?")
            title = "Warning"
            If MessageBox.Show(question, title, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) <> Windows.Forms.DialogResult.OK Then Exit Sub
        End If

        Dim data As Collection
        ' The returned Collection's state key decides the outcome; states other than the three
        ' handled below end with no message.
        data = neo.foSetNEOFirmwareUpdate(filename, True, False)

        If data("state") = NEO240EN.NEO_RESULT.RESUL_HW_ERR_HIGH Then
            msgBody = "This device is not compatible with firmware bundle files." & vbCrLf & "Try to update via WEB or use independent files."
            MessageBox.Show(msgBody, "Model incompatible", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        ElseIf data("state") = NEO240EN.NEO_RESULT.RESUL_INVALID_FILE Then
            msgBody = "Selected firmware file is invalid or corrupt."
            MessageBox.Show(msgBody, "Invalid firmware file", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        ElseIf data("state") = NEO240EN.NEO_RESULT.RESUL_OK Then

            'The file transfer operation successfully ended: launch firmware update
            'transfer order OK: launch a new firmware update order                        
            If Not isEmbeddedFile Then
                ' For a local file the grid selection is cleared and the label goes left aligned
                ' under btnSendFwFile.
                dgFirmwareList.ClearSelection()
                labelUpdateFileName.Text = "Sending " & Path.GetFileName(filename)
                labelUpdateFileName.Location = New Point(btnSendFwFile.Location.X, btnSendFwFile.Location.Y + btnSendFwFile.Height + 5)
            Else
                labelUpdateFileName.Text = "Sending " & dgFirmwareList.SelectedRows(0).Cells(colModel.Index).Value.ToString() & "_" & dgFirmwareList.SelectedRows(0).Cells(colFwVersion.Index).Value.ToString()
                labelUpdateFileName.Location = New Point(btnUpdateFirmware.Location.X + btnUpdateFirmware.Width - labelUpdateFileName.Width, btnUpdateFirmware.Location.Y + btnUpdateFirmware.Height + 5)
            End If

            ' From here on, Timer1 drives the buttons and progress bar until sending stops.
            firmwareUpdateRunning = True
            firmwareUpdateFromEmbeddedFile = isEmbeddedFile

            If firmwareUpdateFromEmbeddedFile Then

                pbFwProgress.Location = New Point(btnUpdateFirmware.Location.X + 4, btnUpdateFirmware.Location.Y + 10)

            Else

                pbFwProgress.Location = New Point(btnSendFwFile.Location.X + 4, btnSendFwFile.Location.Y + 10)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Same flow as the Plus path with two extra guards first: a micrelVer check, and a refusal of
    ''' infocard images, which the Plus path requires.
    ''' </summary>
    Private Sub ProcessFirmwareUpdateOrderClassic(ByVal filename As String, Optional ByVal isEmbeddedFile As Boolean = False)

        Dim msgTitle As String, msgBody As String
        Dim modelCheckOverrided As Boolean = False
        Dim infocard As New InfocardExtractor.infocard_handy_t
        ' Only revisions 4 and 5 pass without a question; any other value asks the user, including
        ' 0 when no register reply has arrived.
        Const MICREL_SW_REV_SUPPORTED As Byte = 4
        Const MICREL_SW_REV_ALT1 As Byte = 5

        If filename Is Nothing Then Exit Sub
        If Not File.Exists(filename) Then Exit Sub

        'get selected file target model
        Dim targetModel As String = NEO240EN.fGetNeoModelStringFromFirmwareFile(filename)
        Dim frontalUpdate As Boolean = False

        'Frontal firmware file?
        frontalUpdate = NEO240EN.fCheckValidFrontalFW(filename)

        If (micrelVer <> MICREL_SW_REV_SUPPORTED) And (micrelVer <> MICREL_SW_REV_ALT1) And Not neo.NeoConfig.deviceInfo.isNeoPlus Then
            Dim caption As String = "Warning"
            If micrelVer = 3 Then
                msgBody = BrandTextHelper.BrandText("The Micrel switch revision b3 of this NEO is not compatible with firmware v02.30.XX.XX and below.")
                msgBody = msgBody & vbCrLf & vbCrLf & "Are you sure to continue? "
            Else
                msgBody = BrandTextHelper.BrandText("Before continuing, make sure that the selected firmware is compatible with Micrel switch revision b" & micrelVer.ToString & " of this NEO.")
            End If

            If MessageBox.Show(msgBody, caption, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' Confirming this warning counts as an override, so the final embedded-file question
            ' is skipped.
            modelCheckOverrided = True
        End If

        If Not NEO240EN.fCheckValidFirmwareFile(filename) Then

            msgBody = "Selected firmware file is invalid or corrupt."
            MessageBox.Show(msgBody, "Invalid firmware file", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        End If

        ' A file from which an infocard can be extracted is a Plus image and is refused on this
        ' series.
        If Not neo.NeoConfig.deviceInfo.isNeoPlus And InfocardExtractor.extractInfocardFromFile(filename, infocard) Then
            msgBody = BrandTextHelper.BrandText("This firmware file is for NEO+ series and cannot be loaded into this device.")
            MessageBox.Show(msgBody, "Firmware not compatible", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' A frontal image on a device that is neither master nor extension falls through to the
        ' model check below.
        If frontalUpdate And neo.NeoConfig.deviceInfo.master Then

            'main firmware on a master
            msgTitle = "Frontal firmware"
            msgBody = "This is a frontal firmware update."
            msgBody = msgBody & vbCrLf & vbCrLf & "Do you want to continue?"
            If MessageBox.Show(msgBody, msgTitle, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then Exit Sub

        ElseIf frontalUpdate And neo.NeoConfig.deviceInfo.extension Then

            'trying to enter a front firmware update on an slave: forbidden
            msgTitle = "Forbidden operation"
            msgBody = BrandTextHelper.BrandText("This is a NEO master frontal firmware file and")
            msgBody = msgBody & vbCrLf & BrandTextHelper.BrandText(" connected device is a NEO Extension.")
            MessageBox.Show(msgBody, msgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        Else

            'net firmware update: check device model
            If Not neo.fCheckFirmwareModelIsValid(filename) Then

                'warning message
                msgTitle = "Model Missmatch"
                msgBody = "This firmware file is targeted for model " & targetModel & " and" & _
                    " connected device is a " & neo.NeoConfig.deviceInfo.modelo
                If neo.NeoConfig.deviceInfo.modelCode = 4 Then msgBody = msgBody & "_L"
                If CInt(neo.NeoConfig.deviceInfo.modelCode) = 0 Then msgBody = msgBody & "standalone"
                msgBody = msgBody & "."

                If userAccessLevel < 5 Then
                    MessageBox.Show(msgBody, msgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else
                    msgBody = msgBody & vbCrLf & vbCrLf & "Continue anyway?"
                    If MessageBox.Show(msgBody, msgTitle, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) <> Windows.Forms.DialogResult.OK Then Exit Sub
                    modelCheckOverrided = True
                End If

            End If

        End If

        If isEmbeddedFile And Not modelCheckOverrided Then
            Dim question As String
            Dim title As String
            question = BrandTextHelper.BrandText("Are you sure to update NEO firmware from " & neo.NeoConfig.deviceInfo.ap_ver & " to the selected version?")
            title = "Warning"
            If MessageBox.Show(question, title, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) <> Windows.Forms.DialogResult.OK Then Exit Sub
        End If

        Dim data As Collection
        data = neo.foSetNEOFirmwareUpdate(filename, True, False)

        If data("state") = NEO240EN.NEO_RESULT.RESUL_HW_ERR_HIGH Then
            msgBody = "This device is not compatible with firmware bundle files." & vbCrLf & "Try to update via WEB or use independent files."
            MessageBox.Show(msgBody, "Model incompatible", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        ElseIf data("state") = NEO240EN.NEO_RESULT.RESUL_INVALID_FILE Then
            msgBody = "Selected firmware file is invalid or corrupt."
            MessageBox.Show(msgBody, "Invalid firmware file", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        ElseIf data("state") = NEO240EN.NEO_RESULT.RESUL_OK Then

            'The file transfer operation successfully ended: launch firmware update
            'transfer order OK: launch a new firmware update order            
            If Not isEmbeddedFile Then
                dgFirmwareList.ClearSelection()
                labelUpdateFileName.Text = "Sending " & Path.GetFileName(filename)
                labelUpdateFileName.Location = New Point(btnSendFwFile.Location.X, btnSendFwFile.Location.Y + btnSendFwFile.Height + 5)
            Else
                labelUpdateFileName.Text = "Sending " & dgFirmwareList.SelectedRows(0).Cells(colModel.Index).Value.ToString() & "_" & dgFirmwareList.SelectedRows(0).Cells(colFwVersion.Index).Value.ToString()
                labelUpdateFileName.Location = New Point(btnUpdateFirmware.Location.X + btnUpdateFirmware.Width - labelUpdateFileName.Width, btnUpdateFirmware.Location.Y + btnUpdateFirmware.Height + 5)
            End If
            firmwareUpdateRunning = True
            firmwareUpdateFromEmbeddedFile = isEmbeddedFile

            If firmwareUpdateFromEmbeddedFile Then

                pbFwProgress.Location = New Point(btnUpdateFirmware.Location.X + 4, btnUpdateFirmware.Location.Y + 10)

            Else

                pbFwProgress.Location = New Point(btnSendFwFile.Location.X + 4, btnSendFwFile.Location.Y + 10)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the grid. It maps the device to a target model, picks one of four resource sets and
    ''' adds each entry that ExtractFirmwareInfo accepts and the filters keep. It then sizes the
    ''' grid, sorts it and moves the buttons; in basic mode it also bolds and selects a default row.
    ''' </summary>
    Private Sub PopulateFirmwareList()

        Dim targetModel As NEO240EN.MELDAREL_DEVICE_MODELS
        Dim _fwList As Object
        Dim _fwEntry As DictionaryEntry
        Dim _fwInfo As New stFW_INFO
        Dim _oemMode As Boolean = False
        Dim _currentSelectedVersion As UShort = 0
        Dim _currentSelectedBuild As UShort = 0
        ' Stays 0 when the selection test below never moves it, so the first added row becomes the
        ' default.
        Dim _currentSelectedRowIndex As UShort = 0

        'Only show compatible firmware versions
        If neo.NeoConfig.deviceInfo.isNeoPlus Then
            ' On a Plus device the device codes map crosswise onto Plus models; for example, a
            ' device reporting NEO_DEVICE_8060 or NEO_DEVICE_8080 is matched against NEOPLUS_8040
            ' images. A code not listed leaves targetModel at the enum's zero value.
            Select Case neo.NeoConfig.deviceInfo.modelCode
                Case NEO240EN.NEO_DEVICE_MODELS.NEO_DEVICE_STANDALONE, NEO240EN.NEO_DEVICE_MODELS.NEO_DEVICE_6060
                    targetModel = NEO240EN.MELDAREL_DEVICE_MODELS.NEOPLUS_8120
                Case NEO240EN.NEO_DEVICE_MODELS.NEO_DEVICE_8060, NEO240EN.NEO_DEVICE_MODELS.NEO_DEVICE_8080
                    targetModel = NEO240EN.MELDAREL_DEVICE_MODELS.NEOPLUS_8040
                Case NEO240EN.NEO_DEVICE_MODELS.NEO_DEVICE_8060ME_L, NEO240EN.NEO_DEVICE_MODELS.NEO_DEVICE_8060ME
                    targetModel = NEO240EN.MELDAREL_DEVICE_MODELS.NEOPLUS_8060
                Case NEO240EN.NEO_DEVICE_MODELS.NEO_DEVICE_MINI
                    targetModel = NEO240EN.MELDAREL_DEVICE_MODELS.NEOPLUS_8060ME_L
                Case NEO240EN.NEO_DEVICE_MODELS.NEO_DEVICE_8080V
                    targetModel = NEO240EN.MELDAREL_DEVICE_MODELS.NEOPLUS_8060ME
            End Select
        Else
            ' Classic devices map one to one onto the NEO models.
            Select Case neo.NeoConfig.deviceInfo.modelCode
                Case NEO240EN.NEO_DEVICE_MODELS.NEO_DEVICE_STANDALONE
                    targetModel = NEO240EN.MELDAREL_DEVICE_MODELS.NEO
                Case NEO240EN.NEO_DEVICE_MODELS.NEO_DEVICE_6060
                    targetModel = NEO240EN.MELDAREL_DEVICE_MODELS.NEO_6060
                Case NEO240EN.NEO_DEVICE_MODELS.NEO_DEVICE_8060
                    targetModel = NEO240EN.MELDAREL_DEVICE_MODELS.NEO_8060
                Case NEO240EN.NEO_DEVICE_MODELS.NEO_DEVICE_8080
                    targetModel = NEO240EN.MELDAREL_DEVICE_MODELS.NEO_8080
                Case NEO240EN.NEO_DEVICE_MODELS.NEO_DEVICE_8060ME_L
                    targetModel = NEO240EN.MELDAREL_DEVICE_MODELS.NEO_8060ME_L
                Case NEO240EN.NEO_DEVICE_MODELS.NEO_DEVICE_8060ME
                    targetModel = NEO240EN.MELDAREL_DEVICE_MODELS.NEO_8060ME
                Case NEO240EN.NEO_DEVICE_MODELS.NEO_DEVICE_8080V
                    targetModel = NEO240EN.MELDAREL_DEVICE_MODELS.NEO_8080V
                Case NEO240EN.NEO_DEVICE_MODELS.NEO_DEVICE_MINI
                    targetModel = NEO240EN.MELDAREL_DEVICE_MODELS.NEO_MINI
            End Select
        End If

        ' Type and size columns show only in advanced mode; the resource-key column also needs
        ' level 6.
        colFwType.Visible = advancedMode
        colFwFileName.Visible = advancedMode And (userAccessLevel >= 6)
        colFwFileSize.Visible = advancedMode
        panelAdvMode.Visible = advancedMode
        panelAdvMode.Enabled = advancedMode
        dgFirmwareList.Rows.Clear()

        ' Temporary height; the real height is computed after the rows are added.
        dgFirmwareList.Height = 30

        If advancedMode Then
            _oemMode = rbFwOEM.Checked
        Else
            _oemMode = neo.NeoConfig.deviceInfo.oemDevice
        End If

        If neo.NeoConfig.deviceInfo.isNeoPlus Then
            If _oemMode Then
                ' GetResourceSet with createIfNotExists and tryParents both True falls back to the
                ' neutral set when no culture-specific set exists, so every entry of the chosen
                ' set is enumerated.
                _fwList = My.Resources.ResourcesFWPlusOEM.ResourceManager.GetResourceSet(System.Globalization.CultureInfo.CurrentCulture, True, True)
            Else
                _fwList = My.Resources.ResourcesFWPlus.ResourceManager.GetResourceSet(System.Globalization.CultureInfo.CurrentCulture, True, True)
            End If
        Else
            If _oemMode Then
                _fwList = My.Resources.ResourcesFWOEM.ResourceManager.GetResourceSet(System.Globalization.CultureInfo.CurrentCulture, True, True)
            Else
                _fwList = My.Resources.ResourcesFW.ResourceManager.GetResourceSet(System.Globalization.CultureInfo.CurrentCulture, True, True)
            End If
        End If

        For Each _fwEntry In _fwList

            ' Only byte-array entries are firmware candidates; other resource types are skipped.
            If _fwEntry.Value.GetType = GetType(Byte()) Then

                If ExtractFirmwareInfo(_oemMode, CStr(_fwEntry.Key), _fwInfo) Then

                    'Filter incompatible firmware files
                    If _fwInfo.modelCode = 8 Then
                        ' Model code 8 entries skip the other filters and are listed only on Plus
                        ' devices.
                        If Not neo.NeoConfig.deviceInfo.isNeoPlus Then Continue For
                    Else
                        ' An entry is dropped for any of three reasons. It is not a full image,
                        ' unless advanced mode is on at level 5 or more. It is a front image and
                        ' the device is an extension. Or its model differs from targetModel,
                        ' unless chkAnyModel is checked or it is a front image and the target is
                        ' NEOPLUS_8120, NEO or NEO_6060.
                        If (Not _fwInfo.fwType.ToLower.Contains("full") And (userAccessLevel < 5 Or Not advancedMode)) Or _
                           (_fwInfo.fwType.ToLower.Contains("front") And neo.NeoConfig.deviceInfo.extension) Or _
                           (Not chkAnyModel.Checked And Not (_fwInfo.fwType.ToLower.Contains("front") And (targetModel = NEO240EN.MELDAREL_DEVICE_MODELS.NEOPLUS_8120 Or targetModel = NEO240EN.MELDAREL_DEVICE_MODELS.NEO Or targetModel = NEO240EN.MELDAREL_DEVICE_MODELS.NEO_6060)) And (_fwInfo.modelCode <> targetModel)) Then Continue For
                    End If

                    If neo.NeoConfig.deviceInfo.isNeoPlus Then
                        ' On Plus, models containing 8060 or master get a two-part build: a front
                        ' image gets (bX.1), a full image (b1.1) and anything else (b1.X). Other
                        ' models, except code 8, get (b1.0).
                        If (_fwInfo.devModel.Contains("8060") Or _fwInfo.devModel.ToLower.Contains("master")) Then
                            If _fwInfo.fwType.ToLower().Contains("fro") Then
                                _fwInfo.fwVersion &= " (bX." & FIRMWARE_Plus_BUILD_front.ToString & ")"
                            ElseIf _fwInfo.fwType.ToLower().Contains("full") Then
                                _fwInfo.fwVersion &= " (b" & FIRMWARE_Plus_BUILD_etx.ToString & "." & FIRMWARE_Plus_BUILD_front.ToString & ")"
                            Else
                                _fwInfo.fwVersion &= " (b" & FIRMWARE_Plus_BUILD_etx.ToString & ".X)"
                            End If
                        Else
                            If _fwInfo.modelCode <> 8 Then _fwInfo.fwVersion &= " (b" & FIRMWARE_Plus_BUILD_etx.ToString & ".0)"
                        End If
                    Else
                        If _fwInfo.fwVersion.Contains(FIRMWARE_v4x_version) Then
                            If _fwInfo.fwType.ToLower.Contains("etx") Then
                                _fwInfo.fwVersion &= " (b" & FIRMWARE_v4x_BUILD_etx.ToString & ".X)"
                            ElseIf _fwInfo.fwType.ToLower.Contains("front") Then
                                _fwInfo.fwVersion &= " (bX." & FIRMWARE_v4x_BUILD_front.ToString & ")"
                            ElseIf _fwInfo.modelCode = 1 Or _fwInfo.modelCode = 0 Then
                                _fwInfo.fwVersion &= " (b" & FIRMWARE_v4x_BUILD_etx.ToString & "." & FIRMWARE_v4x_BUILD_front.ToString & ")"
                            Else
                                _fwInfo.fwVersion &= " (b" & FIRMWARE_v4x_BUILD_etx.ToString & ".0)"
                            End If
                        End If
                    End If

                    'Populate the view
                    Dim model As String = _fwInfo.devModel

                    ' Size in whole KB through CUShort, which rounds half to even: 524800 bytes is
                    ' 512.5 KB and shows as 512 KB.
                    dgFirmwareList.Rows.Add(model, _fwInfo.fwVersion, _fwInfo.fwType, _fwEntry.Key, CUShort(_fwInfo.fileSize / 1024).ToString + " KB")

                    ' Basic mode tracks a default row. A row replaces the pick when its second dot
                    ' field is at least the best build so far and its first field is at least the
                    ' best version so far, so later rows win ties; the best build is raised even
                    ' when the version test fails.
                    If Not advancedMode Then
                        Dim fwParts() As String = Nothing 'desglose de la versión
                        Dim fwBuild As UShort = 0
                        Dim fwVersion As UShort = 0

                        fwParts = _fwInfo.fwVersion.Split(".")
                        Integer.TryParse(fwParts(1), fwBuild)

                        'si la versión de build es igual o superior
                        If fwBuild >= _currentSelectedBuild Then
                            _currentSelectedBuild = fwBuild

                            Integer.TryParse(fwParts(0), fwVersion)

                            If fwVersion >= _currentSelectedVersion Then
                                _currentSelectedVersion = fwVersion
                                _currentSelectedRowIndex = dgFirmwareList.Rows.Count - 1
                            End If

                        End If
                    End If

                End If

            End If

        Next
        ' The grid grows row by row until Location.Y + Height reaches GroupFwUpdate.Height - 100.
        ' The row that crosses the limit is still counted. With designer sizes the limit is 136
        ' px, or 479 px after the advanced-mode resize.
        dgFirmwareList.Height = dgFirmwareList.ColumnHeadersHeight
        For i As Integer = 0 To dgFirmwareList.Rows.Count - 1
            dgFirmwareList.Height += dgFirmwareList.Rows(i).Height
            If dgFirmwareList.Location.Y + dgFirmwareList.Height >= GroupFwUpdate.Height - 100 Then Exit For
        Next
        ' The default row is found again after the sort by its resource key.
        Dim _currentSelectedKey As Object = If(_currentSelectedRowIndex < dgFirmwareList.Rows.Count, dgFirmwareList.Rows(_currentSelectedRowIndex).Cells(colFwFileName.Index).Value, Nothing)
        ' The sort compares version cells as text, e.g. v04.20 sorts before v04.42.
        dgFirmwareList.Sort(colFwVersion, System.ComponentModel.ListSortDirection.Ascending)
        ' Drops the selection the grid takes on while rows are added; basic mode reselects the
        ' default row below, and advanced mode leaves no row selected.
        dgFirmwareList.ClearSelection()
        ' The update button is right aligned 4 px under the grid; the local-file button keeps its
        ' X and takes the same Y.
        btnUpdateFirmware.Location = New Point(dgFirmwareList.Location.X + dgFirmwareList.Size.Width - btnUpdateFirmware.Size.Width, dgFirmwareList.Location.Y + dgFirmwareList.Height + 4)
        btnSendFwFile.Location = New Point(btnSendFwFile.Location.X, btnUpdateFirmware.Location.Y)

        If firmwareUpdateFromEmbeddedFile Then

            labelUpdateFileName.Location = New Point(btnUpdateFirmware.Location.X, btnUpdateFirmware.Location.Y + btnUpdateFirmware.Height + 5)
            ' Here the progress bar sits 14 px below the button top, while the update methods
            ' place it 10 px below.
            pbFwProgress.Location = New Point(btnUpdateFirmware.Location.X + 4, btnUpdateFirmware.Location.Y + 14)

        Else

            labelUpdateFileName.Location = New Point(btnSendFwFile.Location.X, btnSendFwFile.Location.Y + btnSendFwFile.Height + 5)
            pbFwProgress.Location = New Point(btnSendFwFile.Location.X + 4, btnSendFwFile.Location.Y + 14)

        End If

        If Not advancedMode Then

            Dim _selectedVersionStyle As New DataGridViewCellStyle

            _selectedVersionStyle.Font = New Font(dgFirmwareList.Font.Name, dgFirmwareList.Font.Size, FontStyle.Bold)

            For Each _row As DataGridViewRow In dgFirmwareList.Rows

                If _currentSelectedKey IsNot Nothing AndAlso _currentSelectedKey.Equals(_row.Cells(colFwFileName.Index).Value) Then
                    _row.DefaultCellStyle = _selectedVersionStyle
                    ' CurrentCell is set before Selected so that the grid's current row and its
                    ' selection both land on the default row.
                    dgFirmwareList.CurrentCell = _row.Cells(0)
                    _row.Selected = True
                End If

            Next

        End If

    End Sub

    ''' <summary>
    ''' Fills fwInfo for one resource key and returns whether the entry can be listed. On Plus it
    ''' first looks for an infocard inside the bytes and returns at once when one is found.
    ''' Otherwise the version comes from a v??.??.??.?? pattern in the key, whose third field gives
    ''' the model code.
    ''' </summary>
    Private Function ExtractFirmwareInfo(ByVal oemMode As Boolean, ByVal filename As String, ByRef fwInfo As stFW_INFO) As Boolean

        Dim _fwdata() As Byte
        ' Underscores become dots, so a key such as fw_v04_20_02_05 is scanned as fw.v04.20.02.05.
        Dim staticfilenameStr As String = filename.ToLower.Replace("_", ".")
        Dim i As UShort
        Dim fwnameDetected As Boolean = False

        Dim infocard As New InfocardExtractor.infocard_handy_t
        Dim infocardOK As Boolean = False
        Dim mipaudUpdate As Boolean = False

        If filename Is Nothing Then Return False
        If filename.Length < 5 Then Return False

        If neo.NeoConfig.deviceInfo.isNeoPlus Then
            If oemMode Then
                _fwdata = DirectCast(My.Resources.ResourcesFWPlusOEM.ResourceManager.GetObject(filename), Byte())
            Else
                _fwdata = DirectCast(My.Resources.ResourcesFWPlus.ResourceManager.GetObject(filename), Byte())
            End If
        Else
            If oemMode Then
                _fwdata = DirectCast(My.Resources.ResourcesFWOEM.ResourceManager.GetObject(filename), Byte())
            Else
                _fwdata = DirectCast(My.Resources.ResourcesFW.ResourceManager.GetObject(filename), Byte())
            End If
        End If
        ' Entries that fail fCheckValidFirmwareFile are not listed.
        If Not NEO240EN.fCheckValidFirmwareFile(_fwdata) Then Return False

        If neo.NeoConfig.deviceInfo.isNeoPlus Then
            'considerar fwplus....buscar los valores dentro del flash virtual 
            'buscar fwVer, fwBuildNumber, etxFwVer, ETxBuildNumber, Producttype, sub ProductType

            infocardOK = InfocardExtractor.extractInfocardFromBin(_fwdata, infocard)

            If infocardOK Then
                fwInfo.fwVersion = infocard.fwVerText
                fwInfo.fwVersionSplit = fwInfo.fwVersion.Split(".")
                fwInfo.fileSize = _fwdata.Length
                ' The Prototype suffix is dropped first, then the module name gets a readable
                ' addition for the grid.
                fwInfo.devModel = infocard.devModelText.Trim.Replace("MIPAUD Prototype", "MIPAUD")
                fwInfo.devModel = fwInfo.devModel.Replace("MIPAUD", "MIPAUD (AES module)")
                fwInfo.modelCode = infocard.devModelCode
                mipaudUpdate = (infocard.devModelCode = 8)
                ' Code 17 images are full updates only when the key contains bundle, and then the
                ' version comes from the key instead of the infocard: neo_bundle_v04_20_02_05
                ' gives v04.20.02.05. When the key has no such pattern, the version becomes empty.
                If fwInfo.modelCode = 17 Then
                    If filename.ToLower.Trim.Contains("bundle") Then
                        fwInfo.fwType = "Full update"
                        fwInfo.fwVersion = ExtractBundleFWVersion(filename.Replace(".", "_")).Replace("_", ".")
                    Else
                        fwInfo.fwType = "Only ETX"
                    End If
                Else
                    If mipaudUpdate Then
                        fwInfo.fwType = "MIPAUD update"
                    ElseIf filename.ToLower.Contains("bundle") Then
                        fwInfo.fwType = "Full update"
                    Else
                        fwInfo.fwType = "Only ETX"
                    End If
                End If

                Return True 'Quick leave (assume just one file name per firmware file data)

            End If

        End If

        Dim imax As UShort = staticfilenameStr.Length - 5
        'find file name indicator
        For i = 0 To imax
            ' A key without a v followed by a dot three places later leaves fwnameDetected False,
            ' and the entry is not listed.
            If staticfilenameStr(i) = "v" And staticfilenameStr(i + 3) = "." Then

                ' Placeholder x characters are upper-cased so that the vXX. and .XX tests below
                ' match.
                fwInfo.fwVersion = staticfilenameStr.Substring(i, 12).Replace("x", "X")
                fwInfo.fwVersionSplit = fwInfo.fwVersion.Split(".")
                fwInfo.fileSize = _fwdata.Length

                fwInfo.devModel = NEO240EN.fGetNeoModelStringFromFirmwareFile(_fwdata)
                ' A non-numeric third field, such as XX, sets &HFF.
                If Not Integer.TryParse(fwInfo.fwVersionSplit(2), fwInfo.modelCode) Then fwInfo.modelCode = &HFF

                ' A version starting with vXX. whose model is unknown is a front-only image and
                ' gets a default model name, with + added on Plus. Otherwise .XX anywhere marks it
                ' as ETX only, and anything else is a full update.
                If fwInfo.fwVersion.Contains("vXX.") And fwInfo.devModel.ToLower.Contains("unknown") Then
                    If oemMode Then
                        fwInfo.devModel = "MASTER1"
                    Else
                        fwInfo.devModel = "NEO8060"
                    End If
                    If neo.NeoConfig.deviceInfo.isNeoPlus Then fwInfo.devModel &= "+"
                    fwInfo.fwType = "Only front"
                Else
                    If fwInfo.fwVersion.Contains(".XX") Then
                        fwInfo.fwType = "Only ETX"
                    Else
                        fwInfo.fwType = "Full update"
                    End If
                End If

                fwnameDetected = True
                Exit For

            End If
        Next

        ' The numeric code from the name is translated into MELDAREL_DEVICE_MODELS, so it can be
        ' compared with targetModel in PopulateFirmwareList. The Plus table mirrors the device
        ' mapping at the top of PopulateFirmwareList. Unlisted codes, including &HFF, stay as they
        ' are.
        If fwnameDetected Then
            If neo.NeoConfig.deviceInfo.isNeoPlus Then
                Select Case fwInfo.modelCode
                    Case 0, 1
                        fwInfo.modelCode = NEO240EN.MELDAREL_DEVICE_MODELS.NEOPLUS_8120
                    Case 2, 3
                        fwInfo.modelCode = NEO240EN.MELDAREL_DEVICE_MODELS.NEOPLUS_8040
                    Case 4, 5
                        fwInfo.modelCode = NEO240EN.MELDAREL_DEVICE_MODELS.NEOPLUS_8060
                    Case 7
                        fwInfo.modelCode = NEO240EN.MELDAREL_DEVICE_MODELS.NEOPLUS_8060ME_L
                    Case 6
                        fwInfo.modelCode = NEO240EN.MELDAREL_DEVICE_MODELS.NEOPLUS_8060ME
                    Case Else
                        'Do nothing
                        'target model is set via NEO unit (connection)
                End Select
            Else
                Select Case fwInfo.modelCode
                    Case 0
                        fwInfo.modelCode = NEO240EN.MELDAREL_DEVICE_MODELS.NEO
                    Case 1
                        fwInfo.modelCode = NEO240EN.MELDAREL_DEVICE_MODELS.NEO_6060
                    Case 2
                        fwInfo.modelCode = NEO240EN.MELDAREL_DEVICE_MODELS.NEO_8060
                    Case 3
                        fwInfo.modelCode = NEO240EN.MELDAREL_DEVICE_MODELS.NEO_8080
                    Case 4
                        fwInfo.modelCode = NEO240EN.MELDAREL_DEVICE_MODELS.NEO_8060ME_L
                    Case 5
                        fwInfo.modelCode = NEO240EN.MELDAREL_DEVICE_MODELS.NEO_8060ME
                    Case 6
                        fwInfo.modelCode = NEO240EN.MELDAREL_DEVICE_MODELS.NEO_8080V
                    Case 7    'Micro (LOCK mini)
                        fwInfo.modelCode = NEO240EN.MELDAREL_DEVICE_MODELS.NEO_MINI
                    Case Else
                        'Do nothing
                        'target model is set via NEO unit (connection)
                End Select
            End If
        End If

        Return fwnameDetected

    End Function

    ''' <summary>
    ''' Returns the first match in the lowercased input of v followed by four two-digit groups
    ''' joined by underscores, e.g. v04_20_02_05 from NEO_BUNDLE_V04_20_02_05, or an empty string
    ''' when there is none.
    ''' </summary>
    Public Function ExtractBundleFWVersion(ByVal input As String) As String
        Dim _res As String
        Dim strPattern As String = "v\d{2}_\d{2}_\d{2}_\d{2}"
        Dim mText As Match = Regex.Match(input.ToLower, strPattern)

        If mText.Success Then

            _res = mText.Value
        Else

            _res = String.Empty

        End If

        Return _res

    End Function
    ''' <summary>
    ''' Keeps micrelVer current from replies to the read requested in the Load handler. A reply is
    ''' used only when both arrays are present, it has as many addresses as etxRegAddrs, its first
    ''' value equals &amp;H95 and each address matches in order.
    ''' </summary>
    Private Sub etxRegValuesReceived(addrs() As Byte, regVal() As Byte) Handles neo.evCommToolRegValReceived

        If addrs Is Nothing Or regVal Is Nothing Then Exit Sub
        If addrs.Length <> etxRegAddrs.Length Then Exit Sub
        If regVal(0) <> &H95 Then Exit Sub

        'check that registers are the right ones
        For i As Integer = 0 To addrs.Length - 1
            If addrs(i) <> etxRegAddrs(i) Then Exit Sub
        Next i

        'register 0x0000 value
        If regVal(0) = &H95 Then
            ' The revision is bits 1 to 7 of the second value, e.g. &H0A shifted right once gives
            ' 5; the mask keeps the result within 7 bits.
            micrelVer = regVal(1) >> 1
            micrelVer = micrelVer And &H7F
        End If

    End Sub

    ''' <summary>
    ''' Row data for one firmware resource, filled by ExtractFirmwareInfo. modelCode holds the
    ''' translated model value compared with targetModel, fileSize the resource's byte count, and
    ''' fwVersion the text shown and sorted in the grid.
    ''' </summary>
    Private Structure stFW_INFO
        Public filename As String
        Public fwVersion As String
        Public fwVersionSplit() As String
        Public devModel As String
        Public modelCode As Integer
        Public fwType As String
        Public fileSize As Integer
    End Structure

    ''' <summary>
    ''' Reports firmwareUpdateRunning, which stays True from an accepted order until Timer1 sees
    ''' that sending has stopped.
    ''' </summary>
    Public Function getFirmwareUpdateRunning() As Boolean

        Return firmwareUpdateRunning

    End Function

End Class

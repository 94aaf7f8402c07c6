Imports System.ComponentModel
Imports NEO240
Imports MELDAREL.Device

Public Class formAcsiLocalBus

#Region "CONFIG CONSTANTS"

    ''' <summary>
    ''' Indexed directly by the device type byte, so the order must follow ACSI_DEVICE_TYPES. Reads
    ''' without a bound check, as in the conflict message, need a value below 8.
    ''' </summary>
    Private Shared typeText() As String = {"<none>", "MPS8Z", "VAP1", "NEO", "ONE", "NEXO", "VAP1FES", "MPS8Z+"}
    ''' <summary>
    ''' Index 0 is the "not set" entry and index 2 is the model given to a newly installed row.
    ''' Reordering this array changes both.
    ''' </summary>
    Private Shared comboBoxItems() As String = {"<none>", "MPS8Z", "MPS8Z+", "VAP1", "VAP1FES"}
    Private Const TEXT_NO_LINK = "No-link" ' force to empty if we are using only discover
    Private Const TEXT_MISSING = "Missing"
    Private Const TEXT_LINKED = "Linked"
    Private Const TEXT_DISCOVERED = "Plug & Play"
    Private Const TEXT_NO_APPLY = "n/a"
    Private Const TEXT_EMPTY = "-"
    Private Const TEXT_OK = "Ok"
    Private Const TEXT_TALKING = "Talking"

#End Region ' CONFIG CONSTANTS

#Region "CLASS ATRIBUTES"
    Private WithEvents neo As NEO240EN
    Private parentLoc As New Point(0, 0)
    Private Iniciado As Boolean = False
    Private Automatico As Boolean = False
    Private editModeActive As Boolean = False
    Private editModeActiveOnDataGrid As Boolean = False
    Private gotChangesOnDevTable As Boolean = False
    Private embedded_mode As Boolean = False
    Private userAccessLevel As Object = 3
    Private needToUpdatePanel As Boolean = True

    ' old values
    Private pvAcsiConfig As Integer = -1
    ''' <summary>
    ''' Starting at -1 forces a refresh on the first tick, unless the controller reports -1.
    ''' </summary>
    Private pvAcsiRuntime As Integer = -1

    ' We will call all forms that sends information on this event
    Protected Friend Event evSendInfo(ByVal text As String, ByVal Color As Color, ByVal bold As Boolean, ByVal sender As Object)
#End Region ' CLASS ATRIBUTES

#Region "INIT/END/UNLOAD"

    Public Sub New(ByRef neoRef As NEO240EN, ByVal loc As Point, Optional ByVal embedded As Boolean = False, Optional ByVal accessLevel As Byte = 3)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' if the form is embedded within the other, use the BOUNDS of the parent, not _
        '  the screen. Else if running on standalone mode, use the screen bounds.
        parentLoc = loc

        neo = neoRef
        ' With no controller, Iniciado stays False and every handler exits early, so the form
        ' stays empty.
        If neoRef IsNot Nothing Then
            embedded_mode = embedded

            ' fill combos
            colAcsiType.Items.AddRange(comboBoxItems)
            ' The item order is the bus mode number. Timer1_Tick assigns busConfiguredMode
            ' straight to SelectedIndex, so a value outside 0 to 2 throws.
            comboBusModes.Items.AddRange({"ACSI Bus Mode: Autodetect", "ACSI Bus Mode: v1", "ACSI Bus Mode: v2"})
            ' This is set before Iniciado becomes True, so SelectedIndexChanged ignores it.
            comboBusModes.SelectedIndex = 1

            ' Set dgDevices as double-buffered
            MainForm.ControlEnableDoubleBuffered(dgDevices)

            userAccessLevel = accessLevel
            Iniciado = True
        End If
    End Sub

    Private Sub formLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' display it in the center
        Me.Location = Point.Add(parentLoc, New Size(20, 40))
        Me.BringToFront()

        ExitEditMode()

        ' Fills the grid at once instead of waiting for the first 250 ms tick.
        Timer1_Tick(sender, e)
    End Sub

    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview lets the form see Escape even when the grid has focus. Embedded forms ignore
        ' it.
        If ((e.KeyCode = Keys.Escape) And Not (embedded_mode)) Then
            ' cancel edit mode
            ExitEditMode()
            ' and exit the NON EMBEDDED form
            Me.Close()
        End If
    End Sub
#End Region ' INIT/END/UNLOAD

#Region "HANDLE EVENTS"

    Private Sub ShowMessage(ByVal text As String)
        ShowMessage(text, Color.Black)
    End Sub

    ''' <summary>
    ''' Messages are raised only once a controller was given.
    ''' </summary>
    Private Sub ShowMessage(ByVal text As String, ByVal textColor As Color)
        ' show info on message bar if we have info host
        If Iniciado Then
            RaiseEvent evSendInfo(text, textColor, False, Me)
        End If
    End Sub


    Private Sub neoDataOnDate() Handles neo.data_On_Date
        needToUpdatePanel = True
    End Sub

#End Region ' HANDLE EVENTS

#Region "PUBLIC METHODS"

    ''' <summary>
    ''' Checks the grid before saving. Returns False outside edit mode and for an empty grid. The
    ''' first installed row with no model, or with a model other than the four microphone types,
    ''' stops the check.
    ''' </summary>
    Public Function ValidateLocalACSIBusConfiguration(ByRef errorMsg As String) As Boolean
        Dim acsi_allow_save As Boolean = True
        Dim acsiModel As Int16
        Dim acsiError As Boolean = False

        If Not editModeActive Then Return False

        ' return false on the ACSI0 is missing the right model
        If dgDevices.Rows.Count > 0 Then
            ' check that ACSI0 we have configured
            For rowN As Integer = 0 To (dgDevices.Rows.Count - 1)
                ' process all installed row
                If CType(dgDevices.Rows(rowN).Cells(colInstalled.Index).Value, Boolean) Then
                    ' if ACSI is right and CANBE supervised
                    If dgDevices.Rows(rowN).Cells(colAcsiType.Index).Value Is Nothing Then
                        acsiError = True
                    Else
                        acsiModel = ParseFormDeviceModel(dgDevices.Rows(rowN).Cells(colAcsiType.Index).Value.ToString())
                        If Not (acsiModel = NEO240EN.ACSI_DEVICE_TYPES.MIC_MPS8_PLUS) And
                            Not (acsiModel = NEO240EN.ACSI_DEVICE_TYPES.MIC_MPS8) And
                            Not (acsiModel = NEO240EN.ACSI_DEVICE_TYPES.MIC_VAP1) And
                            Not (acsiModel = NEO240EN.ACSI_DEVICE_TYPES.MIC_VAP1_FES) Then
                            acsiError = True
                        End If
                    End If

                    If acsiError Then
                        ' errorMsg is written only when the caller passed a non-Nothing string.
                        If errorMsg IsNot Nothing Then errorMsg = "Invalid model on address " & dgDevices.Rows(rowN).Cells(colAcsiAddr.Index).Value.ToString()
                        acsi_allow_save = False
                        Exit For
                    End If
                End If
            Next rowN
        Else
            acsi_allow_save = False
        End If

        Return (acsi_allow_save)
    End Function

    ''' <summary>
    ''' Copies the grid row for dev.addr into dev, matching the address as text. An address with no
    ''' row, or a row that is not installed, gets cleared fields.
    ''' </summary>
    Public Sub ReadInstalledDeviceConfiguration(ByRef dev As NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO)
        Dim rowN As Integer
        Dim addrFound As Boolean = False

        For rowN = 0 To dgDevices.RowCount - 1
            ' try to find
            If dgDevices.Rows(rowN).Cells(colAcsiAddr.Index).Value = dev.addr.ToString Then
                ' yep
                addrFound = True
                Exit For
            End If
        Next rowN

        ' can't find, empty this entry data
        If Not addrFound Then
            dev.installed = False
            dev.supervision = False
            dev.type = 0
            dev.description = String.Empty
            Exit Sub
        End If

        ' device is in the list, return its content
        If dgDevices.Item(colInstalled.Index, rowN).Value Then
            dev.installed = True
            dev.supervision = dgDevices.Item(colSupervision.Index, rowN).Value
            dev.type = ParseFormDeviceModel(dgDevices.Item(colAcsiType.Index, rowN).Value.ToString)
            dev.description = dgDevices.Item(colAcsiDescription.Index, rowN).Value
        Else
            dev.installed = False
            dev.supervision = False
            dev.type = 0
            dev.description = String.Empty
        End If
    End Sub

    Public ReadOnly Property GotChanges() As Boolean
        Get
            Return gotChangesOnDevTable
        End Get
    End Property

    ''' <summary>
    ''' The bus mode (the combo's index is the mode number) and the plug and play setting shown on
    ''' the panel, edited or not.
    ''' </summary>
    Public Sub ReadLocalBusConfiguration(ByRef busMode As NEO240EN.ACSI_BUS_MODES, ByRef plugAndPlay As Boolean)
        busMode = CType(comboBusModes.SelectedIndex, NEO240EN.ACSI_BUS_MODES)
        plugAndPlay = chkDiscoverEnabled.Checked
    End Sub

    Private Sub chkDiscoverEnabled_CheckedChanged(sender As Object, e As EventArgs) Handles chkDiscoverEnabled.CheckedChanged
        ' Only for GUI Changes
        If Automatico Then Exit Sub
        ' Only from something that is initialised
        If Not Iniciado Then Exit Sub
        ' Change only if NOT in Edit Mode
        If editModeActive Then
            gotChangesOnDevTable = True
        Else
            ' Outside edit mode the user's click is undone. Automatico stops the reverted change
            ' from running this handler again.
            Automatico = True
            chkDiscoverEnabled.Checked = Not chkDiscoverEnabled.Checked
            Automatico = False
        End If
    End Sub

    Private Sub comboBusModes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboBusModes.SelectedIndexChanged
        ' Only for GUI Changes
        If Automatico Then Exit Sub
        ' Only from something that is initialised
        If Not Iniciado Then Exit Sub
        ' Change only if Edit Mode
        If editModeActive Then
            gotChangesOnDevTable = True
        End If
    End Sub

#End Region ' PUBLIC METHODS

#Region "CONTEXT MENU"

    Private Sub DeviceIdentify_Click(ByVal sender As Object, ByVal e As EventArgs)
        If (Iniciado = False) Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If neo.Connected = False Then Exit Sub

        If dgDevices.SelectedRows IsNot Nothing Then
            If dgDevices.SelectedRows.Count >= 1 Then
                neo.foSetAcsiIdentifyDevice(dgDevices.SelectedRows.Item(0).Cells(colAcsiAddr.Index).Value)
            End If
        End If
    End Sub

    Private Sub CancelFirmwareUpdate_Click(ByVal sender As Object, ByVal e As EventArgs)
        If (Iniciado = False) Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If neo.Connected = False Then Exit Sub

        If dgDevices.Rows.Count > 0 Then
            If (dgDevices.SelectedCells.Count > 0) Then
                Dim mDevsID(dgDevices.SelectedRows.Count - 1) As Byte

                ' create array of selected ACSI devices
                For rowN As Integer = 0 To (dgDevices.SelectedRows.Count - 1)
                    ' Cells(0) relies on the address being the first grid column.
                    mDevsID(rowN) = Convert.ToInt16(dgDevices.SelectedRows.Item(rowN).Cells(0).Value)
                Next rowN
                neo.foSetAcsiCancelFwUpdate(mDevsID)
            End If
        End If
    End Sub

    Private Sub SelectFileToUpdate_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Refused while EMG_Active is set, unless ActionsInEMGEnabled allows it.
        If neo.NeoConfig.systemStatus.EMG_Active And Not (neo.ActionsInEMGEnabled) Then
            MessageBox.Show("Firmware update is forbidden during EMG status", "Forbidden Operation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' best values for dgDevices.selectedRows.count = 1
        Dim mDevsID() As Byte = Nothing
        Dim binFwVersion As String = Nothing
        Dim addr As Int16
        Dim fwFwModel As Byte = 0         ' all VAP/MPS8Z families
        Dim micConnectedAddr As Byte
        Dim micConnectedModel As Byte
        Dim conflicModel As Boolean
        Dim errmsg As String = String.Empty

        ' El selector de archivos
        Using oOFD As New OpenFileDialog

        ' Seteos del selector de arhcivos
        oOFD.FileName = String.Empty
        ' Setea que solo muestre los archivos .bin
        oOFD.Filter = "Binary files (*.bin)|*.bin"

        If (dgDevices.Rows.Count > 0) Then
            If dgDevices.SelectedRows.Count > 0 Then
                ' addr stays 0 with no selection. Only addresses 1 to 32 open the file dialog
                ' below.
                addr = Convert.ToInt16(dgDevices.Rows(dgDevices.SelectedRows(0).Index).Cells(colAcsiAddr.Index).Value)
            End If
        End If

        If neo.NeoConfig.acsi.discovered IsNot Nothing Then
            ' compare with the others...
            For Each eInfo In neo.NeoConfig.acsi.discovered
                If eInfo.addr = addr Then
                    Exit For
                End If
            Next eInfo
        End If

        ' Si la direccion es valida y el selector de archivos funciona y filtra archivos con la extension bin
        If (addr >= 1 And addr <= 32) AndAlso oOFD.ShowDialog() = DialogResult.OK Then


            ' create array of selected ACSI devices
            mDevsID = New Byte(dgDevices.SelectedRows.Count - 1) {}
            For rowN As Integer = 0 To (dgDevices.SelectedRows.Count - 1)
                ' Cells(0) relies on the address being the first grid column. Addresses 1 to 32
                ' fit the Byte array.
                mDevsID(rowN) = Convert.ToInt16(dgDevices.SelectedRows.Item(rowN).Cells(0).Value)
            Next rowN

            ' valido el archivo
            If Not MELDAREL.Device.NEO240EN.CheckValidAcsiFirmwareFile(oOFD.FileName, binFwVersion, fwFwModel) Then
                ' The file is checked first because the conflict test needs the model read from
                ' it.
                MessageBox.Show("Selected firmware file is not valid!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' check conflic version...
            conflicModel = neo.fbCheckAcsiFirmwareModelConflict(mDevsID, fwFwModel, micConnectedAddr, micConnectedModel)

            If (conflicModel) Then
                Dim mName As String
                ' Inform to user
                If fwFwModel <= 0 Then
                    mName = "MPS/VAP"
                Else
                    mName = typeText(fwFwModel)
                End If
                errmsg = "The firmware update is version """ + binFwVersion + """ for model """ + mName + """." + vbCrLf + "Selected ACSI device at addr " + micConnectedAddr.ToString + " is a """ + typeText(micConnectedModel) + """."

                ' Level 5 or higher may override the conflict. Lower levels only see the error,
                ' and nothing is sent.
                If userAccessLevel >= 5 Then
                    If MessageBox.Show(errmsg + vbCrLf + vbCrLf + "Continue anyway?", "Warning: model conflict", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = DialogResult.OK Then
                        conflicModel = False
                    End If
                Else
                    MessageBox.Show(errmsg, "Error: model conflict", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

            If Not conflicModel Then
                ' esta bien, continuamos
                neo.foSendAcsiFirmware(oOFD.FileName, mDevsID, False)
            End If
        End If
        End Using
    End Sub

#End Region ' CONTEXT MENU

#Region "DATA GRID EVENTS"
    ' dgInstalled_CellValueChanged
    Private Sub dgInstalled_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgDevices.CellValueChanged
        ' Only from something that is initialised
        If Not Iniciado Then Exit Sub
        ' Only for GUI Changes
        If Automatico Then Exit Sub

        If neo Is Nothing Then Exit Sub
        If neo.Connected = False Then Exit Sub

        ' Edits are ignored until the device table read from the controller is current.
        If (neo.onDate(NeoDataVersions.acsi.devicesConfigV1) = False) Then Exit Sub
        ' Change only if Edit Mode
        If (editModeActive = True) Then
            ' Writes made below to other cells must not re-enter this handler as user changes.
            Automatico = True
            ' control checkbox values
            If TypeOf dgDevices.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then
                ' installed column...
                If e.ColumnIndex = colInstalled.Index Then
                    ' marcamos el pedido para guardar la tabla
                    gotChangesOnDevTable = True

                    ' se instalo o desinstalo, si se instalo ponemos el modo supervicion y el tipo
                    ' supervision
                    dgDevices.Rows(e.RowIndex).Cells(colSupervision.Index).Value = dgDevices.Rows(e.RowIndex).Cells(colInstalled.Index).Value

                    ' Supervision follows Installed: installing turns it on and uninstalling turns
                    ' it off.
                    If CBool(dgDevices.Rows(e.RowIndex).Cells(colInstalled.Index).Value) Then
                        ' tipo
                        If dgDevices.Rows(e.RowIndex).Cells(colAcsiType.Index).Value Is Nothing Then
                            dgDevices.Rows(e.RowIndex).Cells(colAcsiType.Index).Value = comboBoxItems(2)
                        ElseIf dgDevices.Rows(e.RowIndex).Cells(colAcsiType.Index).Value = comboBoxItems(0) Then
                            dgDevices.Rows(e.RowIndex).Cells(colAcsiType.Index).Value = comboBoxItems(2)
                        End If
                    End If
                    UpdateRowVisibility(e.RowIndex)
                    ' se marco la supervision
                ElseIf e.ColumnIndex = colSupervision.Index Then
                    ' Solo tomamos cambios en la supervisión si está el bit de INSTALLED ON
                    If CBool(dgDevices.Rows(e.RowIndex).Cells(colInstalled.Index).Value) Then
                        ' Supervision changes on uninstalled rows are not counted.
                        gotChangesOnDevTable = True
                    End If

                End If
            Else
                ' Any change outside the checkbox columns counts, such as the model or
                ' description.
                gotChangesOnDevTable = True
            End If

            Automatico = False
        End If
    End Sub

    Private Sub dgDevices_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDevices.CellContentClick
        ' Only from something that is initialised
        If Not Iniciado Then Exit Sub

        If TypeOf dgDevices.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then
            ' A checkbox cell change stays uncommitted until the cell leaves edit mode. Committing
            ' on the click makes CellValueChanged fire at once.
            dgDevices.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' The menu is rebuilt on every opening. Clear drops the old items, and handlers are attached
    ''' to the new ones.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip1.Opening
        If Iniciado = False Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If neo.Connected = False Then Exit Sub

        ' With no selected row the address stays 0.
        Dim acsiAddr As Int16 = 0
        Dim discoverEnabled As Boolean = False
        Dim busMode2 As Boolean = False
        Dim fwUpdating As Boolean = False
        Dim readyToUpdate As Boolean = False

        ' identify selected addr
        If dgDevices.Rows.Count > 0 Then
            If dgDevices.SelectedRows.Count > 0 Then
                acsiAddr = Convert.ToInt16(dgDevices.Rows(dgDevices.SelectedRows.Item(0).Index).Cells(colAcsiAddr.Index).Value)
            End If
        End If

        ' can't read info? skip everything
        If neo.NeoConfig.acsi.discovered IsNot Nothing Then
            ' compare with the others...
            For Each eInfo In neo.NeoConfig.acsi.discovered
                If eInfo.addr = acsiAddr Then
                    ' we have a registry on this address
                    discoverEnabled = True

                    ' discover OK and bus mode == busMode2
                    busMode2 = (neo.NeoConfig.acsi.busRuntimeMode = NeoSystem.ACSI_BUS_V2)
                    ' An empty next version means no update is running, so sending is offered.
                    ' Otherwise only cancel is offered.
                    readyToUpdate = (eInfo.fwNextVer = "")

                    fwUpdating = Not readyToUpdate

                    Exit For
                End If
            Next eInfo
        End If

        ' Edit mode takes precedence. An address missing from the discovery list gets only a
        ' disabled note.
        If (editModeActive) Then
            ' edit mode active
            ContextMenuStrip1.Items.Clear()
            ContextMenuStrip1.Items.Add("<Edit mode active: no operations available>")
            ContextMenuStrip1.Items.Item(ContextMenuStrip1.Items.Count - 1).Enabled = False
        ElseIf (Not discoverEnabled) Then
            ' discover not enabled or is not reliable
            ContextMenuStrip1.Items.Clear()
            ContextMenuStrip1.Items.Add("<No link on this address>")
            ContextMenuStrip1.Items.Item(ContextMenuStrip1.Items.Count - 1).Enabled = False
        Else
            ' Ok, everything is ready
            ContextMenuStrip1.Items.Clear()

            ' OPERATIONS FOR BUSMODE 2
            ContextMenuStrip1.Items.Add("Identify")
            ' Identify is offered only while the bus runs ACSI v2.
            ContextMenuStrip1.Items.Item(ContextMenuStrip1.Items.Count - 1).Enabled = busMode2
            AddHandler ContextMenuStrip1.Items.Item(ContextMenuStrip1.Items.Count - 1).Click, AddressOf DeviceIdentify_Click

            ' OPERATIONS FOR ANY BUSMODE

            ' Add separator...

            ' ADD OPERATION OF COMMON OPERATIONS
            ContextMenuStrip1.Items.Add("-")
            ContextMenuStrip1.Items.Add("Send firmware update")
            ContextMenuStrip1.Items.Item(ContextMenuStrip1.Items.Count - 1).Enabled = readyToUpdate
            AddHandler ContextMenuStrip1.Items.Item(ContextMenuStrip1.Items.Count - 1).Click, AddressOf SelectFileToUpdate_Click
            ContextMenuStrip1.Items.Add("Cancel firmware update")
            ContextMenuStrip1.Items.Item(ContextMenuStrip1.Items.Count - 1).Enabled = fwUpdating
            AddHandler ContextMenuStrip1.Items.Item(ContextMenuStrip1.Items.Count - 1).Click, AddressOf CancelFirmwareUpdate_Click

        End If

        ContextMenuStrip1.Enabled = True
        e.Cancel = False ' Not disabling and showing the menu again, doing it within the shown menu
    End Sub


#End Region ' DATA GRID EVENTS

#Region "UPDATE INFO ON FORM"

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim update_data_grid As Boolean = False
        Dim new_acsi_config As Integer
        Dim new_acsi_runtime As Integer

        ' Only from something that is initialised
        If Not Iniciado Then Exit Sub
        If neo Is Nothing Then Exit Sub

        If neo.Connected = False Then
            ShowMessage("Not Connected")
        Else
            update_data_grid = False

            If Not pvAcsiConfig = neo.pvdll(NeoSystem.enumSYSTEM_DATA_ID.acsi_bus_mode_config) Then
                update_data_grid = True
            ElseIf Not pvAcsiRuntime = neo.pvdll(NeoSystem.enumSYSTEM_DATA_ID.acsi_bus_mode_runtime) Then
                update_data_grid = True
            ElseIf needToUpdatePanel Then
                update_data_grid = True
            End If

            ' While editing, refreshes are held back and the cached values are left alone. The
            ' first tick after leaving edit mode then picks up anything that changed in the
            ' meantime.
            If update_data_grid And Not editModeActive Then
                ' The programmatic writes below must not be taken as user edits by the change
                ' handlers.
                Automatico = True
                ' immediate reads, this avoids to toggle update_data
                new_acsi_config = neo.pvdll(NeoSystem.enumSYSTEM_DATA_ID.acsi_bus_mode_config)
                new_acsi_runtime = neo.pvdll(NeoSystem.enumSYSTEM_DATA_ID.acsi_bus_mode_runtime)

                ' The resolved version is shown only when the bus is set to autodetect and the
                ' runtime mode has left autodetect.
                If neo.NeoConfig.acsi.busConfiguredMode = NeoSystem.ACSI_BUS_AUTODETECT And neo.NeoConfig.acsi.busRuntimeMode <> NeoSystem.ACSI_BUS_AUTODETECT Then
                    If neo.NeoConfig.acsi.busRuntimeMode = NeoSystem.ACSI_BUS_V1 Then
                        labelBusMode.Text = "(ACSIv1)"
                    ElseIf neo.NeoConfig.acsi.busRuntimeMode = NeoSystem.ACSI_BUS_V2 Then
                        labelBusMode.Text = "(ACSIv2)"
                    Else
                        labelBusMode.Text = "(Unknown)"
                    End If

                    labelBusMode.Visible = True
                Else
                    labelBusMode.Visible = False
                End If

                chkDiscoverEnabled.Checked = neo.NeoConfig.acsi.discoverEnabled
                comboBusModes.SelectedIndex = neo.NeoConfig.acsi.busConfiguredMode

                ' The cached values move only after a complete pass, so a failed pass is retried
                ' on the next tick.
                If UpdateDataGrid() Then
                    pvAcsiConfig = new_acsi_config
                    pvAcsiRuntime = new_acsi_runtime
                    needToUpdatePanel = False
                End If
                Automatico = False
            End If
        End If
    End Sub

    Private Sub UpdateFormLayout()
        ' this will force to update the data table the first time (because editmode is from before the init of this form
        If neo Is Nothing Then Exit Sub
        If (neo.Connected = False) Then Exit Sub
        If (neo.onDate(NeoDataVersions.acsi.busConfiguredModeV1) = False) Then Exit Sub
        If (neo.onDate(NeoDataVersions.acsi.busRuntimeModeV1) = False) Then Exit Sub
        ' Acts only when the edit state differs from what the layout last applied. This method is
        ' called only from EnterEditMode and ExitEditMode. If the checks above fail, the layout
        ' stays as it was until the next of those calls.
        If Not (editModeActiveOnDataGrid = editModeActive) Then

            ' Runs before the layout changes so that, on entering edit mode, rows for all 32
            ' addresses exist and receive the edit colours.
            UpdateDataGrid()
            dgDevices.Sort(colAcsiAddr, System.ComponentModel.ListSortDirection.Ascending)

            ' Adjust Controls
            comboBusModes.Enabled = editModeActive

            ' Outside edit mode the whole grid is read-only. In edit mode, only the columns locked
            ' below stay read-only.
            dgDevices.ReadOnly = Not (editModeActive) 'Cuando está en modo edición se habilita el SUPERVISOR

            ' aclaro que no se puede editar de ninguna forma la dir acsi
            dgDevices.Columns(colAcsiAddr.Index).ReadOnly = True

            dgDevices.Columns(colLinkStatus.Index).ReadOnly = True
            dgDevices.Columns(colMicStatus.Index).ReadOnly = True
            dgDevices.Columns(colFwVer.Index).ReadOnly = True
            ' The editable columns: the designer sets them read-only too.
            colInstalled.ReadOnly = False
            colSupervision.ReadOnly = False
            colAcsiType.ReadOnly = False
            colAcsiDescription.ReadOnly = False

            ' Installed can be changed only in edit mode, so the column is shown only then.
            colInstalled.Visible = editModeActive 'solo se muestra en modo edicion

            ' add color...
            If (editModeActive) Then
                If dgDevices.RowCount > 0 Then
                    For rowN As Integer = 0 To dgDevices.RowCount - 1
                        dgDevices.Rows(rowN).Cells(colAcsiType.Index).Style.BackColor = Color.LightYellow
                        dgDevices.Rows(rowN).Cells(colInstalled.Index).Style.BackColor = Color.LightYellow
                        dgDevices.Rows(rowN).Cells(colSupervision.Index).Style.BackColor = Color.LightYellow
                        dgDevices.Rows(rowN).Cells(colAcsiDescription.Index).Style.BackColor = Color.LightYellow
                    Next rowN
                End If
            Else
                If dgDevices.RowCount > 0 Then
                    For rowN As Integer = 0 To dgDevices.RowCount - 1
                        dgDevices.Rows(rowN).Cells(colAcsiType.Index).Style.BackColor = Color.White
                        dgDevices.Rows(rowN).Cells(colInstalled.Index).Style.BackColor = Color.White
                        dgDevices.Rows(rowN).Cells(colSupervision.Index).Style.BackColor = Color.White
                        dgDevices.Rows(rowN).Cells(colAcsiDescription.Index).Style.BackColor = Color.White
                        dgDevices.Rows(rowN).Cells(colAcsiType.Index).Style.ForeColor = Color.Black
                        dgDevices.Rows(rowN).Cells(colAcsiDescription.Index).Style.ForeColor = Color.Black
                    Next rowN
                End If
            End If

            editModeActiveOnDataGrid = editModeActive

            ' update visible rows
            For rowN As Integer = 0 To dgDevices.RowCount - 1
                UpdateRowVisibility(rowN)
            Next
        End If
    End Sub

    Private Function UpdateDataGrid() As Boolean
        If neo Is Nothing Then Return False
        If (neo.Connected = False) Then Return False
        If (neo.onDate(NeoDataVersions.acsi.busConfiguredModeV1) = False) Then Return False
        If (neo.onDate(NeoDataVersions.acsi.busRuntimeModeV1) = False) Then Return False

        ' Both are reset to Nothing for every address so that one address's entry is never carried
        ' into the next.
        Dim aux_v2Dev As New NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO?
        Dim aux_disc As New NEO240EN.sNEO240EN_ACSI_DISCOVERED_INFO?
        Dim enumOK As Boolean = False

        Dim dev_config_list() As NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO = neo.NeoConfig.acsi.devicesV2
        Dim dev_disco_list() As NEO240EN.sNEO240EN_ACSI_DISCOVERED_INFO = neo.NeoConfig.acsi.discovered

        Try
            ' Addresses are fixed at 1 to 32. Only the first entry for an address in each list is
            ' used.
            For addr As Integer = 1 To 32
                aux_v2Dev = Nothing
                aux_disc = Nothing

                If dev_config_list IsNot Nothing Then
                    ' compare with the others...
                    For Each eInfo In dev_config_list
                        If eInfo.addr = addr Then
                            ' we have a registry on this address
                            aux_v2Dev = eInfo
                            Exit For
                        End If
                    Next eInfo
                End If

                If dev_disco_list IsNot Nothing Then
                    ' compare with the others...
                    For Each eInfo In dev_disco_list
                        If eInfo.addr = addr Then
                            ' we have a registry on this address
                            aux_disc = eInfo
                            Exit For
                        End If
                    Next eInfo
                End If

                UpdateDeviceOnDataGrid(addr, aux_v2Dev, aux_disc)
            Next

            ' Any exception stops the pass and returns False. Rows updated before the failure keep
            ' their new values.
            enumOK = True
        Catch ex As Exception
            enumOK = False
        End Try

        Return enumOK
    End Function

    Private Sub UpdateRowVisibility(ByVal rowIndex As Integer)
        ' Only from something that is initialised
        If Not Iniciado Then Exit Sub
        If (rowIndex < 0) Or (rowIndex >= dgDevices.RowCount) Then Exit Sub

        Dim dgRow As DataGridViewRow = dgDevices.Rows(rowIndex)

        ' If Row is Installed
        If (dgRow.Cells(colInstalled.Index).Value Or Not editModeActive) Then
            dgRow.Cells(colAcsiAddr.Index).Style.ForeColor = Color.Black
            dgRow.Cells(colAcsiType.Index).Style.ForeColor = Color.Black
        Else
            dgRow.Cells(colAcsiAddr.Index).Style.ForeColor = Color.Gray
            dgRow.Cells(colAcsiType.Index).Style.ForeColor = Color.Gray
        End If
        dgRow = Nothing
    End Sub

    ''' <summary>
    ''' Returns the row index for the address, adding the row when it is missing. The second pass
    ''' finds the row again because the sort after adding can move it. There are at most 32 rows, so
    ''' the index fits in a Byte.
    ''' </summary>
    Private Function AddDeviceToDataGrid(ByVal addr As Byte) As Byte
        Dim rowN As Integer = -1
        Dim rowI As Integer
        Dim addrV As Byte

        ' look if exists...

        ' vemos si tiene la misma variable que el row
        For i = 0 To 1
            If dgDevices.Rows IsNot Nothing Then
                For rowI = 0 To dgDevices.RowCount - 1
                    ' Rows whose address text does not parse as a byte are skipped.
                    If (Byte.TryParse(dgDevices.Rows(rowI).Cells(colAcsiAddr.Index).Value, addrV)) Then
                        If addrV = addr Then
                            rowN = rowI
                            Exit For
                        End If
                    End If
                Next
            End If

            ' If the Row was not found the Add it
            If (i = 0) And (rowN < 0) Then
                dgDevices.Rows.Add(addr.ToString)
                ' ordeno al datagrid por Address, asi estan siempre ordenados
                dgDevices.Sort(colAcsiAddr, System.ComponentModel.ListSortDirection.Ascending)
            End If
        Next

        Return rowN
    End Function

    Private Sub RemoveDeviceFromDataGrid(ByVal addr As Byte)
        Dim rowN As Integer = -1
        Dim rowI As Integer
        Dim addrV As Byte

        ' look if exists...

        If dgDevices.Rows IsNot Nothing Then
            ' vemos si tiene la misma variable que el row
            For rowI = 0 To dgDevices.RowCount - 1
                If (Byte.TryParse(dgDevices.Rows(rowI).Cells(colAcsiAddr.Index).Value, addrV)) Then
                    If addrV = addr Then
                        rowN = rowI
                        Exit For
                    End If
                End If
            Next
        End If

        ' Si esta lo saco
        If rowN >= 0 Then
            dgDevices.Rows.RemoveAt(rowN)
            ' ordeno al datagrid por ACSI_addr, asi estan siempre ordenados
            dgDevices.Sort(colAcsiAddr, System.ComponentModel.ListSortDirection.Ascending)
        End If
    End Sub

    ''' <summary>
    ''' Writes one address into the grid from its configuration entry and its discovery entry,
    ''' either of which may be Nothing.
    ''' </summary>
    Private Sub UpdateDeviceOnDataGrid(ByVal addr As Byte, ByRef configInfo As NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO?, ByRef discoverInfo As NEO240EN.sNEO240EN_ACSI_DISCOVERED_INFO?)
        Dim installed As Boolean
        Dim supervision As Boolean
        Dim discovered As Boolean

        ' data from config info...
        If configInfo Is Nothing Then
            installed = False
            supervision = False
        Else
            installed = configInfo.Value.installed
            supervision = configInfo.Value.supervision
        End If

        ' data from discover...
        If discoverInfo Is Nothing Then
            discovered = False
        Else
            ' A discovery entry whose type is NONE counts as not discovered.
            discovered = (discoverInfo.Value.type <> NEO240EN.ACSI_DEVICE_TYPES.NONE)
        End If

        ' Set row visibility...

        ' Get row to handle witout delete it...
        Dim rowN As Integer
        ' In edit mode every address keeps a row so that it can be installed. Otherwise, a row
        ' with neither configuration nor discovery is removed.
        If installed Or discovered Or editModeActive Then
            rowN = AddDeviceToDataGrid(addr)
        Else
            RemoveDeviceFromDataGrid(addr)
            Exit Sub
        End If

        ' to avoid retrigger a second write on entering a cellend/changed event
        Automatico = True

        ' Work with created rows...
        With dgDevices.Rows(rowN)
            ' CONFIG DATA or Devault data...
            If installed Then         ' set registered info...
                .Cells(colInstalled.Index).Value = configInfo.Value.installed
                .Cells(colSupervision.Index).Value = configInfo.Value.supervision
                .Cells(colAcsiDescription.Index).Value = configInfo.Value.description
                .Cells(colAcsiType.Index).Value = ParseDevModelToComboBoxValue(configInfo.Value.type)
            Else    ' set empty data...
                .Cells(colInstalled.Index).Value = False
                .Cells(colSupervision.Index).Value = False
                .Cells(colAcsiDescription.Index).Value = String.Empty
                .Cells(colAcsiType.Index).Value = comboBoxItems(0)
            End If

            ' DETECTED/COMUNICATION DATA
            If discovered Then
                ' empty (non detectad) info so we show the DETECTED model
                Dim fgColor As Color = Color.Black
                ' With no configuration, the model column shows the discovered type, in navy to
                ' set it apart.
                If Not installed Then
                    .Cells(colAcsiType.Index).Value = ParseDevModelToComboBoxValue(discoverInfo.Value.type)
                    fgColor = Color.Navy
                End If

                .Cells(colFwVer.Index).Value = discoverInfo.Value.fwVer
                .Cells(colFwVer.Index).Style.ForeColor = fgColor

                ' FIRMWARE CONFIGURATION STATUS
                If discoverInfo.Value.fwNextVer <> "" Then
                    ' if we are updating Firmware or other info...
                    .Cells(colMicStatus.Index).Value = "Updating to " + discoverInfo.Value.fwNextVer + " (" + discoverInfo.Value.fwProgress.ToString + "%)"
                ElseIf (discoverInfo.Value.word = True) Then
                    ' Status priority: an update in progress wins over talking, which wins over
                    ' the supervised error check. Unsupervised devices show "-".
                    .Cells(colMicStatus.Index).Value = TEXT_TALKING
                ElseIf (installed And supervision) Then
                    ' if we even have an error information being supervised
                    If discoverInfo.Value.errorFlags <> 0 Then
                        ' Flags print as four hex digits. For example, 26 gives "Local error (code
                        ' 001Ah)".
                        .Cells(colMicStatus.Index).Value = "Local error (code " + discoverInfo.Value.errorFlags.ToString("X4") + "h)"
                        fgColor = Color.Red
                    Else
                        .Cells(colMicStatus.Index).Value = TEXT_OK
                    End If
                Else
                    .Cells(colMicStatus.Index).Value = TEXT_EMPTY
                End If

                .Cells(colMicStatus.Index).Style.ForeColor = fgColor

            Else
                ' if we don't have a runtime info...
                .Cells(colFwVer.Index).Value = TEXT_EMPTY

                If installed And supervision Then
                    .Cells(colMicStatus.Index).Value = TEXT_NO_LINK
                    .Cells(colMicStatus.Index).Style.ForeColor = Color.Red
                Else
                    .Cells(colMicStatus.Index).Value = TEXT_EMPTY
                    .Cells(colMicStatus.Index).Style.ForeColor = Color.Black
                End If
            End If

            ' Line color showing is on air...
            If installed And discovered Then
                ' This block runs after the status block and sets the model and firmware colours
                ' in every case. It replaces the colour set earlier on the firmware cell.
                .Cells(colLinkStatus.Index).Value = TEXT_LINKED
                .Cells(colLinkStatus.Index).Style.ForeColor = Color.Green
                .Cells(colAcsiType.Index).Style.ForeColor = Color.Black
                .Cells(colFwVer.Index).Style.ForeColor = Color.Black
            ElseIf installed Then
                .Cells(colLinkStatus.Index).Value = TEXT_MISSING
                .Cells(colLinkStatus.Index).Style.ForeColor = Color.Red
                .Cells(colAcsiType.Index).Style.ForeColor = Color.Black
                .Cells(colFwVer.Index).Style.ForeColor = Color.Black
            ElseIf discovered Then
                .Cells(colLinkStatus.Index).Value = TEXT_DISCOVERED
                .Cells(colLinkStatus.Index).Style.ForeColor = Color.Navy
                .Cells(colAcsiType.Index).Style.ForeColor = Color.Navy
                .Cells(colFwVer.Index).Style.ForeColor = Color.Navy
            Else
                .Cells(colLinkStatus.Index).Value = TEXT_EMPTY
                .Cells(colLinkStatus.Index).Style.ForeColor = Color.Gray
                .Cells(colAcsiType.Index).Style.ForeColor = Color.Gray
                .Cells(colFwVer.Index).Style.ForeColor = Color.Gray
            End If

            ' set for the use all columns, to gray or black (the most important columns)
            For cellN As Integer = colAcsiAddr.Index To (colAcsiDescription.Index - 1)
                ' Covers the columns from address through mic status, leaving out description. A
                ' row with neither configuration nor discovery is all gray. Otherwise, gray left
                ' from an earlier state turns black.
                If Not (installed Or discovered) Then   ' disable everything
                    .Cells(cellN).Style.ForeColor = Color.Gray
                ElseIf .Cells(cellN).Style.ForeColor = Color.Gray Then
                    ' enable everything if is disable...
                    .Cells(cellN).Style.ForeColor = Color.Black
                End If
            Next

        End With

        ' we are ready to use coltrol signals againg
        Automatico = False
    End Sub

#End Region ' UPDATE INFO ON FORM

#Region "EDIT MODE"

    Public Sub EnterEditMode()
        ' The change flag resets only when edit mode is entered from outside it. Calling this
        ' again while editing keeps the changes already made.
        If Not editModeActive Then gotChangesOnDevTable = False
        editModeActive = True
        UpdateFormLayout()
    End Sub

    Public Sub ExitEditMode()
        Dim acsiEntry As String = String.Empty
        Dim tempDeviceOnConfig() As NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO
        Dim busMode As Byte

        ReDim tempDeviceOnConfig(-1)
        busMode = comboBusModes.SelectedIndex

        editModeActive = False
        UpdateFormLayout()
    End Sub

#End Region ' EDIT MODE


#Region "FORM AND RUNTIME OBJECT DATA MATCHING"

    Private Shared Function ParseDevModelToComboBoxValue(ByVal devModel As Byte) As String
        Dim outputStr As String
        Dim denyStr As String
        Dim find As Boolean

        Dim typeStr As String
        Dim i As Integer

        '                               devModel < 8
        'where typeText = {"<none>", "MPS8Z", "VAP1", "NEO", "ONE", "NEXO", "VAP1FES", "MPS8Z+"}
        ' valust belowre can't be defined, so they fall into something else
        denyStr = comboBoxItems.First

        ' Setteamos los posibles
        If (devModel < typeText.Length) Then
            typeStr = typeText(devModel)
        Else
            typeStr = "DEVICE " + devModel.ToString
        End If

        find = False

        ' Matching uses Contains and takes the first hit. "MPS8Z" must therefore stay ahead of
        ' "MPS8Z+" in comboBoxItems, and "VAP1" ahead of "VAP1FES". Otherwise the shorter names
        ' would resolve to the longer entries.
        For i = 0 To (comboBoxItems.Count - 1)
            If comboBoxItems(i).Contains(typeStr) Then
                outputStr = comboBoxItems(i)
                find = True
                Exit For
            End If
        Next i

        If Not find Then
            outputStr = denyStr
        End If

        Return outputStr
    End Function

    Private Shared Function ParseFormDeviceModel(ByVal modelStr As String) As NEO240EN.ACSI_DEVICE_TYPES
        ' Text that matches no branch, such as an empty string, returns NONE. modelStr must not be
        ' Nothing, since Trim is called on it.
        ParseFormDeviceModel = NEO240EN.ACSI_DEVICE_TYPES.NONE

        ' empty model...
        modelStr = modelStr.Trim.ToUpper

        If modelStr.Contains("NONE") Then
            ' Return none (Default)
        ElseIf modelStr.Contains("VAP1FES") Then
            ' The first VAP1FE
            Return NEO240EN.ACSI_DEVICE_TYPES.MIC_VAP1_FES
        ElseIf modelStr.Contains("VAP1") Then
            ' profesional model
            Return NEO240EN.ACSI_DEVICE_TYPES.MIC_VAP1

        ElseIf modelStr.Contains("MPS") Then
            ' MPS8 Dual model
            If modelStr.Contains("+") Or modelStr.ToUpper.Contains("PLUS") Then
                Return NEO240EN.ACSI_DEVICE_TYPES.MIC_MPS8_PLUS
            Else
                Return NEO240EN.ACSI_DEVICE_TYPES.MIC_MPS8
            End If
            ' Any "NEO" like IK model containing this string
        ElseIf modelStr.Contains("NEXO") Then
            Return NEO240EN.ACSI_DEVICE_TYPES.IK_NEXO
        ElseIf modelStr.Contains("ONE") Then
            Return NEO240EN.ACSI_DEVICE_TYPES.IK_ONE
        ElseIf modelStr.Contains("NEO") Then
            Return NEO240EN.ACSI_DEVICE_TYPES.IK_NEO
        End If
    End Function

#End Region ' FORM AND RUNTIME OBJECT DATA MATCHING

#Region "DATA GRID VALIDATION"

    Private Sub dgDevices_SortCompare(ByVal sender As Object, ByVal e As DataGridViewSortCompareEventArgs) Handles dgDevices.SortCompare

        If (e.Column.Name = colAcsiAddr.Name) Then
            ' Compares numerically so that "10" sorts after "9". Every address cell must hold an
            ' integer, or Parse throws.
            Dim value1 As Integer = Integer.Parse(e.CellValue1.ToString)
            Dim value2 As Integer = Integer.Parse(e.CellValue2.ToString)
            e.SortResult = value1.CompareTo(value2)
            ' we handle the event for the sort
            e.Handled = True
        End If
    End Sub
#End Region ' DATA TABLE VALIDATION
End Class

' Drives the window that manages a Flexnet network from a connected NEO240EN master. A device
' event only raises a dirty flag, and Timer1 later redraws the linked-device grid, the ECI entry
' combo, the subnet-broadcast option and the master-backup panel from the master's cached
' configuration. While the Link Monitor tab is selected, a second timer opens a connection to
' every extension and alternates between requesting link statistics and reading them back into a
' per-device grid and the loop-supervision labels. Buttons send discover, unlink, import/export,
' ECI-entry, broadcast and backup commands through the same master object, and they can also build
' a simulated extension table and write it to a file.
Imports MELDAREL.Device
Imports MELDAREL.Device.NEO240EN
Imports System.IO
Imports System.Net

''' <summary>
''' Every command and event handler first checks Iniciado and the master's connection, and the ones
''' that react to control changes also check Automatico, so redraws done by code are never sent back
''' to the device.
''' </summary>
Public Class formFlexnetMaster

#Region " Campos "
    ''' <summary>
    ''' The master connection comes from the caller through the constructor, and its data_On_Date
    ''' event only marks the screen for a redraw. Inside the For Each loops below that reuse this
    ''' name, neo refers to each extension and not to the master.
    ''' </summary>
    Private WithEvents neo As NEO240EN 'NEO Master
    ''' <summary>
    ''' Set True only at the end of the constructor, so SizeChanged and other handlers that fire
    ''' during InitializeComponent do nothing until every field exists.
    ''' </summary>
    Private Iniciado As Boolean = False
    ''' <summary>
    ''' Raised while the timer or btnEdit writes controls from code, so that change handlers can
    ''' tell a programmatic change from a user edit and skip sending a command.
    ''' </summary>
    Private Automatico As Boolean = False
    ''' <summary>
    ''' Starts True so the first Timer1 tick fills the grid. The data event and the backup buttons
    ''' set it again, and only a refresh that runs to completion clears it.
    ''' </summary>
    Private updateScreen As Boolean = True
    Private dtClearText As Date
    ''' <summary>
    ''' Detail view placed inside GroupBoxExtraInfo, connected to one extension from
    ''' btnViewDevConfig, refreshed on each Timer1 tick and disposed when the form closes.
    ''' </summary>
    Private slaveInfo As myFlexnetSlaveInfoTable = Nothing
    ''' <summary>
    ''' The save and open dialogs are created once, so the folder the user last chose carries over
    ''' between exports, imports and test-table saves.
    ''' </summary>
    Private sfd As New SaveFileDialog
    Private ofd As New OpenFileDialog
    Private parentLoc As New Point(0, 0)
    ''' <summary>
    ''' When True, the form lives inside another container, so the back button is hidden and Escape
    ''' does not close it.
    ''' </summary>
    Private embedded_mode As Boolean = False
    ''' <summary>
    ''' True while the backup IP text boxes are shown. While it is set, Timer1 leaves the backup
    ''' labels alone, and closing the form asks before the edits are discarded.
    ''' </summary>
    Private backupModeEditActive As Boolean = False
#End Region

#Region " Monitor Link Flexnet "
    ''' <summary>
    ''' Holds the link-monitor state: whether the extension connections are open, how many device
    ''' columns the grid has, how many ticks of counter clearing are left, and the highest interval
    ''' ping-error count seen per device column.
    ''' </summary>
    Private Structure LinkMonitorSrtruct
        Dim running As Boolean
        Dim devCount As Integer
        Dim statsResetCoundown As Integer
        Dim maxErrors() As UInt16
    End Structure
    ''' <summary>
    ''' Single shared instance, read and written by LinkMonitorInit, LinkMonitorStart,
    ''' LinkMonitorStop, the monitor tick and the reset button.
    ''' </summary>
    Private lm As LinkMonitorSrtruct
    ''' <summary>
    ''' Bounds for the number of device columns in the link grid, whatever the slave count. For
    ''' example, 3 slaves still get 15 columns and 70 slaves get 60.
    ''' </summary>
    Private Const LINK_MONITOR_MIN_DEV As Integer = 15
    Private Const LINK_MONITOR_MAX_DEV As Integer = 60
    ''' <summary>
    ''' Row indices in dgFlexLinkMonitor. Row 0 carries the device numbers, and rows 1 to 6 carry
    ''' these statistics, which is why LinkMonitorInit adds 7 rows.
    ''' </summary>
    Private M_PING_ERROR_MAX As Integer = 1
    Private M_PING_ERROR As Integer = 2
    Private M_TX_BRO As Integer = 3
    Private M_TX_UNI As Integer = 4
    Private S_RX_BRO As Integer = 5
    Private S_RX_UNI As Integer = 6
    ''' <summary>
    ''' One NEO240EN per configured slave, opened by LinkMonitorStart and closed and disposed by
    ''' LinkMonitorStop or when the form closes, so the monitor can read each slave's own receive
    ''' counters.
    ''' </summary>
    Private neoExtensions() As NEO240EN = Nothing

#End Region

#Region " Constructor "
    ''' <summary>
    ''' Inicializar la instancia
    ''' </summary>
    ''' <param name="neoRef">Referencia al NEO MASTER en ejecucion</param>
    Public Sub New(ByRef neoRef As NEO240EN, ByVal loc As Point, Optional ByVal embedded As Boolean = False, Optional ByVal accessLevel As Byte = 3)

        ' Llamada necesaria al diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.Icon = System.Drawing.Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon).Clone
        ' Runs before the local fields are set, so branding applies only to the designer-created
        ' controls.
        BrandTextHelper.BrandTextControl(Me)

        'Grabar local la instancia a utilizar
        parentLoc = loc
        neo = neoRef
        slaveInfo = New myFlexnetSlaveInfoTable(GroupBoxExtraInfo, New Point(0, 0))

        '15/12/2016
        embedded_mode = embedded
        ' Only the standalone window gets a back button. An embedded form is closed by its host.
        btnBack.Visible = Not embedded

        'Definir el nivel de acceso.
        If accessLevel <= 3 Then
            'No debe permitir el acceso a los controles para el desarrollador
            Me.PanelDebugFlex.Visible = False

            'Mejore el control de visibilidad
            Me.btnExportConfig.Location += New Point(0, 12)
            ' At access level 3 or below the developer panel is hidden, and both config buttons
            ' move down 12 pixels to take the freed space.
            Me.btnImportConfig.Location += New Point(0, 12)
        Else
            'Debe permitir el acceso a los controles para el desarrollador
            Me.PanelDebugFlex.Visible = True
        End If

        '------------------------------------------------------
        'Inicializar dialogos
        Dim path As String = AppDomain.CurrentDomain.BaseDirectory

        'Crea un path alternativo cuando se opera desde la RAM
        If Directory.Exists(System.IO.Path.Combine(path, "work")) = True Then
            ' A "work" folder beside the executable, when it exists, becomes the base folder, and
            ' the "flex" folder is created beneath whichever base was chosen.
            path = System.IO.Path.Combine(path, "work")
        End If

        'Crea el subdirectorio de trabajo
        Try
            ' Failures to create the folder are swallowed. The check that follows then keeps the
            ' base folder as the dialog start folder.
            If Directory.Exists(System.IO.Path.Combine(path, "flex")) = False Then
                Directory.CreateDirectory(System.IO.Path.Combine(path, "flex"))
            End If
        Catch
        End Try

        'Definir la ruta de trabajo
        If Directory.Exists(System.IO.Path.Combine(path, "flex")) = True Then
            path = System.IO.Path.Combine(path, "flex")
        End If

        'Inicializar los dialogos
        sfd.InitialDirectory = path
        ' The save dialog defaults to this name, and each export and test-table save resets it
        ' before showing the dialog.
        sfd.FileName = "flex_cfg.bin"
        sfd.Filter = "Binary files (*.bin)|*.bin"
        ofd.InitialDirectory = path
        ofd.Filter = "Binary files (*.bin)|*.bin"

        'Habilita las propiedades de doble buffer sobre el objeto DATA-GRID
        MainForm.ControlEnableDoubleBuffered(Me.dgFlexDevices)
        ' Both grids are redrawn on every timer tick, so double buffering is switched on through a
        ' helper on MainForm.
        MainForm.ControlEnableDoubleBuffered(Me.dgFlexLinkMonitor)

        'Inicializa el monitor
        LinkMonitorInit()

        'Backup enabling only for Neo-Plus
        groupBackupConfig.Enabled = neo.NeoConfig.deviceInfo.isNeoPlus

        'Logica habilitada
        Iniciado = True
    End Sub
#End Region

#Region " LOAD / CLOSE "
    ''' <summary>
    ''' Cargar el formulario
    ''' </summary>
    Private Sub formLoad(sender As System.Object, e As System.EventArgs) Handles Me.Load

        ' Offsets the window by 20 pixels right and 40 down from the location the caller passed
        ' in.
        Me.Location = Point.Add(parentLoc, New Size(20, 40))

        ' Subnet broadcast settings are shown only on devices that are not NEO-Plus.
        GroupBoxSubnetBroadcast.Visible = Not neo.NeoConfig.deviceInfo.isNeoPlus

        Me.BringToFront()

        ' The grid width depends on column sizes that are final only after layout, so the resize
        ' is deferred rather than done here.
        ScheduleLayoutLinkMonitorPanels()

    End Sub

    Private Sub TabControlMain_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControlMain.SelectedIndexChanged
        ' Layout on a hidden tab page can use stale client sizes, so the monitor panels are laid
        ' out again each time their tab is shown.
        If TabControlMain.SelectedTab Is TabPageLinkMonitor Then
            ScheduleLayoutLinkMonitorPanels()
        End If
    End Sub

#End Region

#Region " CONTROL FORMULARIO "

    ''' <summary>
    ''' Boton volver
    ''' </summary>
    Private Sub btnBack_Click(sender As System.Object, e As System.EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cerrar el formulario
    ''' </summary>
    Private Sub form_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes only a standalone window. An embedded form ignores it.
        If e.KeyCode = Keys.Escape And Not embedded_mode Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Closing Form
    ''' </summary>
    Private Sub Form_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing

        'Check if we should warn for something in edit mode as backup flag (change prevend)
        If Not (neo Is Nothing) AndAlso backupModeEditActive Then
            ' Choosing Cancel keeps the form open and skips the disposal below, so the extension
            ' connections and slave view stay alive.
            If MessageBox.Show("Master backup configuration is under edition." & vbCrLf & vbCrLf &
                           "Are you sure to close this window and discard changes?",
                           "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) <> DialogResult.OK Then
                e.Cancel = True
                Return
            End If
        End If

        'Close and dispose all extensions
        If Not (neoExtensions Is Nothing) Then
            ' Here neo is the loop variable, so each extension connection is closed and disposed,
            ' and the master field is not touched.
            For Each neo As NEO240EN In neoExtensions
                neo.pClose()
                neo.Dispose()
            Next
            neoExtensions = Nothing
        End If

        ' Releases the detail view created in the constructor. Clearing the field makes the Timer1
        ' refresh skip it if the timer fires again.
        If slaveInfo IsNot Nothing Then
            slaveInfo.Dispose()
            slaveInfo = Nothing
        End If

    End Sub

#End Region

#Region " BOTONES DISCOVER/UNLINK "

    ''' <summary>
    ''' Ejecutar la linea para el discover
    ''' </summary>
    Private Sub btnDiscover_Click(sender As Object, e As System.EventArgs) Handles btnDiscover.Click
        If Not Iniciado Then Return
        If neo Is Nothing Then Return
        If Not neo.Connected Then Return

        ' With the range option checked, the two text boxes bound the discovery. The discover
        ' button is enabled only when both hold a dotted four-part address.
        If Me.CheckBoxIpRank.Checked Then
            neo.foSetLaunchFlexnetDiscover(textIPFrom.Text, textIPTo.Text)
        Else
            neo.foSetLaunchFlexnetDiscover()
        End If

    End Sub

    ''' <summary>
    ''' Controlador del boton Remove
    ''' </summary>
    Private Sub btnRemove_Click(sender As Object, e As System.EventArgs) Handles btnUnlink.Click, btnUnlinkAll.Click
        ' One handler serves two buttons: btnUnlink removes only the selected rows, and
        ' btnUnlinkAll removes every linked device. Both need at least one row in the grid.
        If Not Iniciado Then Return
        If neo Is Nothing Then Return
        If Not neo.Connected Then Return
        If dgFlexDevices.Rows.Count <= 0 Then Return

        'Eliminar uno o todos los dispositivos
        If sender.Equals(Me.btnUnlink) Then
            If Not ((dgFlexDevices.SelectedRows Is Nothing) OrElse (dgFlexDevices.SelectedRows.Count <= 0)) Then

                'Eliminar las filas seleccionadas
                Dim id(dgFlexDevices.SelectedRows.Count - 1) As Byte
                ' Collects the device id from column 0 of each selected row. The grid shows ids as
                ' Byte values, so the array holds one byte per row, in selection order.
                Dim indice As Integer = 0

                For Each row In dgFlexDevices.SelectedRows
                    id(indice) = row.Cells(0).Value
                    indice += 1
                Next

                'Comando sin animacion
                neo.foSetUnlinkFlexnetDevice(id)
            End If

        Else
            'Eliminar todas
            neo.foSetUnlinkAllFlexnetDevices()

        End If

    End Sub

#End Region

#Region " FLEXNET DEVICE "

    ''' <summary>
    ''' Agregar un nuevo dispositivo para flexnet
    ''' </summary>
    Private Sub btnAddNew_Click(sender As Object, e As EventArgs) Handles btnAddNew.Click
        ' Opens a modal add-device dialog on the same master. Any new slave reaches the grid
        ' through the master's data event and the next Timer1 tick.
        Dim tmp As New formFlexnetAddDevice(neo, Me.Location)
        tmp.ShowDialog()
    End Sub

#End Region

#Region " CONTROLADOR DE EVENTOS DEL NEO "

    ''' <summary>
    ''' Controlador del evento de actualizacion de informacion
    ''' </summary>
    Private Sub EventDataOnDate() Handles neo.data_On_Date
        ' Only marks the screen dirty. The grid and labels are rewritten later by Timer1_Tick, so
        ' redraw work stays on the timer and happens at most once per tick.
        updateScreen = True
    End Sub
#End Region

#Region " RUTINAS DEL TIMER "

    ''' <summary>
    ''' Actualizacion informacion de pantalla
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As System.EventArgs) Handles Timer1.Tick
        ' Any runtime error jumps to exErr, which clears Automatico but leaves updateScreen set,
        ' so a failed redraw is tried again on the next tick.
        On Error GoTo exErr

        Static en As Boolean = False

        'Validar el view de configuracion
        Dim IP As String
        Dim MAC As String
        Dim OUT As String
        Dim MODELO As String
        Dim fns_count As UInt16
        Dim row_count As UInt16

        'Validar el estado
        If Not Iniciado Then Return
        If Not neo Is Nothing Then
            ' Nothing is drawn until the master is connected and reports its configuration data as
            ' current.
            If Not neo.Connected Or Not neo.OnDate(NEO_DATA_VERSIONS.NEO_CFG_VERSION) Then Return
        Else
            Return
        End If

        'Refrescar informacion del view
        If Not slaveInfo Is Nothing Then
            ' The detail view refreshes on every tick, even when the master data has not changed.
            slaveInfo.RefreshInfo()
        End If

        'Actualizar pantalla
        If updateScreen Then
            'Activar la bandera de automatismo
            Automatico = True

            'Validar la cantidad de esclavos
            If neo.NeoConfig.flexnetSlaves Is Nothing Then
                fns_count = 0
            Else
                fns_count = neo.NeoConfig.flexnetSlaves.Length
            End If

            'Ajustar la cantidad de filas
            If dgFlexDevices.Rows Is Nothing Then
                row_count = 0
            Else
                row_count = dgFlexDevices.Rows.Count
            End If

            ' Rows are rebuilt only when the count changes. Otherwise the existing rows are
            ' overwritten in place, which keeps the user's selection between refreshes.
            If row_count <> fns_count Then
                dgFlexDevices.Rows.Clear()
                If fns_count > 0 Then dgFlexDevices.Rows.Add(fns_count)
            End If
            'Update ECI Combo entry items
            If Me.comboECIEntry.Items.Count <> 2 + fns_count Then
                Me.comboECIEntry.Items.Clear()
                Me.comboECIEntry.Items.Add("<none>")
                Me.comboECIEntry.Items.Add(BrandTextHelper.BrandText("Id 1 (NEO Master)"))
                For i As Integer = 1 To fns_count
                    Me.comboECIEntry.Items.Add(BrandTextHelper.BrandText("Id " & (i + 1).ToString & " (NEO Extension)"))
                Next
            End If
            ' Update ECI Combo entry selection
            If neo.NeoConfig.eci.generalEciEntryPoint <= Me.comboECIEntry.Items.Count - 1 Then
                Me.comboECIEntry.SelectedIndex = neo.NeoConfig.eci.generalEciEntryPoint
            Else
                Me.comboECIEntry.SelectedIndex = 0
            End If

            'update each device information
            For N As Integer = 0 To fns_count - 1

                With neo.NeoConfig.flexnetSlaves(N)

                    'Adecuar la informacion a visualizar
                    IP = .IP(0).ToString & "."
                    IP &= .IP(1).ToString & "."
                    IP &= .IP(2).ToString & "."
                    IP &= .IP(3).ToString

                    MAC = .MAC(0).ToString("X2") & ":"
                    MAC &= .MAC(1).ToString("X2") & ":"
                    MAC &= .MAC(2).ToString("X2") & ":"
                    MAC &= .MAC(3).ToString("X2") & ":"
                    MAC &= .MAC(4).ToString("X2") & ":"
                    MAC &= .MAC(5).ToString("X2")

                    ' Shows the output range as first, last and count. For example, firstOutputId
                    ' 9 with 8 outputs gives "9 - 16 (8)".
                    OUT = .firstOutputId.ToString & " - " & (CUShort(.firstOutputId + .outputsCount) - 1).ToString & " (" & .outputsCount.ToString & ")"

                    MODELO = .modelo

                    ' The cell order is fixed: id, model, serial, two version fields, IP text, MAC
                    ' text and output range. btnViewDevConfig reads column 5, which holds the
                    ' dotted IP text.
                    dgFlexDevices.Rows(N).SetValues(
                        .id,
                        MODELO,
                        .serial,
                        .so_ver,
                        .ap_ver,
                        IP,
                        MAC,
                        OUT
                    )

                    'Esto es para visualizacion en ROJO en caso de Find Lost Slaves
                    If .missing Then
                        ' A slave flagged as missing is drawn in red, selected or not. Other rows
                        ' are reset to black text with white selection text, so a slave that
                        ' reappears loses the red.
                        With Me.dgFlexDevices.Rows(N)

                            'Forece red text
                            For Each cell In .Cells
                                cell.Style.ForeColor = Color.Red
                                cell.Style.SelectionForeColor = Color.Red
                            Next

                        End With

                    Else
                        With Me.dgFlexDevices.Rows(N)

                            'forece black text
                            For Each cell In .Cells
                                cell.Style.ForeColor = Color.Black
                                cell.Style.SelectionForeColor = Color.White
                            Next

                        End With

                    End If
                End With
            Next

            ' Subnet broadcast can only be used from firmware 126 build 6 onward. Older firmware
            ' gets the box disabled and unchecked, while newer firmware mirrors the device flag.
            If neo.NeoConfig.deviceInfo.etxFwVer < 126 Or (neo.NeoConfig.deviceInfo.etxFwVer = 126 And neo.NeoConfig.deviceInfo.etxBuildNum < 6) Then
                checkEnableSubnetBroadcastMode.Enabled = False
                checkEnableSubnetBroadcastMode.Checked = False
            Else
                checkEnableSubnetBroadcastMode.Checked = neo.NeoConfig.deviceInfo.enableFlexnetSubnetBroadcast
            End If

            'update backup config
            If neo.NeoConfig.deviceInfo.isNeoPlus And neo.NeoConfig.deviceInfo.master Then
                'Status
                If Not backupModeEditActive Then
                    'Enabled flag
                    If neo.NeoConfig.deviceInfo.masterBkpConfig.enable Then
                        labelBackupEnabled.Text = "Yes"
                        'Status and permit mode logic
                        If neo.NeoConfig.deviceInfo.masterBkpConfig.iAmBackup Then
                            ' The status text combines two device flags: whether this unit is the
                            ' backup or the main master, and whether it is hibernating.
                            If neo.NeoConfig.deviceInfo.masterBkpConfig.modeHibernationActive Then
                                labelStatus.Text = "Backup Unit (Hibernation)"
                            Else
                                labelStatus.Text = "Backup Unit (Activated)"
                            End If
                        Else
                            If neo.NeoConfig.deviceInfo.masterBkpConfig.modeHibernationActive Then
                                labelStatus.Text = "Master Unit (Hibernation)"
                            Else
                                labelStatus.Text = "Master Unit (Activated)"
                            End If
                        End If
                    Else
                        labelBackupEnabled.Text = "No"
                        labelStatus.Text = "Disabled"
                    End If
                    'Masterts IP
                    labelMasterIp1.Text = String.Empty
                    labelMasterIp2.Text = String.Empty
                    For Each v As Byte In neo.NeoConfig.deviceInfo.masterBkpConfig.MainMasterIP
                        labelMasterIp1.Text &= v.ToString & "."
                    Next
                    For Each v As Byte In neo.NeoConfig.deviceInfo.masterBkpConfig.BackupMasterIP
                        labelMasterIp2.Text &= v.ToString & "."
                    Next
                    'Remove last "."
                    labelMasterIp1.Text = labelMasterIp1.Text.Substring(0, labelMasterIp1.Text.Length - 1)
                    labelMasterIp2.Text = labelMasterIp2.Text.Substring(0, labelMasterIp2.Text.Length - 1)
                End If
            Else
                checkBackupEnable.Checked = False
                labelMasterIp1.Text = "192.168.0.1"
                labelMasterIp2.Text = "192.168.0.2"
            End If
            ' Re-applied on each refresh so the visible controls always match
            ' backupModeEditActive.
            UpdateBackupConfigVisibility()

            'Se realizo actualizacion
            updateScreen = False
        End If

' The normal path also ends here, so Automatico is cleared on both success and error.
exErr:
        'Habilitar la lectura del proximo ciclo
        en = False
        Automatico = False
        Return
    End Sub

    ''' <summary>
    ''' Ejecutar la vista de configuración del dispositivo
    ''' </summary>
    Private Sub btnViewDevConfig_Click(sender As Object, e As System.EventArgs) Handles btnViewDevConfig.Click

        If Not Iniciado Then Return
        If neo Is Nothing Then Return
        If Not neo.Connected Then Return

        Dim MAC As String = String.Empty
        ' Uses the first selected row only. With no selection the text stays empty, and the detail
        ' view is disconnected instead.
        If dgFlexDevices.Rows.Count > 0 And (Not dgFlexDevices.SelectedRows Is Nothing) AndAlso dgFlexDevices.SelectedRows.Count > 0 Then
            MAC = dgFlexDevices.SelectedRows(0).Cells(5).Value
        End If

        If MAC.Length <= 0 Then
            slaveInfo.Disconnect()
        Else
            ' The text passed is column 5 of the selected row, which Timer1 fills with the slave's
            ' dotted IP string.
            slaveInfo.Connect(MAC)
        End If

    End Sub

    Private Sub dgFlexDevices_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgFlexDevices.CellDoubleClick
        ' A double-click on any cell reuses the button handler. The handler ignores its arguments
        ' and works from the current selection.
        btnViewDevConfig_Click(Nothing, Nothing)
    End Sub

#End Region

#Region " IP RANK RESTRICTION FOR DISCOVER "

    Private Sub CheckBoxIpRank_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxIpRank.CheckedChanged
        PanelIpRank.Enabled = Me.CheckBoxIpRank.Checked
        ' Discover stays available while the range is unchecked. Once the range is checked, both
        ' ends must pass CheckValidIp.
        Me.btnDiscover.Enabled = (Me.CheckBoxIpRank.Checked = False) Or (Me.CheckValidIp(Me.textIPFrom.Text) And Me.CheckValidIp(Me.textIPTo.Text))
    End Sub

    ''' <summary>
    ''' Handles both range boxes. Each box turns red on its own when its text is not a valid
    ''' address, and Discover is enabled only if both are valid or the range option is off.
    ''' </summary>
    Private Sub textIPFrom_TextChanged(sender As Object, e As EventArgs) Handles textIPFrom.TextChanged, textIPTo.TextChanged
        Dim Valid As Boolean = True

        If Me.CheckValidIp(Me.textIPFrom.Text) Then
            Me.textIPFrom.ForeColor = Color.Black
        Else
            Me.textIPFrom.ForeColor = Color.Red
            Valid = False
        End If
        If Me.CheckValidIp(Me.textIPTo.Text) Then
            Me.textIPTo.ForeColor = Color.Black
        Else
            Me.textIPTo.ForeColor = Color.Red
            Valid = False
        End If
        Me.btnDiscover.Enabled = (Me.CheckBoxIpRank.Checked = False) Or Valid

    End Sub

#End Region

#Region " GENERAL CONFIGURATION "

    Private Sub comboECIEntry_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboECIEntry.SelectedIndexChanged
        If Not Iniciado Then Return
        If Automatico Then Return
        If neo Is Nothing Then Return
        If Not neo.Connected Then Return

        neo.foSetGeneralECIEntryPoint(comboECIEntry.SelectedIndex, False)

    End Sub

#End Region

#Region " IMPORT / EXPORT "

    ''' <summary>
    ''' Comando de exportar la configuracion
    ''' </summary>
    Private Sub btnExportConfig_Click(sender As System.Object, e As System.EventArgs) Handles btnExportConfig.Click
        If Not Iniciado Then Return
        If Automatico Then Return
        If neo Is Nothing Then Return
        If Not neo.Connected Then Return

        sfd.FileName = "flex_cfg.bin"

        If sfd.ShowDialog() <> DialogResult.OK Then Return

        ' NEO-Plus masters write the table in the flash encoding, and other masters in the plain
        ' encoding. Both encoders get the master's current slave table and the chosen file name.
        If neo.NeoConfig.deviceInfo.isNeoPlus Then
            neo.fEncodeFlashFlexnetConfig(neo.NeoConfig.flexnetSlaves, sfd.FileName)
        Else
            neo.fEncodeFlexnetConfig(neo.NeoConfig.flexnetSlaves, sfd.FileName)
        End If

    End Sub

    ''' <summary>
    ''' Comando de importar la configuracion
    ''' </summary>
    Private Sub btnImportConfig_Click(sender As System.Object, e As System.EventArgs) Handles btnImportConfig.Click
        If Not Iniciado Then Return
        If Automatico Then Return
        If neo Is Nothing Then Return
        If Not neo.Connected Then Return

        If ofd.ShowDialog() <> DialogResult.OK Then Return

        ' The file is handed to the master as is. The grid changes only when the device reports
        ' new data.
        neo.foImportFlexnetConfiguration(ofd.FileName)

    End Sub

#End Region

#Region " Build test Flexnet "

    Private Sub btnCreateFlexnet_Click(sender As Object, e As EventArgs) Handles btnCreateFlexnet.Click

        Dim s_ip1 As String
        Dim s_ip2 As String
        ' Test IPs end at 10 plus the slave index in the master's own first three octets. BaseId
        ' moves up by one to step over the master's own last octet.
        Dim BaseId As UInt16 = 10
        If Not Iniciado Then Return
        If Automatico Then Return
        If neo Is Nothing Then Return
        If Not neo.Connected Then Return
        If numTestSlavesCount.Value < 1 Then
            MessageBox.Show("Enter at least one simulated extension.", "Create test net", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        sfd.FileName = "flex_cfg.bin"
        If sfd.ShowDialog <> DialogResult.OK Then Return

        'get base info
        s_ip1 = neo.NeoConfig.ethConfig.ip(0).ToString & "."
        s_ip1 &= neo.NeoConfig.ethConfig.ip(1).ToString & "."
        s_ip1 &= neo.NeoConfig.ethConfig.ip(2).ToString & "."
        ' s_ip1 keeps the first three octets with a trailing dot, and s_ip2 is the master's full
        ' address, used only to detect a clash.
        s_ip2 = s_ip1 & neo.NeoConfig.ethConfig.ip(3).ToString
        'create
        Dim tmpFlexTable() As String = New String(Convert.ToInt32(numTestSlavesCount.Value) - 1) {}
        Dim tmpFlexModel() As NEO_DEVICE_MODELS = New NEO_DEVICE_MODELS(Convert.ToInt32(numTestSlavesCount.Value) - 1) {}

        For n As Integer = 0 To tmpFlexTable.Length - 1
            'Debug good IP adjust
            If String.Compare(s_ip1 & (n + BaseId).ToString, s_ip2) = 0 Then BaseId += 1
            tmpFlexTable(n) = s_ip1 & (n + BaseId).ToString
            'define model (8ch, 4ch or mixed)
            If rb8Ch.Checked Then
                tmpFlexModel(n) = NEO_DEVICE_MODELS.NEOX_8CH_PLUS_EXT
            ElseIf rb4Ch.Checked Then
                tmpFlexModel(n) = NEO_DEVICE_MODELS.NEOX_4CH_PLUS_EXT
            Else
                ' In mixed mode, odd indexes get 8-channel extensions and even ones 4-channel. For
                ' example, n=0 is 4-channel and n=1 is 8-channel.
                If (n And 1) Then
                    tmpFlexModel(n) = NEO_DEVICE_MODELS.NEOX_8CH_PLUS_EXT
                Else
                    tmpFlexModel(n) = NEO_DEVICE_MODELS.NEOX_4CH_PLUS_EXT
                End If
            End If
        Next
        ' A Nothing result means the IP list or a model was rejected, and the user is told before
        ' any file is written.
        Dim tmpFnslaves() As sNEO240EN_FLEXNET_SLAVES_INFO = Me.CreateTestFlexnetTable(tmpFlexTable, tmpFlexModel)
        If tmpFnslaves Is Nothing Then
            MessageBox.Show("Could not build the simulated Flexnet table. Check IP addresses and extension models.", "Create test net", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        ' --- Generar el archivo de configuracion para el flexnet de prueba
        Dim createOk As Boolean
        If neo.NeoConfig.deviceInfo.isNeoPlus Then
            ' The file format follows the master in the same way as in btnExportConfig_Click, but
            ' this writes the simulated table and not the master's real one.
            createOk = neo.fEncodeFlashFlexnetConfig(tmpFnslaves, sfd.FileName)
        Else
            createOk = neo.fEncodeFlexnetConfig(tmpFnslaves, sfd.FileName)
        End If
        If Not createOk Then
            MessageBox.Show("Failed to write the Flexnet configuration file. Check extension IDs, output IDs and channel counts.", "Create test net", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        MessageBox.Show(String.Format("Test Flexnet file created ({0} extensions).", tmpFnslaves.Length), "Create test net", MessageBoxButtons.OK, MessageBoxIcon.Information)


    End Sub

    ''' <summary>
    ''' Calculate how many outputs each Flexnet extension model uses.
    ''' </summary>
    Private Shared Function GetFlexnetExtensionOutputsCount(model As NEO_DEVICE_MODELS) As Byte
        ' The output width drives the output numbering in CreateTestFlexnetTable. A result of 0
        ' makes that function reject the whole table.
        Select Case model
            Case NEO_DEVICE_MODELS.NEOX_8CH_EXT, NEO_DEVICE_MODELS.NEOX_8CH_PLUS_EXT
                Return 8
            Case NEO_DEVICE_MODELS.NEOX_4CH_EXT, NEO_DEVICE_MODELS.NEOX_4CH_PLUS_EXT,
                NEO_DEVICE_MODELS.NEOX_4CH, NEO_DEVICE_MODELS.NEOX_4CH_PLUS
                Return 4
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Keep legacy Flexnet extension model codes and use MELDAREL model code to select NEO/NEO-Plus.
    ''' </summary>
    Private Sub ApplyFlexnetExtensionModelCodes(ByRef slaveInfo As sNEO240EN_FLEXNET_SLAVES_INFO, model As NEO_DEVICE_MODELS, isNeoPlus As Boolean)
        ' Fills the model code, display string and output count for any model. The MELDAREL code
        ' starts as NEOX_4CH and is refined below only for NEO-Plus masters.
        slaveInfo.modelCode = model
        slaveInfo.modelo = NEO240EN.fsGetNeoDeviceModelsString(model, False, isNeoPlus)
        slaveInfo.outputsCount = GetFlexnetExtensionOutputsCount(model)
        slaveInfo.meldarelDeviceCode = MELDAREL_DEVICE_MODELS.NEOX_4CH

        If Not isNeoPlus Then Return

        ' On a NEO-Plus master, the 8-channel Plus extension maps to the 8CH_EXT code, both
        ' 4-channel extension models map to 4CH_EXT, and the two non-extension 4-channel models
        ' keep matching codes. Any other model keeps the NEOX_4CH default.
        Select Case model
            Case NEO_DEVICE_MODELS.NEOX_8CH_PLUS_EXT
                slaveInfo.meldarelDeviceCode = MELDAREL_DEVICE_MODELS.NEOX_8CH_EXT
            Case NEO_DEVICE_MODELS.NEOX_4CH_EXT, NEO_DEVICE_MODELS.NEOX_4CH_PLUS_EXT
                slaveInfo.meldarelDeviceCode = MELDAREL_DEVICE_MODELS.NEOX_4CH_EXT
            Case NEO_DEVICE_MODELS.NEOX_4CH_PLUS
                slaveInfo.meldarelDeviceCode = MELDAREL_DEVICE_MODELS.NEOX_4CH_PLUS
            Case NEO_DEVICE_MODELS.NEOX_4CH
                slaveInfo.meldarelDeviceCode = MELDAREL_DEVICE_MODELS.NEOX_4CH
        End Select
    End Sub

    ''' <summary>
    ''' Create a Flexnet table with the IPs and models to be saved and tested.
    ''' </summary>
    Private Function CreateTestFlexnetTable(ByRef slavesIp As String(), slavesModel As NEO_DEVICE_MODELS()) As sNEO240EN_FLEXNET_SLAVES_INFO()

        ' Every validation failure jumps to exErr and returns Nothing, so the caller gets either a
        ' full table or none.
        On Error GoTo exErr

        Dim CustomIp As String
        Dim TmpIp As IPAddress = Nothing
        Dim slaves_info() As sNEO240EN_FLEXNET_SLAVES_INFO
        Dim info As New sNEO240EN_FLEXNET_SLAVES_INFO

        'Validar las tablas
        If slavesIp Is Nothing Then GoTo exErr
        If slavesModel Is Nothing Then GoTo exErr
        ' The IP and model arrays must be non-empty and the same length, because entry n pairs
        ' slavesIp(n) with slavesModel(n).
        If Not (slavesIp.Length = slavesModel.Length) Then GoTo exErr
        If slavesIp.Length <= 0 Then GoTo exErr

        'Validar las marcas de modelo para el comando
        For Each model As NEO_DEVICE_MODELS In slavesModel
            Select Case model
                Case NEO_DEVICE_MODELS.NEOX_8CH_EXT, NEO_DEVICE_MODELS.NEOX_8CH_PLUS_EXT, NEO_DEVICE_MODELS.NEOX_4CH_EXT,
                   NEO_DEVICE_MODELS.NEOX_4CH_PLUS_EXT, NEO_DEVICE_MODELS.NEOX_4CH_PLUS, NEO_DEVICE_MODELS.NEOX_4CH
                    'This is OK!
                Case Else
                    'Not a transmitter device model
                    GoTo exErr
            End Select
        Next

        'Validar las marcas IPs para el comando
        For Each ip As String In slavesIp
            ' Every IP is checked before anything is built, so the octet split below can assume a
            ' well-formed dotted address.
            If Not IPAddress.TryParse(ip, TmpIp) Then
                GoTo exErr
            End If
        Next

        'Crear el arreglo
        ReDim slaves_info(slavesIp.Length - 1)
        ' The first extension gets id 2, since the master is Id 1. Its outputs start at 9, so
        ' outputs 1 to 8 are left to the master.
        info.id = 2 '-> The first slave ID
        info.firstOutputId = 9
        info.IP = New Byte(3) {}
        info.Gateway = New Byte(3) {}
        info.Submask = New Byte(3) {}
        info.MAC = New Byte(5) {}

        'Asignar los valores al arreglo
        For n As Integer = 0 To slavesIp.Length - 1

            ' --- Apply legacy model codes and MELDAREL model code.
            ApplyFlexnetExtensionModelCodes(info, slavesModel(n), neo IsNot Nothing AndAlso neo.NeoConfig.deviceInfo.isNeoPlus)
            ' A model with no known output count stops the whole table.
            If info.outputsCount = 0 Then GoTo exErr

            ' --- Copiar Custom IP to INFO
            CustomIp = slavesIp(n).Trim
            For t As Integer = 0 To 3
                If t < 3 Then
                    Byte.TryParse(CustomIp.Substring(0, CustomIp.IndexOf(".")), info.IP(t))
                    CustomIp = CustomIp.Substring(CustomIp.IndexOf(".") + 1)
                Else
                    Byte.TryParse(CustomIp, info.IP(t))
                End If
            Next

            ' info is a structure whose array fields are shared by reference when it is copied.
            ' Each entry gets new arrays so that later writes into info.IP do not change entries
            ' already built.
            slaves_info(n).IP = New Byte(3) {}
            slaves_info(n).Gateway = New Byte(3) {}
            slaves_info(n).Submask = New Byte(3) {}
            slaves_info(n).MAC = New Byte(5) {}

            Array.Copy(info.IP, slaves_info(n).IP, info.IP.Length)
            Array.Copy(info.Gateway, slaves_info(n).Gateway, info.Gateway.Length)
            Array.Copy(info.Submask, slaves_info(n).Submask, info.Submask.Length)
            Array.Copy(info.MAC, slaves_info(n).MAC, info.MAC.Length)

            ' --- Copy other fields
            slaves_info(n).id = info.id
            slaves_info(n).modelCode = info.modelCode
            slaves_info(n).meldarelDeviceCode = info.meldarelDeviceCode
            slaves_info(n).modelo = info.modelo
            slaves_info(n).outputsCount = info.outputsCount
            slaves_info(n).firstOutputId = info.firstOutputId

            ' --- Auto increment id
            info.id += CByte(1)

            ' --- First output id for the next device
            info.firstOutputId += CType(info.outputsCount, UInt16)

        Next

        'Retorna el arreglo
        Return slaves_info

exErr:
        Return Nothing

    End Function

#End Region

#Region " PING MONITOR FOR FLEXNET "

    ''' <summary>
    ''' Inicializar
    ''' </summary>
    Private Sub LinkMonitorInit()

        'Validar si la construccion es valida
        If neo Is Nothing Then GoTo exErr
        ' The grid is built only for a connected master that already has a slave table. Any other
        ' case clears the grid and sets devCount to 0.
        If Not neo.Connected Then GoTo exErr

        If Not neo.NeoConfig.deviceInfo.master Then GoTo exErr
        If neo.NeoConfig.flexnetSlaves Is Nothing Then GoTo exErr

        'Detener si la monitorea esta habilitada
        LinkMonitorStop()

        Dim colName As String
        Dim row As System.Windows.Forms.DataGridViewColumn
        Dim wColFn As Integer = 40

        'La cantidad de elementos a monitorear
        lm.devCount = neo.NeoConfig.flexnetSlaves.Length

        'Validar los minimos y maximos para la cantidad de dispositivos
        If lm.devCount < LINK_MONITOR_MIN_DEV Then lm.devCount = LINK_MONITOR_MIN_DEV
        If lm.devCount > LINK_MONITOR_MAX_DEV Then lm.devCount = LINK_MONITOR_MAX_DEV

        ' Fewer columns get wider cells: up to 25 devices get 50 pixels, up to 37 get 45, and 50
        ' or more get 40. Counts from 38 to 49 keep the default of 40.
        If lm.devCount <= 25 Then
            wColFn = 50
        ElseIf lm.devCount <= 37.5 Then
            wColFn = 45
        ElseIf lm.devCount >= 50 Then
            wColFn = 40
        End If

        'Reservar la memoria para manejar el error MAX
        ReDim lm.maxErrors(lm.devCount - 1)

        'Limpiar eventos
        dgFlexLinkMonitor.Rows.Clear()

        'Validar si debo agregar filas
        While dgFlexLinkMonitor.ColumnCount > 1
            dgFlexLinkMonitor.Columns.Remove(dgFlexLinkMonitor.Columns(dgFlexLinkMonitor.ColumnCount - 1))
        End While
        dgFlexLinkMonitor.Columns(0).Frozen = True

        'Agrego las fuentes
        For i = 1 To lm.devCount

            'Agregar la fila
            row = New System.Windows.Forms.DataGridViewColumn(dgFlexLinkMonitor.Columns(0).CellTemplate)

            row.MinimumWidth = 40
            row.Width = wColFn
            row.AutoSizeMode = DataGridViewAutoSizeColumnMode.None

            row.CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            row.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            colName = "Col" & i.ToString
            row.Name = colName
            dgFlexLinkMonitor.Columns.Add(row)
            row = Nothing

        Next

        'Agregar los titulos fijos
        dgFlexLinkMonitor.Rows.Add(7)
        dgFlexLinkMonitor.Rows(0).Cells(0).Value = "Device"

        dgFlexLinkMonitor.Rows(M_PING_ERROR_MAX).Cells(0).Value = "Ping Errors (max)"
        dgFlexLinkMonitor.Rows(M_PING_ERROR).Cells(0).Value = "Ping Errors (interval)"
        dgFlexLinkMonitor.Rows(M_TX_BRO).Cells(0).Value = "Master TX (bro)"
        dgFlexLinkMonitor.Rows(M_TX_UNI).Cells(0).Value = "Master TX (uni)"

        dgFlexLinkMonitor.Rows(S_RX_BRO).Cells(0).Value = "Slave RX (bro)"
        dgFlexLinkMonitor.Rows(S_RX_UNI).Cells(0).Value = "Slave RX (uni)"

        'Numero de columnas para cada dispositivo
        For X As Integer = 1 To dgFlexLinkMonitor.Columns.Count - 1
            ' Column X is headed with X+1, so the first device column reads "2", matching the
            ' first slave id in the test table and the combo's extension entries.
            dgFlexLinkMonitor.Rows(0).Cells(X).Value = (X + 1).ToString
        Next
        ScheduleLayoutLinkMonitorPanels()
        Return

exErr:
        lm.devCount = 0
        dgFlexLinkMonitor.Rows.Clear()

    End Sub

    ''' <summary>
    ''' Inicializar la prueba de conexion
    ''' </summary>
    Private Sub LinkMonitorStart()

        Dim tmp As String

        'Validar el estado
        If Not Iniciado Then Return
        If neo Is Nothing Then Return

        'Starting
        If lm.running Then Return
        ' Running is set before the connections are opened, and LinkMonitorStop closes whatever
        ' part of neoExtensions exists.
        lm.running = True

        'Todos los limpios
        For X As Integer = 1 To dgFlexLinkMonitor.ColumnCount - 1
            ' Only the two ping-error rows are blanked. The traffic rows keep their old values
            ' until the next readback.
            dgFlexLinkMonitor.Rows(1).Cells(X).Value = String.Empty
            dgFlexLinkMonitor.Rows(2).Cells(X).Value = String.Empty
        Next X

        'Open slaves
        If Not neo.NeoConfig.flexnetSlaves Is Nothing Then
            ' One connection per slave, opened on the slave's dotted IP. The array index matches
            ' the slave's position in the master table and its grid column minus one.
            ReDim neoExtensions(neo.NeoConfig.flexnetSlaves.Length - 1)
            For N As Integer = 0 To neo.NeoConfig.flexnetSlaves.Length - 1

                tmp = neo.NeoConfig.flexnetSlaves(N).IP(0).ToString & "."
                tmp &= neo.NeoConfig.flexnetSlaves(N).IP(1).ToString & "."
                tmp &= neo.NeoConfig.flexnetSlaves(N).IP(2).ToString & "."
                tmp &= neo.NeoConfig.flexnetSlaves(N).IP(3).ToString

                neoExtensions(N) = New NEO240EN
                neoExtensions(N).foConnect(tmp, 60000, False, Nothing)

            Next

        End If

    End Sub

    ''' <summary>
    ''' Detener los monitor
    ''' </summary>
    Private Sub LinkMonitorStop()

        'Validar el estado
        If Not Iniciado Then Return
        If neo Is Nothing Then Return

        'Stopping
        If Not lm.running Then Return
        ' Stop does nothing when the monitor is not running. Otherwise it closes, disposes and
        ' clears every extension connection.
        lm.running = False

        'Close slave
        If Not neoExtensions Is Nothing Then
            For N As Integer = 0 To neoExtensions.Length - 1
                neoExtensions(N).pClose()
                neoExtensions(N).Dispose()
                neoExtensions(N) = Nothing
            Next
            neoExtensions = Nothing
        End If

    End Sub


#Region " RUTINA DEL MONITOR "

    ''' <summary>
    ''' Text shown when a loop monitor value is not available.
    ''' </summary>
    Private Const LOOP_MONITOR_UNAVAILABLE As String = "--"
    ''' <summary>
    ''' Loop monitor: status running.
    ''' </summary>
    Private Const LOOP_SUPERVISION_STATUS_RUNNING As UInt32 = &H1
    ''' <summary>
    ''' Loop monitor: BROKEN_RING status.
    ''' </summary>
    Private Const LOOP_SUPERVISION_STATUS_BROKEN_RING As UInt32 = &H2
    ''' <summary>
    ''' Loop monitor: No link on backup port.
    ''' </summary>
    Private Const LOOP_SUPERVISION_STATUS_MISSING_LINK As UInt32 = &H4
    ''' <summary>
    ''' Loop monitor: Stopping loop due backup unit activation.
    ''' </summary>
    Private Const LOOP_SUPERVISION_STATUS_HALTED As UInt32 = &H8
    ''' <summary>
    ''' Normal operation token counter base line.
    ''' </summary>
    Private Const LOOP_TOKEN_BASELINE As UInt32 = &H29
    ''' <summary>
    ''' Token stops counter on this value
    ''' </summary>
    Private Const LOOP_TOKEN_MISSING_LIMIT As UInt32 = &H14
    ''' <summary>
    ''' Right margin of the link monitor panels.
    ''' </summary>
    Private Const LINK_MONITOR_RIGHT_MARGIN As Integer = 40
    ''' <summary>
    ''' Extra width for broadcast statistic columns and scrollbar.
    ''' </summary>
    Private Const LINK_MONITOR_GRID_EXTRA As Integer = 100

    ''' <summary>
    ''' Controlador del timer del monitor de Flexnet
    ''' </summary>
    Private Sub TimerLinkMonitor_Tick(sender As Object, e As System.EventArgs) Handles TimerLinkMonitor.Tick
        ' Every path after en is set reaches exErr, which flips the request/readback phase and
        ' releases the busy flag. The early returns above it skip both.
        On Error GoTo exErr

        'Validar procesamiento en proceso
        Static en As Boolean = False
        ' Alternates on each completed tick: a tick that sends the requests is followed by a tick
        ' that reads the answers back, so the devices get one interval to reply.
        Static enGetFlexnetLinkMonitor As Boolean = True

        'Empieza la exploracion manual
        If Not Iniciado Then Return
        If neo Is Nothing Then Return
        If Not neo.Connected Then Return
        If en Then Return

        Dim readLinkMonitor() As sNEO240EN_FLEXNET_LINK_MONITOR_NODE = Nothing
        Dim loopReadback As sNEO240EN_LOOP_SUPERVISION_MONITOR
        Dim loopReadbackValid As Boolean

        ' More slaves than grid columns forces a grid rebuild, and nothing else happens on this
        ' tick.
        If lm.devCount < neo.NeoConfig.flexnetSlaves.Length Then
            Me.LinkMonitorInit()
            Return
        End If

        ' Leaving the monitor tab closes the extension connections. Coming back reopens them on
        ' the next tick, and the tick after that starts polling.
        If Not Me.TabControlMain.SelectedTab.Equals(Me.TabPageLinkMonitor) Then
            Me.LinkMonitorStop()
            Return
        End If

        If Not lm.running Then
            Me.LinkMonitorStart()
            Return
        End If

        en = True

        ' After a reset, the next five ticks send a clear command to the master and to every
        ' connected extension and send no statistics requests.
        If lm.statsResetCoundown > 0 Then
            lm.statsResetCoundown -= 1

            neo.foClearFlexnetPingMonitor()
            If Not neoExtensions Is Nothing Then
                For Each neo As NEO240EN In neoExtensions
                    If neo.Connected Then
                        neo.foClearFlexnetPingMonitor()
                    End If
                Next
            End If

            ' Set here and flipped at exErr, so the first tick after the countdown reads back
            ' without sending a request first.
            enGetFlexnetLinkMonitor = True
        Else
            If enGetFlexnetLinkMonitor Then
                ' Sends the statistics requests only. The answers are read on the next tick
                ' through the readback calls.
                neo.foGetFlexLinkMonitor()
                If Not neoExtensions Is Nothing Then
                    For Each neo As NEO240EN In neoExtensions
                        If neo.Connected Then
                            neo.foGetFlexLinkMonitor()
                        End If
                    Next
                End If
            Else

                'Get data
                neo.foGetFlexLinkMonitorReadback(readLinkMonitor)

                If Not readLinkMonitor Is Nothing Then
                    For devT As Integer = 0 To readLinkMonitor.Length - 1
                        If devT >= dgFlexLinkMonitor.ColumnCount Then Exit For

                        ' Keeps the highest interval error count per device column. For example,
                        ' readings 0, 3 and 1 leave 3 in the max row until a reset.
                        If readLinkMonitor(devT).pingErr > lm.maxErrors(devT) Then
                            lm.maxErrors(devT) = readLinkMonitor(devT).pingErr
                        End If
                        dgFlexLinkMonitor.Rows(Me.M_PING_ERROR).Cells(devT + 1).Value = readLinkMonitor(devT).pingErr.ToString
                        dgFlexLinkMonitor.Rows(Me.M_PING_ERROR_MAX).Cells(devT + 1).Value = lm.maxErrors(devT).ToString
                        dgFlexLinkMonitor.Rows(Me.M_TX_UNI).Cells(devT + 1).Value = readLinkMonitor(devT).txUni.ToString
                        dgFlexLinkMonitor.Rows(Me.M_TX_BRO).Cells(devT + 1).Value = readLinkMonitor(devT).txBro.ToString

                        If readLinkMonitor(devT).pingErr > 0 Then
                            dgFlexLinkMonitor.Rows(Me.M_PING_ERROR).Cells(devT + 1).Style.ForeColor = Color.Red
                        Else
                            dgFlexLinkMonitor.Rows(Me.M_PING_ERROR).Cells(devT + 1).Style.ForeColor = Color.Black
                        End If

                    Next
                End If
                'Get loop monitor data
                neo.foGetFlexLoopSupervisionMonitorReadback(loopReadback, loopReadbackValid)
                ' The master's loop-supervision readback is shown on every readback tick. An
                ' invalid readback clears the labels to "--".
                UpdateLoopSupervisionMonitor(loopReadback, loopReadbackValid)

                If Not neoExtensions Is Nothing Then
                    For devT As Integer = 0 To neoExtensions.Length - 1
                        If devT >= dgFlexLinkMonitor.ColumnCount Then Exit For

                        ' Each extension reports its own receive counters. Only its first node is
                        ' shown, in the column matching its slave position.
                        neoExtensions(devT).foGetFlexLinkMonitorReadback(readLinkMonitor)

                        If Not readLinkMonitor Is Nothing AndAlso readLinkMonitor.Length >= 1 Then
                            dgFlexLinkMonitor.Rows(Me.S_RX_UNI).Cells(devT + 1).Value = readLinkMonitor(0).rxUni.ToString
                            dgFlexLinkMonitor.Rows(Me.S_RX_BRO).Cells(devT + 1).Value = readLinkMonitor(0).rxBro.ToString
                            dgFlexLinkMonitor.Rows(Me.S_RX_UNI).Cells(devT + 1).Style.ForeColor = Color.Black
                            dgFlexLinkMonitor.Rows(Me.S_RX_BRO).Cells(devT + 1).Style.ForeColor = Color.Black
                        Else
                            ' A slave with no readback is shown as "<err>" in red instead of
                            ' leaving its old numbers.
                            dgFlexLinkMonitor.Rows(Me.S_RX_UNI).Cells(devT + 1).Value = "<err>"
                            dgFlexLinkMonitor.Rows(Me.S_RX_BRO).Cells(devT + 1).Value = "<err>"
                            dgFlexLinkMonitor.Rows(Me.S_RX_UNI).Cells(devT + 1).Style.ForeColor = Color.Red
                            dgFlexLinkMonitor.Rows(Me.S_RX_BRO).Cells(devT + 1).Style.ForeColor = Color.Red
                        End If

                    Next
                End If

            End If

        End If

exErr:
        ' Flipping the phase here, after an error too, keeps the request/readback alternation
        ' going on every tick that got past the checks.
        enGetFlexnetLinkMonitor = Not enGetFlexnetLinkMonitor
        en = False

    End Sub

    Private Sub btnResetStats_Click(sender As Object, e As EventArgs) Handles btnResetStats.Click
        'Reset local statistic
        lm.statsResetCoundown = 5
        'Reset controls
        If Not (lm.maxErrors Is Nothing) Then
            For f As Integer = 0 To lm.maxErrors.Length - 1
                lm.maxErrors(f) = 0
            Next
        End If
        'Clear loop monitor values
        ClearLoopSupervisionMonitor()
    End Sub

#End Region

#Region " LOOP SUPERVISION "

    Private Sub ClearLoopSupervisionMonitor()
        ' Shows "--" in every loop-supervision label. Used when a readback is invalid and when
        ' statistics are reset.
        labelLoopStatusValue.Text = LOOP_MONITOR_UNAVAILABLE
        labelLoopSentTokensValue.Text = LOOP_MONITOR_UNAVAILABLE
        labelLoopRecvTokensValue.Text = LOOP_MONITOR_UNAVAILABLE
        labelLoopCurrentTokenValue.Text = LOOP_MONITOR_UNAVAILABLE
        labelLoopTokenMaxValue.Text = LOOP_MONITOR_UNAVAILABLE
        labelLoopOpenBackupValue.Text = LOOP_MONITOR_UNAVAILABLE
        labelLoopStormDetectedValue.Text = LOOP_MONITOR_UNAVAILABLE
        labelLoopSendFailValue.Text = LOOP_MONITOR_UNAVAILABLE
    End Sub

    Private Function FormatLoopSupervisionStatus(status As UInt32) As String
        ' Flags are checked by priority: missing link, then halted, then broken ring, then
        ' running. For example, a status with the running and broken-ring bits set reads "Broken
        ' Ring", and a status with the running and missing-link bits set reads "No link on backup
        ' port".
        If (status And LOOP_SUPERVISION_STATUS_MISSING_LINK) <> 0 Then
            Return "No link on backup port"
        ElseIf (status And LOOP_SUPERVISION_STATUS_HALTED) <> 0 Then
            ' A halted loop is shown as forwarding on the backup unit and as halted on the main
            ' master.
            If (neo IsNot Nothing) AndAlso neo.NeoConfig.deviceInfo.masterBkpConfig.iAmBackup Then
                Return "Forwarding (backup-device)"
            Else
                Return "Halted (backup port off)"
            End If
        ElseIf (status And LOOP_SUPERVISION_STATUS_BROKEN_RING) <> 0 Then
            Return "Broken Ring (backup port activated)"
        ElseIf (status And LOOP_SUPERVISION_STATUS_RUNNING) <> 0 Then
            Return "Running (backup port off)"
        Else
            Return "Stopped (backup port off)"
        End If
    End Function

    Private Sub UpdateLoopSupervisionMonitor(ByRef readback As sNEO240EN_LOOP_SUPERVISION_MONITOR, valid As Boolean)
        If Not valid Then
            ClearLoopSupervisionMonitor()
            Return
        End If

        labelLoopStatusValue.Text = FormatLoopSupervisionStatus(readback.status)

        ' A backup unit that is halted but still has its backup-port link gets no valid token
        ' data, so every counter shows "--" instead of numbers.
        If ((readback.status And LOOP_SUPERVISION_STATUS_HALTED) <> 0) AndAlso ((readback.status And LOOP_SUPERVISION_STATUS_MISSING_LINK) = 0) AndAlso (neo IsNot Nothing) AndAlso neo.NeoConfig.deviceInfo.masterBkpConfig.iAmBackup Then
            'Backup device is halted and no valid tokens are received.
            labelLoopSentTokensValue.Text = LOOP_MONITOR_UNAVAILABLE
            labelLoopRecvTokensValue.Text = LOOP_MONITOR_UNAVAILABLE
            labelLoopCurrentTokenValue.Text = LOOP_MONITOR_UNAVAILABLE
            labelLoopTokenMaxValue.Text = LOOP_MONITOR_UNAVAILABLE
            labelLoopOpenBackupValue.Text = LOOP_MONITOR_UNAVAILABLE
            labelLoopStormDetectedValue.Text = LOOP_MONITOR_UNAVAILABLE
            labelLoopSendFailValue.Text = LOOP_MONITOR_UNAVAILABLE
            Return
        End If

        labelLoopSentTokensValue.Text = readback.sentTokens.ToString
        labelLoopRecvTokensValue.Text = readback.recvTokens.ToString
        labelLoopCurrentTokenValue.Text = FormatMissingTokens(readback.currentTokenCount)
        labelLoopTokenMaxValue.Text = FormatMissingTokens(readback.tokenCountMax)
        labelLoopOpenBackupValue.Text = readback.openBackupCount.ToString
        labelLoopStormDetectedValue.Text = readback.stormDetectedCount.ToString
        labelLoopSendFailValue.Text = readback.sendFailCount.ToString
    End Sub

    ''' <summary>
    ''' The token counters are shown as missing tokens against the stop limit. Counts at or below
    ''' the baseline show 0. For example, a counter of 45 is 4 above the baseline and reads "4 /
    ''' 20".
    ''' </summary>
    Private Function FormatMissingTokens(tokenCounter As UInt32) As String
        Dim missingTokens As UInt32 = 0

        If tokenCounter > LOOP_TOKEN_BASELINE Then
            missingTokens = tokenCounter - LOOP_TOKEN_BASELINE
        End If

        Return missingTokens.ToString & " / " & LOOP_TOKEN_MISSING_LIMIT.ToString
    End Function

#End Region

#End Region

#Region " SUBNET BROADCAST "

    Private Function CheckValidIp(ipText As String) As Boolean
        Dim Ip As IPAddress = Nothing
        If ipText Is Nothing Then Return False
        ' Requires at least 7 characters and exactly three dots before parsing, so only dotted
        ' four-part addresses pass. Shorter forms that IPAddress.TryParse would otherwise accept
        ' fail.
        If ipText.Length < 7 Then Return False
        If ipText.Split(".").Length - 1 <> 3 Then Return False
        If Not IPAddress.TryParse(ipText, Ip) Then Return False
        Return True
    End Function

    Private Sub checkEnableSubnetBroadcastMode_CheckedChanged(sender As Object, e As EventArgs) Handles checkEnableSubnetBroadcastMode.CheckedChanged
        If Automatico Then Return
        If neo Is Nothing Then Return
        If neo.Connected = False Then Return

        ' Sends the new checkbox state straight to the master. Timer1 later mirrors the device
        ' flag back into the box under Automatico.
        neo.foSetFlexnetSubnetBroadcastEnable(Me.checkEnableSubnetBroadcastMode.Checked)
    End Sub

#End Region

#Region " Size change "

    Private Sub formFlexnetMaster_SizeChanged(sender As System.Object, e As System.EventArgs) Handles Me.SizeChanged
        ' SizeChanged also fires while InitializeComponent sets the size, before the fields exist.
        ' Iniciado is still False then. A top-level window has no parent and follows its own width.
        If Not Iniciado Then Return
        ' Both group boxes stretch to the available width, keeping their left positions and a
        ' 20-pixel right gap.
        Dim areaWidth As Integer = If(Me.Parent Is Nothing, Me.ClientSize.Width, Me.Parent.Width)
        Me.GroupBoxLinkedDevs.Width = areaWidth - Me.GroupBoxLinkedDevs.Location.X - 20

        Me.GroupBoxExtraInfo.Width = areaWidth - Me.GroupBoxExtraInfo.Location.X - 20
        LayoutLinkMonitorPanels()
    End Sub

    Private Sub ScheduleLayoutLinkMonitorPanels()
        ' Before the window handle exists, BeginInvoke cannot be used, so layout runs at once.
        ' Otherwise it is posted to run after the current event, when control sizes have settled.
        If Not IsHandleCreated Then
            LayoutLinkMonitorPanels()
            Return
        End If
        BeginInvoke(New MethodInvoker(AddressOf LayoutLinkMonitorPanels))
    End Sub

    Private Sub LayoutLinkMonitorPanels()
        Dim contentWidth As Integer = 0
        Dim desiredWidth As Integer
        Dim availableWidth As Integer
        Dim rightPanelLeft As Integer
        Dim rightPanelRight As Integer

        If dgFlexLinkMonitor.Columns Is Nothing OrElse dgFlexLinkMonitor.Columns.Count <= 0 Then
            Return
        End If

        ' Column 0 is fitted to its labels only when rows exist. The total of all column widths
        ' sets the width the grid needs.
        If dgFlexLinkMonitor.Rows.Count > 0 Then
            dgFlexLinkMonitor.AutoResizeColumn(0, DataGridViewAutoSizeColumnMode.AllCells)
        End If

        For Each col As DataGridViewColumn In dgFlexLinkMonitor.Columns
            contentWidth += col.Width
        Next
        If contentWidth <= 0 Then
            Return
        End If

        desiredWidth = contentWidth + LINK_MONITOR_GRID_EXTRA
        ' At first this holds the group's border width, the difference between its outer and
        ' client widths, which is added to both width candidates below.
        rightPanelRight = Math.Max(0, GroupLinkMonitor.Width - GroupLinkMonitor.ClientSize.Width)

        'Both monitor groups share the same width.
        rightPanelLeft = dgFlexLinkMonitor.Location.X + desiredWidth + LINK_MONITOR_RIGHT_MARGIN + rightPanelRight
        rightPanelRight = labelLoopSendFailValue.Right + LINK_MONITOR_RIGHT_MARGIN + rightPanelRight
        ' The group takes the larger of the width the grid needs and the width the loop labels
        ' need. For example, 870 pixels of columns plus 100 extra, a grid at X 6, a 40-pixel
        ' margin and a 6-pixel border give 1022.
        rightPanelLeft = Math.Max(rightPanelLeft, rightPanelRight)

        If TabControlMain.SelectedTab Is TabPageLinkMonitor Then
            ' Limited to the visible tab width only while the monitor tab is shown and wider than
            ' 200 pixels, since a hidden tab can report a size too small to use. The limit is
            ' never below 1.
            If TabPageLinkMonitor.ClientSize.Width > 200 Then
                availableWidth = TabPageLinkMonitor.ClientSize.Width - GroupLinkMonitor.Location.X - 20
                availableWidth = Math.Max(1, availableWidth)
                rightPanelLeft = Math.Min(rightPanelLeft, availableWidth)
            End If
        End If

        GroupLinkMonitor.Width = rightPanelLeft
        GroupLoopSupervisionMonitor.Width = rightPanelLeft
        ' The grid fills the group's client area, minus its left offset and the right margin.
        dgFlexLinkMonitor.Width = GroupLinkMonitor.ClientSize.Width - dgFlexLinkMonitor.Location.X - LINK_MONITOR_RIGHT_MARGIN

    End Sub

#End Region

#Region " MASTER BACKUP CONFIGURATION "

    Private Sub btnDiscardChanges_Click(sender As Object, e As EventArgs) Handles btnDiscardChanges.Click
        ' Leaving edit mode and marking the screen dirty makes the next Timer1 tick repaint the
        ' labels from the device, so nothing the user typed is kept.
        backupModeEditActive = False
        UpdateBackupConfigVisibility()
        updateScreen = True
        'Return to module default state
    End Sub

    Private Sub btnConfirmChanges_Click(sender As Object, e As EventArgs) Handles btnConfirmChanges.Click
        If Automatico Then Return
        If Not Iniciado Then Return
        If neo Is Nothing Then Return
        If neo.Connected = False Then Return

        'Check valid values
        If Not (CheckValidIp(textMasterIp1.Text) And CheckValidIp(textMasterIp2.Text)) Then
            MessageBox.Show("Error on IP address configuration, please correct values and try again", "Bad IP configuration", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        If checkBackupEnable.Checked And (textMasterIp1.Text.Trim.ToLower = textMasterIp2.Text.Trim.ToLower) Then
            MessageBox.Show("Error: IP addresses cannot be the same, please correct values and try again", "Bad IP configuration", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' The new settings reach the labels only through the master's next data update. Edit mode
        ' ends right away.
        neo.foSetMasterBackupModeConfig(checkBackupEnable.Checked, textMasterIp1.Text, textMasterIp2.Text)

        backupModeEditActive = False
        UpdateBackupConfigVisibility()
        updateScreen = True
        'Return to module default state
    End Sub

    Private Sub MainMasterIP_TextChanged(sender As Object, e As EventArgs) Handles textMasterIp1.TextChanged, textMasterIp2.TextChanged
        'Keep visual helping change
        If CheckValidIp(sender.Text) Then
            sender.ForeColor = Color.Black
        Else
            sender.ForeColor = Color.Red
        End If
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If neo Is Nothing Then Return
        If Not Iniciado Then Return
        If neo.Connected = False Then Return

        'Do not allow enter into edit mode if neo is in EMG state
        If neo.EmergencyStatusActive(0) Then
            MessageBox.Show("Forbidden operation in EMG state", "Forbidden", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' The fields are filled from the labels under Automatico, so that the change handlers
        ' treat these writes as done by code.
        Automatico = True
        textMasterIp1.Text = labelMasterIp1.Text
        textMasterIp2.Text = labelMasterIp2.Text
        checkBackupEnable.Checked = neo.NeoConfig.deviceInfo.masterBkpConfig.enable
        Automatico = False
        backupModeEditActive = True
        UpdateBackupConfigVisibility()
        updateScreen = True
    End Sub

    Private Sub UpdateBackupConfigVisibility()
        'Status
        btnDiscardChanges.Visible = backupModeEditActive
        btnConfirmChanges.Visible = backupModeEditActive
        labelEditBackup.Visible = backupModeEditActive
        textMasterIp1.Visible = backupModeEditActive
        textMasterIp2.Visible = backupModeEditActive
        checkBackupEnable.Visible = backupModeEditActive
        btnEdit.Visible = Not backupModeEditActive
        labelMasterIp1.Visible = Not backupModeEditActive
        labelMasterIp2.Visible = Not backupModeEditActive
        labelBackupEnabled.Visible = Not backupModeEditActive
        label7.Visible = Not backupModeEditActive
        labelStatus.Visible = Not backupModeEditActive
    End Sub

#End Region

End Class

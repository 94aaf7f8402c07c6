' Shows, one grid row per output, the zone-matrix output data read from an extension device.
' Connect opens a NEO240EN session to the given IP, enables sync for DV_32960 only and goes
' online; Disconnect and Dispose close the session. The caller runs RefreshInfo repeatedly. Each
' pass checks the connection and rejects master devices, then compares a counter held in two data
' buffers. It refills the rows from NeoConfig.zm_ex.outputs only when both copies agree, are
' non-negative and differ from the last value drawn. Between calls, neo, lastDataVersion and
' deviceIp carry the session state.
Imports MELDAREL.Device
Public Class myFlexnetSlaveInfoTable
    ' rappresentazione tabellare del contenuto del dataVersion 32960 di una extension
    ' le derive da 32960 hanno formattazione temporanea
    Private WithEvents neo As NEO240EN = Nothing
    ' controlli
    Private table As TableLayoutPanel = Nothing
    Private titleLabel As Windows.Forms.Label = Nothing
    Private dgInfo As Windows.Forms.DataGridView = Nothing ' contenitore configurazione uscite slave
    ' colonne header per la he_outputs dgInfo
    Private cOutId As DataGridViewTextBoxColumn
    Private cOutGain As DataGridViewTextBoxColumn
    Private cZoneId As DataGridViewTextBoxColumn
    Private cZoneGain As DataGridViewTextBoxColumn
    Private cSrcId As DataGridViewTextBoxColumn
    Private cSrcSimeId As DataGridViewTextBoxColumn
    Private cSrcGain As DataGridViewTextBoxColumn
    Private cSrcBundle As DataGridViewTextBoxColumn
    Private cSrcChannel As DataGridViewTextBoxColumn
    Private cOutMute As DataGridViewCheckBoxColumn
    Private cOutLoud As DataGridViewCheckBoxColumn
    Private cOutEq As DataGridViewCheckBoxColumn
    Private cZoneMute As DataGridViewCheckBoxColumn
    Private cSrcMute As DataGridViewCheckBoxColumn

    ''' <summary>
    ''' Index of the counter read from both pvdll and pvneo. Buffers with fewer than 42 entries are
    ''' skipped.
    ''' </summary>
    Private DATA_VERSION_EXTENSION_ZM As UInt16 = 41
    ''' <summary>
    ''' Written only after a pass gets through every check, so a skipped or failed pass is retried
    ''' on the next call.
    ''' </summary>
    Private lastDataVersion As Int16 = 0 ' evita refresh non necessari

    ''' <summary>
    ''' Set only after foConnect succeeds and emptied whenever the session is dropped. The title
    ''' line shows it.
    ''' </summary>
    Private deviceIp As String = String.Empty

    Public ReadOnly Property Connected As Boolean
        Get
            ' AndAlso keeps neo.Connected from being read when neo is Nothing.
            Connected = Not neo Is Nothing AndAlso neo.Connected
        End Get
    End Property
    Public ReadOnly Property device_ip As String
        Get
            device_ip = deviceIp
        End Get
    End Property

    ' inizializza i dati e prepara il form
    Public Sub New(ByRef parent As Object, ByVal loc As Point)
        ' build default objects
        BuildFormComponents(parent, loc)
    End Sub
    ' ripulisce e scarica la tabella
    Public Sub Dispose()
        Disconnect()
        table = Nothing
    End Sub
    ' func: effettua connessione verso dispositivo specificato
    Public Sub Connect(ByVal extension_ip As String)
        ' The old session is closed and disposed before a new object is made, so each table holds
        ' at most one session.
        If Not neo Is Nothing Then
            neo.pClose()
            neo.Dispose()
            neo = Nothing
        End If
        neo = New MELDAREL.Device.NEO240EN
        ' A new connection must redraw on its first valid counter, whatever its value.
        lastDataVersion = -1
        ' Only a "state" of 1 counts as success. Any other value disposes the new object and
        ' empties deviceIp, which leaves the table disconnected.
        If neo.foConnect(extension_ip, 60000, False, Nothing)("state") = 1 Then
            neo.BroadcastMode = False
            neo.SetParameterSyncEnable(NEO240EN.NEO_DATA_VERSIONS.DV_1234, False)
            neo.SetParameterSyncEnable(NEO240EN.NEO_DATA_VERSIONS.DV_32960, True)
            neo.pSetOnline(False, 0, 0, 140)
            deviceIp = extension_ip
        Else
            ' stop
            neo.pClose()
            neo.Dispose()
            neo = Nothing
            deviceIp = String.Empty
        End If
    End Sub
    ' func: chiude eventuale connessione
    Public Sub Disconnect()
        ' Does nothing when already disconnected, so Dispose and Connect can call it without
        ' checking first.
        If Not neo Is Nothing Then
            neo.pClose()
            neo.Dispose()
            neo = Nothing
            deviceIp = String.Empty
        End If
    End Sub
    ' func: rinfresca informazioni base (conversione data version nel caso il tool sia ancora in uso per le versioni precedenti )
    Public Sub RefreshInfo()
        ' Any runtime error jumps to g_end. The grid may then be half written, and lastDataVersion
        ' keeps its old value, so the next call tries again.
        On Error GoTo g_end

        Dim shrt() As Int16
        Dim v32960() As Int16
        Dim ch As Integer

        Dim b_refresh As Boolean = True, b_conn As Boolean = True

        ' aggiorna stato connessione / dati 
        If neo Is Nothing Then
            b_conn = False
        ElseIf Not neo.Connected Then
            b_conn = False
        End If

        If Not b_conn Then
            titleLabel.Text = "No active connection"
            ' azzera tutto perche' non c'e' connessione
            For ch = 0 To dgInfo.Rows.Count - 1
                dgInfo.Rows(ch).SetValues("", "", False, False, False, "", "", False, "", "", "", False, "", "")
            Next
            GoTo g_end
        End If

        ' Only extensions are shown. A master device blanks the rows just like a lost connection.
        If neo.NeoConfig.deviceInfo.master Then
            titleLabel.Text = "Error: connected to NEO_Master device"
            ' azzera tutto perche' connesso al device sbagliato (dev'essere una extension)
            For ch = 0 To dgInfo.Rows.Count - 1
                dgInfo.Rows(ch).SetValues("", "", False, False, False, "", "", False, "", "", "", False, "", "")
            Next
            GoTo g_end
        End If

        titleLabel.Text = "Connected to NEO_Extension with IP " & deviceIp

        ' estrae dati locali
        shrt = neo.pvdll
        ' Worked example: pvdll(41)=7, pvneo(41)=7 and lastDataVersion=6 redraws the grid and
        ' stores 7. A later call that still sees 7 exits at once. If pvneo(41) reads 8 while
        ' pvdll(41) reads 7, the pass waits until the two match.
        v32960 = neo.pvneo

        ' check buffer lengths
        If shrt Is Nothing Or neo.pvneo Is Nothing Then GoTo g_end
        ' Both buffers need at least 42 entries so that index 41 exists.
        If shrt.Length < (DATA_VERSION_EXTENSION_ZM + 1) OrElse
            v32960.Length < (DATA_VERSION_EXTENSION_ZM + 1) Then GoTo g_end

        ' condizioni di refresh: dv = 32960, cur_value = sync_value, cur_value <> last_refreshed_value
        If shrt(DATA_VERSION_EXTENSION_ZM) < 0 OrElse v32960(DATA_VERSION_EXTENSION_ZM) < 0 Then GoTo g_end
        ' A negative counter on either side, or a mismatch between the two, skips the pass without
        ' touching the grid.
        If shrt(DATA_VERSION_EXTENSION_ZM) <> v32960(DATA_VERSION_EXTENSION_ZM) Then GoTo g_end
        If shrt(DATA_VERSION_EXTENSION_ZM) = lastDataVersion Then GoTo g_end

        ' effettua analisi formato dati
        With neo.NeoConfig.zm_ex
            ' With no outputs, the rows are cleared and b_refresh is set to False. lastDataVersion
            ' is still updated below, so the empty grid stays until the counter changes.
            If .outputs Is Nothing Then
                ' dv e' errato, svuota le uscite visualizzate
                dgInfo.Rows.Clear()
                b_refresh = False
            ElseIf .outputs.Length <= 0 Then
                dgInfo.Rows.Clear()
                b_refresh = False
            ' A change in count rebuilds the rows to match. For example, 8 default rows and 12
            ' outputs give 12 fresh rows. When the counts already match, b_refresh stays True from
            ' its start value and the existing rows are overwritten.
            ElseIf .outputs.Length <> dgInfo.Rows.Count Then
                dgInfo.Rows.Clear()
                dgInfo.Rows.Add(.outputs.Length)
                b_refresh = True
            End If
            ' scaricamento informazioni nel contenitore NEO_Master
            If b_refresh Then
                For ch = 0 To .outputs.Length - 1
                    With .outputs(ch)
                        dgInfo.Rows(ch).SetValues(.outputId, .gain,
                                                  .mute, .loudness, .equalizer,
                                                  .zone_id, .zone_gain, .zone_mute,
                                                  .src_id, .src_simeId, .src_gain, .src_mute,
                                                  .src_cn_bundle, .src_cn_channel)
                    End With
                Next
            End If
        End With

        ' aggiorna synch info
        lastDataVersion = shrt(DATA_VERSION_EXTENSION_ZM)

g_end:
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Creates the title label, fourteen read-only, unsortable columns and a grid holding eight
    ''' empty rows. It then puts both into a one-column panel docked in the parent.
    ''' </summary>
    Private Sub BuildFormComponents(ByRef parent As Object, ByVal loc As Point)
        ' crea oggetti form
        titleLabel = New Windows.Forms.Label()
        titleLabel.AutoSize = True
        titleLabel.Text = "No active connection"
        titleLabel.ForeColor = Color.DarkBlue

        ' compono le colonne header della lista uscite
        cOutId = New DataGridViewTextBoxColumn()
        With cOutId
            .HeaderText = "Output ID"
            .MaxInputLength = 10
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .Width = 60
        End With
        cOutGain = New DataGridViewTextBoxColumn
        With cOutGain
            .HeaderText = "Gain"
            .MaxInputLength = 10
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .Width = 60
        End With
        cZoneId = New DataGridViewTextBoxColumn
        With cZoneId
            .HeaderText = "Zone ID"
            .MaxInputLength = 10
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .Width = 60
        End With
        cZoneGain = New DataGridViewTextBoxColumn
        With cZoneGain
            .HeaderText = "Zone Gain"
            .MaxInputLength = 10
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .Width = 65
        End With
        cSrcId = New DataGridViewTextBoxColumn
        With cSrcId
            .HeaderText = "Src ID"
            .MaxInputLength = 10
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .Width = 60
        End With
        cSrcSimeId = New DataGridViewTextBoxColumn
        With cSrcSimeId
            .HeaderText = "SimeID"
            .MaxInputLength = 10
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .Width = 60
        End With
        cSrcGain = New DataGridViewTextBoxColumn
        With cSrcGain
            .HeaderText = "Src Gain"
            .MaxInputLength = 10
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .Width = 60
        End With
        cSrcBundle = New DataGridViewTextBoxColumn
        With cSrcBundle
            .HeaderText = "Bundle"
            .MaxInputLength = 10
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .Width = 60
        End With
        cSrcChannel = New DataGridViewTextBoxColumn
        With cSrcChannel
            .HeaderText = "Channel"
            .MaxInputLength = 10
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .Width = 60
            ' Only the Channel column stretches, taking up whatever width the grid has left.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With
        cOutMute = New DataGridViewCheckBoxColumn
        With cOutMute
            .FlatStyle = System.Windows.Forms.FlatStyle.Flat
            .HeaderText = "Mute"
            .ReadOnly = True
            .Resizable = DataGridViewTriState.[False]
            .Width = 60
        End With
        cOutEq = New DataGridViewCheckBoxColumn
        With cOutEq
            .FlatStyle = System.Windows.Forms.FlatStyle.Flat
            .HeaderText = "Eq"
            .ReadOnly = True
            .Resizable = DataGridViewTriState.[False]
            .Width = 60
        End With
        cOutLoud = New DataGridViewCheckBoxColumn
        With cOutLoud
            .FlatStyle = System.Windows.Forms.FlatStyle.Flat
            .HeaderText = "Loud"
            .ReadOnly = True
            .Resizable = DataGridViewTriState.[False]
            .Width = 60
        End With
        cZoneMute = New DataGridViewCheckBoxColumn
        With cZoneMute
            .FlatStyle = System.Windows.Forms.FlatStyle.Flat
            .HeaderText = "Zone Mute"
            .ReadOnly = True
            .Resizable = DataGridViewTriState.[False]
            .Width = 65
        End With
        cSrcMute = New DataGridViewCheckBoxColumn
        With cSrcMute
            .FlatStyle = System.Windows.Forms.FlatStyle.Flat
            .HeaderText = "Src Mute"
            .ReadOnly = True
            .Resizable = DataGridViewTriState.[False]
            .Width = 60
        End With

        dgInfo = New Windows.Forms.DataGridView()
        With dgInfo
            .Dock = DockStyle.Fill
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .BackgroundColor = Color.Silver
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            ' This column order fixes the positional order of every SetValues call in RefreshInfo:
            ' out id, gain, mute, loud, eq, zone id, zone gain, zone mute, src id, simeId, src
            ' gain, src mute, bundle, channel. Change the two together.
            .Columns.AddRange(New DataGridViewColumn() {cOutId, cOutGain, cOutMute, cOutLoud, cOutEq, cZoneId, cZoneGain, cZoneMute, cSrcId, cSrcSimeId, cSrcGain, cSrcMute, cSrcBundle, cSrcChannel})
            .Location = New System.Drawing.Point(34, 44)
            .MultiSelect = False
            .Name = "dgOutputConfig"
            .RowHeadersBorderStyle = DataGridViewHeaderBorderStyle.[Single]
            .RowHeadersVisible = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Eight placeholder rows show, blanked, until the first refresh resizes the grid to
            ' the real output count.
            .Rows.Add(8)
            .BorderStyle = System.Windows.Forms.BorderStyle.None
        End With

        table = New TableLayoutPanel()
        With table
            .Padding = New Padding(10)
            .Parent = parent
            .Location = loc
            .ColumnCount = 1
            .RowCount = 2
            .GrowStyle = TableLayoutPanelGrowStyle.AddRows
            .Dock = DockStyle.Fill
            .Visible = True
            ' Only the title row gets an explicit style, a fixed 30-pixel height. The controls
            ' added next fill rows 0 and 1 in the order they are added.
            .RowStyles.Add(New RowStyle(SizeType.Absolute, 30))
            .Controls.Add(titleLabel)
            .Controls.Add(dgInfo)
        End With

    End Sub

End Class

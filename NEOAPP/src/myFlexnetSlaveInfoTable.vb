' Shows, in a read-only grid, one row per output of a connected device, with its gain, its mute,
' loudness and equalizer flags, its zone and source settings, and its bundle and channel. Connect
' replaces any open connection with a new one held in neo, turns sync off for one data group and
' on for the extension group, and sets the device online; Disconnect and Dispose close it. Each
' RefreshInfo call redraws from neo.NeoConfig.zm_ex only when pvdll and pvneo hold the same
' non-negative version for that group and that version differs from lastDataVersion, so unchanged
' data is not rewritten. With no connection, or when the device reports itself as master, every
' row is blanked instead.
Imports MELDAREL.Device

Public Class myFlexnetSlaveInfoTable
    ''' <summary>
    ''' Device connection, Nothing while disconnected or after a failed Connect; Connected and
    ''' RefreshInfo test for Nothing before using it.
    ''' </summary>
    Private WithEvents neo As NEO240EN = Nothing
    '--
    Private table As TableLayoutPanel = Nothing
    Private titleLabel As Label = Nothing
    Private dgInfo As DataGridView = Nothing
    '--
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
    ''' Index into the pvdll and pvneo version arrays for the group shown here; RefreshInfo needs
    ''' both arrays to hold at least &amp;H29 + 1 = 42 entries.
    ''' </summary>
    Private DATA_VERSION_EXTENSION_ZM As UInt16 = &H29
    ''' <summary>
    ''' Version last drawn into the grid. -1 means nothing valid is drawn, and because negative
    ''' versions are rejected, -1 never matches, so the next valid version always redraws.
    ''' </summary>
    Private lastDataVersion As Int16 = 0


    ''' <summary>
    ''' Holds the IP only while a connection is open; Connect failure and Disconnect reset it to
    ''' empty.
    ''' </summary>
    Private deviceIp As String = String.Empty

    Public ReadOnly Property Location() As Point
        Get
            ' If table is Nothing, as after Dispose, the error is skipped and an empty Point is
            ' returned; Width, Height and Size behave the same way with zero values.
            On Error Resume Next
            Return table.Location
        End Get
    End Property

    Public ReadOnly Property Width() As Integer
        Get
            On Error Resume Next
            Return table.Width
        End Get
    End Property

    Public ReadOnly Property Height() As Integer
        Get
            On Error Resume Next
            Return table.Height
        End Get
    End Property

    Public Shadows ReadOnly Property Size() As Point
        Get
            On Error Resume Next
            Return table.Size
        End Get
    End Property

    Public ReadOnly Property Connected() As Boolean
        Get
            Dim ris As Boolean

            ' Nothing counts as disconnected, so this can be read before Connect or after
            ' Disconnect.
            If neo Is Nothing Then
                ris = False
            Else
                ris = neo.Connected
            End If

            Return ris
        End Get
    End Property

    Public ReadOnly Property device_ip() As String
        Get
            Return deviceIp
        End Get
    End Property

    ''' <summary>
    ''' Builds the controls only; the grid shows "No active connection" until Connect succeeds and
    ''' RefreshInfo runs.
    ''' </summary>
    Public Sub New(ByRef parent As Object, ByVal loc As Point)
        BuildFormComponents(parent, loc)
    End Sub

    Public Sub Dispose()
        ' Closes the device before releasing the controls; disposing table also removes the title
        ' and grid that it contains.
        Disconnect()
        If Not (Me.table Is Nothing) Then Me.table.Dispose()
        Me.table = Nothing
    End Sub

    Public Sub Connect(ByVal extension_ip As String)
        ' Any earlier connection is closed and disposed first, so only one device object is ever
        ' held.
        If Not (neo Is Nothing) Then
            neo.pClose()
            neo.Dispose()
            neo = Nothing
        End If

        neo = New NEO240EN
        ' Forces the first matching version after this connect to redraw, even if it equals the
        ' version drawn for a previous device.
        lastDataVersion = -1
        ' The call's result is indexed by "state"; only 1 is taken as success, and any other value
        ' runs the cleanup branch.
        If neo.foConnect(extension_ip, 60000, False, Nothing)("state") = 1 Then
            neo.BroadcastMode = False

            ' The flex group is kept out of sync and only the extension group used by RefreshInfo
            ' is synced; both flags are set before going online.
            neo.SetParameterSyncEnable(NEO240EN.NEO_DATA_VERSIONS.DATA_VERSION_NEO_240_FLEX, False)
            neo.SetParameterSyncEnable(NEO240EN.NEO_DATA_VERSIONS.DATA_VERSION_EXTENSION_ZM, True)

            neo.pSetOnline(False, 0, 0, 140)

            deviceIp = extension_ip
        Else
            ' On failure the object is closed and dropped, so Connected returns False and
            ' RefreshInfo shows "No active connection".
            neo.pClose()
            neo.Dispose()
            neo = Nothing
            deviceIp = String.Empty
        End If
    End Sub

    Public Sub Disconnect()
        ' Has no effect when nothing is open, so it can be called repeatedly; Dispose relies on
        ' this.
        If Not (neo Is Nothing) Then
            neo.pClose()
            neo.Dispose()
            neo = Nothing
            deviceIp = String.Empty
        End If
    End Sub

    Public Sub RefreshInfo()
        ' Any runtime error jumps to errTag and ends the call silently; rows written so far stay,
        ' and lastDataVersion is not updated, so the next call tries again.
        On Error GoTo errTag

        ' Stays True when the row count already equals the output count, so existing rows are
        ' overwritten in place without clearing.
        Dim redrawh As Boolean = True
        Dim isConnected As Boolean = True

        If neo Is Nothing Then
            isConnected = False
        ElseIf Not neo.Connected Then
            isConnected = False
        End If


        ' Blank values follow the column order: text columns get "" and check box columns get
        ' False.
        If Not isConnected Then
            titleLabel.Text = "No active connection"
            lastDataVersion = -1
            For i As Integer = 0 To dgInfo.Rows.Count - 1
                dgInfo.Rows(i).SetValues("", "", False, False, False, "", "", False, "", "", "", False, "", "")
            Next
            '--------------------------------------------------
        ElseIf neo.NeoConfig.deviceInfo.master Then
            ' A master device is refused; the grid is blanked and the version reset, as with no
            ' connection.
            titleLabel.Text = BrandTextHelper.BrandText("Error: connected to NEO_Master device")
            lastDataVersion = -1
            For i As Integer = 0 To dgInfo.Rows.Count - 1
                dgInfo.Rows(i).SetValues("", "", False, False, False, "", "", False, "", "", "", False, "", "")
            Next
            '--------------------------------------------------
        Else

            titleLabel.Text = BrandTextHelper.BrandText("Connected to NEO_Extension with IP " & deviceIp)
            '--
            Dim pvdll() As Int16 = neo.pvdll
            Dim pvneo() As Int16 = neo.pvneo
            ' Every early exit below leaves the grid and lastDataVersion untouched, so the next
            ' call retries the same checks.
            If pvdll Is Nothing Or neo.pvneo Is Nothing Then Exit Sub
            If pvdll.Length < DATA_VERSION_EXTENSION_ZM + 1 Or pvneo.Length < DATA_VERSION_EXTENSION_ZM + 1 Then Exit Sub
            ' A negative version entry is treated as not yet valid.
            If pvdll(DATA_VERSION_EXTENSION_ZM) < 0 Or pvneo(DATA_VERSION_EXTENSION_ZM) < 0 Then Exit Sub
            '--------------------------------------------------------

            If pvdll(DATA_VERSION_EXTENSION_ZM) <> pvneo(DATA_VERSION_EXTENSION_ZM) Then Exit Sub 'Data is in syn with hw
            ' Example: with lastDataVersion 5 and both arrays at 5, nothing happens; if pvdll
            ' moves to 6 while pvneo is still 5, the previous check exits; once both read 6, the
            ' grid redraws and 6 is stored.
            If pvdll(DATA_VERSION_EXTENSION_ZM) = lastDataVersion Then Exit Sub
            '---------------------------------------------------------

            With neo.NeoConfig.zm_ex
                ' With no outputs the rows are cleared and nothing is written, but the version is
                ' still stored below, so the empty grid is not re-cleared until the version
                ' changes.
                If .outputs Is Nothing Then
                    dgInfo.Rows.Clear()
                    redrawh = False
                ElseIf .outputs.Length <= 0 Then
                    dgInfo.Rows.Clear()
                    redrawh = False
                ' Example: the grid starts with 8 rows; if 12 outputs arrive, the rows are
                ' cleared, 12 are added and all 12 are written.
                ElseIf .outputs.Length <> dgInfo.Rows.Count Then
                    dgInfo.Rows.Clear()
                    dgInfo.Rows.Add(.outputs.Length)
                    redrawh = True
                End If

                If redrawh Then
                    For i As Integer = 0 To .outputs.Length - 1
                        With .outputs(i)
                            ' The argument order must match the column order given to AddRange in
                            ' BuildFormComponents (the mute, loudness and eq flags follow the
                            ' gain), not the order of the field declarations.
                            dgInfo.Rows(i).SetValues(.outputId, _
                                                     .gain, _
                                                     .mute, _
                                                     .loudness, _
                                                     .equalizer, _
                                                     .zone_id, _
                                                     .zone_gain, _
                                                     .zone_mute, _
                                                     .src_id, _
                                                     .src_simeId, _
                                                     .src_gain, _
                                                     .src_mute, _
                                                     .src_cn_bundle, _
                                                     .src_cn_channel)
                        End With
                    Next
                End If
            End With

            ' Stored only after a complete redraw; an error during SetValues jumps past this line.
            lastDataVersion = pvdll(DATA_VERSION_EXTENSION_ZM)


        End If
' Shared exit for all errors in RefreshInfo.
errTag:


    End Sub

    ''' <summary>
    ''' Creates the title, the 14 grid columns and the host panel; the column order set here defines
    ''' the cell order that RefreshInfo writes.
    ''' </summary>
    Private Sub BuildFormComponents(ByRef parent As Object, ByVal loc As Point)
        titleLabel = New Label
        With titleLabel
            .AutoSize = True
            .Text = "No active connection"
            .ForeColor = Color.DarkBlue
        End With

        '--------
        cOutId = New DataGridViewTextBoxColumn
        ' Every text column is read-only, non-sortable and limited to 10 characters of input;
        ' cells are filled only by RefreshInfo.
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
            ' The last column takes any width left over once the other columns are laid out.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

        ' Check box columns have fixed widths; RefreshInfo writes Boolean values into them, and
        ' False when blanking.
        cOutMute = New DataGridViewCheckBoxColumn
        With cOutMute
            .FlatStyle = FlatStyle.Flat
            .HeaderText = "Mute"
            .ReadOnly = True
            .Resizable = DataGridViewTriState.False
            .Width = 60
        End With

        cOutEq = New DataGridViewCheckBoxColumn
        With cOutEq
            .FlatStyle = FlatStyle.Flat
            .HeaderText = "Eq"
            .ReadOnly = True
            .Resizable = DataGridViewTriState.False
            .Width = 60
        End With

        cOutLoud = New DataGridViewCheckBoxColumn
        With cOutLoud
            .FlatStyle = FlatStyle.Flat
            .HeaderText = "Loud"
            .ReadOnly = True
            .Resizable = DataGridViewTriState.False
            .Width = 60
        End With

        cZoneMute = New DataGridViewCheckBoxColumn
        With cZoneMute
            .FlatStyle = FlatStyle.Flat
            .HeaderText = "Zone Mute"
            .ReadOnly = True
            .Resizable = DataGridViewTriState.False
            .Width = 65
        End With

        cSrcMute = New DataGridViewCheckBoxColumn
        With cSrcMute
            .FlatStyle = FlatStyle.Flat
            .HeaderText = "Src Mute"
            .ReadOnly = True
            .Resizable = DataGridViewTriState.False
            .Width = 60
        End With

        '----
        dgInfo = New DataGridView
        With dgInfo
            .Dock = DockStyle.Fill
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .BackgroundColor = Color.Silver
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            ' Cell index order is id, gain, mute, loud, eq, zone id, zone gain, zone mute, src id,
            ' SimeID, src gain, src mute, bundle, channel.
            .Columns.AddRange(cOutId, _
                              cOutGain, _
                              cOutMute, _
                              cOutLoud, _
                              cOutEq, _
                              cZoneId, _
                              cZoneGain, _
                              cZoneMute, _
                              cSrcId, _
                              cSrcSimeId, _
                              cSrcGain, _
                              cSrcMute, _
                              cSrcBundle, _
                              cSrcChannel)
            .Location = New System.Drawing.Point(34, 44)
            .MultiSelect = False
            .Name = "dgOutputConfig"
            .RowHeadersBorderStyle = DataGridViewHeaderBorderStyle.Single
            .RowHeadersVisible = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Eight blank rows show before the first data arrives; RefreshInfo rebuilds the rows
            ' whenever the output count differs.
            .Rows.Add(8)
            .BorderStyle = BorderStyle.None
        End With

        '-----
        Me.table = New TableLayoutPanel
        ' One column: the first row is fixed at 30 pixels for the title, and the grid fills the
        ' row below it.
        With Me.table
            .Padding = New Padding(10)
            .Parent = parent
            .Location = loc
            .ColumnCount = 1
            .RowCount = 2
            .GrowStyle = TableLayoutPanelGrowStyle.AddRows
            .Dock = DockStyle.Fill
            .Visible = True
            .RowStyles.Add(New RowStyle(SizeType.Absolute, 30L))

            ' The order of addition places the title in row 0 and the grid in row 1.
            .Controls.Add(Me.titleLabel)
            .Controls.Add(Me.dgInfo)
        End With
    End Sub
End Class

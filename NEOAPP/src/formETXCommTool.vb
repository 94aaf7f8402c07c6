' Hosts the tool that views and edits an Ethernet switch's settings through a `NEO240EN` device
' object, with tabs for port settings, VLAN table, raw register access, static MAC table and
' runtime statistics. The constructor builds one `formEtxCommSinglePort` panel per port and, on
' some devices, one `formEtxPortStats` panel per port. Two timers drive the data flow: one
' requests register reads, the other reloads the panels from `neo.NeoConfig` and polls statistics.
' Device events arrive on the driver's thread and only store data or set flags; the timers and
' UI-thread handlers render it. The `Iniciado`, `Automatico`, `need2UpdatePanel` and `changesDone`
' flags decide when a grid edit is user input and when the panels may be overwritten.
Imports MELDAREL.Device
Imports System.IO
Public Class formETXCommTool
    ' Classes for read data from NEO
    WithEvents neo As NEO240EN

    ' Private Vars
    Private parentLoc As Point = New Point(0, 0)
    ''' <summary>
    ''' Set only as the last step of the constructor. Change handlers and timers test it so that
    ''' filling the grids and panels during construction is not taken as user edits.
    ''' </summary>
    Private Iniciado As Boolean = False
    ''' <summary>
    ''' Raised around every grid write the code makes itself. The `CellValueChanged` handlers return
    ''' at once while it is True, so programmatic fills neither write registers nor mark changes.
    ''' </summary>
    Private Automatico As Boolean = False
    Private updateScreen As Boolean = True
    ''' <summary>
    ''' Set by the device's `data_On_Date` event, Undo and Apply. It asks the refresh timer to
    ''' reload the panels from `neo.NeoConfig` once. The timer clears it after a reload.
    ''' </summary>
    Private need2UpdatePanel As Boolean = True
    ''' <summary>
    ''' True while the user has unapplied port or VLAN edits. The refresh timer never reloads the
    ''' panels while it is set, so pending edits are not overwritten.
    ''' </summary>
    Private changesDone As Boolean = False
    ''' <summary>
    ''' Five port panels, indexed A=0, B=1, DSP=2, MCU=3, X=4. The index must match the order of
    ''' `neo.NeoConfig.etx_comm.ports`, because the refresh timer pairs them by position.
    ''' </summary>
    Private port_forms() As formEtxCommSinglePort = Nothing
    ''' <summary>
    ''' Statistics panels with the same indexing as `port_forms`. They stay Nothing on devices
    ''' without `isNeoPlus`, and in that case the monitor tab that would use them is removed.
    ''' </summary>
    Private port_stats() As formEtxPortStats = Nothing
    ''' <summary>
    ''' Filled by `registerValuesReceived` on the driver thread. `_Read_Mac_Addr_Table_Entry` sets
    ''' them to Nothing and polls until they reappear, which is how it waits for its reply.
    ''' </summary>
    Private lastReadbackAddrs() As Byte
    Private lastReadbackValues() As Byte
    ''' <summary>
    ''' One flag per static MAC row (8 rows). A flag is set by an edit or a checkbox click and
    ''' cleared when the row is read back. Only flagged rows are sent by Write.
    ''' </summary>
    Private mac_addrs_changed() As Boolean
    ''' <summary>
    ''' In embedded mode the back buttons are hidden and Escape does not close the form.
    ''' </summary>
    Private embedded_mode As Boolean = False
    ''' <summary>
    ''' Kept from the constructor argument. The register dump button is shown only above level 3.
    ''' </summary>
    Private myAccessLevel As Byte = 3

    ''' <summary>
    ''' Latest statistics snapshot stored by the stats event. `tickstamp_ms` is compared against it
    ''' to drop repeated snapshots.
    ''' </summary>
    Private switchRuntimeStats As NEO240EN.stSWITCH_RUNTIME_STATS = New NEO240EN.stSWITCH_RUNTIME_STATS()
    ''' <summary>
    ''' Set when a new snapshot is stored and cleared after `UpdateTrafficStats` has shown it. This
    ''' lets the timer skip redrawing unchanged data.
    ''' </summary>
    Private switchRuntimeStatsChanges As Boolean = False

    ''' <summary>
    ''' Reference to the last `rxSlots` array seen. A different array instance in
    ''' `NeoConfig.aesRuntimeInfo` is taken as a fresh report.
    ''' </summary>
    Private lastAesRxSlots As Object = Nothing
    ''' <summary>
    ''' Time the last valid fresh report was seen. Nothing means the default Date, so the 3-second
    ''' freshness check in `UpdateMipaudTrafficStats` always fails until a report arrives.
    ''' </summary>
    Private lastAesStatsReceived As Date = Nothing

    ' Initialization of form
    Public Sub New(ByRef neoRef As NEO240EN, ByVal loc As Point, Optional ByVal embedded As Boolean = False, Optional ByVal accessLevel As Byte = 3)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Icon = Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon()).Clone()
        BrandTextHelper.BrandTextControl(Me)

        Dim i As Integer

        ' The constructor stores the location used by `formLoad`, fills the register table,
        ' creates the port panels, hides features by device type, firmware and access level, and
        ' only then sets `Iniciado`. Periodic sync is enabled here and disabled again in
        ' `FormClosing`.
        parentLoc = loc

        neo = neoRef
        embedded_mode = embedded

        ' All three tab pages carry a back button. All of them are hidden when the form is
        ' embedded in another window.
        btnBack.Visible = Not embedded
        btnBack2.Visible = Not embedded
        btnBack3.Visible = Not embedded

        ' Inicializamos Tabla de registros
        dgRegistersTable.Rows.Clear()
        ' One row per register, 0 to 0x7F, added in order. Row index therefore equals register
        ' address, which the register write handler relies on. For example, row 0x23 is register
        ' 0x23, named " Port 2 Control 3".
        For i = 0 To &H7F
            dgRegistersTable.Rows.Add(i.ToString, "0x" & i.ToString("X2"), String.Empty, String.Empty, getRegisterName(i))
        Next

        ' Activo protocolo para recibir datos periodicos desde NEO
        neo.SetParameterSyncEnable(43, True)

        ' Register Port Change Callback
        ReDim port_forms(4)
        ' Panels are added to `TableLayoutPorts` in the order MCU, B, A, X, DSP. That sets their
        ' order in the layout, while the array slot keeps the device's port index.
        port_forms(3) = New formEtxCommSinglePort(NEO240EN.ETX_COMM_PORTS.MCU, neo.NeoConfig.deviceInfo.isNeoPlus)
        port_forms(3).TopLevel = False
        port_forms(3).Parent = TableLayoutPorts
        port_forms(3).Dock = DockStyle.Fill
        port_forms(3).Show()

        port_forms(1) = New formEtxCommSinglePort(NEO240EN.ETX_COMM_PORTS.PORT_B, neo.NeoConfig.deviceInfo.isNeoPlus)
        port_forms(1).TopLevel = False
        port_forms(1).Parent = TableLayoutPorts
        port_forms(1).Dock = DockStyle.Fill
        port_forms(1).Show()

        port_forms(0) = New formEtxCommSinglePort(NEO240EN.ETX_COMM_PORTS.PORT_A, neo.NeoConfig.deviceInfo.isNeoPlus)
        port_forms(0).TopLevel = False
        port_forms(0).Parent = TableLayoutPorts
        port_forms(0).Dock = DockStyle.Fill
        port_forms(0).Show()

        port_forms(4) = New formEtxCommSinglePort(NEO240EN.ETX_COMM_PORTS.PORT_X, neo.NeoConfig.deviceInfo.isNeoPlus)
        port_forms(4).TopLevel = False
        port_forms(4).Parent = TableLayoutPorts
        port_forms(4).Dock = DockStyle.Fill
        port_forms(4).Show()

        port_forms(2) = New formEtxCommSinglePort(NEO240EN.ETX_COMM_PORTS.PORT_DSP, neo.NeoConfig.deviceInfo.isNeoPlus)
        port_forms(2).TopLevel = False
        port_forms(2).Parent = TableLayoutPorts
        port_forms(2).Dock = DockStyle.Fill
        port_forms(2).Show()

        ' Every panel reports edits through one listener, which marks changes pending and
        ' revalidates Apply.
        For i = 0 To 4
            AddHandler port_forms(i).ConfigurationChanged, AddressOf ConfigurationChangedListener
        Next

        ' Add Port Statistics Panels
        If neo.NeoConfig.deviceInfo.isNeoPlus Then
            ' Same add order and indexing as the port panels.
            ReDim port_stats(4)
            port_stats(3) = New formEtxPortStats(NEO240EN.ETX_COMM_PORTS.MCU, neo.NeoConfig.deviceInfo.isNeoPlus)
            port_stats(3).TopLevel = False
            port_stats(3).Parent = TableLayoutPortStats
            port_stats(3).Dock = DockStyle.Fill
            port_stats(3).Show()

            port_stats(1) = New formEtxPortStats(NEO240EN.ETX_COMM_PORTS.PORT_B, neo.NeoConfig.deviceInfo.isNeoPlus)
            port_stats(1).TopLevel = False
            port_stats(1).Parent = TableLayoutPortStats
            port_stats(1).Dock = DockStyle.Fill
            port_stats(1).Show()

            port_stats(0) = New formEtxPortStats(NEO240EN.ETX_COMM_PORTS.PORT_A, neo.NeoConfig.deviceInfo.isNeoPlus)
            port_stats(0).TopLevel = False
            port_stats(0).Parent = TableLayoutPortStats
            port_stats(0).Dock = DockStyle.Fill
            port_stats(0).Show()

            port_stats(4) = New formEtxPortStats(NEO240EN.ETX_COMM_PORTS.PORT_X, neo.NeoConfig.deviceInfo.isNeoPlus)
            port_stats(4).TopLevel = False
            port_stats(4).Parent = TableLayoutPortStats
            port_stats(4).Dock = DockStyle.Fill
            port_stats(4).Show()

            port_stats(2) = New formEtxPortStats(NEO240EN.ETX_COMM_PORTS.PORT_DSP, neo.NeoConfig.deviceInfo.isNeoPlus)
            port_stats(2).TopLevel = False
            port_stats(2).Parent = TableLayoutPortStats
            port_stats(2).Dock = DockStyle.Fill
            port_stats(2).Show()
        Else
            ' Without `isNeoPlus` the monitor tab is removed. That keeps the refresh timer's
            ' monitor branch, which uses `port_stats`, from ever running on such devices.
            TopTabControl.TabPages.Remove(tabMonitor)
            tabMonitor.Visible = False
        End If

        ' Eight rows in the static MAC table match eight hardware entries, numbered 1 to 8.
        ReDim mac_addrs_changed(7)
        For i = 0 To 7
            mac_addrs_changed(i) = False
        Next

        ' Check Firmware version for features
        If neo.NeoConfig.deviceInfo.etxFwVer < 125 Then
            ' MAC Table Entries supported on firmware v1.25 or later
            TopTabControl.TabPages(2).Dispose()
        End If

        myAccessLevel = accessLevel
        ' Below the advanced level, every editing area is disabled and the register grid becomes
        ' read-only. Viewing and refreshing still work.
        If accessLevel < MainForm.AccessLevels.AccessLevel_Advanced Then
            Me.Text &= " (read-only)"
            TableLayoutPorts.Enabled = False
            groupVlanTable.Enabled = False
            groupChanges.Enabled = False
            dgRegistersTable.ReadOnly = True
            groupMacAdress.Enabled = False
        End If

        ' Avoid cell flickering
        MainForm.ControlEnableDoubleBuffered(dgRegistersTable)
        MainForm.ControlEnableDoubleBuffered(dgStaticMAC)
        MainForm.ControlEnableDoubleBuffered(dgVLANTable)

        ' Takes the current AES report as the baseline, so only a later report counts as fresh.
        UpdateMipaudTrafficStats(reset:=True)

        ' Business as usual
        Iniciado = True
    End Sub

    ' When form loads
    Private Sub formLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Colocamos el formulario
        Location = Point.Add(parentLoc, New Size(20, 40))
        ' `Location` was set just above to 20 px right and 40 px down from the parent's position
        ' passed to the constructor.
        BringToFront()
    End Sub

    ''' <summary>
    ''' One handler serves the back button on each of the three pages.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click, btnBack2.Click, btnBack3.Click
        Close()
    End Sub

    Private Sub form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form only when it is a standalone window.
        If e.KeyCode = Keys.Escape And Not embedded_mode Then
            Close()
        End If
    End Sub

    ' Cerramos la ventana correctamente

    Private Sub formETXCommTool_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Timers are stopped before sync is disabled, so no tick sends a request after closing has
        ' begun.
        TimerRegistersRead.Stop()
        TimerRefresco.Stop()
        neo.SetParameterSyncEnable(43, False)
    End Sub

    Private Sub TopTabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopTabControl.SelectedIndexChanged
        ' Opening the tab at index 2 reads the MAC table, unless the grid already holds its 8 rows
        ' from an earlier read.
        If TopTabControl.SelectedIndex = 2 AndAlso dgStaticMAC.RowCount <> 8 Then
            btnReadMACTable_Click(Nothing, Nothing)
        End If
        ' Register viewer/hacker page
        btnDumpRegisters.Visible = TopTabControl.SelectedIndex = TabPageRegisterAccess.TabIndex And myAccessLevel > 3
        ' Switching tabs resets the AES freshness baseline, so values from before the switch are
        ' not shown as live.
        If Iniciado Then
            UpdateMipaudTrafficStats(reset:=True)
        End If
    End Sub

    ''' <summary>
    ''' Handles register read replies. `addrs(i)` and `regVal(i)` form pairs, and replies with a
    ''' null array or mismatched lengths are ignored.
    ''' </summary>
    Private Sub registerValuesReceived(ByVal addrs() As Byte, ByVal regVal() As Byte) Handles neo.evCommToolRegValReceived
        ' Actualizamos los campos dinámicos
        If (addrs Is Nothing Or regVal Is Nothing) Then Exit Sub
        If addrs.Length <> regVal.Length Then Exit Sub
        Dim i As Integer
        Dim j As Integer

        ' Re-Store last read-back values on arrays
        ReDim lastReadbackValues(regVal.Length - 1)
        ' The copies are stored before marshalling to the UI thread. A MAC entry read that waits
        ' on the UI thread in `Thread.Sleep` can therefore still see its reply.
        Array.Copy(regVal, lastReadbackValues, regVal.Length)
        ReDim lastReadbackAddrs(addrs.Length - 1)
        Array.Copy(addrs, lastReadbackAddrs, addrs.Length)

        ' The driver raises this on its own thread: the grid is written on the UI thread, so a
        ' user's edit never meets Automatico raised here.
        If InvokeRequired Then
            Try
                ' Re-enters this method on the UI thread with the same arrays. `BeginInvoke`
                ' throws `InvalidOperationException` when the form has no window handle, for
                ' example after closing, and the update is then dropped.
                BeginInvoke(New Action(Of Byte(), Byte())(AddressOf registerValuesReceived), addrs, regVal)
            Catch ex As InvalidOperationException
            End Try
            Exit Sub
        End If
        ' Cell writes here must not trigger `dgRegistersTable_CellValueChanged`, which would write
        ' the shown value back to the device.
        Automatico = True
        For i = 0 To addrs.Length - 1
            ' Addresses above 0x7F or with no matching row give -1 and are skipped.
            j = getRegisterTableIndex(addrs(i))
            If j >= 0 Then
                dgRegistersTable.Rows(j).Cells(colValue.Index).Value = "0x" & regVal(i).ToString("X2")
            End If
        Next
        Automatico = False
    End Sub

    ''' <summary>
    ''' Finds the grid row whose address column parses to `addr`. Any runtime error jumps to `nop`
    ''' and gives -1, the same as "not found".
    ''' </summary>
    Private Overloads Function getRegisterTableIndex(ByVal addr As Byte) As Integer
        ' Return -1 if not found or Table Index
        On Error GoTo nop
        Dim i As Integer

        If addr > &H7F Then
            Return -1
        End If

        If dgRegistersTable.Rows Is Nothing Then
            Return -1
        End If

        If dgRegistersTable.Rows.Count <= 0 Then
            Return -1
        End If

        ' Compares against the parsed address text rather than the row position, so it does not
        ' depend on the rows being in order.
        For Each row As Object In dgRegistersTable.Rows
            If Integer.TryParse(row.Cells(colAddr.Index).Value, i) Then
                If i = addr Then
                    Return row.Index
                End If
            End If
        Next
nop:
        Return -1
    End Function

    ' Enviamos cambios en la tabla de registros
    Private Sub dgRegistersTable_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgRegistersTable.CellValueChanged
        ' Parses an edited "new value" cell as hex and writes it to the register whose address
        ' equals the row index. Values above 0xFF or containing non-hex characters are not sent,
        ' and the cell shows "<invalid value>".
        Dim val As String
        Dim newVal As Integer
        Dim i As Integer
        Dim valid As Boolean

        ' Skips edits made during construction and the handler's own rewrite of the cell below.
        If Not Iniciado Or Automatico Then Exit Sub
        If dgRegistersTable.Rows Is Nothing Then Exit Sub

        ' Accepts hex with an optional 0x prefix in either case. For example, "0x1f" becomes 1 *
        ' 16 + 15 = 31. An empty or cleared entry parses as 0.
        val = Convert.ToString(dgRegistersTable.Rows(e.RowIndex).Cells(colNewVal.Index).Value).ToUpper
        valid = True
        If val.Length >= 2 Then
            If val.Substring(0, 2) = "0X" Then val = val.Substring(2)
        End If
        For i = 0 To val.Length - 1
            If "0123456789ABCDEF".IndexOf(val.Chars(i)) < 0 Then
                valid = False
                Exit For
            End If
            newVal = newVal << 4
            newVal += "0123456789ABCDEF".IndexOf(val.Chars(i))
        Next
        ' For example, "FF" gives 255 and is written, while "100" gives 256 and is rejected.
        If valid And newVal <= 255 Then
            neo.foSetEtxCommWriteReg(e.RowIndex, newVal)
        End If
        ' The normalising rewrite raises `CellValueChanged` again, and `Automatico` makes that
        ' second call return at once.
        Automatico = True
        If valid And newVal <= 255 Then
            dgRegistersTable.Rows(e.RowIndex).Cells(colNewVal.Index).Value = "0x" & newVal.ToString("X2")
        Else
            dgRegistersTable.Rows(e.RowIndex).Cells(colNewVal.Index).Value = "<invalid value>"
        End If
        Automatico = False
    End Sub

    ''' <summary>
    ''' Register polling runs only while the register page (tab index 1) is selected and the device
    ''' is connected. The replies arrive through `registerValuesReceived`.
    ''' </summary>
    Private Sub TimerRegistersRead_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRegistersRead.Tick
        If Iniciado Then
            ' Leemos todos los registros (3s)
            If neo IsNot Nothing AndAlso neo.Connected Then
                If TopTabControl.SelectedIndex = 1 Then
                    ' Solicitamos lectura de registros
                    neo.foGetETXCommReadRegisters()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps an address to a label for the description column. Each port block starts at 0x10 times
    ''' the port number, with offsets 0–0xD for control and 0xE–0xF for status. For example, 0x1E
    ''' gives " Port 1 Status 0" and 0x5D gives " Port 5 Control 13". Gaps such as 0x0C–0x0F keep
    ''' "&lt;reserved&gt;".
    ''' </summary>
    Private Function getRegisterName(ByVal addr As Byte) As String
        Dim ret As String = "<reserved>"

        If addr >= &H2 And addr <= &HB Then
            ret = " Global Control " + (addr - 2).ToString()
            Return ret
        End If

        If addr >= &H10 And addr <= &H1D Then
            ret = " Port 1 Control " + (addr - &H10).ToString()
            Return ret
        End If

        If addr >= &H1E And addr <= &H1F Then
            ret = " Port 1 Status " + (addr - &H1E).ToString()
            Return ret
        End If

        If addr >= &H20 And addr <= &H2D Then
            ret = " Port 2 Control " + (addr - &H20).ToString()
            Return ret
        End If

        If addr >= &H2E And addr <= &H2F Then
            ret = " Port 2 Status " + (addr - &H2E).ToString()
            Return ret
        End If

        If addr >= &H30 And addr <= &H3D Then
            ret = " Port 3 Control " + (addr - &H30).ToString()
            Return ret
        End If

        If addr >= &H3E And addr <= &H3F Then
            ret = " Port 3 Status " + (addr - &H3E).ToString()
            Return ret
        End If

        If addr >= &H40 And addr <= &H4D Then
            ret = " Port 4 Control " + (addr - &H40).ToString()
            Return ret
        End If

        If addr >= &H4E And addr <= &H4F Then
            ret = " Port 4 Status " + (addr - &H4E).ToString()
            Return ret
        End If

        If addr >= &H50 And addr <= &H5D Then
            ret = " Port 5 Control " + (addr - &H50).ToString()
            Return ret
        End If

        If addr >= &H5E And addr <= &H5F Then
            ret = " Port 5 Status " + (addr - &H5E).ToString()
            Return ret
        End If

        If addr >= &H60 And addr <= &H67 Then
            ret = " TOS Priority Control Register " + (addr - &H60).ToString()
            Return ret
        End If

        If addr >= &H68 And addr <= &H6D Then
            ret = " MAC Address Register " + (addr - &H68).ToString()
            Return ret
        End If

        If addr >= &H6E And addr <= &H6F Then
            ret = " Indirect Access Control " + (addr - &H6E).ToString()
            Return ret
        End If

        ' The single addresses that fit none of the ranges above. Indirect data registers are
        ' numbered downward, so 0x70 is register 8 and 0x78 is register 0.
        Select Case addr
            Case 0
                ret = " Chip ID0 "
            Case 1
                ret = " Chip ID1"
            Case &H70
                ret = " Indirect Data Register 8 "
            Case &H71
                ret = " Indirect Data Register 7 "
            Case &H72
                ret = " Indirect Data Register 6 "
            Case &H73
                ret = " Indirect Data Register 5 "
            Case &H74
                ret = " Indirect Data Register 4 "
            Case &H75
                ret = " Indirect Data Register 3 "
            Case &H76
                ret = " Indirect Data Register 2 "
            Case &H77
                ret = " Indirect Data Register 1 "
            Case &H78
                ret = " Indirect Data Register 0 "
            Case &H79
                ret = " Digital Testing Status 0 "
            Case &H7A
                ret = " Digital Testing Status 1 "
            Case &H7B
                ret = " Digital Testing Control 0 "
            Case &H7C
                ret = " Digital Testing Control 1 "
            Case &H7D
                ret = " Analog Testing Control 0 "
            Case &H7E
                ret = " Analog Testing Control 1 "
            Case &H7F
                ret = " Analog Testing Status "

        End Select

        Return ret
    End Function

    ' Checking VLAN IDs on table
    Private Sub dgVLANTable_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgVLANTable.CellValueChanged
        ' Checks an edited VLAN id and marks it red when it is not a whole number from 1 to 4095.
        ' The value is kept either way; Apply later sends such ids as 0.
        Dim vlan_id As Integer

        If Not Iniciado Or Automatico Then Exit Sub

        If Integer.TryParse(dgVLANTable.Rows(e.RowIndex).Cells(colVLAN.Index).Value, vlan_id) Then
            If vlan_id <= 0 Or vlan_id > 4095 Then
                dgVLANTable.Rows(e.RowIndex).Cells(colVLAN.Index).Style.ForeColor = Color.Red
                dgVLANTable.Rows(e.RowIndex).Cells(colVLAN.Index).Style.SelectionForeColor = Color.Red
            Else
                dgVLANTable.Rows(e.RowIndex).Cells(colVLAN.Index).Style.ForeColor = Color.Black
                dgVLANTable.Rows(e.RowIndex).Cells(colVLAN.Index).Style.SelectionForeColor = Color.Black
            End If
        Else
            dgVLANTable.Rows(e.RowIndex).Cells(colVLAN.Index).Style.ForeColor = Color.Red
            dgVLANTable.Rows(e.RowIndex).Cells(colVLAN.Index).Style.SelectionForeColor = Color.Red
        End If
        ' The port panels offer the edited id as a default VLAN.
        UpdateVlanList()
        changesDone = True
        groupChanges.Enabled = True
        ' Apply is enabled only if every VLAN cell parses and each port's default VLAN is still in
        ' the list.
        btnApply.Enabled = CheckValidConfigurationOnForm()
    End Sub

    Private Sub dgVLANTable_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgVLANTable.CellContentClick
        If Not Iniciado Or Automatico Then Exit Sub
        ' Only clicks on columns 2 and up, the port membership checkboxes, count as changes.
        If e.ColumnIndex < 2 Then Exit Sub
        changesDone = True
        groupChanges.Enabled = True
        btnApply.Enabled = CheckValidConfigurationOnForm()
    End Sub

    ''' <summary>
    ''' Raised by any port panel when its settings are edited.
    ''' </summary>
    Private Sub ConfigurationChangedListener()
        changesDone = True
        groupChanges.Enabled = True
        btnApply.Enabled = CheckValidConfigurationOnForm()
    End Sub

    ''' <summary>
    ''' Runs on the driver's thread and only sets a flag. The refresh timer does the reload on the
    ''' UI thread.
    ''' </summary>
    Private Sub OnDateEventHandler() Handles neo.data_On_Date
        need2UpdatePanel = True
    End Sub

    ''' <summary>
    ''' Add appends a row and Remove deletes the row of the first selected cell. Both then refresh
    ''' the VLAN choices in the port panels and the button states.
    ''' </summary>
    Private Sub btnAddOrRemoveVLAN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddVLAN.Click, btnRemoveVLAN.Click
        Dim selectedIndex As Integer
        Dim i As Integer

        If Not Iniciado Then Exit Sub

        If sender.Equals(btnAddVLAN) Then
            If dgVLANTable.Rows IsNot Nothing Then
                ' The table holds at most 16 VLANs. At the limit, Add does nothing and jumps past
                ' the list update.
                If dgVLANTable.Rows.Count >= 16 Then GoTo nop
            End If
            ' A new row gets index and VLAN id both equal to the new row count, with every port a
            ' member. For example, with 3 rows the new row is 4, VLAN 4.
            dgVLANTable.Rows.Add(dgVLANTable.Rows.Count + 1, dgVLANTable.Rows.Count + 1, True, True, True, True, True)
            changesDone = True
            groupChanges.Enabled = True
            btnApply.Enabled = CheckValidConfigurationOnForm()
        Else
            If dgVLANTable.Rows Is Nothing Then GoTo nop
            If dgVLANTable.Rows.Count <= 0 Then GoTo nop
            If dgVLANTable.SelectedCells Is Nothing Then GoTo nop
            If dgVLANTable.SelectedCells.Count = 0 Then GoTo nop

            ' Only the row of the first selected cell is removed, even when cells of several rows
            ' are selected.
            selectedIndex = dgVLANTable.SelectedCells(0).RowIndex
            dgVLANTable.Rows.RemoveAt(selectedIndex)
            changesDone = True
            groupChanges.Enabled = True
            btnApply.Enabled = CheckValidConfigurationOnForm()
            ' Renumbers the index column from the removed position on, so indexes stay 1..n with
            ' no gap.
            For i = selectedIndex To dgVLANTable.Rows.Count - 1
                dgVLANTable.Rows(i).Cells(0).Value = i + 1
            Next
        End If

        ' Update VLAN list
        UpdateVlanList()
        ' Keeps the buttons in step with the 0–16 row limits checked above.
        btnAddVLAN.Enabled = dgVLANTable.Rows.Count < 16
        btnRemoveVLAN.Enabled = dgVLANTable.Rows.Count > 0

nop:
    End Sub

    ''' <summary>
    ''' Rebuilds the list of VLAN ids offered by every port panel from the VLAN grid. Cells that do
    ''' not parse as UInt16 are left out.
    ''' </summary>
    Private Sub UpdateVlanList()
        Dim updatedList() As UShort = {}
        Dim addrow As UShort
        Dim i As Integer

        If dgVLANTable.Rows IsNot Nothing Then
            For i = 0 To dgVLANTable.Rows.Count - 1
                ' The array grows by one element per accepted id, keeping the earlier entries.
                If UInt16.TryParse(dgVLANTable.Rows(i).Cells(colVLAN.Index).Value, addrow) Then
                    ReDim Preserve updatedList(updatedList.Length)
                    updatedList(updatedList.Length - 1) = addrow
                End If
            Next
        End If

        ' Each panel keeps its own (possibly unapplied) settings across the new list.
        Dim portCfg As NEO240EN.sNEO240EN_ETX_COMM_PORT
        For i = 0 To 4
            port_forms(i).GetPortConfig(portCfg)
            port_forms(i).SetVlanList(updatedList)
            port_forms(i).SetPortConfig(portCfg)
        Next
    End Sub

    ''' <summary>
    ''' Discards edits by letting the refresh timer reload the panels from the last device
    ''' configuration on its next tick.
    ''' </summary>
    Private Sub btnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUndo.Click
        need2UpdatePanel = True
        changesDone = False
        groupChanges.Enabled = False
    End Sub

    ''' <summary>
    ''' Collects the five port settings and every VLAN row and sends them in one call. The panels
    ''' are then reloaded from the device rather than kept as typed.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Dim ports_cfgs(4) As NEO240EN.sNEO240EN_ETX_COMM_PORT
        Dim vlans_cfg() As NEO240EN.sNEO240EN_ETX_COMM_VLAN
        Dim dgrow As DataGridViewRow
        Dim i As Integer
        Dim result_set As Dictionary(Of String, Object)
        Dim aux As UShort

        If Not Iniciado Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then Exit Sub
        If Not CheckValidConfigurationOnForm() Then Exit Sub

        ' `ports_cfgs(i)` takes the device's port order from the panel index.
        For i = 0 To 4
            port_forms(i).GetPortConfig(ports_cfgs(i))
        Next

        ' A tick still being edited counts.
        dgVLANTable.EndEdit()
        ' With no rows the array has length 0, so an empty VLAN table is sent.
        ReDim vlans_cfg(dgVLANTable.Rows.Count - 1)
        For i = 0 To dgVLANTable.Rows.Count - 1
            dgrow = dgVLANTable.Rows(i)
            vlans_cfg(i).port_A_member = dgrow.Cells(colPortA.Index).Value
            vlans_cfg(i).port_B_member = dgrow.Cells(colPortB.Index).Value
            vlans_cfg(i).port_X_member = dgrow.Cells(colPortX.Index).Value
            vlans_cfg(i).port_MCU_member = dgrow.Cells(colPortMCU.Index).Value
            vlans_cfg(i).port_DSP_member = dgrow.Cells(colPortDSP.Index).Value
            vlans_cfg(i).table_index = dgrow.Cells(colIndex.Index).Value
            ' Ids that fail to parse or fall outside 1..4095 are sent as 0. `And` evaluates both
            ' sides, and `aux` is 0 after a failed parse, so a bad cell gives 0.
            If UInt16.TryParse(dgrow.Cells(colVLAN.Index).Value, aux) And aux > 0 And aux < 4096 Then
                vlans_cfg(i).vlan_id = aux
            Else
                vlans_cfg(i).vlan_id = 0
            End If
            dgrow = Nothing
        Next

        ' The returned dictionary's "state" entry tells whether the device accepted the
        ' configuration.
        result_set = neo.foSetEtxCommConfiguration(ports_cfgs, vlans_cfg)
        If result_set("state") = NEO240EN.NEO_RESULT.ResultOK Then
            ' Resetting switch may disconnect
            Threading.Thread.Sleep(500)
        End If

        ' Clearing `changesDone` and setting `need2UpdatePanel` makes the next refresh show what
        ' the device now holds.
        need2UpdatePanel = True
        changesDone = False
        groupChanges.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns False if any VLAN cell does not parse as UInt16, or if any port's default VLAN is
    ''' missing from the list. This check does not enforce the 1..4095 range.
    ''' </summary>
    Private Function CheckValidConfigurationOnForm() As Boolean
        Dim vlanList() As UInt16 = {}
        Dim addrow As UInt16
        Dim dgrow As DataGridViewRow
        Dim i As Integer
        Dim cfgNew As NEO240EN.sNEO240EN_ETX_COMM_PORT

        If dgVLANTable.Rows IsNot Nothing Then
            For Each dgrow In dgVLANTable.Rows
                ' One unparsable cell fails the whole form at once.
                If UInt16.TryParse(dgrow.Cells(colVLAN.Index).Value, addrow) Then
                    ReDim Preserve vlanList(vlanList.Length)
                    vlanList(vlanList.Length - 1) = addrow
                Else
                    Return False
                End If
            Next
        End If

        ' Check DEF_VLAN matches one of the list
        For i = 0 To 4
            ' For example, with VLANs {1, 4} a port whose default VLAN is 2 fails the check.
            port_forms(i).GetPortConfig(cfgNew)
            If Array.IndexOf(vlanList, cfgNew.def_vlan) < 0 Then
                Return False
            End If
        Next

        Return True
    End Function

    ' Timer for refresing dynamic data
    Private Sub TimerRefresco_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRefresco.Tick
        ' Each tick updates the AES labels, polls statistics while the monitor tab is shown, and
        ' reloads the panels from `neo.NeoConfig` when a reload is due and no edits are pending.
        If Not Iniciado Then Exit Sub
        If neo Is Nothing Then Exit Sub

        ' Runs before the connection check so that the labels fall back to dashes when
        ' disconnected.
        UpdateMipaudTrafficStats()

        If Not neo.Connected Then Exit Sub

        ' `Static` keeps the time across ticks. It is set at the first tick and limits monitor
        ' requests to one every 750 ms or more, whatever the timer interval.
        Static lastMonitorRequestForced As Date = Date.Now

        ' `And` evaluates both conditions on every tick. The elapsed time only matters while the
        ' monitor tab is shown.
        If TopTabControl.SelectedTab Is tabMonitor And (Date.Now - lastMonitorRequestForced).TotalMilliseconds > 750 Then
            neo.foGetSwitchRuntimeStats()
            If neo.NeoConfig.deviceInfo.isNeoPlus Then
                neo.foGetAesRuntimeInfo()
            End If
            lastMonitorRequestForced = Date.Now

            ' Shows any snapshot the stats event has stored since the last display. The reply to
            ' the request just sent is shown on a later tick.
            UpdateTrafficStats()
        End If

        ' Check for valid NEO ports cfg
        If (neo.NeoConfig.etx_comm.ports Is Nothing) Then Exit Sub

        'Only perform refresh if changes are not been tested
        If Not neo.OnDate(NEO240EN.NEO_DATA_VERSIONS.ETX_COMM_CONFIG) Then Exit Sub
        ' A reload needs all of: the port settings exist, the configuration data is current, a
        ' reload was asked for, and no unapplied edits remain.
        If Not need2UpdatePanel Then Exit Sub
        If changesDone Then Exit Sub

        Dim vlanIDs() As UInt16
        Dim iRow As Integer
        Dim iPort As Integer

        ' Suppresses the grid change handlers while VLAN rows are filled, so the fill is not
        ' counted as an edit.
        Automatico = True

        ' Two switch positions from a value 0–3: SW1 shows bit 1 and SW2 shows bit 0. For example,
        ' 2 shows SW1=1 and SW2=0. Other values leave the labels as they were.
        If neo.NeoConfig.etx_comm.dip_switch_status = 0 Then
            labelSW1.Text = "0"
            labelSW2.Text = "0"
        ElseIf neo.NeoConfig.etx_comm.dip_switch_status = 1 Then
            labelSW1.Text = "0"
            labelSW2.Text = "1"
        ElseIf neo.NeoConfig.etx_comm.dip_switch_status = 2 Then
            labelSW1.Text = "1"
            labelSW2.Text = "0"
        ElseIf neo.NeoConfig.etx_comm.dip_switch_status = 3 Then
            labelSW1.Text = "1"
            labelSW2.Text = "1"
        End If

        ' Update VLAN table
        If neo.NeoConfig.etx_comm.vlans Is Nothing Then
            dgVLANTable.Rows.Clear()
            vlanIDs = Nothing
        Else
            ' The grid is rebuilt only when the row count differs. `Rows.Add(n)` adds n empty
            ' rows, which `SetValues` then fills in column order.
            ReDim vlanIDs(neo.NeoConfig.etx_comm.vlans.Length - 1)
            If dgVLANTable.Rows.Count <> neo.NeoConfig.etx_comm.vlans.Length Then
                dgVLANTable.Rows.Clear()
                dgVLANTable.Rows.Add(neo.NeoConfig.etx_comm.vlans.Length)
            End If
            For iRow = 0 To neo.NeoConfig.etx_comm.vlans.Length - 1
                With neo.NeoConfig.etx_comm.vlans(iRow)
                    dgVLANTable.Rows(iRow).SetValues(.table_index, .vlan_id, .port_A_member, .port_B_member, .port_X_member, .port_MCU_member, .port_DSP_member)
                    vlanIDs(iRow) = .vlan_id
                End With
            Next
        End If

        ' Sets the VLAN list before the port settings, so that each panel can select its default
        ' VLAN from the new list.
        For iPort = 0 To 4
            port_forms(iPort).SetVlanList(vlanIDs)
            port_forms(iPort).SetPortConfig(neo.NeoConfig.etx_comm.ports(iPort))

            ' Statistics panels exist only on `isNeoPlus` devices. They receive the same port
            ' settings.
            If (port_stats IsNot Nothing) AndAlso (port_stats.Length > 0) Then
                port_stats(iPort).SetPortConfig(neo.NeoConfig.etx_comm.ports(iPort))
            End If
        Next

        ' The panels now match the device, so the pending-change state and the reload request are
        ' both cleared.
        changesDone = False
        groupChanges.Enabled = False
        need2UpdatePanel = False

        Automatico = False
    End Sub

    ''' <summary>
    ''' Reads hardware MAC entries 1–8 into rows 0–7. An entry that times out leaves its row
    ''' unchanged and its change flag set.
    ''' </summary>
    Private Sub btnReadMACTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadMACTable.Click
        Dim valid As Boolean
        Dim mac_addr() As Byte = Nothing
        Dim addr_FID As UInt16
        Dim use_fid, over_ride, portA, portB, portX, portDSP, portMCU As Boolean
        Dim strDef As String
        Dim strDesc As String
        Dim i As Integer

        Automatico = True

        ' The grid always has exactly 8 rows. `TopTabControl_SelectedIndexChanged` uses that count
        ' to decide whether a read is still needed.
        If dgStaticMAC.RowCount <> 8 Then
            dgStaticMAC.Rows.Clear()
            dgStaticMAC.Rows.Add(8)
        End If

        ' Each entry read blocks the UI thread, which sleeps 20 ms before the reply plus the wait
        ' for the reply (up to 1 s).
        For i = 1 To 8
            If _Read_Mac_Addr_Table_Entry(i, valid, mac_addr, addr_FID, use_fid, over_ride, portA, portB, portX, portDSP, portMCU) Then
                strDef = mac_addr(0).ToString("X2").ToUpper & ":"
                strDef &= mac_addr(1).ToString("X2").ToUpper & ":"
                strDef &= mac_addr(2).ToString("X2").ToUpper & ":"
                strDef &= mac_addr(3).ToString("X2").ToUpper & ":"
                strDef &= mac_addr(4).ToString("X2").ToUpper & ":"
                strDef &= mac_addr(5).ToString("X2").ToUpper

                ' Rows whose bytes 0–3 and 5 equal the fixed pattern get a description built from
                ' byte 4 in decimal. All others read "Unknown".
                If mac_addr(0) = &H1 And mac_addr(1) = &H60 And mac_addr(2) = &H2B And mac_addr(3) = &HFE And mac_addr(5) = 0 Then
                    strDesc = "Cobranet bundle " + mac_addr(4).ToString
                Else
                    strDesc = "Unknown"
                End If

                dgStaticMAC.Rows(i - 1).SetValues(i, valid, strDef, addr_FID, use_fid, over_ride, portA, portB, portX, portMCU, portDSP, strDesc)
                ' The row now matches the hardware, so Write will not resend it.
                mac_addrs_changed(i - 1) = False
            End If
        Next
        btnWriteMACTable.Enabled = False
        Automatico = False
    End Sub

    ''' <summary>
    ''' Writes back only the rows flagged as changed whose FID parses as a byte and whose MAC text
    ''' parses. Rows that fail either check are skipped without a message.
    ''' </summary>
    Private Sub btnWriteMACTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteMACTable.Click
        Dim mac_addr() As Byte
        Dim valid, use_FID, over_ride, portA, portB, portX, portDSP, portMCU As Boolean
        Dim addr_FID As Byte
        Dim i As Integer
        Dim row As DataGridViewRow

        For i = 1 To 8
            ' Row i-1 holds hardware entry i.
            If mac_addrs_changed(i - 1) Then
                row = dgStaticMAC.Rows(i - 1)
                ' A FID above 15 passes this parse, but the write keeps only its low 4 bits. For
                ' example, 20 (0x14) is stored as 4.
                If Byte.TryParse(row.Cells(col_FID.Index).Value, addr_FID) Then
                    mac_addr = ParseMacFromTable(i - 1)
                    If mac_addr IsNot Nothing Then
                        valid = row.Cells(col_valid.Index).Value
                        use_FID = row.Cells(col_useFID.Index).Value
                        over_ride = row.Cells(col_Override.Index).Value
                        portA = row.Cells(col_portA.Index).Value
                        portB = row.Cells(col_portB.Index).Value
                        portX = row.Cells(col_portX.Index).Value
                        portDSP = row.Cells(col_portDSP.Index).Value
                        portMCU = row.Cells(col_portMCU.Index).Value
                        _Write_Mac_Addr_Table_Entry(i, valid, mac_addr, addr_FID, use_FID, over_ride, portA, portB, portX, portDSP, portMCU)
                    End If
                End If
            End If
        Next
        btnWriteMACTable.Enabled = False
    End Sub

    ''' <summary>
    ''' Selects an entry through the indirect access registers, then reads indirect data registers
    ''' 0x71–0x78 and unpacks them. Returns False when the entry number is outside 1–8 or no reply
    ''' comes within about 1 s.
    ''' </summary>
    Private Function _Read_Mac_Addr_Table_Entry(ByVal entryNum As Byte, ByRef valid As Boolean, ByRef mac() As Byte, ByRef FID As Byte, ByRef use_FID As Boolean, ByRef over_ride As Boolean, ByRef portA As Boolean, ByRef portB As Boolean, ByRef portX As Boolean, ByRef portDSP As Boolean, ByRef portMCU As Boolean) As Boolean
        Dim addr() As Byte = New Byte() {&H71, &H72, &H73, &H74, &H75, &H76, &H77, &H78}
        Dim expire_time As Integer = 1000
        If entryNum < 1 Or entryNum > 8 Then
            Return False
        End If

        ' 0x6E and 0x6F are the two indirect access control registers. The hardware entry index is
        ' zero-based, so entry 1 selects index 0.
        neo.foSetEtxCommWriteReg(&H6E, &H10)
        Threading.Thread.Sleep(5)
        neo.foSetEtxCommWriteReg(&H6F, entryNum - 1)
        Threading.Thread.Sleep(15)

        ' Clearing the stored reply first means the loop below waits for this request's reply, not
        ' an older one.
        lastReadbackAddrs = Nothing
        lastReadbackValues = Nothing
        neo.foGetETXCommReadRegisters(addr)

        ' Wait for response
        While lastReadbackAddrs Is Nothing
            Threading.Thread.Sleep(5)
            expire_time -= 5
            ' The loop counts down 1000 ms in 5 ms steps and tests for exactly zero, so the
            ' starting value must stay a multiple of 5.
            If expire_time = 0 Then Return False
        End While

        ' Byte 0 holds the FID in bits 5..2 and use_FID in bit 0. For example, 0x15 gives FID
        ' (0x15 And 0x3C) >> 2 = 5 with use_FID set.
        FID = (lastReadbackValues(0) And &H3C) >> 2
        use_FID = (lastReadbackValues(0) And &H1) <> 0
        over_ride = (lastReadbackValues(1) And &H40) <> 0
        valid = (lastReadbackValues(1) And &H20) <> 0
        Dim addrMCU As Boolean = (lastReadbackValues(1) And &H10) <> 0
        Dim addrPortX As Boolean = (lastReadbackValues(1) And &H8) <> 0
        Dim addrDSP As Boolean = (lastReadbackValues(1) And &H4) <> 0
        Dim addrPortA As Boolean = (lastReadbackValues(1) And &H2) <> 0
        Dim addrPortB As Boolean = (lastReadbackValues(1) And &H1) <> 0

        ' Bytes 2–7 of the reply, from registers 0x73–0x78, are the six MAC bytes in order.
        ReDim mac(5)
        Array.Copy(lastReadbackValues, 2, mac, 0, 6)
        portA = addrPortA
        portB = addrPortB
        portX = addrPortX
        portMCU = addrMCU
        portDSP = addrDSP

        Return True
    End Function

    ''' <summary>
    ''' Packs an entry into the eight indirect data registers, then sets the control value and entry
    ''' index. Returns False for entry numbers outside 1–8 or a MAC that is not 6 bytes.
    ''' </summary>
    Private Function _Write_Mac_Addr_Table_Entry(ByVal entryNum As Byte, ByVal valid As Boolean, ByVal mac() As Byte, ByVal FID As Byte, ByVal use_FID As Boolean, ByVal over_ride As Boolean, ByVal portA As Boolean, ByVal portB As Boolean, ByVal portX As Boolean, ByVal portDSP As Boolean, ByVal portMCU As Boolean) As Boolean
        Dim addr() As Byte = New Byte() {&H71, &H72, &H73, &H74, &H75, &H76, &H77, &H78}
        Dim config(7) As Byte
        Dim addrPortA As Boolean = portA
        Dim addrPortB As Boolean = portB
        Dim addrPortX As Boolean = portX
        Dim addrMCU As Boolean = portMCU
        Dim addrDSP As Boolean = portDSP
        Dim i As Integer

        If entryNum < 1 Or entryNum > 8 Then
            Return False
        End If

        If mac Is Nothing Then Return False
        If mac.Length <> 6 Then Return False

        ' Byte 0x71 holds the FID in bits 5..2 and use_FID in bit 0, as _Read_Mac_Addr_Table_Entry
        ' reads it.
        config(0) = (FID And &HF) << 2
        If use_FID Then config(0) += &H1
        ' Flag byte bits: 0x40 override, 0x20 valid, 0x10 MCU, 0x08 X, 0x04 DSP, 0x02 A, 0x01 B.
        ' For example, valid + MCU + port A gives 0x20 + 0x10 + 0x02 = 0x32.
        If over_ride Then config(1) += &H40
        If valid Then config(1) += &H20
        If addrMCU Then config(1) += &H10
        If addrPortX Then config(1) += &H8
        If addrDSP Then config(1) += &H4
        If addrPortA Then config(1) += &H2
        If addrPortB Then config(1) += &H1
        Array.Copy(mac, 0, config, 2, 6)

        ' The same 0x6E value as the read is written before the data bytes, then 0x00 before the
        ' entry index, which is written last.
        neo.foSetEtxCommWriteReg(&H6E, &H10)
        Threading.Thread.Sleep(5)
        For i = 0 To 7
            neo.foSetEtxCommWriteReg(addr(i), config(i))
            Threading.Thread.Sleep(5)
        Next
        ' Each write is followed by a 5 ms pause, the same spacing the read path uses between
        ' register writes.
        neo.foSetEtxCommWriteReg(&H6E, &H0)
        Threading.Thread.Sleep(5)
        neo.foSetEtxCommWriteReg(&H6F, entryNum - 1)
        Threading.Thread.Sleep(5)
        Return True
    End Function

    ''' <summary>
    ''' Marks a row changed on any edit and colours the MAC or FID cell red when it would not be
    ''' written. A FID must fit in 4 bits; for example, 20 (0x14) has bits in 0xF0 and turns red.
    ''' </summary>
    Private Sub dgStaticMAC_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgStaticMAC.CellValueChanged
        Dim addrFID As Byte
        If Automatico Or Not Iniciado Then Exit Sub
        btnWriteMACTable.Enabled = True
        mac_addrs_changed(e.RowIndex) = True
        If e.ColumnIndex = col_macAddr.Index Then
            If ParseMacFromTable(e.RowIndex) Is Nothing Then
                dgStaticMAC.Rows(e.RowIndex).Cells(col_macAddr.Index).Style.ForeColor = Color.Red
                dgStaticMAC.Rows(e.RowIndex).Cells(col_macAddr.Index).Style.SelectionForeColor = Color.Red
            Else
                dgStaticMAC.Rows(e.RowIndex).Cells(col_macAddr.Index).Style.ForeColor = Color.Black
                dgStaticMAC.Rows(e.RowIndex).Cells(col_macAddr.Index).Style.SelectionForeColor = Color.Black
            End If
        ElseIf e.ColumnIndex = col_FID.Index Then
            If Not Byte.TryParse(dgStaticMAC.Rows(e.RowIndex).Cells(col_FID.Index).Value, addrFID) Then
                dgStaticMAC.Rows(e.RowIndex).Cells(col_FID.Index).Style.ForeColor = Color.Red
                dgStaticMAC.Rows(e.RowIndex).Cells(col_FID.Index).Style.SelectionForeColor = Color.Red
            Else
                ' A nonzero `And` result counts as True, so any FID from 16 to 255 is flagged.
                If addrFID And &HF0 Then
                    dgStaticMAC.Rows(e.RowIndex).Cells(col_FID.Index).Style.ForeColor = Color.Red
                    dgStaticMAC.Rows(e.RowIndex).Cells(col_FID.Index).Style.SelectionForeColor = Color.Red
                Else
                    dgStaticMAC.Rows(e.RowIndex).Cells(col_FID.Index).Style.ForeColor = Color.Black
                    dgStaticMAC.Rows(e.RowIndex).Cells(col_FID.Index).Style.SelectionForeColor = Color.Black
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checkbox clicks mark the row changed as soon as they happen, since a checkbox's value may
    ''' not be committed until the cell loses focus. Header clicks (row -1) are ignored.
    ''' </summary>
    Private Sub dgStaticMAC_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgStaticMAC.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        btnWriteMACTable.Enabled = True
        mac_addrs_changed(e.RowIndex) = True
    End Sub

    ''' <summary>
    ''' Parses the MAC text of a row into 6 bytes, or returns Nothing. Six groups of exactly two hex
    ''' digits are required, separated by ':' or '.' in any mix, in either case.
    ''' </summary>
    Private Function ParseMacFromTable(ByVal rowIndex) As Byte()
        If rowIndex >= dgStaticMAC.RowCount Then
            Return Nothing
        End If

        Dim strRow As String
        Dim hexAware As String = "0123456789ABCDEF"
        Dim macData() As String
        Dim ret(5) As Byte
        Dim i As Integer

        strRow = Convert.ToString(dgStaticMAC.Rows(rowIndex).Cells(col_macAddr.Index).Value)
        ' For example, "00:1a.2B:3c:4D:5e" splits into six two-character groups.
        macData = strRow.ToUpper().Split(New Char() {":", "."})
        If macData.Length <> 6 Then
            Return Nothing
        End If

        For i = 0 To 5
            If macData(i).Length <> 2 Then Return Nothing
            If hexAware.IndexOf(macData(i)(0)) < 0 Or hexAware.IndexOf(macData(i)(1)) < 0 Then Return Nothing
            ' High digit times 16 plus low digit; for example, "1A" gives 1 × 16 + 10 = 26.
            ret(i) = (hexAware.IndexOf(macData(i)(0)) << 4) + hexAware.IndexOf(macData(i)(1))
        Next

        Return ret
    End Function

    ' Dump to file
    Private Sub btnDumpRegisters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDumpRegisters.Click
        ' Writes the register grid to a semicolon-separated file in `neo.NEOLDAWorkingPath` by
        ' default. The header row names each column.
        Dim saveDlg As New SaveFileDialog()
        Dim streamWrite As StreamWriter = Nothing
        Dim strLine As String = String.Empty
        Dim row As DataGridViewRow

        saveDlg.InitialDirectory = neo.NEOLDAWorkingPath
        saveDlg.FileName = "register_dump"
        saveDlg.Filter = "CSV File | *.csv |All Files| *.*"
        saveDlg.Title = "Dump registers to CSV file"

        Try
            If saveDlg.ShowDialog() = DialogResult.OK Then
                ' An existing file is deleted first, so the dump replaces it rather than
                ' appending.
                If File.Exists(saveDlg.FileName) Then
                    File.Delete(saveDlg.FileName)
                End If

                streamWrite = New StreamWriter(saveDlg.FileName)
                ' Each line ends with a trailing ';'. Any exception, including a locked file, ends
                ' the dump with no message.
                strLine = "Address (dec); Address (hex); Value (hex); Description;"
                streamWrite.WriteLine(strLine)

                For Each row In dgRegistersTable.Rows
                    strLine = String.Empty
                    strLine &= row.Cells(colAddr.Index).Value.ToString + ";"
                    strLine &= row.Cells(colAddrHex.Index).Value.ToString + ";"
                    strLine &= row.Cells(colValue.Index).Value.ToString + ";"
                    strLine &= row.Cells(colDesc.Index).Value.ToString + ";"
                    streamWrite.WriteLine(strLine)
                Next
                streamWrite.Close()
            End If
        Catch ex As Exception
        End Try
        saveDlg = Nothing
        streamWrite = Nothing
    End Sub

    Private Sub formETXCommTool_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Keeps 100 px of its tab page below the register table and puts the dump button 4 px under it.
        groupRegisterTable.Height = (TabPageRegisterAccess.Height - groupRegisterTable.Location.Y - 100)
        btnDumpRegisters.Location = New Point(btnDumpRegisters.Location.X, groupRegisterTable.Location.Y + groupRegisterTable.Height + 4)
    End Sub

    ''' <summary>
    ''' Runs on the driver's thread. It only stores the snapshot and sets a flag, and the refresh
    ''' timer shows it on the UI thread.
    ''' </summary>
    Private Sub SwitchRuntimeStatsReceived_EventHandler(stats As NEO240EN.stSWITCH_RUNTIME_STATS) Handles neo.evSwitchRuntimeStatsReceived
        If Not Iniciado Then Exit Sub

        ' A snapshot with the same `tickstamp_ms` as the stored one is a repeat and does not raise
        ' the change flag.
        If Me.switchRuntimeStats.tickstamp_ms = stats.tickstamp_ms Then Exit Sub

        Me.switchRuntimeStats = stats
        Me.switchRuntimeStatsChanges = True
    End Sub

    ''' <summary>
    ''' Shows the AES receive counters on the monitor tab when a fresh, valid report has arrived in
    ''' the last 3 s. Otherwise the labels show dashes. With `reset`, when disconnected, or away
    ''' from the monitor tab, the current report becomes the baseline.
    ''' </summary>
    Private Sub UpdateMipaudTrafficStats(Optional reset As Boolean = False)
        Dim aes As NEO240EN.stAES67_RUNTIME_INFO = neo.NeoConfig.aesRuntimeInfo
        ' Newer firmware packs two 16-bit counters into each of two fields. Older firmware reports
        ' a single counter, and the extra labels are hidden.
        Dim aesModernInfo As Boolean = neo.NeoConfig.deviceInfo.mipaudInfo.fwVerNum >= 1000303

        groupMipaudRxStats.Visible = neo.NeoConfig.deviceInfo.isNeoPlus
        labelMipaudIrqsCaption.Visible = aesModernInfo
        labelMipaudIrqs.Visible = aesModernInfo
        labelMipaudTaskDropCaption.Visible = aesModernInfo
        labelMipaudTaskDrop.Visible = aesModernInfo
        labelMipaudFirewallDropCaption.Visible = aesModernInfo
        labelMipaudFirewallDrop.Visible = aesModernInfo

        labelMipaudIrqs.Text = "—"
        labelMipaudFwRx.Text = "—"
        labelMipaudTaskDrop.Text = "—"
        labelMipaudFirewallDrop.Text = "—"

        ' Storing the current array makes only a later, different array count as new.
        If reset OrElse Not neo.Connected OrElse TopTabControl.SelectedTab IsNot tabMonitor Then
            lastAesRxSlots = aes.rxSlots
            lastAesStatsReceived = Nothing
            Return
        End If

        ' A new `rxSlots` array counts only if it is non-empty and `structVersion` is 1 or 2. Any
        ' other new array clears the timestamp and the labels keep their dashes.
        If Not Object.ReferenceEquals(Me.lastAesRxSlots, aes.rxSlots) Then
            Me.lastAesRxSlots = aes.rxSlots
            If aes.rxSlots IsNot Nothing AndAlso aes.rxSlots.Length > 0 AndAlso aes.structVersion > 0 AndAlso aes.structVersion <= 2 Then
                Me.lastAesStatsReceived = Date.Now
            Else
                Me.lastAesStatsReceived = Nothing
            End If
        End If

        ' When the timestamp is Nothing, `Date.Now` minus the minimum date is far above 3 s, so
        ' the method returns here.
        If (Date.Now - lastAesStatsReceived).TotalSeconds > 3 Then Return

        If aesModernInfo Then
            ' For example, `aliveTime` = &H00050003 shows 3 interrupts and 5 received.
            ' `debugValue` is split the same way, with the high half as task drops.
            labelMipaudIrqs.Text = (aes.aliveTime And &HFFFF).ToString()
            labelMipaudFwRx.Text = (aes.aliveTime >> 16).ToString()
            labelMipaudTaskDrop.Text = (aes.debugValue >> 16).ToString()
            labelMipaudFirewallDrop.Text = (aes.debugValue And &HFFFF).ToString()
        Else
            labelMipaudFwRx.Text = aes.debugValue.ToString()
        End If
    End Sub

    ''' <summary>
    ''' Copies the stored snapshot into the five port panels and the MCU counters. It does nothing
    ''' unless the stats event stored a new snapshot since the last call.
    ''' </summary>
    Private Sub UpdateTrafficStats()
        Dim i As Integer

        If Not Me.switchRuntimeStatsChanges Then Exit Sub
        Me.SuspendLayout()

        ' Snapshot port i goes to panel i, the same A, B, DSP, MCU, X indexing used for the
        ' configuration.
        For i = 0 To 4
            port_stats(i).LoadNewStats(Me.switchRuntimeStats.ports(i))
        Next

        Me.labelIRQs.Text = Me.switchRuntimeStats.mcu.rxIrqCount.ToString()
        Me.labelRX_p1.Text = Me.switchRuntimeStats.mcu.rx_mac_packets.ToString()
        Me.labelRX_p2.Text = Me.switchRuntimeStats.mcu.rx_fw_packets.ToString()
        Me.labelRX_p3.Text = Me.switchRuntimeStats.mcu.rx_fw_drops_ovf.ToString()
        Me.labelRX_p4.Text = Me.switchRuntimeStats.mcu.rx_fw_drops_err.ToString()
        Me.labelRxDroppedFirewall.Text = Me.switchRuntimeStats.mcu.rx_firewall_dropped.ToString()

        Me.ResumeLayout()

        ' Cleared after drawing, so the next timer tick redraws only after a new snapshot arrives.
        Me.switchRuntimeStatsChanges = False
    End Sub

End Class

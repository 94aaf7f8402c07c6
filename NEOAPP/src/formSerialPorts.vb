''' <summary>
''' Lets the user view and change a NEO240EN device's serial ports PA and VA, its VCC
''' address-to-zone table and its Modbus settings, and run an RS-485 self-test. Timer1 loads the
''' device's NeoConfig into the controls whenever Need2UpdateForm is set, which happens at
''' construction, on the device's data_On_Date event and after VCC changes made here. While controls
''' are being filled by code the Automatico flag is raised, so the change handlers do not send the
''' shown values back to the device. Modbus changes go through an edit mode (modbusEditActive) that
''' stops the refresh from touching the editable Modbus inputs until Confirm or Discard.
''' TimerSerialTest, running on its own, moves the self-test progress bar and polls and shows the
''' test result.
''' </summary>
Public Class formSerialPorts

    ''' <summary>
    ''' WithEvents so NeoOnDateEvent can handle data_On_Date; set once in the constructor and read
    ''' by every handler.
    ''' </summary>
    Dim WithEvents neo As MELDAREL.Device.NEO240EN
    ''' <summary>
    ''' Location of the parent form; formLoad places this form 20 px right of and 40 px below it.
    ''' </summary>
    Dim parentLoc As New Point(0, 0)
    ''' <summary>
    ''' Set only at the end of the constructor; handlers that talk to the device check it first.
    ''' </summary>
    Dim Iniciado As Boolean = False
    ''' <summary>
    ''' True while code itself changes controls (refresh, mode switch, edit start, discard); change
    ''' handlers that see it exit without writing to the device.
    ''' </summary>
    Dim Automatico As Boolean = False
    ''' <summary>
    ''' Refresh request for Timer1; cleared only after a full successful refresh, so a failed or
    ''' not-yet-ready read is retried on the next tick.
    ''' </summary>
    Dim Need2UpdateForm As Boolean = False
    ''' <summary>
    ''' True from the self-test start until TimerSerialTest sees a result or 10 s pass; while true
    ''' the port and VCC groups stay disabled.
    ''' </summary>
    Dim test_in_progress As Boolean = False
    ''' <summary>
    ''' Start time of the last self-test, or the form load time; TimerSerialTest measures elapsed
    ''' time from it.
    ''' </summary>
    Dim test_last_execution As DateTime
    ''' <summary>
    ''' In embedded mode the back button is hidden and Escape does not close the form.
    ''' </summary>
    Dim embedded_mode As Boolean = False
    ''' <summary>
    ''' True between Edit and Confirm/Discard; while true the refresh keeps the user's Modbus inputs
    ''' and only the read-only labels follow the device.
    ''' </summary>
    Dim modbusEditActive As Boolean = False
    ''' <summary>
    ''' Set in formLoad from the firmware version; choosing RTU is refused while it is false.
    ''' </summary>
    Dim modbusRtuCompatible As Boolean = False

    ''' <summary>
    ''' Fills the baud and parity lists and sets defaults that the first Timer1 refresh then
    ''' replaces with the device's values.
    ''' </summary>
    Public Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN, ByVal loc As Point, Optional ByVal embedded As Boolean = False, Optional ByVal accessLevel As Byte = 3)

        'Este código es necesario para el Diseñador de Windows Forms.
        Call Me.InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.Icon = System.Drawing.Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon).Clone()

        'Apply branding to form title
        BrandTextHelper.BrandTextControl(Me)

        parentLoc = loc

        neo = neoRef
        embedded_mode = embedded

        btnBack.Visible = Not (embedded)

        ' On non-Plus devices a baud list position equals the device's baud value; Plus devices
        ' leave out the four lowest rates, so Timer1_Tick and SerialConfigurationChanged shift the
        ' position by four.
        If Not neo.NeoConfig.deviceInfo.isNeoPlus Then
            cbBaudRatesPA.Items.Add(300)
            cbBaudRatesPA.Items.Add(600)
            cbBaudRatesPA.Items.Add(1200)
            cbBaudRatesPA.Items.Add(2400)
        End If
        cbBaudRatesPA.Items.Add(4800)
        cbBaudRatesPA.Items.Add(9600)
        cbBaudRatesPA.Items.Add(14400)
        cbBaudRatesPA.Items.Add(19200)
        cbBaudRatesPA.Items.Add(38400)
        cbBaudRatesPA.Items.Add(57600)
        cbBaudRatesPA.Items.Add(115200)
        ' Port PA also offers 230400, which the VA list does not.
        cbBaudRatesPA.Items.Add(230400)
        If Not neo.NeoConfig.deviceInfo.isNeoPlus Then
            ' In the full list position 7 is 19200.
            cbBaudRatesPA.SelectedIndex = 7
        Else
            cbBaudRatesPA.SelectedIndex = 4 '19200
        End If

        cbParityPA.Items.Clear()
        cbParityPA.Items.Add("None")
        cbParityPA.Items.Add("Even")
        cbParityPA.Items.Add("Odd")
        ' The parity position is sent as the SERIAL_PARITY value, so the order None, Even, Odd
        ' must match that enum; position 1 makes Even the default.
        cbParityPA.SelectedIndex = 1

        If Not neo.NeoConfig.deviceInfo.isNeoPlus Then
            cbBaudRatesVA.Items.Add(300)
            cbBaudRatesVA.Items.Add(600)
            cbBaudRatesVA.Items.Add(1200)
            cbBaudRatesVA.Items.Add(2400)
        End If
        cbBaudRatesVA.Items.Add(4800)
        cbBaudRatesVA.Items.Add(9600)
        cbBaudRatesVA.Items.Add(14400)
        cbBaudRatesVA.Items.Add(19200)
        cbBaudRatesVA.Items.Add(38400)
        cbBaudRatesVA.Items.Add(57600)
        If Not neo.NeoConfig.deviceInfo.isNeoPlus Then
            cbBaudRatesVA.SelectedIndex = 7
        Else
            cbBaudRatesVA.SelectedIndex = 4 '19200
        End If

        cbParityVA.Items.Clear()
        cbParityVA.Items.Add("None")
        cbParityVA.Items.Add("Even")
        cbParityVA.Items.Add("Odd")
        cbParityVA.SelectedIndex = 1

        ' Needs ETX firmware 124 or later and an access level of at least 4, so the default level
        ' 3 leaves the self-test disabled.
        GroupBoxSelfTest.Enabled = (neo.NeoConfig.deviceInfo.etxFwVer >= 124) And (accessLevel >= 4)

        Iniciado = True
        ' Makes the first Timer1 tick replace these defaults with the device's values.
        Need2UpdateForm = True
    End Sub

    ''' <summary>
    ''' Places the form, decides whether Modbus-RTU can be chosen, and fills the read-only Modbus
    ''' labels and edit buttons from the current config.
    ''' </summary>
    Private Sub formLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = Point.Add(parentLoc, New Drawing.Size(20, 40))
        ' Starting the clock here makes TimerSerialTest poll and show the stored self-test result
        ' during the first 20 s after opening.
        Me.test_last_execution = DateTime.Now

        Me.BringToFront()

        ' Update Modbus version compatibility
        ' Required at least ETX-FW 3.04 or NEO-FW 303-3
        If (neo.NeoConfig.deviceInfo.etxFwVer >= 304) Then
            Me.modbusRtuCompatible = True
        ElseIf (neo.NeoConfig.deviceInfo.etxFwVer = 303) And (neo.NeoConfig.deviceInfo.etxBuildNum >= 3) Then
            Me.modbusRtuCompatible = True
        Else
            Me.modbusRtuCompatible = False
            With Me.ModbusMode.Items
                ' Changes only the text of the RTU entry (position 1), so the list keeps three
                ' entries and positions still match the modes.
                .Item(1) += " (not-available)"
            End With
        End If

        ' Update Modbus configuration
        If (neo.NeoConfig.modbusConfig.enabled = False) Then
            Call Me.ModbusUpdateConfigurationView(0) ' Disabled
        ElseIf (neo.NeoConfig.modbusConfig.mode_rtu = True) Then
            Call Me.ModbusUpdateConfigurationView(1) ' MODBUS-RTU
            ModbusNumericCustomLabelData.Text = neo.NeoConfig.modbusConfig.rtu_addr.ToString()
        ElseIf (neo.NeoConfig.modbusConfig.mode_tcp = True) Then
            Call Me.ModbusUpdateConfigurationView(2) ' MODBUS-TCP
            ModbusNumericCustomLabelData.Text = neo.NeoConfig.modbusConfig.tcp_port.ToString()
        End If
        ModbusAccessLvlLabelData.Text = neo.NeoConfig.modbusConfig.accessLevel.ToString()
        ModbusLinkTimeoutLabelData.Text = neo.NeoConfig.modbusConfig.linkTimeout.ToString()

        ' modbusEditActive is still False at load, so these lines set the read-only state.
        Me.buttonEditModbus.Enabled = Not (Me.modbusEditActive)
        Me.buttonConfirmModbus.Visible = Me.modbusEditActive
        Me.buttonDiscardModbus.Visible = Me.modbusEditActive
        Me.labelEditModbusActive.Visible = Me.modbusEditActive
        Me.ModbusPanelConfig.Enabled = Me.modbusEditActive
        Me.ModbusModePanel.Enabled = Me.modbusEditActive
    End Sub

    ''' <summary>
    ''' Closes the form, asking first when a Modbus edit is open; without a device reference nothing
    ''' happens.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        If Not (neo Is Nothing) Then
            If (Me.modbusEditActive) Then
                Dim res As DialogResult = MessageBox.Show("MODBUS configuration is under edition." + vbNewLine + vbNewLine + "Are you sure to close this window and discard all changes?", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                If (res = Windows.Forms.DialogResult.OK) Then Me.Close()
            Else
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escape does what the back button does, but only outside embedded mode, where that button is
    ''' hidden.
    ''' </summary>
    Private Sub form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If (e.KeyCode = Keys.Escape And Not (Me.embedded_mode) And Not (neo Is Nothing)) Then
            If (Me.modbusEditActive) Then
                Dim res As DialogResult = MessageBox.Show("MODBUS configuration is under edition." + vbNewLine + vbNewLine + "Are you sure to close this window and discard all changes?", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
                If (res = Windows.Forms.DialogResult.OK) Then Me.Close()
            Else
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only flags the refresh; the controls are reloaded by Timer1, not here.
    ''' </summary>
    Private Sub NeoOnDateEvent() Handles neo.data_On_Date
        Need2UpdateForm = True
    End Sub

    ''' <summary>
    ''' Reloads every control from NeoConfig when a refresh is pending and the device is connected.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Any error jumps to err_handler, which keeps the refresh request so the next tick
        ' retries.
        On Error GoTo err_handler

        If (Not (Iniciado) Or (neo Is Nothing) Or Not (neo.Connected) Or Not (Need2UpdateForm)) Then Exit Sub

        ' i holds a saved selection position; c marks which VCC addresses 0 to 7 are already in
        ' use.
        Dim i As Integer = -1
        Dim c(7) As Boolean

        ' If the device data is not yet up to date, the tick exits with Need2UpdateForm still set
        ' and tries again.
        If Not (neo.get_OnDate(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.VER200)) Then Exit Sub

        ' Blocks the change handlers while controls are set below, so device values are not
        ' written back to the device.
        Automatico = True

        ' A list the user has open is left alone so the refresh does not change it under the
        ' pointer.
        If Not (cbBaudRatesPA.DroppedDown) Then
            If (neo.NeoConfig.deviceInfo.isNeoPlus) Then
                ' Example on a Plus device: device value 7 (19200 in the full list) becomes
                ' position 3, which is 19200 in the shortened list.
                cbBaudRatesPA.SelectedIndex = CByte(neo.NeoConfig.serialPorts.PA.baud_rate - 4)
            Else
                cbBaudRatesPA.SelectedIndex = CByte(neo.NeoConfig.serialPorts.PA.baud_rate)
            End If
        End If

        If Not (cbParityPA.DroppedDown) Then
            cbParityPA.SelectedIndex = CByte(neo.NeoConfig.serialPorts.PA.parity)
        End If

        numStopBitsPA.Value = neo.NeoConfig.serialPorts.PA.stopBits

        ' Each radio button is set from the device mode; a mode that is neither leaves both
        ' unchecked.
        rbMode485PA.Checked = (neo.NeoConfig.serialPorts.PA.mode = MELDAREL.Device.NEO240EN.SERIAL_MODES.MODE_485)
        rbMode232PA.Checked = (neo.NeoConfig.serialPorts.PA.mode = MELDAREL.Device.NEO240EN.SERIAL_MODES.MODE_232)

        labelVccMode.Visible = Not (neo.NeoConfig.modbusConfig.mode_rtu) ' VCC controlled only if Modbus-RTU is disabled
        labelModbusMode.Visible = (neo.NeoConfig.modbusConfig.mode_rtu) ' VCC controlled only if Modbus-RTU is disabled

        If Not (cbBaudRatesVA.DroppedDown) Then
            If (neo.NeoConfig.deviceInfo.isNeoPlus) Then
                cbBaudRatesVA.SelectedIndex = CByte(neo.NeoConfig.serialPorts.VA.baud_rate - 4)
            Else
                cbBaudRatesVA.SelectedIndex = CByte(neo.NeoConfig.serialPorts.VA.baud_rate)
            End If
        End If

        If Not (cbParityVA.DroppedDown) Then
            cbParityVA.SelectedIndex = CByte(neo.NeoConfig.serialPorts.VA.parity)
        End If

        numStopBitsVA.Value = neo.NeoConfig.serialPorts.VA.stopBits

        ' The grid is rebuilt from scratch, so the selected row position is saved first and set
        ' again afterwards.
        If ((dgVCC.Rows.Count > 0) And (dgVCC.SelectedRows.Count > 0)) Then i = dgVCC.SelectedRows(0).Index

        dgVCC.Rows.Clear()

        If Not (neo.NeoConfig.vcc Is Nothing) Then
            For Each d In neo.NeoConfig.vcc
                dgVCC.Rows.Add(d.addr, d.zoneId, d.info)
                ' Addresses outside 0 to 7 still show in the grid but are not marked, so they do
                ' not change the free-address list.
                If (d.addr >= 0) And (d.addr < 8) Then c(d.addr) = True
            Next

        End If

        If ((i >= 0) And (dgVCC.Rows.Count > 0)) Then dgVCC.Rows(i).Selected = True

        ' cbAddr lists only free addresses and keeps the earlier position when still valid.
        ' Example: free 2, 5, 7 with position 2 (address 7) selected; once 2 is used the list is
        ' 5, 7, position 2 is out of range, Clear has reset the selection to -1, so position 0
        ' (address 5) is chosen.
        If Not (cbAddr.DroppedDown) Then

            i = cbAddr.SelectedIndex

            cbAddr.Items.Clear()

            For aa As Integer = 0 To 7
                If Not c(aa) Then cbAddr.Items.Add(aa)
            Next

            If ((i >= 0) And (i < cbAddr.Items.Count)) Then
                cbAddr.SelectedIndex = i
            ElseIf ((cbAddr.Items.Count > 0) And (cbAddr.SelectedIndex < 0)) Then
                cbAddr.SelectedIndex = 0
            End If
            cbAddr.Enabled = (cbAddr.Items.Count > 0)
        End If

        ' Zones are listed by id with the same position-keeping rule as the addresses.
        If Not (cbZones.DroppedDown) Then

            i = cbZones.SelectedIndex

            cbZones.Items.Clear()

            If Not (neo.NeoConfig.zm.zones Is Nothing) Then
                For Each z In neo.NeoConfig.zm.zones
                    cbZones.Items.Add(z.id)
                Next
            End If

            If ((i >= 0) And (i < cbZones.Items.Count)) Then
                cbZones.SelectedIndex = i
            ElseIf ((cbZones.Items.Count > 0) And (cbZones.SelectedIndex < 0)) Then
                cbZones.SelectedIndex = 0
            End If
            cbZones.Enabled = (cbZones.Items.Count > 0)
        End If

        ' A VCC entry needs both a free address and a zone.
        btnAddVCC.Enabled = ((cbAddr.Items.Count > 0) And (cbZones.Items.Count > 0))

        ' Modbus: during an edit the view keeps the mode and value being edited.
        If (neo.NeoConfig.modbusConfig.enabled = False) Then
            If Not (Me.modbusEditActive) Then Call Me.ModbusUpdateConfigurationView(0) ' Disabled
        ElseIf (neo.NeoConfig.modbusConfig.mode_rtu = True) Then
            If Not (Me.modbusEditActive) Then Call Me.ModbusUpdateConfigurationView(1) ' MODBUS-RTU
            ModbusNumericCustomLabelData.Text = neo.NeoConfig.modbusConfig.rtu_addr.ToString()
        ElseIf (neo.NeoConfig.modbusConfig.mode_tcp = True) Then
            If Not (Me.modbusEditActive) Then Call Me.ModbusUpdateConfigurationView(2) ' MODBUS-TCP
            ModbusNumericCustomLabelData.Text = neo.NeoConfig.modbusConfig.tcp_port.ToString()
        End If
        ' Loads the editable Modbus inputs; it returns at once during an edit.
        Call Me.ModbusUpdateConfigurationParameters()
        ModbusAccessLvlLabelData.Text = neo.NeoConfig.modbusConfig.accessLevel.ToString()
        ModbusLinkTimeoutLabelData.Text = neo.NeoConfig.modbusConfig.linkTimeout.ToString()

        Me.buttonEditModbus.Enabled = Not (Me.modbusEditActive)
        Me.buttonConfirmModbus.Visible = Me.modbusEditActive
        Me.buttonDiscardModbus.Visible = Me.modbusEditActive
        Me.labelEditModbusActive.Visible = Me.modbusEditActive
        Me.ModbusPanelConfig.Enabled = Me.modbusEditActive
        Me.ModbusModePanel.Enabled = Me.modbusEditActive

        ' Cleared only here, after every step above has succeeded.
        Need2UpdateForm = False
        Automatico = False

        Exit Sub

err_handler:
        Automatico = False
        Need2UpdateForm = True

    End Sub

    ''' <summary>
    ''' Writes one port's full settings to the device when the user changes any of its controls.
    ''' Only rbMode485PA is wired, which covers both PA radio buttons because switching the mode
    ''' always flips its Checked state.
    ''' </summary>
    Private Sub SerialConfigurationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbParityVA.SelectedIndexChanged, _
                                                                                                        cbBaudRatesVA.SelectedIndexChanged, _
                                                                                                        cbParityPA.SelectedIndexChanged, _
                                                                                                        cbBaudRatesPA.SelectedIndexChanged, _
                                                                                                        numStopBitsPA.ValueChanged, _
                                                                                                        numStopBitsVA.ValueChanged, _
                                                                                                        rbMode485PA.CheckedChanged

        ' Automatico makes it ignore changes made by the Timer1 refresh.
        If Not (Iniciado) OrElse (neo Is Nothing) OrElse Not (neo.Connected) OrElse (Automatico) Then Exit Sub

        Dim port_type As Boolean
        Dim parity As MELDAREL.Device.NEO240EN.SERIAL_PARITY
        Dim br As MELDAREL.Device.NEO240EN.SERIAL_BAUD_RATES
        Dim stopb As MELDAREL.Device.NEO240EN.SERIAL_STOP_BITS
        Dim sm As MELDAREL.Device.NEO240EN.SERIAL_MODES

        ' port_type False means PA and True means VA, as passed to foSetSerialPortConfig.
        If (sender.Equals(cbBaudRatesPA) Or sender.Equals(cbParityPA) Or sender.Equals(numStopBitsPA) Or sender.Equals(rbMode485PA)) Then
            port_type = False
        Else
            port_type = True
        End If


        If (port_type) Then ' Port VA

            ' List positions are passed as enum values; on Plus devices the baud position is
            ' shifted up by four, so 9600 at position 1 is sent as 5, its position in the full
            ' list.
            parity = cbParityVA.SelectedIndex
            If (neo.NeoConfig.deviceInfo.isNeoPlus) Then
                br = cbBaudRatesVA.SelectedIndex + 4
            Else
                br = cbBaudRatesVA.SelectedIndex
            End If
            ' Convert.ToByte rounds the control's decimal value.
            stopb = Convert.ToByte(numStopBitsVA.Value)
            ' VA has no mode controls and is always set to RS-485.
            sm = MELDAREL.Device.NEO240EN.SERIAL_MODES.MODE_485

        Else ' Port PA

            parity = cbParityPA.SelectedIndex
            If (neo.NeoConfig.deviceInfo.isNeoPlus) Then
                br = cbBaudRatesPA.SelectedIndex + 4
            Else
                br = cbBaudRatesPA.SelectedIndex
            End If
            stopb = Convert.ToByte(numStopBitsPA.Value)
            If (rbMode485PA.Checked) Then
                sm = MELDAREL.Device.NEO240EN.SERIAL_MODES.MODE_485
            Else
                sm = MELDAREL.Device.NEO240EN.SERIAL_MODES.MODE_232
            End If

        End If

        ' Need2UpdateForm is not set here, so the controls are reloaded only on the next
        ' data_On_Date event.
        neo.foSetSerialPortConfig(port_type, sm, br, parity, stopb, False)

    End Sub

    ''' <summary>
    ''' Sends a new VCC entry from the selected free address, the selected zone and the info text,
    ''' then requests a refresh so the grid and free-address list update.
    ''' </summary>
    Private Sub btnAddVCC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddVCC.Click

        If Not (Iniciado) Or (neo Is Nothing) Or Not (neo.Connected) Then Exit Sub
        If (cbZones.SelectedItem Is Nothing) Then Exit Sub
        If (cbAddr.SelectedItem Is Nothing) Then Exit Sub

        neo.foSetConfigVCC(cbAddr.SelectedItem, cbZones.SelectedItem, textVCCinfo.Text, False)
        Need2UpdateForm = True
    End Sub

    ''' <summary>
    ''' Writes the edited row back as a VCC entry. Address and zone come from the first two cells;
    ''' the info text is sent only when column 2 was edited, otherwise Nothing is passed, and an
    ''' emptied info cell is sent as an empty string rather than Nothing.
    ''' </summary>
    Private Sub dgVCC_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgVCC.CellValueChanged

        If Not (Iniciado) Or (neo Is Nothing) Or Not (neo.Connected) Or (Automatico) Then Exit Sub

        With dgVCC.Rows(e.RowIndex).Cells
            Dim a As Byte = .Item(0).Value
            Dim z As UInt16 = .Item(1).Value
            Dim i As String
            If e.ColumnIndex = 2 Then
                i = .Item(2).Value
                If (i Is Nothing) Then i = String.Empty
            Else
                i = Nothing
            End If

            neo.foSetConfigVCC(a, z, i, False)
        End With
        Need2UpdateForm = True
    End Sub

    ''' <summary>
    ''' Removes the VCC entry whose address is in the first selected row; with no row selected
    ''' nothing is sent.
    ''' </summary>
    Private Sub RemoveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveToolStripMenuItem.Click

        If Not (Iniciado) Or (neo Is Nothing) Or Not (neo.Connected) Or (Automatico) Then Exit Sub
        If (dgVCC.SelectedRows Is Nothing) OrElse (dgVCC.SelectedRows.Count = 0) Then Exit Sub

        Dim a As Byte = dgVCC.SelectedRows(0).Cells(0).Value
        neo.foSetRemoveVCC(a, False)
        Need2UpdateForm = True

    End Sub

    ''' <summary>
    ''' Removes all VCC entries at once, with no confirmation.
    ''' </summary>
    Private Sub RemoveAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveAllToolStripMenuItem.Click
        If Not (Iniciado) Or (neo Is Nothing) Or Not (neo.Connected) Or (Automatico) Then Exit Sub

        neo.foSetRemoveAllVCC(False)
        Need2UpdateForm = True
    End Sub

    ''' <summary>
    ''' Starts the RS-485 self-test; test_last_execution is reset so TimerSerialTest times the run
    ''' from now, and the port and VCC groups are locked until the test ends.
    ''' </summary>
    Private Sub btnDoSelfTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoSelfTest.Click
        If Not (Iniciado) Or (neo Is Nothing) Or Not (neo.Connected) Then Exit Sub

        test_in_progress = True
        test_last_execution = Date.Now

        btnDoSelfTest.Enabled = False
        GroupBoxPAPort.Enabled = False
        GroupBoxVAPort.Enabled = False
        GroupBoxVCC.Enabled = False

        labelResult.Text = "<in progress>"
        labelLastExecution.Text = "<in progress>"
        labelResult.ForeColor = Color.DimGray
        labelLastExecution.ForeColor = Color.DimGray

        neo.foSetExecuteSerial485SelfTest()
    End Sub

    ''' <summary>
    ''' Works from the time t elapsed since test_last_execution. During a test: up to 4 s only the
    ''' bar moves, from 4 to 5 s the result is also polled, from 5 to 10 s it is polled with a full
    ''' bar and the test ends once a result is stored, after 10 s the test ends anyway. With no test
    ''' running the result is polled and shown until 20 s after the last start or load, then polling
    ''' stops and the labels keep their text.
    ''' </summary>
    Private Sub TimerSerialTest_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSerialTest.Tick
        If Not (Iniciado) Or (neo Is Nothing) Or Not (neo.Connected) Then Exit Sub

        ProgressBar1.Visible = test_in_progress
        btnDoSelfTest.Enabled = Not (test_in_progress)
        GroupBoxPAPort.Enabled = Not (test_in_progress)
        GroupBoxVAPort.Enabled = Not (test_in_progress)
        GroupBoxVCC.Enabled = Not (test_in_progress)

        ' TotalMilliseconds is rounded when converted to UInt32.
        Dim t As UInt32 = (Date.Now - test_last_execution).TotalMilliseconds

        If (test_in_progress) Then
            ' The bar is scaled to 5.5 s: t = 2750 gives 50 and t = 3999 gives 73.
            If (t < 4000) Then ' 0 - 4 sec
                ProgressBar1.Value = 100 * t / 5500
            ElseIf (t < 5000) Then ' 4 - 5 sec
                ProgressBar1.Value = 100 * t / 5500
                neo.foGet485SelfTestResult()
            ElseIf (t < 10000) Then ' 5 - 10 sec
                neo.foGet485SelfTestResult()
                ProgressBar1.Value = 100
                ' A last-execution year of 2001 or later is taken as a stored result.
                If (neo.serial_selftest_result.lastExecution.Year >= 2001) Then
                    test_in_progress = False
                End If
            Else
                neo.foGet485SelfTestResult()
                ProgressBar1.Value = 100
                test_in_progress = False
            End If
        Else
            If (t < 20000) Then
                neo.foGet485SelfTestResult()
                With neo.serial_selftest_result
                    ' A year before 2001 is shown as no test recorded.
                    If (.lastExecution.Year < 2001) Then
                        labelResult.Text = "<not done>"
                        labelLastExecution.Text = "<not done>"
                        labelResult.ForeColor = Color.Black
                        labelLastExecution.ForeColor = Color.Black
                    Else
                        If (.test_error = False) Then
                            labelResult.ForeColor = Color.Green
                            labelResult.Text = "OK"
                        Else
                            labelResult.ForeColor = Color.Red
                            labelResult.Text = "ERROR: "
                            ' With test_error set and neither direction flag set, the text falls
                            ' into the VA->PA case.
                            If (.PA_to_VA_error And .VA_to_PA_error) Then
                                labelResult.Text += " (VA->PA) + (PA->VA)"
                            ElseIf (.PA_to_VA_error) Then
                                labelResult.Text += " (PA->VA)"
                            Else
                                labelResult.Text += " (VA->PA)"
                            End If
                        End If
                        labelLastExecution.Text = .lastExecution.ToString()
                        labelLastExecution.ForeColor = Color.Black
                    End If
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads access level, link timeout, address or port, and mode position into the editable
    ''' Modbus controls. It does nothing during an edit so the user's inputs are kept; its callers
    ''' raise Automatico first so the mode change it makes is ignored by ModbusConfigurationChanged.
    ''' </summary>
    Private Sub ModbusUpdateConfigurationParameters()
        If (Me.modbusEditActive) Then Exit Sub

        If (neo.NeoConfig.modbusConfig.enabled = False) Then
            ModbusAccessLvl.Value = neo.NeoConfig.modbusConfig.accessLevel
            ModbusLinkTimeout.Value = neo.NeoConfig.modbusConfig.linkTimeout
            ModbusMode.SelectedIndex = 0 ' Disabled
        ElseIf (neo.NeoConfig.modbusConfig.mode_rtu = True) Then
            ModbusAccessLvl.Value = neo.NeoConfig.modbusConfig.accessLevel
            ModbusLinkTimeout.Value = neo.NeoConfig.modbusConfig.linkTimeout
            ' One numeric control holds either the RTU address or the TCP port, depending on the
            ' mode.
            ModbusNumericCustom.Value = neo.NeoConfig.modbusConfig.rtu_addr
            ModbusMode.SelectedIndex = 1 ' RTU
        ElseIf (neo.NeoConfig.modbusConfig.mode_tcp = True) Then
            ModbusAccessLvl.Value = neo.NeoConfig.modbusConfig.accessLevel
            ModbusLinkTimeout.Value = neo.NeoConfig.modbusConfig.linkTimeout
            ModbusNumericCustom.Value = neo.NeoConfig.modbusConfig.tcp_port
            ModbusMode.SelectedIndex = 2 ' TCP
        End If
    End Sub

    ''' <summary>
    ''' Sets which Modbus controls show for mode 0 (disabled), 1 (RTU) or 2 (TCP): outside an edit
    ''' read-only labels show the values, during an edit the inputs replace them. Any other mode
    ''' value changes nothing.
    ''' </summary>
    Private Sub ModbusUpdateConfigurationView(ByVal mode As Integer)
        If (mode = 0) Then ' Disabled
            ModbusPanelConfig.Enabled = Me.modbusEditActive
            ModbusModePanel.Enabled = Me.modbusEditActive
            ModbusNumericCustomLabelData.Visible = False
            ModbusLinkTimeoutLabelData.Visible = False
            ModbusAccessLvlLabelData.Visible = False
            ModbusLabelCustom.Visible = False
            ModbusNumericCustom.Visible = False
            ModbusAccessLvl.Visible = False
            ModbusLinkTimeout.Visible = False
            ModbusLabelAccessLvl.Visible = False
            ModbusLinkTimeoutLabel.Visible = False
            LabelRTUInfo.Visible = False
        ElseIf (mode = 1) Then ' RTU
            ModbusPanelConfig.Enabled = Me.modbusEditActive
            ModbusModePanel.Enabled = Me.modbusEditActive
            ModbusLabelAccessLvl.Visible = True
            ModbusLinkTimeoutLabel.Visible = True
            LabelRTUInfo.Visible = True
            ModbusAccessLvl.Visible = (Me.modbusEditActive)
            ModbusLinkTimeout.Visible = (Me.modbusEditActive)
            ModbusAccessLvlLabelData.Visible = Not (Me.modbusEditActive)
            ModbusLinkTimeoutLabelData.Visible = Not (Me.modbusEditActive)
            ModbusLabelCustom.Text = "RTU Address"
            ' RTU addresses are limited to 1 to 247.
            ModbusNumericCustom.Maximum = 247
            ModbusNumericCustom.Minimum = 1
            ModbusLabelCustom.Visible = True
            ModbusNumericCustomLabelData.Visible = Not (Me.modbusEditActive)
            ModbusNumericCustom.Visible = (Me.modbusEditActive)
            ' The input is loaded from the device's stored value for this mode, so switching mode
            ' during an edit shows that mode's stored address or port, not the number typed for
            ' the other mode.
            ModbusNumericCustom.Value = neo.NeoConfig.modbusConfig.rtu_addr
        ElseIf (mode = 2) Then ' TCP
            ModbusPanelConfig.Enabled = Me.modbusEditActive
            ModbusModePanel.Enabled = Me.modbusEditActive
            ModbusNumericCustom.Maximum = 65535
            ModbusNumericCustom.Minimum = 1
            ModbusLinkTimeout.Visible = (Me.modbusEditActive)
            ModbusLinkTimeoutLabel.Visible = True
            ModbusLinkTimeoutLabelData.Visible = Not (Me.modbusEditActive)
            ModbusLabelAccessLvl.Visible = True
            ModbusAccessLvlLabelData.Visible = Not (Me.modbusEditActive)
            ModbusAccessLvl.Visible = Me.modbusEditActive
            ' The RTU info label shows only in RTU mode.
            LabelRTUInfo.Visible = False
            ModbusLabelCustom.Text = "TCP Port"
            ModbusNumericCustom.Maximum = 65535
            ModbusNumericCustom.Minimum = 1
            ModbusLabelCustom.Visible = True
            ModbusNumericCustomLabelData.Visible = Not (Me.modbusEditActive)
            ModbusNumericCustom.Visible = (Me.modbusEditActive)
            ModbusNumericCustom.Value = neo.NeoConfig.modbusConfig.tcp_port
        End If
    End Sub

    ''' <summary>
    ''' Runs on the user's mode changes, including during an edit; refuses RTU on firmware without
    ''' it by going back to Disabled, then shows the controls for the chosen mode.
    ''' </summary>
    Private Sub ModbusConfigurationChanged(sender As Object, e As EventArgs) Handles ModbusMode.SelectedIndexChanged
        If Not (Iniciado) Or (neo Is Nothing) Or Not (neo.Connected) Or (Automatico) Then Exit Sub

        ' Raised so that setting SelectedIndex to 0 below returns at once instead of repeating
        ' this work.
        Automatico = True

        If (Not (Me.modbusRtuCompatible) And (ModbusMode.SelectedIndex = 1)) Then
            MessageBox.Show("MODBUS-RTU is not available on this firwmware version. Please update to the latest version to be able to activate this mode.", "MODBUS-RTU not available", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ModbusMode.SelectedIndex = 0
        End If

        Call Me.ModbusUpdateConfigurationView(ModbusMode.SelectedIndex)

        Automatico = False
    End Sub

    ''' <summary>
    ''' Enters Modbus edit mode, only on ETX firmware 140 or later and only when the device reports
    ''' itself as master.
    ''' </summary>
    Private Sub buttonEditModbusClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonEditModbus.Click
        If (neo Is Nothing) Then Exit Sub
        If (neo.NeoConfig.deviceInfo.etxFwVer < 140) Then Exit Sub ' MODBUS is supported after ETX-FW 140
        If Not (Iniciado) Or (Automatico) Or Not (neo.Connected) Or Not (neo.NeoConfig.deviceInfo.master) Then Exit Sub

        ' Set before the view is redrawn, so the view shows the editable inputs.
        Me.modbusEditActive = True
        Automatico = True
        If (neo.NeoConfig.modbusConfig.enabled = False) Then
            Call Me.ModbusUpdateConfigurationView(0) ' Disabled
        ElseIf (neo.NeoConfig.modbusConfig.mode_rtu = True) Then
            Call Me.ModbusUpdateConfigurationView(1) ' MODBUS-RTU
        ElseIf (neo.NeoConfig.modbusConfig.mode_tcp = True) Then
            Call Me.ModbusUpdateConfigurationView(2) ' MODBUS-TCP
        End If

        Me.buttonEditModbus.Enabled = Not (Me.modbusEditActive)
        Me.buttonConfirmModbus.Visible = Me.modbusEditActive
        Me.buttonDiscardModbus.Visible = Me.modbusEditActive
        Me.labelEditModbusActive.Visible = Me.modbusEditActive
        Automatico = False
    End Sub

    ''' <summary>
    ''' Shared by Confirm and Discard. Confirm sends the chosen mode with access level, address or
    ''' port, and link timeout; Discard reloads the stored values. Both then leave edit mode and
    ''' restore the read-only buttons.
    ''' </summary>
    Private Sub buttonFinishEditModbusClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonConfirmModbus.Click, buttonDiscardModbus.Click
        If (neo Is Nothing) Then Exit Sub
        If (neo.NeoConfig.deviceInfo.etxFwVer < 140) Then Exit Sub ' MODBUS is supported after ETX-FW 140
        If Not Iniciado Or Automatico Or Not (neo.Connected) OrElse Not (Me.modbusEditActive) Then Exit Sub

        If (sender.Equals(Me.buttonConfirmModbus)) Then
            ' Position 0 disables Modbus; 1 and 2 send the numeric input as RTU address or TCP
            ' port.
            If (ModbusMode.SelectedIndex = 0) Then
                neo.foSetModbusConfigDisabled()
            ElseIf (ModbusMode.SelectedIndex = 1) Then
                neo.foSetModbusConfigRTU485(ModbusAccessLvl.Value, ModbusNumericCustom.Value, ModbusLinkTimeout.Value)
            ElseIf (ModbusMode.SelectedIndex = 2) Then
                neo.foSetModbusConfigTCP(ModbusAccessLvl.Value, ModbusNumericCustom.Value, ModbusLinkTimeout.Value)
            End If

        ElseIf (sender.Equals(Me.buttonDiscardModbus)) Then
            Automatico = True
            ' Edit mode ends first, or the reload below would keep the discarded values. Parameters
            ' are reloaded before the view so the mode index passed next is the device's, not the
            ' discarded choice.
            Me.modbusEditActive = False
            Call Me.ModbusUpdateConfigurationParameters()
            Call Me.ModbusUpdateConfigurationView(ModbusMode.SelectedIndex)
            Automatico = False
        End If

        ' Confirm does not redraw the per-mode controls; that happens on the next Timer1 refresh.
        Me.modbusEditActive = False
        Me.buttonEditModbus.Enabled = Not (Me.modbusEditActive)
        Me.buttonConfirmModbus.Visible = Me.modbusEditActive
        Me.buttonDiscardModbus.Visible = Me.modbusEditActive
        Me.labelEditModbusActive.Visible = Me.modbusEditActive
        Me.ModbusPanelConfig.Enabled = Me.modbusEditActive
        Me.ModbusModePanel.Enabled = Me.modbusEditActive
    End Sub

End Class

Imports System.IO
Imports System.Reflection
Imports NEOAPP
Imports MELDAREL.Device

''' <summary>
''' The ETX communications tool (MainForm's btnETXComm): port panels, VLAN table, switch registers,
''' static MAC table, traffic monitor with its per-port statistics.
''' </summary>
Public Class EtxCommToolTests

    ''' <summary>
    ''' Every test in this class builds its AppSession on this loopback address and a port number of
    ''' its own, from 61300 to 61305.
    ''' </summary>
    Private Const IP As String = "127.0.0.13"

    ''' <summary>
    ''' Opens the tool with the main window's ETX button, then waits until the VLAN grid has at
    ''' least one row. The device's configuration has reached the screen by then, so callers can
    ''' read port panels and VLAN rows at once.
    ''' </summary>
    Private Shared Function Open(ByVal s As AppSession) As formETXCommTool
        Dim f As formETXCommTool = s.Open(Of formETXCommTool)(s.Main.btnETXComm)
        Ui.WaitUntil(Function() f.dgVLANTable.RowCount > 0)
        Return f
    End Function

    ''' <summary>
    ''' Reads the private port_forms array by reflection. It is indexed by the ETX_COMM_PORTS
    ''' values, which is why the tests use those names and plain indices such as 0 for port A and 1
    ''' for port B interchangeably.
    ''' </summary>
    Private Shared Function Ports(ByVal f As formETXCommTool) As formEtxCommSinglePort()
        Return CType(GetType(formETXCommTool).GetField("port_forms", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), formEtxCommSinglePort())
    End Function

    <Fact>
    Public Sub ShowsTheSwitchEditsPortsAndVlansAppliesAndUndoes()
        Using s As New AppSession(61300, ip:=IP)
            Dim f As formETXCommTool = Open(s)
            ' Opening the tool turns on the device's parameter sync for the ETX configuration;
            ' closing it must turn it off again, as the end of this test checks.
            Assert.True(s.Neo.GetParameterSyncEnable(NEO240EN.NEO_DATA_VERSIONS.ETX_COMM_CONFIG))
            Dim p() As formEtxCommSinglePort = Ports(f)
            Assert.Equal("LINK", p(NEO240EN.ETX_COMM_PORTS.PORT_X).labelLink.Text)
            Assert.Equal("NO LINK", p(NEO240EN.ETX_COMM_PORTS.PORT_A).labelLink.Text)
            Assert.Equal(1, f.dgVLANTable.RowCount)

            ' Port B disabled, then a second VLAN (the edit stays), which port A takes as its default.
            p(1).chkEnabled.Checked = False
            ' Adding a VLAN must not reset an unapplied port edit, so port B's unchecked box is
            ' checked again right after the add.
            Ui.Click(f.btnAddVLAN)
            Assert.False(p(1).chkEnabled.Checked)
            f.dgVLANTable.Rows(1).Cells(f.colVLAN.Index).Value = "20"
            ' SelectedItem is compared by value and type, so the item has to be a UShort; a boxed
            ' Integer 20 would match no item in the combo.
            p(0).comboDefVlan.SelectedItem = CUShort(20)
            ' Port B leaves VLAN 20 by a click on its tick, right before Apply.
            Ui.ClickCell(f.dgVLANTable, 1, f.colPortB.Index)
            ' Apply becomes enabled only once edits are pending. The check on etx just after it
            ' shows that the click has already written the table to the device when it returns.
            Assert.True(f.btnApply.Enabled)
            Ui.Click(f.btnApply)
            Dim etx As NEO240EN.sNEO240EN_ETX_COMM = s.Neo.NeoConfig.etx_comm
            Assert.Equal(2, etx.vlans.Length)
            Assert.Equal(20, CInt(etx.vlans(1).vlan_id))
            Assert.False(etx.vlans(1).port_B_member)
            Assert.True(etx.vlans(1).port_A_member)
            Assert.Equal(20, CInt(etx.ports(0).def_vlan))
            Assert.False(etx.ports(1).enabled)
            ' Port index 2 was never touched, so it stays enabled; this tells a wholesale port
            ' reset apart from the single change made to port B.
            Assert.True(etx.ports(2).enabled)

            ' Unapplied edits go on Undo.
            p(2).chkEnabled.Checked = False
            ' Undo restores the screen to the applied state. The default VLAN of port A stays 20
            ' because that edit was applied; only the later unapplied checkbox change is reverted.
            Ui.Click(f.btnUndo)
            Ui.WaitUntil(Function() p(2).chkEnabled.Checked)
            Assert.Equal(CUShort(20), p(0).comboDefVlan.SelectedItem)

            ' Closed by another side button: the sync ends.
            s.Open(Of Form)(s.Main.btnSystem)
            Assert.True(f.IsDisposed)
            Assert.False(s.Neo.GetParameterSyncEnable(NEO240EN.NEO_DATA_VERSIONS.ETX_COMM_CONFIG))
        End Using
    End Sub

    <Fact>
    Public Sub RefusesVlanTablesTheDeviceCannotTakeAndIsReadOnlyBelowAdvanced()
        Using s As New AppSession(61304, ip:=IP)
            Dim f As formETXCommTool = Open(s)
            ' Without VLAN 1 no port has its default VLAN: no Apply.
            f.dgVLANTable.Rows(0).Cells(0).Selected = True
            Ui.Click(f.btnRemoveVLAN)
            Assert.False(f.btnApply.Enabled)
            Assert.False(f.btnRemoveVLAN.Enabled)

            ' Sixteen VLANs at most.
            For i As Integer = 1 To 16
                Ui.Click(f.btnAddVLAN)
            Next
            ' At 16 rows Add disables, while Apply is available again with rows present.
            Assert.Equal(16, f.dgVLANTable.RowCount)
            Assert.False(f.btnAddVLAN.Enabled)
            Assert.True(f.btnApply.Enabled)

            ' An id out of 1..4095 shows red; the device refuses the table and the screen shows its own again.
            f.dgVLANTable.Rows(15).Cells(f.colVLAN.Index).Value = "5000"
            Assert.Equal(Color.Red, f.dgVLANTable.Rows(15).Cells(f.colVLAN.Index).Style.ForeColor)
            ' The device rejects the table and keeps its single VLAN, and the grid reloads the
            ' device's table, shrinking back to one row.
            Ui.Click(f.btnApply)
            Assert.Single(s.Neo.NeoConfig.etx_comm.vlans)
            Ui.WaitUntil(Function() f.dgVLANTable.RowCount = 1)
        End Using

        ' Level 3 is below the advanced level, so the tool opens read-only. The OrElse check fails
        ' if any one of the three groups is enabled.
        Using s As New AppSession(61305, ip:=IP, password:="level3")
            Dim f As formETXCommTool = Open(s)
            Assert.EndsWith("(read-only)", f.Text)
            Assert.False(f.TableLayoutPorts.Enabled OrElse f.groupVlanTable.Enabled OrElse f.groupMacAdress.Enabled)
            Assert.True(f.dgRegistersTable.ReadOnly)
            ' A control on a tab page that is not shown always reports Visible as False, so the
            ' tab is selected first to make the check on the dump button meaningful.
            f.TopTabControl.SelectedTab = f.TabPageRegisterAccess
            Assert.False(f.btnDumpRegisters.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub TrafficMonitorShowsTheSwitchCountersPerPort()
        Using s As New AppSession(61303, ip:=IP)
            Dim f As formETXCommTool = Open(s)
            ' The private port_stats array is indexed by ETX_COMM_PORTS, like port_forms.
            Dim stats() As formEtxPortStats = CType(GetType(formETXCommTool).GetField("port_stats", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), formEtxPortStats())
            Assert.Equal("Port X", stats(NEO240EN.ETX_COMM_PORTS.PORT_X).GroupBoxTop.Text)
            Assert.Equal("Port MCU (iMX)", stats(NEO240EN.ETX_COMM_PORTS.MCU).GroupBoxTop.Text)
            Assert.Equal("LINK", stats(NEO240EN.ETX_COMM_PORTS.PORT_X).labelLink.Text)
            Assert.Equal("NO LINK", stats(NEO240EN.ETX_COMM_PORTS.PORT_B).labelLink.Text)

            ' The counters are read only after the monitor tab is selected.
            f.TopTabControl.SelectedTab = f.tabMonitor
            ' Requests enter on port X and go to the MCU: the counters grow sample after sample.
            Dim rx As Func(Of Integer) = Function() CInt("0" & stats(NEO240EN.ETX_COMM_PORTS.PORT_X).labelRX.Text)
            Ui.WaitUntil(Function() rx() > 0)
            ' Two successive samples are compared, which shows that the counters are refreshed
            ' periodically and not read once.
            Dim first As Integer = rx()
            Ui.WaitUntil(Function() rx() > first)
            Assert.True(CInt(stats(NEO240EN.ETX_COMM_PORTS.MCU).labelTX.Text) > 0)
            Assert.Equal("0", stats(NEO240EN.ETX_COMM_PORTS.PORT_A).labelRX.Text)
            ' The TX drops label shows the current count followed by the running total in
            ' parentheses.
            Assert.Equal("0 (0 total)", stats(NEO240EN.ETX_COMM_PORTS.PORT_X).labelTXDrops.Text)
            Assert.True(CInt(f.labelIRQs.Text) > 0)
            ' The AES module's counters, read with them.
            Assert.True(f.groupMipaudRxStats.Visible)
            ' The AES module's IRQ label shows a dash until its first read arrives.
            Ui.WaitUntil(Function() f.labelMipaudIrqs.Text <> "—")

            ' A linked port switched off shows it.
            Ports(f)(NEO240EN.ETX_COMM_PORTS.PORT_DSP).chkEnabled.Checked = False
            Ui.Click(f.btnApply)
            Ui.WaitUntil(Function() stats(NEO240EN.ETX_COMM_PORTS.PORT_DSP).labelLink.Text = "LINK (off)")
        End Using
    End Sub

    <Fact>
    Public Sub ReadsWritesAndDumpsRegisters()
        Using s As New AppSession(61301, ip:=IP)
            Dim f As formETXCommTool = Open(s)
            Dim regs As DataGridView = f.dgRegistersTable
            f.TopTabControl.SelectedTab = f.TabPageRegisterAccess
            ' The dump button sits under the table, inside the tab page.
            Assert.InRange(f.btnDumpRegisters.Bottom, f.groupRegisterTable.Bottom, f.TabPageRegisterAccess.ClientSize.Height)
            ' The row index equals the register address, so row &H10 is register 16. Values are
            ' shown as "0x" followed by two upper-case hex digits.
            Ui.WaitUntil(Function() CStr(regs.Rows(0).Cells(f.colValue.Index).Value) = "0x95")
            Assert.Equal("0x00", CStr(regs.Rows(&H10).Cells(f.colValue.Index).Value))

            ' A new value typed in hex goes to the register; the next read shows it.
            regs.Rows(&H10).Cells(f.colNewVal.Index).Value = "3c"
            Assert.Equal("0x3C", CStr(regs.Rows(&H10).Cells(f.colNewVal.Index).Value))
            Ui.WaitUntil(Function() CStr(regs.Rows(&H10).Cells(f.colValue.Index).Value) = "0x3C")
            ' 0x1FF is 511, which does not fit in a byte, so the typed text is replaced by the
            ' invalid marker and nothing is written.
            regs.Rows(&H11).Cells(f.colNewVal.Index).Value = "0x1FF"
            Assert.Equal("<invalid value>", CStr(regs.Rows(&H11).Cells(f.colNewVal.Index).Value))

            Assert.True(f.btnDumpRegisters.Visible)
            Dim file As String = Path.Combine(Path.GetTempPath(), "a13 register dump.csv")
            ' Any old dump is deleted first, so the lines read below can only come from this
            ' click.
            If IO.File.Exists(file) Then IO.File.Delete(file)
            ' The save dialog's answer is registered before the click because the dialog is modal
            ' and the click does not return until it closes.
            Ui.AnswerNextDialog("Save", file)
            Ui.Click(f.btnDumpRegisters)
            Dim lines() As String = IO.File.ReadAllLines(file)
            ' The file has one header line followed by one line per register, 128 in all, so
            ' register k sits on line k + 1. For example, register 16 is lines(17), laid out as
            ' decimal address;hex address;value; name;.
            Assert.Equal(129, lines.Length)
            Assert.Equal("16;0x10;0x3C; Port 1 Control 0;", lines(17))
            IO.File.Delete(file)
        End Using
    End Sub

    <Fact>
    Public Sub WritesAndReadsBackTheStaticMacTable()
        Using s As New AppSession(61302, ip:=IP)
            Dim f As formETXCommTool = Open(s)
            f.TopTabControl.SelectedTab = f.TabPageAdvanced
            Dim mac As DataGridView = f.dgStaticMAC
            ' The static MAC table always comes back with 8 entries; entry 3 (row index 2) starts
            ' blank.
            Ui.WaitUntil(Function() mac.RowCount = 8)
            Assert.Equal("00:00:00:00:00:00", CStr(mac.Rows(2).Cells(f.col_macAddr.Index).Value))

            ' Entry 3: a CobraNet bundle address, FID 5 used, valid, to ports A and MCU.
            With mac.Rows(2)
                ' The address is typed in lower case; when read back at the end of this test it is
                ' shown in upper case.
                .Cells(f.col_macAddr.Index).Value = "01:60:2b:fe:03:00"
                .Cells(f.col_FID.Index).Value = "5"
                .Cells(f.col_useFID.Index).Value = True
                .Cells(f.col_valid.Index).Value = True
                .Cells(f.col_portA.Index).Value = True
                .Cells(f.col_portMCU.Index).Value = True
            End With
            Assert.True(f.btnWriteMACTable.Enabled)
            Ui.Click(f.btnWriteMACTable)

            ' A new screen reads the device's table.
            s.Open(Of Form)(s.Main.btnSystem)
            f = Open(s)
            f.TopTabControl.SelectedTab = f.TabPageAdvanced
            mac = f.dgStaticMAC
            Ui.WaitUntil(Function() mac.RowCount = 8)
            Dim row As DataGridViewRow = mac.Rows(2)
            Assert.Equal("01:60:2B:FE:03:00", CStr(row.Cells(f.col_macAddr.Index).Value))
            Assert.Equal(5, CInt(row.Cells(f.col_FID.Index).Value))
            Assert.True(CBool(row.Cells(f.col_useFID.Index).Value))
            Assert.True(CBool(row.Cells(f.col_valid.Index).Value))
            Assert.True(CBool(row.Cells(f.col_portA.Index).Value) AndAlso CBool(row.Cells(f.col_portMCU.Index).Value))
            Assert.False(CBool(row.Cells(f.col_portB.Index).Value) OrElse CBool(row.Cells(f.col_portDSP.Index).Value) OrElse CBool(row.Cells(f.col_Override.Index).Value))
            ' The description column is filled in on read from the entry itself; nothing was typed
            ' into it.
            Assert.Equal("Cobranet bundle 3", CStr(row.Cells(f.DataGridViewTextBoxColumn5.Index).Value))
            ' Row 1 is still not valid: the write changed only entry 3.
            Assert.False(CBool(mac.Rows(1).Cells(f.col_valid.Index).Value))
        End Using
    End Sub

End Class

''' <summary>The UDP clients screen (MainForm's btnUdpClients): the device's remote clients, runtime mode, exclusive access.</summary>
Public Class UdpClientsTests

    ''' <summary>
    ''' Each test in this class builds its AppSession on this loopback address with a port number of
    ''' its own.
    ''' </summary>
    Private Const IP As String = "127.0.0.13"

    <Fact>
    Public Sub ListsTheDeviceClientsAndSetsRuntimeAndExclusiveModes()
        Using s As New AppSession(61310, ip:=IP)
            Dim f As formUdpClientsInfo = s.Open(Of formUdpClientsInfo)(s.Main.btnUdpClients)
            Dim grid As DataGridView = f.dgUdpInfo
            ' Only this program is connected at first. Its own row is marked with a NavajoWhite
            ' background, and its tag begins with the program name.
            Ui.WaitUntil(Function() grid.RowCount = 1)
            Assert.Equal("Count = 1", f.lblCount.Text)
            Assert.Equal(Color.NavajoWhite, grid.Rows(0).DefaultCellStyle.BackColor)
            Assert.StartsWith("NEOAPP", CStr(grid.Rows(0).Cells(f.colTag.Index).Value))
            Assert.Equal("Configuration", CStr(grid.Rows(0).Cells(f.colWorkingMode.Index).Value))

            ' Another tool links to the device: it is listed too, not as this one.
            Using other As New NEO240EN()
                ' A second library instance connects with its own tag, and the connect result's
                ' state must be 1. The client list refreshes periodically, hence the 4-second
                ' waits.
                Assert.Equal(1, CInt(other.foConnect(IP, 61310, False, "other tool")("state")))
                Ui.WaitUntil(Function() grid.RowCount = 2, 4000)
                Assert.Equal("other tool", CStr(grid.Rows(1).Cells(f.colTag.Index).Value))
                Assert.Equal(Color.NavajoWhite, grid.Rows(0).DefaultCellStyle.BackColor)
                Assert.NotEqual(Color.NavajoWhite, grid.Rows(1).DefaultCellStyle.BackColor)

                ' Setting the boxes directly raises their handlers. Row 0 shows what the device
                ' reports, so the wait proves that both modes reached the device for this client
                ' only.
                f.chkRuntime.Checked = True
                f.chkExclusive.Checked = True
                Ui.WaitUntil(Function() CStr(grid.Rows(0).Cells(f.colWorkingMode.Index).Value) = "Runtime" AndAlso CBool(grid.Rows(0).Cells(f.colExclusive.Index).Value), 4000)
                Assert.Equal("Configuration", CStr(grid.Rows(1).Cells(f.colWorkingMode.Index).Value))

                ' While this client holds exclusive access the other one is refused it.
                Assert.NotEqual(CInt(NEO240EN.NEO_RESULT.NEO_SUCCESS), CInt(other.foSetUdpClientExclusiveRequest(True)("state")))
                ' Once exclusive access is released, the other client's request succeeds at once;
                ' no waiting is needed between the uncheck and the request.
                f.chkExclusive.Checked = False
                Assert.Equal(CInt(NEO240EN.NEO_RESULT.NEO_SUCCESS), CInt(other.foSetUdpClientExclusiveRequest(True)("state")))
            End Using
            ' After the other instance is disposed, the device drops it and the list returns to
            ' one row.
            Ui.WaitUntil(Function() grid.RowCount = 1, 4000)
        End Using
    End Sub

End Class

''' <summary>Message boxes answered with Ui.AnswerNextDialog, giving their "caption: text".</summary>
Friend Module MessageBoxes
    ''' <summary>Clicks, answering the message box it opens; gives "caption: text".</summary>
    Public Function ClickAnswering(ByVal ctrl As Object, ByVal buttonText As String) As String
        ' The answer is registered before the click because the box is modal and blocks the click.
        ' The handle returns Nothing until a box has been answered, and then returns its "caption:
        ' text".
        Dim box As Func(Of String) = Ui.AnswerNextDialog(buttonText)
        Ui.Click(ctrl)
        Ui.WaitUntil(Function() box() IsNot Nothing)
        Return box()
    End Function

    ''' <summary>Waits for a message box the program opens by itself, answers it; gives "caption: text".</summary>
    Public Function AwaitBox(ByVal buttonText As String, Optional ByVal ms As Integer = 5000) As String
        ' Used for boxes that appear after background work, such as the end of a transfer, so only
        ' a wait is needed. The default wait is 5 seconds.
        Dim box As Func(Of String) = Ui.AnswerNextDialog(buttonText)
        Ui.WaitUntil(Function() box() IsNot Nothing, ms)
        Return box()
    End Function
End Module

''' <summary>
''' Firmware update and SD card files (MainForm's btnFileTransfer): the firmware list from the
''' embedded images, updates from the list, a file or a dropped file, the ETX and frontal cards.
''' </summary>
Public Class FirmwareFilesTests

    ''' <summary>
    ''' Every test in this class builds its AppSession on this loopback address with a port number
    ''' of its own.
    ''' </summary>
    Private Const IP As String = "127.0.0.13"

    Private Shared Function Open(ByVal s As AppSession) As formFirmwareUpdate2
        Return s.Open(Of formFirmwareUpdate2)(s.Main.btnFileTransfer)
    End Function

    ''' <summary>
    ''' Returns the model column of each firmware row, in grid order.
    ''' </summary>
    Private Shared Function Models(ByVal f As formFirmwareUpdate2) As String()
        Return f.dgFirmwareList.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(f.colModel.Index).Value)).ToArray()
    End Function

    <Fact>
    Public Sub ListsTheModelsFirmwareAndUpdatesFromTheList()
        Using s As New AppSession(61320, ip:=IP)
            Dim f As formFirmwareUpdate2 = Open(s)
            ' This model's full updates and the AES module's; the newest full update is chosen.
            Assert.Equal({"MIPAUD (AES module)", "NEO8250Eplus"}, Models(f))
            Dim chosen As DataGridViewRow = f.dgFirmwareList.Rows(1)
            Assert.True(chosen.Selected)
            Assert.True(chosen.DefaultCellStyle.Font.Bold)
            Assert.Equal("v03.06.03.00 (b1.0)", CStr(chosen.Cells(f.colFwVersion.Index).Value))

            ' The confirmation is answered with OK. The progress label then names the model and
            ' the version joined by an underscore.
            Assert.Contains("to the selected version?", ClickAnswering(f.btnUpdateFirmware, "OK"))
            Assert.Equal("Sending NEO8250Eplus_v03.06.03.00 (b1.0)", f.labelUpdateFileName.Text)
            Assert.Equal("Info: Firmware update received OK", AwaitBox("OK"))
            Assert.Equal("v03.06.00.01", s.Neo.NeoConfig.deviceInfo.ap_ver)
            ' After the reset notice on the main window, the button text and the list's enabled
            ' state come back to their idle form.
            Ui.WaitUntil(Function() s.Main.lblGlobalInfo.Text = "Device reset occured")
            Assert.Equal("Update to Selected Version", f.btnUpdateFirmware.Text)
            Assert.True(f.dgFirmwareList.Enabled)

            ' Advanced mode: every kind of image for the model, then any model's, then the OEM ones.
            Ui.Click(f.btnAdvMode)
            ' Model and type are joined and sorted, so the checks do not depend on row order.
            Dim types As Func(Of String()) = Function() f.dgFirmwareList.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(f.colModel.Index).Value) & " " & CStr(r.Cells(f.colFwType.Index).Value)).OrderBy(Function(t) t).ToArray()
            Assert.Equal({"MIPAUD (AES module) MIPAUD update", "NEO8250Eplus Full update", "NEO8250Eplus Only ETX"}, types())
            Assert.True(f.colFwFileName.Visible)
            f.chkAnyModel.Checked = True
            ' Any model gives 12 rows. Switching to OEM also gives 12, but drops the standard
            ' NEO8250Eplus full update, so the OEM set replaces the standard one and is not added
            ' to it.
            Assert.Equal(12, f.dgFirmwareList.RowCount)
            Assert.Contains("NEO8060+ Only front", types())
            f.rbFwOEM.Checked = True
            Assert.Equal(12, f.dgFirmwareList.RowCount)
            Assert.Contains("MASTER1plus Full update", types())
            Assert.DoesNotContain("NEO8250Eplus Full update", types())
        End Using
    End Sub

    ''' <summary>An image made bigger (its payload padded, its CRC-32 made again) so that its transfer lasts.</summary>
    Private Shared Function Enlarged(ByVal image() As Byte, ByVal extra As Integer) As Byte()
        ' Mark (8), kind, flags, hardware revision, count + models, length + name, 4 version bytes, payload length.
        Dim p As Integer = 11
        ' p starts at 11, the model count byte after the 8-byte mark and the kind, flags and
        ' revision bytes. This step skips the count byte and that many model bytes; with 2 models,
        ' p becomes 11 + 1 + 2 = 14.
        p += 1 + image(p)
        ' This skips the name length byte, the name and the 4 version bytes. With a 5-byte name, p
        ' becomes 14 + 1 + 5 + 4 = 24, the offset of the 32-bit payload length.
        p += 1 + image(p) + 4
        ' The trailing 4-byte CRC is left out, and extra zero bytes are appended after the
        ' payload.
        Dim body As New List(Of Byte)(image.Take(image.Length - 4))
        body.AddRange(New Byte(extra - 1) {})
        ' The payload length is rewritten in place in BitConverter's byte order. For example, an
        ' original length of 1000 plus 1 MiB becomes 1049576.
        Dim len() As Byte = BitConverter.GetBytes(BitConverter.ToInt32(image, p) + extra)
        For i As Integer = 0 To 3
            body(p + i) = len(i)
        Next
        ' This is the standard reflected CRC-32 (polynomial EDB88320, initial value all ones),
        ' computed over the whole new body, header included.
        Dim crc As UInteger = &HFFFFFFFFUI
        For Each b As Byte In body
            crc = crc Xor b
            For k As Integer = 0 To 7
                crc = If((crc And 1UI) <> 0, (crc >> 1) Xor &HEDB88320UI, crc >> 1)
            Next
        Next
        ' The final complement is applied, and the CRC is appended in BitConverter's byte order.
        body.AddRange(BitConverter.GetBytes(Not crc))
        Return body.ToArray()
    End Function

    Private Shared Sub Drop(ByVal target As Control, ByVal file As String)
        ' OnDragEnter has to set the Copy effect first, as asserted, before OnDragDrop gets the
        ' same arguments. The methods are looked up on Control, and Invoke dispatches to the
        ' form's overrides.
        Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {file}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
        GetType(Control).GetMethod("OnDragEnter", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {e})
        Assert.Equal(DragDropEffects.Copy, e.Effect)
        GetType(Control).GetMethod("OnDragDrop", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {e})
    End Sub

    <Fact>
    Public Sub UpdatesFromAFileAbortsWithTheSameButtonAndUpdatesFromADroppedFile()
        Using s As New AppSession(61321, ip:=IP)
            Dim f As formFirmwareUpdate2 = Open(s)
            Dim big As String = Path.Combine(Path.GetTempPath(), "a13 mipaud big.bin")
            ' The 1 MiB of padding makes the transfer long enough to be seen running and to be
            ' aborted part way through.
            IO.File.WriteAllBytes(big, Enlarged(NEOAPP.My.Resources.ResourcesFWPlus.mipaud_v01_01_01_01_update, 1024 * 1024))
            ' The confirmation's handle is kept so its text can be checked; the second answer
            ' gives the open dialog the enlarged file.
            Dim confirm As Func(Of String) = Ui.AnswerNextDialog("OK")
            Ui.AnswerNextDialog("Open", big)
            Ui.Click(f.btnSendFwFile)
            Ui.WaitUntil(Function() confirm() IsNot Nothing)
            Assert.StartsWith("AES Module firmware update: ", confirm())

            ' While it runs, the button that started it aborts it.
            Ui.WaitUntil(Function() f.btnSendFwFile.Text = "Abort Firmware Update" AndAlso f.pbFwProgress.Visible)
            Assert.False(f.btnUpdateFirmware.Enabled)
            ' Another screen meanwhile: the same screen comes back, the update still running.
            s.Open(Of Form)(s.Main.btnSystem)
            Assert.False(f.IsDisposed)
            Assert.Same(f, Open(s))
            Assert.Equal("Abort Firmware Update", f.btnSendFwFile.Text)
            ' Clicking the same button again aborts the update. The resulting error box is
            ' answered, and the firmware version stays unchanged.
            Assert.Equal("Error: File transfer aborted", ClickAnswering(f.btnSendFwFile, "OK"))
            Ui.WaitUntil(Function() f.btnSendFwFile.Text = "Update From Local File" AndAlso Not f.pbFwProgress.Visible)
            Assert.Equal("v01.01.01.01", s.Neo.NeoConfig.deviceInfo.mipaudInfo.fwVer)
            IO.File.Delete(big)

            ' A file dropped on the update group.
            Dim other As String = Path.Combine(Path.GetTempPath(), "a13 mipaud_v01.00.03.02.bin")
            IO.File.WriteAllBytes(other, NEOAPP.My.Resources.ResourcesFWPlusOEM.mipaud_v01_00_03_02_update)
            confirm = Ui.AnswerNextDialog("OK")
            ' A dropped file starts the same confirmation as the file button, without an open
            ' dialog.
            Drop(f.GroupFwUpdate, other)
            Assert.StartsWith("AES Module firmware update: ", confirm())
            Assert.Equal("Info: Firmware update received OK", AwaitBox("OK"))
            Assert.Equal("v01.00.03.02", s.Neo.NeoConfig.deviceInfo.mipaudInfo.fwVer)
            ' The test waits for the update to end before it deletes the file and ends the
            ' session.
            Ui.WaitUntil(Function() Not f.getFirmwareUpdateRunning())
            IO.File.Delete(other)
        End Using
    End Sub

    <Fact>
    Public Sub WritesChecksReadsDeletesAndFormatsTheSdCards()
        Using s As New AppSession(61322, ip:=IP)
            Dim f As formFirmwareUpdate2 = Open(s)
            Dim name As String = "a13 notes.txt"
            Dim local As String = Path.Combine(Path.GetTempPath(), name)
            IO.File.WriteAllText(local, "kept on the card")

            ' ETX card: write, exists, read back, delete.
            f.textFirmName.Text = local
            Ui.Click(f.btnSendFileETX)
            Assert.Equal("Info: File transfer success", AwaitBox("OK"))
            f.textFirmName.Text = name
            Ui.Click(f.btnCheckExistsETX)
            Assert.Equal("Yes, file exists", f.labelInfo.Text)
            Ui.Click(f.btnCheckExistsFr)
            Assert.Equal("No, file does not exist", f.labelInfo.Text)
            ' The read writes the file into the library's working path under the same name.
            ' Deleting it first means the content check proves a fresh read.
            Dim back As String = Path.Combine(s.Neo.NEOLDAWorkingPath, name)
            If IO.File.Exists(back) Then IO.File.Delete(back)
            Ui.Click(f.btnReadFileETX)
            Assert.Equal("Info: File transfer success", AwaitBox("OK"))
            Assert.Equal("kept on the card", IO.File.ReadAllText(back))
            Ui.Click(f.btnDeleteETX)
            ' After the delete, the existence check on the ETX card reports that the file is gone.
            Ui.Click(f.btnCheckExistsETX)
            Assert.Equal("No, file does not exist", f.labelInfo.Text)

            ' Frontal card: write, then a format empties it.
            f.textFirmName.Text = local
            Ui.Click(f.btnSendFilePIC)
            Assert.Equal("Info: File transfer success", AwaitBox("OK"))
            f.textFirmName.Text = name
            Ui.Click(f.btnCheckExistsFr)
            Assert.Equal("Yes, file exists", f.labelInfo.Text)
            Assert.StartsWith("SD format: Frontal SD will be formatted", ClickAnswering(f.btnFormatFrSD, "OK"))
            Assert.Equal("Done: Frontal SD card formatted successfully", AwaitBox("OK"))
            Ui.Click(f.btnCheckExistsFr)
            Assert.Equal("No, file does not exist", f.labelInfo.Text)
            ' The frontal card is checked through the library as well as through the label.
            Assert.Equal(CInt(NEO240EN.NEO_RESULT.RESUL_FILE_NOT_EXISTS), CInt(s.Neo.foCheckFileExistsOnFrontal(name)("state")))
            IO.File.Delete(local)
            IO.File.Delete(back)

            ' The NEOc project backup kept on the ETX card, saved where the user says.
            Dim backup As String = Path.Combine(Path.GetTempPath(), "PRJCFG.BKP")
            IO.File.WriteAllText(backup, "NEOc project")
            f.textFirmName.Text = backup
            Ui.Click(f.btnSendFileETX)
            Assert.Equal("Info: File transfer success", AwaitBox("OK"))
            Dim saved As String = Path.Combine(Path.GetTempPath(), "a13 backup.neo")
            If IO.File.Exists(saved) Then IO.File.Delete(saved)
            Ui.AnswerNextDialog("Save", saved)
            Ui.Click(f.btnReadNEOcBackup)
            Assert.Equal("Info: File transfer success", AwaitBox("OK"))
            Assert.Equal("NEOc project", IO.File.ReadAllText(saved))
            IO.File.Delete(backup)
            IO.File.Delete(saved)
        End Using
    End Sub

    <Fact>
    Public Sub RefusesMissingFilesAndImagesNotForTheDevice()
        Using s As New AppSession(61323, ip:=IP)
            Dim f As formFirmwareUpdate2 = Open(s)
            Dim missing As String = Path.Combine(Path.GetTempPath(), "a13 not there.bin")
            ' A missing local file is refused with a label before any transfer starts, so there is
            ' no box to answer.
            f.textFirmName.Text = missing
            Ui.Click(f.btnSendFileETX)
            Assert.Equal("ERROR: file doesn't exist", f.labelInfo.Text)
            f.textFirmName.Text = "a.b"
            Ui.Click(f.btnReadFileETX)
            Assert.Equal("ERROR: file name too short", f.labelInfo.Text)
            ' This name passes the local checks, but the device denies the read because the file
            ' is not on the card.
            f.textFirmName.Text = "a13 not there.bin"
            Ui.Click(f.btnReadFileETX)
            Assert.Equal("Error: File transfer denied: file does not exist", AwaitBox("OK"))
            ' With no backup on the card, only the label reports it.
            Ui.Click(f.btnReadNEOcBackup)
            Assert.Equal("There is no backup NEOc project on internal memory", f.labelInfo.Text)

            ' Images the device can't take: garbage, a NEO series image; another model's, which the
            ' expert may send anyway, and the device refuses.
            Dim file As String = Path.Combine(Path.GetTempPath(), "a13 image.bin")
            ' Each image is paired with the start of the box it must raise. The loop answers every
            ' box with OK and keeps the text of the last one.
            Dim images As New Dictionary(Of Byte(), String) From {
                {New Byte() {1, 2, 3, 4, 5, 6, 7, 8}, "Invalid firmware file: "},
                {NEOAPP.My.Resources.ResourcesFW.neo_update_bundle_v02_42_01_42, "Firmware not compatible: "},
                {NEOAPP.My.Resources.ResourcesFWPlus.etx_NEO8060plus_v03_06_01_06_update, "Model Missmatch: "}}
            Dim last As String = Nothing
            For Each image As KeyValuePair(Of Byte(), String) In images
                IO.File.WriteAllBytes(file, image.Key)
                Ui.AnswerNextDialog("Open", file)
                Dim box As Func(Of String) = Ui.AnswerNextDialog("OK")
                Ui.Click(f.btnSendFwFile)
                Ui.WaitUntil(Function() box() IsNot Nothing)
                Assert.StartsWith(image.Value, box())
                last = box()
            Next
            ' The model-mismatch box offers to continue, and OK sends the image anyway. The device
            ' then refuses it, and ap_ver keeps its earlier value.
            Assert.EndsWith("Continue anyway?", last)
            Assert.Equal("Error: Firmware update error occurred", AwaitBox("OK"))
            Ui.WaitUntil(Function() Not f.getFirmwareUpdateRunning())
            Assert.Equal("v03.06.06.01", s.Neo.NeoConfig.deviceInfo.ap_ver)
            IO.File.Delete(file)
        End Using

        ' Below the expert level another model's image is refused outright; no formatting of the ETX card at the basic level.
        Using s As New AppSession(61324, ip:=IP, password:="level3")
            Dim f As formFirmwareUpdate2 = Open(s)
            ' At level 3, formatting the ETX card and advanced mode are not offered.
            Assert.False(f.btnFormatEtxSD.Enabled)
            Assert.False(f.btnAdvMode.Visible)
            Dim file As String = Path.Combine(Path.GetTempPath(), "a13 image.bin")
            IO.File.WriteAllBytes(file, NEOAPP.My.Resources.ResourcesFWPlus.etx_NEO8060plus_v03_06_01_06_update)
            Ui.AnswerNextDialog("Open", file)
            Dim box As Func(Of String) = Ui.AnswerNextDialog("OK")
            Ui.Click(f.btnSendFwFile)
            Ui.WaitUntil(Function() box() IsNot Nothing)
            Assert.StartsWith("Model Missmatch: ", box())
            ' At this level the mismatch box offers no way to continue, so OK only dismisses it
            ' and nothing is sent.
            Assert.DoesNotContain("Continue anyway?", box())
            IO.File.Delete(file)
        End Using
    End Sub

    <Fact>
    Public Sub NeoSeriesDeviceReadsItsSwitchRevisionAndAsksToBeUnpluggedAfterABundle()
        ' An ETX firmware of 242 and model code 1 without plus give a device of the NEO series,
        ' which has a single firmware row.
        Using s As New AppSession(61325, ip:=IP, deviceOptions:={"--plus", "0", "--model", "NEO6060", "--model-code", "1", "--etxfw", "242"})
            Dim f As formFirmwareUpdate2 = Open(s)
            Assert.Equal({"NEO6060"}, Models(f))
            Assert.Equal("v02.42.01.42 (b8.1)", CStr(f.dgFirmwareList.Rows(0).Cells(f.colFwVersion.Index).Value))

            ' Its switch is a supported revision (registers 0 and 1, read on open): no warning, only the confirmation.
            Assert.StartsWith("Warning: Are you sure to update", ClickAnswering(f.btnUpdateFirmware, "OK"))
            Assert.Equal("Info: Firmware update received OK", AwaitBox("OK"))
            Assert.StartsWith("Info: File sent succesfully. Please, wait 30 seconds and then disconnect", AwaitBox("OK"))
            Assert.Equal("v02.42.42.01", s.Neo.NeoConfig.deviceInfo.ap_ver)
            Assert.False(f.getFirmwareUpdateRunning())
        End Using
    End Sub

End Class

''' <summary>
''' The logs screen (MainForm's btnLogs, one instance kept): the device's logs read, saved and
''' cleared, log files dropped on the grid, pages, the live errors tab.
''' </summary>
Public Class LogsViewerTests

    ''' <summary>
    ''' Every test in this class builds its AppSession on this loopback address with a port number
    ''' of its own.
    ''' </summary>
    Private Const IP As String = "127.0.0.13"

    ''' <summary>Answers the next log dialog (formLogViewer): picks the log with this tag and presses the button.</summary>
    Private Shared Sub ChooseLog(ByVal tag As String, ByVal buttonText As String)
        ' The timer is started before the click that opens the modal log dialog and keeps firing
        ' inside the dialog's message loop. It takes the first log whose entry starts with the
        ' tag, checks that the button matches the action, then presses it.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim dlg As formLogViewer = Application.OpenForms.OfType(Of formLogViewer)().FirstOrDefault(Function(d) d.Modal)
                               If dlg Is Nothing Then Return
                               t.Stop()
                               dlg.comboLog.SelectedIndex = dlg.comboLog.Items.Cast(Of String)().ToList().FindIndex(Function(i) i.StartsWith(tag))
                               Assert.Equal(buttonText, dlg.btnOk.Text)
                               dlg.btnOk.PerformClick()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' Reads a log: the dialog is answered with Read, then the read button is clicked.
    ''' </summary>
    Private Shared Sub Read(ByVal f As formLogsViewer2, ByVal tag As String)
        ChooseLog(tag, "Read")
        Ui.Click(f.btnReadErrorLog)
    End Sub

    ''' <summary>
    ''' Returns the description column of every grid row, top row first.
    ''' </summary>
    Private Shared Function Texts(ByVal f As formLogsViewer2) As String()
        Return f.dgViewer.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(f.colDescription.Index).Value)).ToArray()
    End Function

    <Fact>
    Public Sub ReadsSavesAndClearsTheDeviceLogs()
        Using s As New AppSession(61330, ip:=IP)
            ' The device logs a fault going on and off.
            s.Neo.foSetForcedFailureOnAmplifier(1, True)
            s.Neo.foSetForcedFailureOnAmplifier(1, False)
            Dim f As formLogsViewer2 = s.Open(Of formLogsViewer2)(s.Main.btnLogs)
            Read(f, "FLT")
            ' One fault on and off gives two entries, newest first. Ids are padded to three
            ' digits, so "002" is the newest.
            Assert.Equal({"Fault deactivated", "Fault activated"}, Texts(f))
            Assert.Equal("002", CStr(f.dgViewer.Rows(0).Cells(f.colId.Index).Value))
            Assert.Equal("Showing log: FLT       Total entries: 2", f.lblShowingLog.Text)

            Dim file As String = Path.Combine(Path.GetTempPath(), "a13 log.txt")
            If IO.File.Exists(file) Then IO.File.Delete(file)
            Ui.AnswerNextDialog("Save", file)
            Assert.Equal("Info: Log has been successfully written to file.", ClickAnswering(f.btnSaveErrorLog, "OK"))
            Dim saved As String = IO.File.ReadAllText(file)
            Assert.Contains("Log: FLT (faults)", saved)
            Assert.Contains("Device: NEO8060plus", saved)
            ' Each saved line is "#id -> time -> text", newest first and separated by CRLF; the
            ' time is matched loosely.
            Assert.Matches("#002 -> .+ -> Fault deactivated\r\n#001 -> .+ -> Fault activated", saved)
            IO.File.Delete(file)

            ' Cleared: the log starts again empty, and the system events log tells it.
            Dim confirm As Func(Of String) = Ui.AnswerNextDialog("OK")
            ChooseLog("FLT", "Clear")
            Ui.Click(f.btnClearErrorLog)
            Assert.StartsWith("Clear log: The device's FLT - Faults log will be cleared.", confirm())
            Read(f, "FLT")
            ' An empty log shows one placeholder row.
            Assert.Equal({"<log is empty>"}, Texts(f))
            ' The ERR log records the clear as its newest entry, along with a settings change.
            Read(f, "ERR")
            Assert.Equal("Log FLT (faults) cleared", Texts(f)(0))
            Assert.Contains("Settings changed: SUPERVISION", Texts(f))
        End Using
    End Sub

    Private Shared Sub Drop(ByVal f As formLogsViewer2, ByVal file As String)
        ' This is the same drag sequence as in the firmware tests, aimed at the logs grid.
        Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {file}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
        GetType(Control).GetMethod("OnDragEnter", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.dgViewer, New Object() {e})
        Assert.Equal(DragDropEffects.Copy, e.Effect)
        GetType(Control).GetMethod("OnDragDrop", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.dgViewer, New Object() {e})
    End Sub

    <Fact>
    Public Sub PagesLongLogsAndDecodesDroppedLogFiles()
        Using s As New AppSession(61331, ip:=IP)
            ' 260 on and off pairs give 520 fault entries.
            For i As Integer = 1 To 260
                s.Neo.foSetForcedFailureOnAmplifier(1, True)
                s.Neo.foSetForcedFailureOnAmplifier(1, False)
            Next
            Dim f As formLogsViewer2 = s.Open(Of formLogsViewer2)(s.Main.btnLogs)
            Read(f, "FLT")
            ' 520 entries: two pages, the newest shown first.
            Assert.True(f.comboLogPagination.Visible)
            ' Pages hold 500 entries, and the last page is shown first. 520 − 500 leaves 20 rows
            ' there, with id 520 at the top; the first page's top row is id 500.
            Assert.Equal({"Show entries from 1 to 500", "Show entries from 501 to 520"}, f.comboLogPagination.Items.Cast(Of String)().ToArray())
            Assert.Equal(20, f.dgViewer.RowCount)
            Assert.Equal("520", CStr(f.dgViewer.Rows(0).Cells(f.colId.Index).Value))
            f.comboLogPagination.SelectedIndex = 0
            Assert.Equal(500, f.dgViewer.RowCount)
            Assert.Equal("500", CStr(f.dgViewer.Rows(0).Cells(f.colId.Index).Value))

            ' The same log as a file dropped on the grid; a connections log by its name.
            Read(f, "CON")
            Dim work As String = s.Neo.NEOLDAWorkingPath
            Dim flt As String = Path.Combine(Path.GetTempPath(), "a13 faults.log")
            Dim con As String = Path.Combine(Path.GetTempPath(), "a13 LogCon copy.bin")
            IO.File.Copy(Path.Combine(work, "LOGFLT.LOG"), flt, True)
            IO.File.Copy(Path.Combine(work, "LOGCON.LOG"), con, True)
            Drop(f, flt)
            ' The dropped faults file is decoded whole, with all 520 entries.
            Assert.Equal("Showing log: FLT       Total entries: 520", f.lblShowingLog.Text)
            Assert.Equal("Fault deactivated", Texts(f)(0))
            Drop(f, con)
            Assert.StartsWith("Connection from NEOAPP", Texts(f).Last())

            ' A file that is no log: the grid says so, and there is nothing to save.
            Dim bad As String = Path.Combine(Path.GetTempPath(), "a13 bad.bkp")
            IO.File.WriteAllBytes(bad, New Byte() {1, 2, 3})
            ' Three bytes are no log, so the grid shows a single error row and the page selector
            ' hides.
            Drop(f, bad)
            Assert.Equal({"<file error>"}, Texts(f))
            Assert.False(f.comboLogPagination.Visible)
            Dim opened As Boolean = False
            ' For 200 ms, the timer cancels any modal dialog that opens. The Save click must open
            ' none, so opened stays False.
            Dim t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   Dim dlg As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(d) d.Modal)
                                   If dlg Is Nothing Then Return
                                   opened = True
                                   Ui.AllControls(dlg).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Cancel").PerformClick()
                               End Sub
            t.Start()
            Ui.Click(f.btnSaveErrorLog)
            Ui.Pump(200)
            t.Stop()
            Assert.False(opened)
            For Each file As String In {flt, con, bad}
                IO.File.Delete(file)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub LiveErrorsTabFollowsTheDeviceAndTheMainWindowOpensIt()
        Using s As New AppSession(61332, ip:=IP)
            ' The device in fault: the main window counts a live error; a click on it opens the live tab.
            s.Neo.foSetForcedFailureOnAmplifier(3, True)
            ' The forced fault on amplifier 3 shows up in the main window's live error count; the
            ' 8-second wait covers the time it takes to appear.
            Ui.WaitUntil(Function() s.Main.lblLocalErrors.Text = "Live Errors: 1", 8000)
            Ui.Click(s.Main.lblLocalErrors)
            ' The label click shows the logs screen in the session's panel, with the live errors
            ' tab selected.
            Dim f As formLogsViewer2 = CType(s.Panel, formLogsViewer2)
            Assert.Same(f.TabPage2, f.TabControl1.SelectedTab)
            Ui.WaitUntil(Function() f.listBoxErrors.Items.Contains("Fault active"))
            Assert.Equal(1, f.listBoxErrors.Items.Count)

            ' Kept while another screen is shown: the same screen comes back and still follows the device.
            s.Open(Of Form)(s.Main.btnSystem)
            Assert.False(f.IsDisposed)
            Assert.Same(f, s.Open(Of formLogsViewer2)(s.Main.btnLogs))
            s.Neo.foSetForcedFailureOnAmplifier(3, False)
            Ui.WaitUntil(Function() f.listBoxErrors.Items.Count = 0)
        End Using
    End Sub

End Class

Imports System.IO
Imports NEOAPP
Imports MELDAREL.Device

''' <summary>Shared steps of the FLEXNET and ACSI tests: extensions on the network, modal dialogs driven by hand.</summary>
Friend Module FlexnetAcsiSteps

    ''' <summary>
    ''' Master address given to every Session; the tests expect linked extensions to report it as
    ''' their master (127, 0, 0, 11), and the generated test network to skip it.
    ''' </summary>
    Public Const MASTER_IP As String = "127.0.0.11"

    ''' <summary>A FLEXNET extension: the device stand-in on 127.0.0.(110 + n), port 60000, with its own MAC and serial.</summary>
    Public Function Extension(ByVal n As Integer, Optional ByVal modelCode As NEO240EN.NEO_DEVICE_MODELS = NEO240EN.NEO_DEVICE_MODELS.MODEL_NEO8250E) As DeviceProcess
        Return New DeviceProcess("127.0.0." & (110 + n), NEO240EN.FLEXNET_PORT, "--extension", "1", "--master", "0",
                                 "--mac", "00:50:C2:00:01:" & n.ToString("X2"), "--serial", (9000 + n).ToString(),
                                 "--model", "EXT" & n, "--model-code", CInt(modelCode).ToString())
    End Function

    ''' <summary>Runs act on the next modal dialog of type T once it shows (arm it before the click that opens it).</summary>
    Public Sub OnNextModal(Of T As Form)(ByVal act As Action(Of T))
        ' This is a Windows Forms timer, because it raises Tick. ShowDialog blocks the caller
        ' until the dialog closes, so the action can't run after the click. The modal loop still
        ' pumps messages, so this timer fires inside it every 100 ms and can reach the dialog.
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                ' Only a form of type T that is both modal and visible counts, so
                                ' a non-modal instance of T left open elsewhere is ignored.
                                Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Modal AndAlso x.Visible)
                                If f Is Nothing Then Return
                                ' The timer is stopped before act runs, so act runs once even if
                                ' it pumps messages or opens another dialog while handling this
                                ' one.
                                tm.Stop()
                                act(f)
                            End Sub
        tm.Start()
    End Sub

    ''' <summary>
    ''' Returns a row's cell values as strings so a whole row can be compared with a string array.
    ''' An empty cell (Nothing) becomes "" rather than failing on ToString.
    ''' </summary>
    Public Function Cells(ByVal row As DataGridViewRow) As String()
        Return row.Cells.Cast(Of DataGridViewCell)().Select(Function(c) If(c.Value Is Nothing, "", c.Value.ToString())).ToArray()
    End Function
End Module

''' <summary>
''' The program's session on the master at 127.0.0.11. Closing it answers OK to what the panel asks
''' on closing (an edit left open by a failed check), so a failure never leaves the run waiting.
''' </summary>
Friend Class Session
    Inherits AppSession
    Implements IDisposable

    ''' <summary>
    ''' Each test passes its own port. The password defaults to level6; the level3 sessions show the
    ''' panels that hide level-dependent controls. deviceOptions are handed on unchanged to
    ''' AppSession.
    ''' </summary>
    Public Sub New(ByVal port As Integer, Optional ByVal password As String = "level6", Optional ByVal deviceOptions() As String = Nothing)
        MyBase.New(port, password, True, deviceOptions, MASTER_IP)
    End Sub

    ''' <summary>
    ''' Shadows the base Dispose so that Using blocks on a Session run this version. It answers any
    ''' modal dialog left open while the base session shuts down.
    ''' </summary>
    Public Shadows Sub Dispose() Implements IDisposable.Dispose
        ' The timer has to be running before MyBase.Dispose, because that call may show a modal
        ' question and block. Once started, the timer keeps clicking OK until disposal returns.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' The open forms are copied with ToList first, because clicking OK
                               ' can close a form and change Application.OpenForms during the
                               ' loop.
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   ' The ampersand is stripped so a button labelled "&OK" (with an
                                   ' access key) also matches. The null-conditional call skips
                                   ' modal forms that have no OK button.
                                   If f.Modal Then Ui.AllControls(f).OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "OK")?.PerformClick()
                               Next
                           End Sub
        t.Start()
        ' The Finally stops and frees the timer even when the base Dispose throws, so no stray
        ' clicks reach later tests.
        Try
            MyBase.Dispose()
        Finally
            t.Stop()
            t.Dispose()
        End Try
    End Sub
End Class

''' <summary>formFlexnetMaster (MainForm's FLEXNET button) and the extensions it handles.</summary>
Public Class FlexnetMasterTests

    ''' <summary>
    ''' Opens the panel through MainForm's FLEXNET button. Tests that check the debug panel, subnet
    ''' broadcast or master backup controls pass generalTab = True to select TabPage1 first.
    ''' </summary>
    Private Function OpenFlexnet(ByVal s As AppSession, Optional ByVal generalTab As Boolean = False) As formFlexnetMaster
        Dim f As formFlexnetMaster = s.Open(Of formFlexnetMaster)(s.Main.btnFlexnet)
        If generalTab Then f.TabControlMain.SelectedTab = f.TabPage1
        Return f
    End Function

    ''' <summary>
    ''' Checking CheckBoxIpRank makes Discover search only the typed range. The helper then waits
    ''' until the device grid has exactly the expected number of rows, so a range holding other
    ''' answering units would never satisfy it.
    ''' </summary>
    Private Sub DiscoverRange(ByVal f As formFlexnetMaster, ByVal ipFrom As String, ByVal ipTo As String, ByVal expected As Integer)
        f.CheckBoxIpRank.Checked = True
        f.textIPFrom.Text = ipFrom
        f.textIPTo.Text = ipTo
        Ui.Click(f.btnDiscover)
        Ui.WaitUntil(Function() f.dgFlexDevices.Rows.Count = expected)
    End Sub

    <Fact>
    Public Sub DiscoverInARangeListsTheExtensionsAndUnlinkRemovesThem()
        ' Extension 1 keeps the default NEO8250E model and extension 2 is a NEO4250E. The two
        ' should therefore take 8 and 4 channels after the master's own.
        Using s As New Session(61101), e1 As DeviceProcess = Extension(1), e2 As DeviceProcess = Extension(2, NEO240EN.NEO_DEVICE_MODELS.MODEL_NEO4250E)
            Dim f As formFlexnetMaster = OpenFlexnet(s)
            DiscoverRange(f, "127.0.0.111", "127.0.0.119", 2)
            ' Reaching the row count doesn't mean every cell is filled yet, so messages are pumped
            ' a little longer before the cells are read.
            Ui.Pump(300)
            ' The first columns are id, model and serial; the first extension gets id 2.
            Assert.Equal({"2", "EXT1", "9001"}, Cells(f.dgFlexDevices.Rows(0)).Take(3))
            Assert.Equal("127.0.0.111", f.dgFlexDevices.Rows(0).Cells(5).Value)
            Assert.Equal("00:50:C2:00:01:01", f.dgFlexDevices.Rows(0).Cells(6).Value)
            ' Channel ranges follow the master's 8 outputs. Extension 1 (8 channels) takes 9 - 16,
            ' and extension 2 (4 channels) continues at 17 - 20.
            Assert.Equal("9 - 16 (8)", f.dgFlexDevices.Rows(0).Cells(7).Value)
            Assert.Equal("17 - 20 (4)", f.dgFlexDevices.Rows(1).Cells(7).Value)
            Assert.Equal(2, s.Neo.NeoConfig.flexnetSlaves.Length)

            ' The extension now knows its master.
            Using ext As New NEO240EN
                ' A second driver connects straight to extension 1 to read the extension's own
                ' view of the link, independent of the panel under test.
                ext.foConnect("127.0.0.111", NEO240EN.FLEXNET_PORT, False, Nothing)
                Assert.True(ext.NeoConfig.flexnetSlaveConfig.linkedToAMaster)
                ' The master address is held as bytes, so it is converted to integers to compare
                ' with the literal array.
                Assert.Equal({127, 0, 0, 11}, ext.NeoConfig.flexnetSlaveConfig.masterIP.Select(Function(b) CInt(b)))

                ' Unlink works on the selected rows, so the selection is cleared first to make row
                ' 0 (extension 1) the only target.
                f.dgFlexDevices.ClearSelection()
                f.dgFlexDevices.Rows(0).Selected = True
                Ui.Click(f.btnUnlink)
                ' After the unlink the remaining row is extension 2 at .112. The open connection
                ' to extension 1 now reads its link flag as cleared.
                Ui.WaitUntil(Function() f.dgFlexDevices.Rows.Count = 1)
                Assert.Equal("127.0.0.112", f.dgFlexDevices.Rows(0).Cells(5).Value)
                Assert.False(ext.NeoConfig.flexnetSlaveConfig.linkedToAMaster)
            End Using

            ' Unlink all takes the remaining extension out of both the grid and the master's
            ' configuration table.
            Ui.Click(f.btnUnlinkAll)
            Ui.WaitUntil(Function() f.dgFlexDevices.Rows.Count = 0)
            Assert.Empty(s.Neo.NeoConfig.flexnetSlaves)
        End Using
    End Sub

    <Fact>
    Public Sub DiscoverOnTheMastersSubnetFindsTheExtension()
        Using s As New Session(61114), e9 As DeviceProcess = Extension(9)
            Dim f As formFlexnetMaster = OpenFlexnet(s)
            ' A range with a bad address can't be searched; without the range the subnet is.
            f.CheckBoxIpRank.Checked = True
            ' "127.0.0" has only three parts, so the range is invalid. Discover is disabled and
            ' the To box turns red while the range option is checked.
            f.textIPFrom.Text = "127.0.0.1"
            f.textIPTo.Text = "127.0.0"
            Assert.False(f.btnDiscover.Enabled)
            Assert.Equal(Color.Red, f.textIPTo.ForeColor)
            ' Unchecking the range drops the bad address from consideration and re-enables
            ' Discover, which then searches the master's subnet.
            f.CheckBoxIpRank.Checked = False
            Assert.True(f.btnDiscover.Enabled)
            Ui.Click(f.btnDiscover)
            ' The check uses Any on address and serial rather than a row count, so other units
            ' answering on the subnet don't affect it.
            Ui.WaitUntil(Function() f.dgFlexDevices.Rows.Cast(Of DataGridViewRow)().Any(Function(r) "127.0.0.119".Equals(r.Cells(5).Value) AndAlso "9009".Equals(r.Cells(2).Value)))

            ' Opened as a window of its own, the lists follow the window's width.
            Using w As New formFlexnetMaster(s.Neo, Point.Empty)
                w.Show()
                w.Width += 100
                ' The linked-devices box stretches with the window and keeps a 20-pixel right
                ' margin. With a client width of 900 and a Left of 300 it would be 580 wide.
                Assert.Equal(w.ClientSize.Width - w.GroupBoxLinkedDevs.Left - 20, w.GroupBoxLinkedDevs.Width)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub AddedDeviceIsListedCheckedOnTheNetworkAndCanBeTheEciEntry()
        Using s As New Session(61102), e3 As DeviceProcess = Extension(3)
            Dim f As formFlexnetMaster = OpenFlexnet(s)
            Dim offered() As String = Nothing
            Dim firstIp As String = Nothing
            ' The dialog handler has to be armed before the click at the next step, because that
            ' click blocks in ShowDialog until the handler closes the dialog.
            OnNextModal(Of formFlexnetAddDevice)(Sub(d)
                                                      offered = d.ListBox1.Items.Cast(Of Object)().Select(Function(o) o.ToString().Trim()).ToArray()
                                                      firstIp = d.txtIP.Text
                                                      ' Index 3 is "NEO8250E+" in the offered list. It
                                                      ' matches the running extension's default model and
                                                      ' the MODEL_NEO8250E code checked afterwards.
                                                      d.ListBox1.SelectedIndex = 3
                                                      d.txtIP.Text = "127.0.0.113"
                                                      Ui.Click(d.btnAddDevice)
                                                  End Sub)
            Ui.Click(f.btnAddNew)
            Assert.Equal({"NEO4250E+", "NEO4500E+", "NEO4500LE+", "NEO8250E+"}, offered)
            Assert.Equal("127.0.0.3", firstIp)
            ' Listed at once, then found on the network: its serial comes back and it turns black.
            Ui.WaitUntil(Function() f.dgFlexDevices.Rows.Count = 1 AndAlso "9003".Equals(f.dgFlexDevices.Rows(0).Cells(2).Value))
            Assert.Equal(NEO240EN.NEO_DEVICE_MODELS.MODEL_NEO8250E, s.Neo.NeoConfig.flexnetSlaves(0).modelCode)
            Assert.Equal(Color.Black, f.dgFlexDevices.Rows(0).Cells(0).Style.ForeColor)

            ' An address where nothing answers stays red (missing).
            OnNextModal(Of formFlexnetAddDevice)(Sub(d)
                                                      d.ListBox1.SelectedIndex = 0
                                                      d.txtIP.Text = "127.0.0.114"
                                                      Ui.Click(d.btnAddDevice)
                                                  End Sub)
            Ui.Click(f.btnAddNew)
            Ui.WaitUntil(Function() f.dgFlexDevices.Rows.Count = 2)
            ' Pumping for 1200 ms gives the network check time to run and get no answer before the
            ' colour is read.
            Ui.Pump(1200)
            ' The unanswered unit still takes its 4 channels after the first extension's 9 - 16,
            ' giving 17 - 20.
            Assert.Equal("17 - 20 (4)", f.dgFlexDevices.Rows(1).Cells(7).Value)
            Assert.Equal(Color.Red, f.dgFlexDevices.Rows(1).Cells(0).Style.ForeColor)

            ' ECI entry: <none>, the master, then one entry per extension.
            Assert.Equal(4, f.comboECIEntry.Items.Count)
            f.comboECIEntry.SelectedIndex = 2
            Assert.Equal(2, s.Neo.NeoConfig.eci.generalEciEntryPoint)
        End Using
    End Sub

    <Fact>
    Public Sub ExtensionDetailShowsTheExtensionsOutputs()
        ' Extension(5) answers at 127.0.0.115.
        Using s As New Session(61103), e5 As DeviceProcess = Extension(5)
            Dim f As formFlexnetMaster = OpenFlexnet(s)
            DiscoverRange(f, "127.0.0.115", "127.0.0.115", 1)
            f.dgFlexDevices.Rows(0).Selected = True
            Ui.Click(f.btnViewDevConfig)
            ' The detail view is built inside GroupBoxExtraInfo, so its title label and outputs
            ' grid are found there as the first control of each type.
            Dim title As Label = Ui.AllControls(f.GroupBoxExtraInfo).OfType(Of Label)().First()
            Dim grid As DataGridView = Ui.AllControls(f.GroupBoxExtraInfo).OfType(Of DataGridView)().First()
            ' The wait needs both the title naming the unit's address and output 1 in the first
            ' row. If() guards the cell value, which is Nothing until data arrives.
            Ui.WaitUntil(Function() title.Text.Contains("127.0.0.115") AndAlso "1".Equals(If(grid.Rows(0).Cells(0).Value, "").ToString()))
            ' The default NEO8250E model has 8 outputs, numbered 1 to 8 down the grid.
            Assert.Equal(8, grid.Rows.Count)
            Assert.Equal("8", grid.Rows(7).Cells(0).Value.ToString())

            ' No row selected: the detail disconnects.
            f.dgFlexDevices.ClearSelection()
            ' With no row selected, View detail drops the connection instead of failing, and the
            ' title shows that no unit is connected.
            Ui.Click(f.btnViewDevConfig)
            Ui.WaitUntil(Function() title.Text = "No active connection")
            ' Viewed again, the unit's outputs come back though its data has not changed.
            f.dgFlexDevices.Rows(0).Selected = True
            Ui.Click(f.btnViewDevConfig)
            ' Selecting the same row again must refill the grid even though the extension's data
            ' is unchanged, so the check repeats the first wait.
            Ui.WaitUntil(Function() title.Text.Contains("127.0.0.115") AndAlso "1".Equals(If(grid.Rows(0).Cells(0).Value, "").ToString()))
        End Using
    End Sub

    <Fact>
    Public Sub ExportedConfigurationImportsBack()
        ' The fixed temp file is deleted first, so the Exists check after the export proves the
        ' export wrote it.
        Dim file As String = Path.Combine(Path.GetTempPath(), "a11_flex_export.bin")
        If IO.File.Exists(file) Then IO.File.Delete(file)
        Using s As New Session(61104), e6 As DeviceProcess = Extension(6), e7 As DeviceProcess = Extension(7)
            Dim f As formFlexnetMaster = OpenFlexnet(s)
            DiscoverRange(f, "127.0.0.116", "127.0.0.117", 2)
            ' The Save dialog's answer is queued before the click that opens it, because that
            ' click blocks until the dialog is answered.
            Ui.AnswerNextDialog("Save", fileName:=file)
            Ui.Click(f.btnExportConfig)
            Assert.True(IO.File.Exists(file))

            Ui.Click(f.btnUnlinkAll)
            Ui.WaitUntil(Function() f.dgFlexDevices.Rows.Count = 0)
            Ui.AnswerNextDialog("Open", fileName:=file)
            Ui.Click(f.btnImportConfig)
            ' The second row's serial 9007 shows that extension 7 has answered again after the
            ' import, not merely that rows were restored from the file.
            Ui.WaitUntil(Function() f.dgFlexDevices.Rows.Count = 2 AndAlso "9007".Equals(f.dgFlexDevices.Rows(1).Cells(2).Value))
            Assert.Equal({"127.0.0.116", "127.0.0.117"}, s.Neo.NeoConfig.flexnetSlaves.Select(Function(x) String.Join(".", x.IP)))
            ' The ids come back as 2 and 3 in address order. The expected array is cast to
            ' IEnumerable(Of Integer) so both sides of Assert.Equal have the same element type.
            Assert.Equal(CType({2, 3}, IEnumerable(Of Integer)), s.Neo.NeoConfig.flexnetSlaves.Select(Function(x) CInt(x.id)))

            ' A file that is no FLEXNET configuration leaves the table as it is.
            Dim other As String = Path.Combine(Path.GetTempPath(), "a11_flex_other.bin")
            ' The file starts with "FLEX" but holds no table. The import must reject it, leaving
            ' the two slaves in both the configuration and the grid.
            IO.File.WriteAllText(other, "FLEX but not a table")
            Ui.AnswerNextDialog("Open", fileName:=other)
            Ui.Click(f.btnImportConfig)
            Ui.Pump(300)
            Assert.Equal(2, s.Neo.NeoConfig.flexnetSlaves.Length)
            Assert.Equal(2, f.dgFlexDevices.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub TestNetFileIsOfferedAboveLevel3AndImportsAsATable()
        ' The fixed temp file is removed first, so the Exists check shows that Create wrote it.
        Dim file As String = Path.Combine(Path.GetTempPath(), "a11_flex_testnet.bin")
        If IO.File.Exists(file) Then IO.File.Delete(file)
        Using s As New Session(61105)
            Dim f As formFlexnetMaster = OpenFlexnet(s, True)
            ' At the default level6 the debug panel for building a test network is shown; the
            ' level3 session at the end checks that it is hidden.
            Assert.True(f.PanelDebugFlex.Visible)
            ' Three extensions with mixed channel counts.
            f.numTestSlavesCount.Value = 3
            f.rbMix.Checked = True
            Ui.AnswerNextDialog("Save", fileName:=file)
            ' A second answer is queued for the message shown after the file is saved.
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.btnCreateFlexnet)
            Assert.True(IO.File.Exists(file))

            Ui.AnswerNextDialog("Open", fileName:=file)
            Ui.Click(f.btnImportConfig)
            Ui.WaitUntil(Function() f.dgFlexDevices.Rows.Count = 3)
            ' The master's own address is skipped; 4 and 8 channels alternate, outputs follow the master's 8.
            Assert.Equal({"127.0.0.10", "127.0.0.12", "127.0.0.13"}, s.Neo.NeoConfig.flexnetSlaves.Select(Function(x) String.Join(".", x.IP)))
            ' Channel ranges follow the master's 8 outputs with 4, 8 and 4 channels: 9 - 12, 13 -
            ' 20, then 21 - 24.
            Assert.Equal({"9 - 12 (4)", "13 - 20 (8)", "21 - 24 (4)"}, f.dgFlexDevices.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(7).Value.ToString()))
            ' Neo-Plus codes: each extension keeps the MELDAREL code of its own channel count.
            Assert.Equal(New NEO240EN.MELDAREL_DEVICE_MODELS() {NEO240EN.MELDAREL_DEVICE_MODELS.NEOX_4CH_EXT, NEO240EN.MELDAREL_DEVICE_MODELS.NEOX_8CH_EXT, NEO240EN.MELDAREL_DEVICE_MODELS.NEOX_4CH_EXT},
                         s.Neo.NeoConfig.flexnetSlaves.Select(Function(x) x.meldarelDeviceCode).ToArray())
        End Using
        Using s As New Session(61106, password:="level3")
            Assert.False(OpenFlexnet(s, True).PanelDebugFlex.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SubnetBroadcastReachesTheDeviceOnlyFromFirmware126Build6()
        ' With "--plus 0" the subnet broadcast group is visible on the general tab.
        Using s As New Session(61107, deviceOptions:={"--plus", "0"})
            Dim f As formFlexnetMaster = OpenFlexnet(s, True)
            Assert.True(f.GroupBoxSubnetBroadcast.Visible)
            ' The check box writes straight into the device configuration, with no edit mode or
            ' confirm step.
            f.checkEnableSubnetBroadcastMode.Checked = True
            Assert.True(s.Neo.NeoConfig.deviceInfo.enableFlexnetSubnetBroadcast)
            f.checkEnableSubnetBroadcastMode.Checked = False
            Assert.False(s.Neo.NeoConfig.deviceInfo.enableFlexnetSubnetBroadcast)
        End Using
        ' ETX firmware 126 build 5 is one build short of 126 build 6. The panel disables the check
        ' box, and the driver itself refuses the setting.
        Using s As New Session(61108, deviceOptions:={"--plus", "0", "--etxfw", "126", "--etxbuild", "5"})
            Dim f As formFlexnetMaster = OpenFlexnet(s, True)
            Ui.WaitUntil(Function() Not f.checkEnableSubnetBroadcastMode.Enabled)
            Assert.False(f.checkEnableSubnetBroadcastMode.Checked)
            ' The driver call returns a result table whose "state" entry holds the NEO_RESULT,
            ' here NEO_INVALID_PARAM.
            Assert.Equal(NEO240EN.NEO_RESULT.NEO_INVALID_PARAM, CType(s.Neo.foSetFlexnetSubnetBroadcastEnable(True)("state"), NEO240EN.NEO_RESULT))
        End Using
        Using s As New Session(61109)
            ' Without the device options of the first two sessions, the subnet broadcast group is
            ' not shown at all.
            Assert.False(OpenFlexnet(s, True).GroupBoxSubnetBroadcast.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub MasterBackupIsEditedConfirmedAndDiscarded()
        Using s As New Session(61110)
            Dim f As formFlexnetMaster = OpenFlexnet(s, True)
            ' Before any change the backup is off, and the first master address reads 0.0.0.0.
            Ui.WaitUntil(Function() f.labelStatus.Text = "Disabled")
            Assert.Equal("0.0.0.0", f.labelMasterIp1.Text)

            ' Edit swaps the address labels for text boxes and shows Confirm in place of Edit. The
            ' text boxes start from the device's current values.
            Ui.Click(f.btnEdit)
            Assert.True(f.textMasterIp1.Visible AndAlso f.btnConfirmChanges.Visible AndAlso Not f.btnEdit.Visible)
            Assert.Equal("0.0.0.0", f.textMasterIp1.Text)
            f.checkBackupEnable.Checked = True
            f.textMasterIp1.Text = "127.0.0.11"
            f.textMasterIp2.Text = "127.0.0.99"
            ' Confirm sends the backup settings. The panel then returns to labels showing the
            ' device's new state: backup enabled, the second master address, and this unit not
            ' acting as backup.
            Ui.Click(f.btnConfirmChanges)
            Ui.WaitUntil(Function() f.labelStatus.Text = "Master Unit (Activated)")
            Assert.Equal("Yes", f.labelBackupEnabled.Text)
            Assert.Equal("127.0.0.99", f.labelMasterIp2.Text)
            Assert.True(f.labelMasterIp2.Visible AndAlso Not f.textMasterIp2.Visible)
            With s.Neo.NeoConfig.deviceInfo.masterBkpConfig
                Assert.True(.enable)
                Assert.False(.iAmBackup)
                Assert.Equal({127, 0, 0, 99}, .BackupMasterIP.Select(Function(b) CInt(b)))
            End With

            ' Discard: nothing is sent, the device's values come back.
            Ui.Click(f.btnEdit)
            f.textMasterIp2.Text = "127.0.0.98"
            f.checkBackupEnable.Checked = False
            Ui.Click(f.btnDiscardChanges)
            Ui.Pump(300)
            Assert.Equal("127.0.0.99", f.labelMasterIp2.Text)
            Assert.True(s.Neo.NeoConfig.deviceInfo.masterBkpConfig.enable)
        End Using
    End Sub

    <Fact>
    Public Sub MasterBackupRefusesBadAddressesAndEditingDuringAnEmergency()
        Using s As New Session(61111)
            Dim f As formFlexnetMaster = OpenFlexnet(s, True)
            Ui.Click(f.btnEdit)
            f.checkBackupEnable.Checked = True
            ' Two equal master addresses are refused. The queued OK answers the error message, and
            ' the panel stays in edit mode with Confirm visible.
            f.textMasterIp1.Text = "127.0.0.20"
            f.textMasterIp2.Text = "127.0.0.20"
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.btnConfirmChanges)
            Assert.True(f.btnConfirmChanges.Visible)
            ' An incomplete address turns its box red and is refused the same way. The device's
            ' backup flag stays off throughout.
            f.textMasterIp2.Text = "127.0.0"
            Assert.Equal(Color.Red, f.textMasterIp2.ForeColor)
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.btnConfirmChanges)
            Assert.True(f.btnConfirmChanges.Visible)
            Assert.False(s.Neo.NeoConfig.deviceInfo.masterBkpConfig.enable)
            Ui.Click(f.btnDiscardChanges)

            ' The device is in emergency: editing is refused.
            s.Neo.NeoConfig.systemStatus.EMG_Active = True
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.btnEdit)
            Assert.False(f.btnConfirmChanges.Visible)
            Assert.True(f.btnEdit.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub LinkMonitorReadsMasterAndExtensionCountersAndResetsThem()
        ' Extension(8) answers at 127.0.0.118.
        Using s As New Session(61112), e8 As DeviceProcess = Extension(8)
            Dim f As formFlexnetMaster = OpenFlexnet(s)
            DiscoverRange(f, "127.0.0.118", "127.0.0.118", 1)
            ' Selecting the link monitor tab is what starts reading the counters; leaving it
            ' closes the links again.
            f.TabControlMain.SelectedTab = f.TabPageLinkMonitor
            Dim g As DataGridView = f.dgFlexLinkMonitor
            ' Rows: 3 master TX (bro), 4 master TX (uni), 6 slave RX (uni); column 1 is extension id 2.
            Ui.WaitUntil(Function() Val(If(g.Rows(6).Cells(1).Value, "").ToString()) >= 2, 8000)
            Assert.Equal("2", g.Rows(0).Cells(1).Value)
            Assert.Equal("0", g.Rows(2).Cells(1).Value)
            Assert.Equal("Running (backup port off)", f.labelLoopStatusValue.Text)
            ' Remembers the master's unicast transmit count, to show after the reset that counting
            ' restarted.
            Dim txBefore As Double = Val(g.Rows(4).Cells(1).Value.ToString())
            Assert.True(txBefore >= 2)

            ' Reset clears the loop status to "--" at once; it changes again on the next read.
            Ui.Click(f.btnResetStats)
            Assert.Equal("--", f.labelLoopStatusValue.Text)
            Ui.WaitUntil(Function() f.labelLoopStatusValue.Text <> "--", 8000)
            ' After the reset the counter must be below its old value plus one, which shows it
            ' restarted rather than kept growing.
            Assert.True(Val(g.Rows(4).Cells(1).Value.ToString()) < txBefore + 1)

            ' Leaving the tab closes the links to the extensions.
            f.TabControlMain.SelectedIndex = 0
            Ui.Pump(600)
            ' The extension links are a private field, read through reflection. After leaving the
            ' tab and pumping 600 ms it must be Nothing.
            Assert.Null(GetType(formFlexnetMaster).GetField("neoExtensions", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f))
        End Using
    End Sub

    <Fact>
    Public Sub LeavingWhileTheBackupIsEditedAsksFirstAndEscDoesNotCloseThePanel()
        Using s As New Session(61113)
            Dim f As formFlexnetMaster = OpenFlexnet(s)
            ' Opened from the main form, the panel has no Back button.
            Assert.False(f.btnBack.Visible)
            ' The protected OnKeyDown is called through reflection to send Escape. The panel must
            ' not be disposed.
            f.GetType().GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {New KeyEventArgs(Keys.Escape)})
            Assert.False(f.IsDisposed)

            Ui.Click(f.btnEdit)
            ' Leaving with an open edit asks first. Cancel keeps the FLEXNET panel as the
            ' session's panel, and OK lets the switch to the system panel go ahead.
            Ui.AnswerNextDialog("Cancel")
            Ui.Click(s.Main.btnSystem)
            Ui.Pump(300)
            Assert.Same(f, s.Panel)
            Ui.AnswerNextDialog("OK")
            Ui.Click(s.Main.btnSystem)
            Ui.Pump(300)
            Assert.IsType(Of formSystem)(s.Panel)
        End Using
    End Sub

End Class

''' <summary>formAcsiNet (MainForm's ACSI button, ETX firmware above 301) with its local bus tab (formAcsiLocalBus).</summary>
Public Class AcsiNetTests

    ''' <summary>
    ''' Opens the ACSI panel from MainForm. It returns only once the profiles grid's first row has a
    ''' value in the talking column, which shows the device's data has reached the form.
    ''' </summary>
    Private Function OpenAcsiNet(ByVal s As AppSession) As formAcsiNet
        Dim f As formAcsiNet = s.Open(Of formAcsiNet)(s.Main.btnAcsinet)
        Ui.WaitUntil(Function() f.dgProfiles.Rows(0).Cells(f.colDevTalking.Index).Value IsNot Nothing)
        Return f
    End Function

    Private Shared Function LocalBus(ByVal f As formAcsiNet) As formAcsiLocalBus
        ' The local bus view is embedded as a control in the local bus tab, not opened as a
        ' window, so it is looked up among that tab's controls.
        Return Ui.AllControls(f.TabPageLocalBus).OfType(Of formAcsiLocalBus)().First()
    End Function

    Private Shared Function BusRow(ByVal b As formAcsiLocalBus, ByVal addr As Integer) As DataGridViewRow
        ' Finds the row whose address cell reads addr, or returns Nothing when no shown row has
        ' that address (outside edit mode only installed or found units are listed).
        Return b.dgDevices.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(r) CStr(r.Cells(b.colAcsiAddr.Index).Value) = addr.ToString())
    End Function

    ''' <summary>The context menus shown now (Mono keeps every tool strip in ToolStripManager).</summary>
    Private Shared Function OpenMenus() As List(Of ContextMenuStrip)
        ' Reads ToolStripManager's private static "toolstrips" list of weak references. Collected
        ' entries have a Nothing target and are dropped by OfType, and only visible context menus
        ' are kept.
        Dim strips As List(Of WeakReference) = CType(GetType(ToolStripManager).GetField("toolstrips", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing), List(Of WeakReference))
        Return strips.Select(Function(w) w.Target).OfType(Of ContextMenuStrip)().Where(Function(m) m.Visible).ToList()
    End Function

    ''' <summary>A device-side value the driver keeps to itself (what the device was told to do).</summary>
    Private Shared Function DeviceField(ByVal neo As NEO240EN, ByVal name As String) As Object
        ' Reads a private instance field of the driver's NEO_CONFIG by name, used to check what
        ' the driver last told the device.
        Return GetType(NEO240EN.NEO_CONFIG).GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(neo.NeoConfig)
    End Function

    Private Shared Sub Invoke(ByVal target As Object, ByVal method As String, ByVal arg As Object)
        ' Finds a non-public instance method whose single parameter is exactly arg's runtime type,
        ' then calls it. The tests use it to raise protected On... handlers without real mouse or
        ' key input.
        target.GetType().GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {arg.GetType()}, Nothing).Invoke(target, {arg})
    End Sub

    ''' <summary>Sets up the domain through the domain tab's edit bar.</summary>
    Private Sub SetDomain(ByVal f As formAcsiNet, ByVal uid As Integer, ByVal name As String, ByVal concurrency As Integer, ByVal senders As Integer)
        ' Edit, typed values, then Confirm: the same steps a user takes on the domain tab.
        Ui.Click(f.MeldarelEditBarDomain.btnEdit)
        f.numDomainUid.Value = uid
        f.textDomainName.Text = name
        f.numACSINetConcurrency.Value = concurrency
        f.numDomainSendersCount.Value = senders
        Ui.Click(f.MeldarelEditBarDomain.btnConfirm)
    End Sub

    <Fact>
    Public Sub DomainSettingsReachTheDeviceAndTheLiveStatusShowsItsSenders()
        Using s As New Session(61120)
            Dim f As formAcsiNet = OpenAcsiNet(s)
            Assert.True(f.labelAcsinetDisabled.Visible)
            ' UID 128 with 2 senders gives a grid of the receiver and two senders. Each sender
            ' starts supervised, which is why the flag list is {1, 1}.
            SetDomain(f, 128, "Hall", 4, 2)
            With s.Neo.NeoConfig.acsinetConfig
                Assert.Equal(128UI, .domainUID)
                Assert.Equal("Hall", .domainName)
                Assert.Equal(4, CInt(.concurrency))
                Assert.Equal({1, 1}, .senderCfgFlagsList.Select(Function(b) CInt(b)))
            End With
            Ui.WaitUntil(Function() f.labelDomainUID.Text = "128" AndAlso f.dgAcsinetDevices.Rows.Count = 3)
            Assert.Equal("Hall", f.labelDomainName.Text)
            Assert.Equal("128", f.labelACSINetChannel.Text)
            Assert.Equal("2", f.labelDevCount.Text)
            Assert.False(f.labelAcsinetDisabled.Visible)
            ' The first row is receiver 1 at the master's address.
            Assert.Equal({"Receiver 1", "127.0.0.11"}, Cells(f.dgAcsinetDevices.Rows(0)).Take(2))
            Assert.Equal("Sender 2", f.dgAcsinetDevices.Rows(2).Cells(0).Value)
            ' Sender 2 is supervised but no such unit exists, so it shows a link error.
            Assert.Equal("Link Error", f.dgAcsinetDevices.Rows(2).Cells(f.colStatus.Index).Value)

            ' The next edit starts from the device's values (UID 128 included); a click takes sender 2's
            ' supervision off, while the receiver's tick takes no click.
            Ui.Click(f.MeldarelEditBarDomain.btnEdit)
            Assert.Equal(128D, f.numDomainUid.Value)
            ' The first click clears sender 2's supervision, giving flags {1, 0}. The click on the
            ' receiver's row leaves its cell False.
            Ui.ClickCell(f.dgAcsinetDevices, 2, f.colDevSupervision.Index)
            Ui.ClickCell(f.dgAcsinetDevices, 0, f.colDevSupervision.Index)
            Assert.False(CBool(f.dgAcsinetDevices.Rows(0).Cells(f.colDevSupervision.Index).Value))
            Ui.Click(f.MeldarelEditBarDomain.btnConfirm)
            Assert.Equal({1, 0}, s.Neo.NeoConfig.acsinetConfig.senderCfgFlagsList.Select(Function(b) CInt(b)))
            ' Once unsupervised, sender 2's status changes from a link error to "<no-link>".
            Ui.WaitUntil(Function() "<no-link>".Equals(f.dgAcsinetDevices.Rows(2).Cells(f.colStatus.Index).Value))

            ' Clearing the domain turns ACSINet off.
            Ui.Click(f.MeldarelEditBarDomain.btnEdit)
            ' Clear empties the domain. After Confirm the UID and sender count are 0, and the
            ' panel shows ACSINet as disabled with an empty grid.
            Ui.Click(f.btnClearAcsinet)
            Ui.Click(f.MeldarelEditBarDomain.btnConfirm)
            Assert.Equal(0UI, s.Neo.NeoConfig.acsinetConfig.domainUID)
            Assert.Equal(0, CInt(s.Neo.NeoConfig.acsinetConfig.senderCount))
            Ui.WaitUntil(Function() f.labelAcsinetDisabled.Visible AndAlso f.dgAcsinetDevices.Rows.Count = 0)
        End Using
    End Sub

    <Fact>
    Public Sub ProfilesAndTheirButtonsReachTheDevice()
        Using s As New Session(61121)
            Dim f As formAcsiNet = OpenAcsiNet(s)
            ' Profile edits go through the profiles tab's own edit bar.
            f.TabControl1.SelectedTab = f.TabPageProfiles
            Ui.Click(f.MeldarelEditBarProfiles.btnEdit)
            Assert.False(f.dgProfiles.ReadOnly)
            ' Row 2 holds the device at address 3, the one read back after the confirm.
            Dim row As DataGridViewRow = f.dgProfiles.Rows(2)
            Ui.TypeInCell(f.dgProfiles, 2, f.colDevPrio.Index, "40")
            Ui.TypeInCell(f.dgProfiles, 2, f.colDevPAvol.Index, "-10")
            ' 150 is outside the allowed volume range and is expected back as 100.
            Ui.TypeInCell(f.dgProfiles, 2, f.colDevVAvol.Index, "150")

            ' The button editor lists 8 buttons. Button 1 is assigned to 5 and button 2 is put in
            ' group mode, and OK returns the values to the row.
            OnNextModal(Of formAcsiButtonsEdit)(Sub(d)
                                                     Assert.Equal(8, d.dgButtons.Rows.Count)
                                                     d.dgButtons.Rows(0).Cells(d.colAssignation.Index).Value = "5"
                                                     d.dgButtons.Rows(1).Cells(d.colGroupMode.Index).Value = True
                                                     Ui.Click(d.btnOk)
                                                 End Sub)
            ' Raises the grid's cell content click on the buttons column of row 2, which opens the
            ' editor modally. The handler above closes it.
            Invoke(f.dgProfiles, "OnCellContentClick", New DataGridViewCellEventArgs(f.colBtnEdit.Index, 2))
            ' Only button 1 changed, so the list reads 5 followed by the other buttons' defaults 2
            ' to 8.
            Assert.Equal("5,2,3,4,5,6,7,8", row.Cells(f.colBtnValues.Index).Value)

            Ui.Click(f.MeldarelEditBarProfiles.btnConfirm)
            Assert.Equal("ACSI devices configuration sent", s.Main.lblGlobalInfo.Text)
            Dim dev As NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO = s.Neo.NeoConfig.acsi.devicesV2.First(Function(d) d.addr = 3)
            Assert.Equal(40, CInt(dev.customPrio))
            Assert.Equal(-10, CInt(dev.volPA))
            ' Volumes are clamped to -100..100.
            Assert.Equal(100, CInt(dev.volVA))
            Assert.Equal(5, CInt(dev.btnAssignation(0)))
            Assert.Equal({False, True, False}, dev.btnInGroupMode.Take(3))
            ' After the confirm the grid is read-only again and shows the clamped volume as the
            ' device holds it.
            Ui.WaitUntil(Function() f.dgProfiles.ReadOnly AndAlso "100".Equals(f.dgProfiles.Rows(2).Cells(f.colDevVAvol.Index).Value))

            ' Outside edit mode the button editor only shows.
            OnNextModal(Of formAcsiButtonsEdit)(Sub(d)
                                                     Assert.False(d.btnOk.Visible)
                                                     Assert.Equal("5", d.dgButtons.Rows(0).Cells(d.colAssignation.Index).Value)
                                                     Ui.Click(d.btnCancel)
                                                 End Sub)
            Invoke(f.dgProfiles, "OnCellContentClick", New DataGridViewCellEventArgs(f.colBtnEdit.Index, 2))
        End Using
    End Sub

    <Fact>
    Public Sub LocalBusInstallBusModeAndPlugAndPlayReachTheDevice()
        Using s As New Session(61122)
            Dim f As formAcsiNet = OpenAcsiNet(s)
            f.TabControl1.SelectedTab = f.TabPageLocalBus
            Dim b As formAcsiLocalBus = LocalBus(f)
            ' The bus mode list is locked until Edit is pressed on the bus tab's bar.
            Assert.False(b.comboBusModes.Enabled)
            Ui.Click(f.MeldarelEditBarACSIBus.btnEdit)
            Assert.True(b.comboBusModes.Enabled)
            ' In edit mode all 32 bus addresses are listed so any of them can be installed.
            Assert.Equal(32, b.dgDevices.Rows.Count)
            Dim r As DataGridViewRow = BusRow(b, 3)
            Ui.ClickCell(b.dgDevices, r.Index, b.colInstalled.Index)
            ' Installing turns supervision on and proposes a model.
            Assert.True(CBool(r.Cells(b.colSupervision.Index).Value))
            Assert.Equal("MPS8Z+", r.Cells(b.colAcsiType.Index).Value)
            Ui.TypeInCell(b.dgDevices, r.Index, b.colAcsiDescription.Index, "Desk")
            ' Index 2 of the bus modes is ACSI_BUS_V2, as the device check below shows. Plug and
            ' play is switched off.
            b.comboBusModes.SelectedIndex = 2
            b.chkDiscoverEnabled.Checked = False
            Ui.Click(f.MeldarelEditBarACSIBus.btnConfirm)

            With s.Neo.NeoConfig.acsi
                Assert.Equal(NEO240EN.ACSI_BUS_MODES.ACSI_BUS_V2, .busConfiguredMode)
                Assert.False(.discoverEnabled)
                Dim d As NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO = .devicesV2.First(Function(x) x.addr = 3)
                Assert.True(d.installed AndAlso d.supervision)
                Assert.Equal(NEO240EN.ACSI_DEVICE_TYPES.MIC_MPS8_PLUS, d.type)
                Assert.Equal("Desk", d.description)
            End With
            ' Out of edit mode the table shows the installed microphone only, linked on the bus.
            Ui.WaitUntil(Function() b.dgDevices.Rows.Count = 1)
            ' Columns in order: address, installed, supervision, type, firmware, link, status,
            ' description.
            Assert.Equal({"3", "True", "True", "MPS8Z+", "1.00", "Linked", "Ok", "Desk"}, Cells(b.dgDevices.Rows(0)))
            Assert.False(b.comboBusModes.Enabled)
            Assert.Equal(2, b.comboBusModes.SelectedIndex)

            ' Uninstalled with plug and play on, the microphone still on the bus shows as found there.
            Ui.Click(f.MeldarelEditBarACSIBus.btnEdit)
            ' The installed cell is set directly instead of clicked. This uninstalls the unit
            ' without the supervision and model change a click brings.
            BusRow(b, 3).Cells(b.colInstalled.Index).Value = False
            b.chkDiscoverEnabled.Checked = True
            Ui.Click(f.MeldarelEditBarACSIBus.btnConfirm)
            Assert.False(s.Neo.NeoConfig.acsi.devicesV2.First(Function(x) x.addr = 3).installed)
            ' With plug and play on, an uninstalled unit still present on the bus stays listed,
            ' marked Plug & Play in navy.
            Ui.WaitUntil(Function() b.dgDevices.Rows.Count = 1 AndAlso "Plug & Play".Equals(b.dgDevices.Rows(0).Cells(b.colLinkStatus.Index).Value))
            Assert.Equal(Color.Navy, b.dgDevices.Rows(0).Cells(b.colLinkStatus.Index).Style.ForeColor)
        End Using
    End Sub
    <Fact>
    Public Sub SendersAreToldToIdentifyFromTheirRowsMenu()
        Using s As New Session(61123)
            Dim f As formAcsiNet = OpenAcsiNet(s)
            ' UID 5 with 10 senders gives 11 rows: the receiver, then senders 1 to 10.
            SetDomain(f, 5, "Hall", 1, 10)
            Ui.WaitUntil(Function() f.dgAcsinetDevices.Rows.Count = 11)
            ' A receiver among the selected rows: Identify is not offered.
            Invoke(f.dgAcsinetDevices, "OnCellMouseDown", New DataGridViewCellMouseEventArgs(0, 0, 1, 1, New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0)))
            Assert.False(f.IdentifyToolStripMenuItem.Enabled)
            f.ContextMenuStrip1.Close()

            f.dgAcsinetDevices.ClearSelection()
            ' Rows 2 and 10 are senders 2 and 10. The right-click on row 10 keeps both selected,
            ' so Identify is offered for both.
            f.dgAcsinetDevices.Rows(2).Selected = True
            f.dgAcsinetDevices.Rows(10).Selected = True
            Invoke(f.dgAcsinetDevices, "OnCellMouseDown", New DataGridViewCellMouseEventArgs(0, 10, 1, 1, New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0)))
            Assert.True(f.IdentifyToolStripMenuItem.Enabled)
            f.IdentifyToolStripMenuItem.PerformClick()
            f.ContextMenuStrip1.Close()
            Assert.Equal("Identify sent", s.Main.lblGlobalInfo.Text)
            ' Sender 2: bit 1 of byte 0; sender 10: bit 1 of byte 1.
            Dim mask() As Byte = CType(DeviceField(s.Neo, "acsinetIdentifyMask"), Byte())
            Assert.Equal({2, 2, 0}, mask.Take(3).Select(Function(x) CInt(x)))
        End Using
    End Sub

    <Fact>
    Public Sub MulticastAddressesOfTheDomainAreListed()
        Using s As New Session(61124)
            Dim f As formAcsiNet = OpenAcsiNet(s)
            ' The address list needs a domain, so the button is disabled until one is set.
            Assert.False(f.acsinetAddrBtn.Enabled)
            SetDomain(f, 7, "Hall", 1, 1)
            Ui.WaitUntil(Function() f.acsinetAddrBtn.Enabled)
            Dim rows As List(Of String()) = Nothing
            Dim title As String = Nothing
            Dim clips As New List(Of String)
            ' Collects the dialog's title and rows and tries its copy menu inside the modal loop,
            ' then closes the dialog so the click below returns.
            OnNextModal(Of formAcsinetAddr)(Sub(d)
                                                title = d.dataGridTitleLabel.Text
                                                rows = d.dataGridViewAddr.Rows.Cast(Of DataGridViewRow)().Select(Function(r) Cells(r)).ToList()
                                                ' Right-click opens the menu; its Copy item copies the selected address.
                                                Clipboard.SetText("before")
                                                d.dataGridViewAddr.ClearSelection()
                                                d.dataGridViewAddr.Rows(2).Cells(1).Selected = True
                                                Invoke(d.dataGridViewAddr, "OnMouseClick", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                                                clips.Add(Clipboard.GetText())
                                                ' The menu is found among the visible context menus,
                                                ' since the test has no reference to it.
                                                Dim menu As ContextMenuStrip = OpenMenus().Last()
                                                clips.Add(menu.Items(0).Text)
                                                menu.Items(0).PerformClick()
                                                menu.Close()
                                                clips.Add(Clipboard.GetText())
                                                d.Close()
                                            End Sub)
            Ui.Click(f.acsinetAddrBtn)
            Assert.EndsWith(": 7", title)
            Assert.Equal(17, rows.Count)
            Assert.Equal({"Control", "239.192.7.0"}, rows(0))
            Assert.Equal({"Audio Stream 16", "239.192.7.16"}, rows(16))
            Assert.Equal({"before", "Copy", "239.192.7.2"}, clips)
        End Using
    End Sub

    <Fact>
    Public Sub RefusedDomainStaysInEditModeAndDiscardShowsTheDevicesValues()
        Using s As New Session(61125)
            Dim f As formAcsiNet = OpenAcsiNet(s)
            ' Edit on the domain bar puts every edit bar in edit mode.
            Ui.Click(f.MeldarelEditBarDomain.btnEdit)
            ' Every edit bar follows the one edit mode.
            Assert.True(f.MeldarelEditBarProfiles.EditModeActive AndAlso f.MeldarelEditBarACSIBus.EditModeActive)
            f.numDomainUid.Value = 5
            ' A domain with 0 senders is refused. The queued OK answers the message, edit mode
            ' stays on with the sender box red, and the device's UID stays 0.
            f.numDomainSendersCount.Value = 0
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.MeldarelEditBarDomain.btnConfirm)
            Assert.True(f.MeldarelEditBarDomain.EditModeActive AndAlso f.panelEditAcsinet.Visible)
            Assert.Equal(Color.Red, f.numDomainSendersCount.ForeColor)
            Assert.Equal(0UI, s.Neo.NeoConfig.acsinetConfig.domainUID)

            ' A priority that is no number is refused too.
            f.dgProfiles.Rows(0).Cells(f.colDevPrio.Index).Value = "abc"
            f.numDomainSendersCount.Value = 1
            Ui.AnswerNextDialog("OK")
            Ui.Click(f.MeldarelEditBarDomain.btnConfirm)
            Assert.True(f.MeldarelEditBarDomain.EditModeActive)
            Assert.Equal(0UI, s.Neo.NeoConfig.acsinetConfig.domainUID)

            ' Discard restores the device's values: priority 0, UID 0. Every bar leaves edit mode
            ' and the edit panel hides.
            Ui.Click(f.MeldarelEditBarDomain.btnDiscard)
            Ui.WaitUntil(Function() "0".Equals(f.dgProfiles.Rows(0).Cells(f.colDevPrio.Index).Value))
            Assert.False(f.panelEditAcsinet.Visible)
            Assert.Equal(0D, f.numDomainUid.Value)
            Assert.False(f.MeldarelEditBarProfiles.EditModeActive)
        End Using
    End Sub

    <Fact>
    Public Sub LeavingWhileEditingAsksToDiscard()
        Using s As New Session(61126)
            Dim f As formAcsiNet = OpenAcsiNet(s)
            Assert.False(f.btnBack.Visible)
            ' Escape is sent through the protected OnKeyDown. The ACSI panel stays the session's
            ' panel.
            Invoke(f, "OnKeyDown", New KeyEventArgs(Keys.Escape))
            Assert.Same(f, s.Panel)
            Ui.Click(f.MeldarelEditBarDomain.btnEdit)
            f.numDomainUid.Value = 9
            f.numDomainSendersCount.Value = 1
            ' Leaving while editing asks first. Cancel keeps the panel in edit mode; OK discards
            ' and opens the system panel.
            Ui.AnswerNextDialog("Cancel")
            Ui.Click(s.Main.btnSystem)
            Ui.Pump(300)
            Assert.Same(f, s.Panel)
            Assert.True(f.MeldarelEditBarDomain.EditModeActive)
            Ui.AnswerNextDialog("OK")
            Ui.Click(s.Main.btnSystem)
            Ui.Pump(300)
            Assert.IsType(Of formSystem)(s.Panel)
            ' The discarded edit never reached the device, whose UID is still 0.
            Assert.Equal(0UI, s.Neo.NeoConfig.acsinetConfig.domainUID)
        End Using
    End Sub

    <Fact>
    Public Sub BackupReceiverShowsAsSecondReceiver()
        Using s As New Session(61127)
            ' The backup master is set through the driver before the panel opens, so the panel
            ' lists it as receiver 2 at 127.0.0.77.
            s.Neo.foSetMasterBackupModeConfig(True, "127.0.0.11", "127.0.0.77")
            Dim f As formAcsiNet = OpenAcsiNet(s)
            SetDomain(f, 3, "Hall", 1, 1)
            Ui.WaitUntil(Function() f.dgAcsinetDevices.Rows.Count = 3)
            Assert.Equal({"Receiver 2", "127.0.0.77"}, Cells(f.dgAcsinetDevices.Rows(1)).Take(2))
            Assert.Equal("Sender 1", f.dgAcsinetDevices.Rows(2).Cells(0).Value)
        End Using
    End Sub

    ''' <summary>An ACSI firmware file: tag, model, version, image, 16-bit sum of all bytes before it.</summary>
    Private Shared Function FirmwareFile(ByVal name As String, ByVal model As Byte, ByVal version As String) As String
        ' Layout: "ACSIFW", a model byte, the version's length, the version in ASCII, a 4-byte
        ' image (1, 2, 3, 4), then a 16-bit sum of every byte before it in the machine's byte
        ' order. For model 7 and "2.00" the bytes before the sum add up to 658, stored as 0x0292.
        Dim b As New List(Of Byte)(Text.Encoding.ASCII.GetBytes("ACSIFW"))
        b.Add(model)
        b.Add(CByte(version.Length))
        b.AddRange(Text.Encoding.ASCII.GetBytes(version))
        b.AddRange({1, 2, 3, 4})
        ' Masking with &HFFFF keeps the sum in the UShort range so CUShort can't overflow on
        ' larger files.
        b.AddRange(BitConverter.GetBytes(CUShort(b.Sum(Function(x) CInt(x)) And &HFFFF)))
        Dim file As String = Path.Combine(Path.GetTempPath(), name)
        IO.File.WriteAllBytes(file, b.ToArray())
        Return file
    End Function

    ''' <summary>Opens the local bus table's row menu on the row of addr and clicks the item.</summary>
    Private Shared Sub RowMenu(ByVal b As formAcsiLocalBus, ByVal addr As Integer, ByVal item As String, Optional ByVal expectEnabled As Boolean = True)
        ' Selects only the row of addr, shows the row menu and finds the item by its text. It
        ' checks whether the item is enabled and clicks it only if so, then closes the menu.
        b.dgDevices.ClearSelection()
        BusRow(b, addr).Selected = True
        b.ContextMenuStrip1.Show(b.dgDevices, New Point(5, 5))
        Dim mi As ToolStripItem = b.ContextMenuStrip1.Items.Cast(Of ToolStripItem)().First(Function(x) x.Text = item)
        Assert.Equal(expectEnabled, mi.Enabled)
        If expectEnabled Then mi.PerformClick()
        b.ContextMenuStrip1.Close()
    End Sub

    <Fact>
    Public Sub LocalBusRowMenuIdentifiesSendsAndCancelsFirmware()
        ' The model 7 file is treated as matching the installed microphones. The model 2 (VAP1)
        ' file is of another model, and the text file is no firmware at all.
        Dim fw As String = FirmwareFile("a11_acsi_mps8plus.bin", 7, "2.00")
        Dim vap As String = FirmwareFile("a11_acsi_vap1.bin", 2, "3.00")
        Dim bad As String = Path.Combine(Path.GetTempPath(), "a11_acsi_bad.bin")
        IO.File.WriteAllText(bad, "not a firmware")
        Using s As New Session(61128)
            Dim f As formAcsiNet = OpenAcsiNet(s)
            f.TabControl1.SelectedTab = f.TabPageLocalBus
            Dim b As formAcsiLocalBus = LocalBus(f)
            Ui.Click(f.MeldarelEditBarACSIBus.btnEdit)
            ' Installing addresses 4 and 6 gives two units to update.
            Ui.ClickCell(b.dgDevices, BusRow(b, 4).Index, b.colInstalled.Index)
            Ui.ClickCell(b.dgDevices, BusRow(b, 6).Index, b.colInstalled.Index)
            ' While editing the menu offers nothing.
            b.ContextMenuStrip1.Show(b.dgDevices, New Point(5, 5))
            Assert.False(b.ContextMenuStrip1.Items(0).Enabled)
            b.ContextMenuStrip1.Close()
            b.comboBusModes.SelectedIndex = 2
            Ui.Click(f.MeldarelEditBarACSIBus.btnConfirm)
            Ui.WaitUntil(Function() b.dgDevices.Rows.Count = 2)

            RowMenu(b, 4, "Identify")
            ' Identify records address 4 as the unit told to identify.
            Assert.Equal(4, CInt(DeviceField(s.Neo, "acsiIdentifyAddr")))

            ' A file that is no ACSI firmware, and a firmware of another model (the embedded bus works
            ' at level 3, which may not override the conflict), send nothing.
            Ui.AnswerNextDialog("Open", fileName:=bad)
            Ui.AnswerNextDialog("OK")
            RowMenu(b, 4, "Send firmware update")
            Ui.AnswerNextDialog("Open", fileName:=vap)
            Ui.AnswerNextDialog("OK")
            RowMenu(b, 4, "Send firmware update")
            Ui.Pump(300)
            ' No discovered unit got a pending version, and all remain at 1.00.
            Assert.True(s.Neo.NeoConfig.acsi.discovered.All(Function(d) d.fwNextVer = "" AndAlso d.fwVer = "1.00"))

            ' Address 4 takes the update to its end; address 6 is cancelled on the way.
            Ui.AnswerNextDialog("Open", fileName:=fw)
            RowMenu(b, 4, "Send firmware update")
            ' Once address 4 is updating, Send is disabled for it until the update ends.
            Ui.WaitUntil(Function() CStr(BusRow(b, 4).Cells(b.colMicStatus.Index).Value).StartsWith("Updating to 2.00"))
            RowMenu(b, 4, "Send firmware update", expectEnabled:=False)
            Ui.AnswerNextDialog("Open", fileName:=fw)
            RowMenu(b, 6, "Send firmware update")
            Ui.WaitUntil(Function() CStr(BusRow(b, 6).Cells(b.colMicStatus.Index).Value).StartsWith("Updating to 2.00"))
            ' Address 6 is cancelled while updating. It ends without a pending version and keeps
            ' firmware 1.00, while address 4 reaches 2.00 with status Ok.
            RowMenu(b, 6, "Cancel firmware update")
            ' Waits up to 5000 ms for the update at address 4 to finish.
            Ui.WaitUntil(Function() "2.00".Equals(BusRow(b, 4).Cells(b.colFwVer.Index).Value), 5000)
            Assert.Equal("Ok", BusRow(b, 4).Cells(b.colMicStatus.Index).Value)
            Assert.Equal({"1.00", ""}, {s.Neo.NeoConfig.acsi.discovered(1).fwVer, s.Neo.NeoConfig.acsi.discovered(1).fwNextVer})
            Assert.Equal("1.00", BusRow(b, 6).Cells(b.colFwVer.Index).Value)

            ' During an emergency the update is refused.
            s.Neo.NeoConfig.systemStatus.EMG_Active = True
            Ui.AnswerNextDialog("OK")
            RowMenu(b, 6, "Send firmware update")
            Assert.Equal("", s.Neo.NeoConfig.acsi.discovered(1).fwNextVer)
        End Using
    End Sub

    <Fact>
    Public Sub OlderFirmwareOpensTheLocalBusAloneAndItFollowsTheDevice()
        ' With ETX firmware 130 the ACSI button is labelled "ACSI Devices" and opens the local bus
        ' view on its own, starting empty.
        Using s As New Session(61129, deviceOptions:={"--etxfw", "130"})
            Assert.Equal("ACSI Devices", s.Main.btnAcsinet.Text)
            Dim b As formAcsiLocalBus = s.Open(Of formAcsiLocalBus)(s.Main.btnAcsinet)
            Assert.Equal(0, b.dgDevices.Rows.Count)
            ' Another client installs a microphone: the table follows.
            Dim mic As New NEO240EN.sNEO240EN_ACSI2_DEVICES_TABLE_INFO With {.addr = 9, .installed = True, .supervision = False, .type = NEO240EN.ACSI_DEVICE_TYPES.MIC_VAP1, .description = "Lobby"}
            ' The installed microphone is written through the driver outside the form. The open
            ' view must pick it up by itself.
            s.Neo.foSetNewAcsi2Config(NEO240EN.ACSI_BUS_MODES.ACSI_BUS_AUTODETECT, True, {mic})
            Ui.WaitUntil(Function() b.dgDevices.Rows.Count = 1)
            Assert.Equal({"9", "True", "False", "VAP1", "1.00", "Linked", "-", "Lobby"}, Cells(b.dgDevices.Rows(0)))
            Assert.True(b.labelBusMode.Visible)
            Assert.Equal("(ACSIv2)", b.labelBusMode.Text)
            ' Not editing: plug and play can't be switched from here.
            b.chkDiscoverEnabled.Checked = False
            Assert.True(b.chkDiscoverEnabled.Checked)

            ' Level 6 may send a firmware of another model after confirming.
            Ui.AnswerNextDialog("Open", fileName:=FirmwareFile("a11_acsi_mps8.bin", 1, "4.00"))
            Ui.AnswerNextDialog("OK")
            RowMenu(b, 9, "Send firmware update")
            Ui.WaitUntil(Function() CStr(BusRow(b, 9).Cells(b.colMicStatus.Index).Value).StartsWith("Updating to 4.00"))
        End Using
    End Sub

    ''' <summary>formAcsiCustomUpdate is built but opened by nothing: it hands back the typed file name, or none on Back.</summary>
    <Fact>
    Public Sub CustomUpdateFormGivesTheTypedFileName()
        ' Send stores the typed name in filename.
        Using f As New formAcsiCustomUpdate(Nothing, Point.Empty)
            f.Show()
            f.txtBoxFilename.Text = "mic.bin"
            Ui.Click(f.buttonSend)
            Assert.Equal("mic.bin", f.filename)
        End Using
        ' Back leaves filename as Nothing and hides the form.
        Using f As New formAcsiCustomUpdate(Nothing, Point.Empty)
            f.Show()
            f.txtBoxFilename.Text = "mic.bin"
            Ui.Click(f.btnBack)
            Assert.Null(f.filename)
            Assert.False(f.Visible)
        End Using
    End Sub

End Class

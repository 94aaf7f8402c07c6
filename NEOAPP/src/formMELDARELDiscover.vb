' Shows the network devices that MELDAREL_Discover finds, and sends commands to the device in the
' selected row (identify, factory reset, set IP), which is addressed by its MAC. Discovery runs
' when btnDiscover is clicked, or on each Timer1 tick while auto-discover is checked. Each result
' is merged into dgDevices by MAC, serial and raw model: the raw model is kept in the cell Tag and
' the branded text in its Value. The discoverer is rebuilt whenever the UDP port changes and
' disposed when the form closes, and SetUnicastConfig pushes the unicast target to it after each
' valid change. When the form is opened from NEOApp, connecting to a non-ZES device stores its IP
' in DirectConnectIp and closes the form so the caller can read it.
Imports System
Imports System.Data
Imports System.Runtime.InteropServices

Imports System.Net
Imports System.Net.Sockets
Imports System.Net.NetworkInformation

Imports MELDAREL.Tools
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports NEOAPP.BrandTextHelper

Public Class formMELDARELDiscover

#Region "Declarations"

    ''' <summary>
    ''' Created in the constructor and replaced in numUDPPort_ValueChanged, so handlers check it for
    ''' Nothing before use.
    ''' </summary>
    Private meldarelDisc As MELDAREL_Discover
    ''' <summary>
    ''' Stays False until the constructor finishes, so handlers raised during InitializeComponent do
    ''' nothing.
    ''' </summary>
    Private Iniciado As Boolean = False

    'Devices table (datagrid view) columns identifiers
    Private Const CELL_MODEL As Byte = 0
    ''' <summary>
    ''' These indexes are used directly on each row's Cells, so they must follow the grid's column
    ''' order.
    ''' </summary>
    Private Const CELL_SERIAL As Byte = 1
    Private Const CELL_MAC As Byte = 2
    Private Const CELL_IP As Byte = 3
    Private Const CELL_FWVER As Byte = 4
    Private Const CELL_LASTSEEN As Byte = 5

    'Direct connect IP 
    Private connectIp As String = String.Empty

    ''' <summary>
    ''' Frees the native icon handle that GetHicon creates, once the form's icon has been cloned
    ''' from it.
    ''' </summary>
    <DllImport("user32.dll")>
    Private Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Stays empty unless btnConnect_Click picked a device before closing.
    ''' </summary>
    Public ReadOnly Property DirectConnectIp() As String
        Get
            Return connectIp
        End Get
    End Property

#End Region

#Region "Form management"

    ''' <summary>
    ''' openFromNeoApp shows the connect button and menu item and enables double-click connect;
    ''' otherwise the form only discovers and configures devices.
    ''' </summary>
    Public Sub New(Optional openFromNeoApp As Boolean = False)

        'Init
        InitializeComponent()
        ' Icon.FromHandle does not take ownership of the handle, so the clone makes an independent
        ' icon before DestroyIcon releases the original handle.
        Dim hIcon As IntPtr = My.Resources.LOGO_MELDAREL64X.GetHicon()
        Icon = Icon.FromHandle(hIcon).Clone()
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hIcon)
        ' Replaces brand text in every control and in the context menu items.
        BrandTextControl(Me)
        BrandTextToolStrip(ContextMenuStrip1)

        'Class init
        meldarelDisc = New MELDAREL_Discover(numUDPPort.Value, 60000)

        'Settings
        SetUnicastConfig()

        'NEOApp controls
        ToolStripMenuItemConnect.Visible = openFromNeoApp
        btnConnect.Visible = openFromNeoApp

        If openFromNeoApp Then
            GroupBoxDevices.Text &= BrandText("  (double click to quick connect on NEOApp)  ")
        End If

        ' Set last, so that ValueChanged events raised during setup do not rebuild the discoverer
        ' a second time.
        Iniciado = True

    End Sub

    '--------------------------------------------------------------------------------------------------
    ' Form management
    '--------------------------------------------------------------------------------------------------
    Private Sub formMELDARELDiscover_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Reduces flicker when auto-discover rewrites the rows on every tick.
        ControlEnableDoubleBuffered(dgDevices)

        CenterToParent()
        BringToFront()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click

        Close()
    End Sub

    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click

        ' Connecting needs exactly one selected row.
        If dgDevices.SelectedRows IsNot Nothing AndAlso dgDevices.SelectedRows.Count = 1 Then
            ' Checks the raw model from the Tag, not the branded text, so ZES devices are refused
            ' even though their display name has changed.
            If Not GetRawModel(dgDevices.SelectedRows.Item(0)).ToUpper.Contains("ZES") Then
                ' The caller reads it through DirectConnectIp after the form closes.
                connectIp = dgDevices.SelectedRows.Item(0).Cells.Item(CELL_IP).Value.ToString
                Close()
            End If
        End If
    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub Form_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        If meldarelDisc IsNot Nothing Then
            ' Releases the discoverer on every close path, including Escape, Back and Connect.
            meldarelDisc.Dispose()
        End If
    End Sub

    '--------------------------------------------------------------------------------------------------
    ' Public methods
    '--------------------------------------------------------------------------------------------------
    Public Sub EnablePortConfiguration()

        ' Lets a caller unlock the port selector; each change then rebuilds the discoverer in
        ' numUDPPort_ValueChanged.
        numUDPPort.Enabled = True
    End Sub

    '--------------------------------------------------------------------------------------------------
    ' Advanced configuration
    '--------------------------------------------------------------------------------------------------
    Private Sub checkUnicastSend_CheckedChanged(sender As Object, e As EventArgs) Handles checkUnicastSend.CheckedChanged

        textIP.Enabled = checkUnicastSend.Checked
        ' Reapplies the unicast target; SetUnicastConfig does nothing while textIP is not a valid
        ' address.
        SetUnicastConfig()
    End Sub

    Private Sub numUDPPort_ValueChanged(sender As Object, e As EventArgs) Handles numUDPPort.ValueChanged

        ' Skips ValueChanged raised while the designer sets the initial value, before meldarelDisc
        ' exists.
        If Not Iniciado Then
            Return
        End If

        ' The old instance is disposed before a new one is built on the new port, so the two do
        ' not overlap.
        If meldarelDisc IsNot Nothing Then
            meldarelDisc.Dispose()
        End If
        meldarelDisc = New MELDAREL_Discover(numUDPPort.Value, 60000)
        ' The new instance has no unicast target yet, so the current one is pushed again.
        SetUnicastConfig()
    End Sub

    Private Sub textNewIP_TextChanged(sender As Object, e As EventArgs) Handles textNewIP.TextChanged

        ' The Set IP button is usable only while the text parses as an IP address; red text marks
        ' invalid input.
        If ValidNewIp() Then
            btnSetIP.Enabled = True
            textNewIP.ForeColor = Color.Black
        Else
            btnSetIP.Enabled = False
            textNewIP.ForeColor = Color.Red
        End If
    End Sub

    Private Sub textIP_TextChanged(sender As Object, e As EventArgs) Handles textIP.TextChanged

        If ValidUnicastIp() Then
            textIP.ForeColor = Color.Black
            ' Only a parseable address reaches the discoverer, so partial typing such as
            ' "192.168." leaves the last valid target in place.
            SetUnicastConfig()
        Else
            textIP.ForeColor = Color.Red
        End If
    End Sub

    '--------------------------------------------------------------------------------------------------
    ' DATA TABLE
    '--------------------------------------------------------------------------------------------------
    Private Sub dgDevices_SelectionChanged(sender As Object, e As EventArgs) Handles dgDevices.SelectionChanged

        ' With no selection, the tools group and the connect button are both disabled.
        If dgDevices.SelectedRows Is Nothing Then
            GroupTools.Enabled = False
            btnConnect.Enabled = False
            Return
        End If

        If dgDevices.SelectedRows.Count <= 0 Then
            GroupTools.Enabled = False
            btnConnect.Enabled = False
            Return
        End If

        GroupTools.Enabled = True

        'Let user try "connect in neoapp" in all devices (including NEO370 and BCL) BUT not ZES devices 
        If dgDevices.SelectedRows(0).Cells(CELL_MODEL).Value Is Nothing Then
            btnConnect.Enabled = False
        Else
            btnConnect.Enabled = Not GetRawModel(dgDevices.SelectedRows(0)).ToUpper.Contains("ZES")
        End If
    End Sub

    Private Sub chkAutoDiscover_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoDiscover.CheckedChanged

        ' Manual discovery is disabled while auto-discover drives Timer1.
        btnDiscover.Enabled = Not chkAutoDiscover.Checked

        If chkAutoDiscover.Checked Then
            ' The table is cleared once when auto mode starts; after that, ticks merge results
            ' into the existing rows so their last-seen times can age.
            dgDevices.Rows.Clear()
            Timer1.Start()
        Else
            Timer1.Stop()
        End If
    End Sub

    Private Sub btnDiscover_Click(sender As Object, e As EventArgs) Handles btnDiscover.Click

        If Not Iniciado Then
            Return
        End If

        If meldarelDisc Is Nothing Then
            Return
        End If

        'Check to run unicast
        If checkUnicastSend.Checked And Not ValidUnicastIp() Then
            Return
        End If

        'Search
        meldarelDisc.Discover(checkUnicastSend.Checked, checkUnicastResponse.Checked)

        'Clear table
        If Not chkAutoDiscover.Checked Then
            ' In manual mode, each click rebuilds the table from the latest results only.
            dgDevices.Rows.Clear()
        End If

        'Load the table
        Dim Devices As MELDAREL_Discover.sMELDAREL_DEVICE() = meldarelDisc.GetFoundDevices

        ' Nothing comes back when no device was collected, and the table is then left as it is.
        If Devices Is Nothing Then
            Return
        End If

        For Each dev As MELDAREL_Discover.sMELDAREL_DEVICE In Devices
            ' devTable_Add updates a row that matches the device or appends a new one.
            devTable_Add(dev)
        Next
    End Sub

    Private Sub btnIdentify_Click(sender As Object, e As EventArgs) Handles btnIdentify.Click

        If Not Iniciado Then
            Return
        End If

        If meldarelDisc Is Nothing Then
            Return
        End If

        'Check dgDevices selection
        If dgDevices.SelectedRows Is Nothing Then
            Return
        End If

        'Check to run unicast
        If checkUnicastSend.Checked And Not ValidUnicastIp() Then
            Return
        End If

        'Get data to run
        Dim devMAC As String = dgDevices.SelectedRows(0).Cells(CELL_MAC).Value
        ' The device blinks or signals for numIdDuration, addressed by the MAC of the first
        ' selected row.
        meldarelDisc.Identify(numIdDuration.Value, devMAC, checkUnicastSend.Checked)
    End Sub

    Private Sub btnHardReset_Click(sender As Object, e As EventArgs) Handles btnFactoryReset.Click

        If Not Iniciado Then
            Return
        End If

        If meldarelDisc Is Nothing Then
            Return
        End If

        'Check dgDevices selection
        If dgDevices.SelectedRows Is Nothing Then
            Return
        End If

        'Check to run unicast
        If checkUnicastSend.Checked And Not ValidUnicastIp() Then
            Return
        End If

        'Get data to run
        Dim devMAC As String = dgDevices.SelectedRows(0).Cells(CELL_MAC).Value

        'Ask the user
        Dim usAns As DialogResult = MessageBox.Show("This action will clear all device configuration and load its factory default values. Confirm?", "Factory Reset", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)

        ' Closing the dialog or choosing Cancel aborts the reset.
        If usAns <> Windows.Forms.DialogResult.OK Then
            Return
        End If

        meldarelDisc.HardReset(devMAC, checkUnicastSend.Checked)
    End Sub

    Private Sub btnSetIP_Click(sender As Object, e As EventArgs) Handles btnSetIP.Click

        If Not Iniciado Then
            Return
        End If

        If meldarelDisc Is Nothing Then
            Return
        End If

        'Check dgDevices selection
        If dgDevices.SelectedRows Is Nothing Then
            Return
        End If

        'Check to run unicast
        If checkUnicastSend.Checked And Not ValidUnicastIp() Then
            Return
        End If

        'Check new IP
        If Not ValidNewIp() Then
            Return
        End If

        'Get data to run
        Dim devMAC As String = dgDevices.SelectedRows(0).Cells(CELL_MAC).Value
        Dim devIP As String = dgDevices.SelectedRows(0).Cells(CELL_IP).Value
        Dim newIP As String = textNewIP.Text

        ' The device is addressed by its MAC, so it can be reached even while its current IP is
        ' wrong for this network.
        meldarelDisc.SetIP(devMAC, newIP, checkUnicastSend.Checked)
    End Sub

    Private Function ValidUnicastIp() As Boolean

        If textIP.Text Is Nothing Then
            Return False
        End If

        Dim newIp As IPAddress = Nothing
        If Not System.Net.IPAddress.TryParse(textIP.Text, newIp) Then
            Return False
        End If

        newIp = Nothing
        Return True
    End Function

    Private Function ValidNewIp() As Boolean

        If textNewIP.Text Is Nothing Then
            Return False
        End If

        Dim newIp As IPAddress = Nothing
        ' Uses the same parse test as ValidUnicastIp, applied to the new-IP box.
        If Not System.Net.IPAddress.TryParse(textNewIP.Text, newIp) Then
            Return False
        End If

        newIp = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Runs whether or not unicast is checked, so the discoverer always holds the latest valid
    ''' target IP and port; the Discover, Identify, HardReset and SetIP calls choose whether to use
    ''' it.
    ''' </summary>
    Private Sub SetUnicastConfig()

        If meldarelDisc Is Nothing Then
            Return
        End If

        If Not ValidUnicastIp() Then
            Return
        End If

        meldarelDisc.ConfigUnicast(textIP.Text, numUDPPort.Value)
    End Sub

#End Region

    Private Sub ControlEnableDoubleBuffered(ByVal ctrl As Control)

        If ctrl Is Nothing Then
            Return
        End If

        Try
            ' DoubleBuffered is a protected member of Control, so it is reached through
            ' reflection; any failure is ignored and the grid just keeps its default painting.
            Dim propiedad As PropertyInfo = ctrl.GetType().GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)

            If propiedad Is Nothing Then
                Return
            End If

            propiedad.SetValue(ctrl, True, Nothing)

        Catch ex As Exception

        End Try
    End Sub

    '--------------------------------------------------------------------------------------------------
    ' GRID VIEW DATATABLE
    '--------------------------------------------------------------------------------------------------
    Private Sub devTable_Add(ByVal dev As MELDAREL_Discover.sMELDAREL_DEVICE)

        'Search device, create if it doesn't exists and get its index
        Dim ndx As Integer = devTable_SeekDevice(dev)

        ' A negative index means the device is not in the table yet, so a row is appended and its
        ' index is the last one.
        If ndx < 0 Then
            dgDevices.Rows.Add()
            ndx = dgDevices.Rows.Count - 1
        End If

        'Set data
        With dgDevices.Rows(ndx)

            .Cells(CELL_IP).Value = dev.ip
            .Cells(CELL_MAC).Value = dev.mac

            'Mask BCL devices
            .Cells(CELL_MODEL).Value = BrandText(dev.model)
            .Cells(CELL_MODEL).Tag = dev.model

            .Cells(CELL_SERIAL).Value = dev.serial
            .Cells(CELL_FWVER).Value = dev.fwVer

            ' Stored as text and parsed back in Timer1_Tick to decide whether the row is stale.
            .Cells(CELL_LASTSEEN).Value = Date.Now.ToString("HH:mm:ss")

        End With 'End of cells at that ROW
    End Sub

    ''' <summary>
    ''' Returns an empty string when the row or its model value is missing; otherwise it returns the
    ''' Tag, and falls back to the displayed value.
    ''' </summary>
    Private Function GetRawModel(ByVal row As DataGridViewRow) As String
        If row Is Nothing OrElse row.Cells.Item(CELL_MODEL).Value Is Nothing Then Return String.Empty
        If row.Cells.Item(CELL_MODEL).Tag IsNot Nothing Then Return row.Cells.Item(CELL_MODEL).Tag.ToString
        Return row.Cells.Item(CELL_MODEL).Value.ToString
    End Function

    ''' <summary>
    ''' Returns the index of the first row matching the device, or -1 if none matches.
    ''' </summary>
    Private Function devTable_SeekDevice(ByVal dev As MELDAREL_Discover.sMELDAREL_DEVICE) As Integer

        'Fail
        If dgDevices.Rows Is Nothing Then Return -1
        If dgDevices.Rows.Count <= 0 Then Return -1

        'Seek in the table using MAC and SERIAL
        Dim Encontrado As Boolean = False
        Dim ndx As Integer

        For ndx = 0 To dgDevices.Rows.Count - 1
            With dgDevices.Rows(ndx)
                ' IP, firmware and last-seen are not part of the key, so a device that changes IP
                ' updates its existing row instead of adding a second one.
                If .Cells(CELL_MAC).Value = dev.mac AndAlso .Cells(CELL_SERIAL).Value = dev.serial AndAlso GetRawModel(dgDevices.Rows(ndx)) = dev.model Then
                    Encontrado = True
                    Exit For
                End If
            End With
        Next

        ' After Exit For, ndx holds the matching row; when the loop runs to the end, ndx equals
        ' Count, which is why the flag is needed.
        If Encontrado Then Return ndx
        Return -1
    End Function

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' Any error skips to Salir, so the timer is restarted even if a discovery or parse fails.
        On Error GoTo Salir

        ' The Static counter keeps its value between ticks, so the colours are refreshed only on
        ' every fourth tick that has rows: cnt goes 1, 2, 3, 4, then resets.
        Static cnt As Byte = 0
        Dim LastSeen As DateTime
        ' The timer is stopped while discovery runs, so a slow tick cannot overlap the next one.
        Timer1.Stop()
        btnDiscover_Click(Nothing, Nothing)
        If dgDevices.Rows.Count > 0 Then
            cnt += 1
            If cnt > 3 Then
                cnt = 0
                'used to change color according to device Last time seen 
                Dim i As UInt16
                For i = 0 To CUShort(dgDevices.Rows.Count - 1)
                    ' "H:m:s" also accepts two-digit parts such as "09:05:03", and the parsed time
                    ' falls on today's date. For example, seen at 10:00:00 and checked at 10:00:07
                    ' gives 7 seconds, more than 5, so the cell turns red.
                    LastSeen = DateTime.ParseExact(dgDevices.Rows(i).Cells(CELL_LASTSEEN).Value, "H:m:s", Nothing)
                    If (DateTime.Now - LastSeen).TotalSeconds > 5 Then
                        dgDevices.Rows(i).Cells(CELL_LASTSEEN).Style.ForeColor = Color.Red
                        dgDevices.Rows(i).Cells(CELL_LASTSEEN).Style.SelectionForeColor = Color.Red
                    Else
                        dgDevices.Rows(i).Cells(CELL_LASTSEEN).Style.ForeColor = Color.Black
                        dgDevices.Rows(i).Cells(CELL_LASTSEEN).Style.SelectionForeColor = Color.Black
                    End If
                Next
            End If
        End If
Salir:
        ' Restarts only while auto-discover is checked, so unchecking it during a tick ends the
        ' loop.
        If chkAutoDiscover.Checked Then Timer1.Start()
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

        ' The menu opens only with exactly one selected row.
        If dgDevices.SelectedRows Is Nothing Then
            e.Cancel = True
            Return
        End If

        If dgDevices.SelectedRows.Count <> 1 Then
            e.Cancel = True
            Return
        End If

        'ZES blocked. Ensure others can be quickconnected into NEOApp
        ToolStripMenuItemConnect.Enabled = Not GetRawModel(dgDevices.SelectedRows(0)).ToUpper.Contains("ZES")
    End Sub

    Private Sub ToolStripMenuItemIdentify_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemIdentify.Click

        If dgDevices.SelectedRows Is Nothing Then
            Return
        End If

        If dgDevices.SelectedRows.Count <> 1 Then
            Return
        End If

        ' Goes through the button handler, so the same Iniciado, discoverer and unicast checks
        ' apply.
        btnIdentify_Click(sender, e)

    End Sub

    Private Sub ToolStripMenuItemConnect_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemConnect.Click
        btnConnect_Click(sender, e)
    End Sub

    Private Sub dgDevices_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDevices.CellDoubleClick

        ' Double-click connect works only when the form was opened from NEOApp, because only then
        ' is btnConnect visible.
        If Not btnConnect.Visible Then
            Return
        End If

        ToolStripMenuItemConnect_Click(sender, Nothing)
    End Sub

End Class

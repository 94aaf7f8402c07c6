' Shows and edits the network and PTP settings of the AES module in a NEO240EN device, with a
' local monitor form hosted beside them. On load, updateFormInfo fills the fields from the device
' object's NeoConfig, and a timer runs that fill again whenever the device reports a new version
' number for the module or IP data. EnterToEditMode unlocks the fields and snapshots their texts.
' Confirm validates the fields, parses them into a config structure and sends it with
' foSetMipaudConfig. Discard, a failed validation or closing the form restores the snapshot.
' Automatico marks programmatic fills, so IP validation colouring reacts only to user typing.
Imports System.Net
Imports System.Windows.Forms

Public Class formAesModule
    Const DELAY_FOR_UPDATE_DATA_MS As Integer = 3000

    Const DEFAULT_NETWORK_IP As String = "192.168.0.8"
    Const DEFAULT_NETWORK_SUBMASK As String = "255.255.255.0"
    Const DEFAULT_NETWORK_GATEWAY As String = "192.168.0.1"
    Const DEFAULT_NETWORK_DHCP As Boolean = False
    Const DEFAULT_NETWORK_BROADCAST_FILTER As Boolean = True

    Const DEFAULT_PTP_ADDR As String = "224.0.1.129"
    Const DEFAULT_PTP_DOMAIN_NUMBER As String = "0"
    Const DEFAULT_PTP_PRIORITY_1_MASTER As String = "254"
    Const DEFAULT_PTP_PRIORITY_2_MASTER As String = "140"
    Const DEFAULT_PTP_PRIORITY_1_EXT As String = "254"
    Const DEFAULT_PTP_PRIORITY_2_EXT As String = "130"
    Const DEFAULT_PTP_SLAVE_ONLY As Boolean = False
    Const DEFAULT_PTP_DISABLE_DELAY_REQUEST As Boolean = False


    ''' <summary>
    ''' Parent position used by Load to place this form with a small offset.
    ''' </summary>
    Private parentLoc As Point = New Point(0, 0)
    Private WithEvents neo As MELDAREL.Device.NEO240EN
    ''' <summary>
    ''' False until Load runs; updateFormInfo does nothing while it is False.
    ''' </summary>
    Dim Iniciado As Boolean = False
    ''' <summary>
    ''' True while updateFormInfo writes the fields, so the IP TextChanged handler skips its
    ''' validation colouring for those writes.
    ''' </summary>
    Private Automatico As Boolean = True

    ''' <summary>
    ''' Stays 0 unless the constructor sees firmware 300 or newer; it is passed on to the monitor
    ''' form.
    ''' </summary>
    Private UserLevelAccess As Byte = 0
    ''' <summary>
    ''' When True, Escape does not close the form.
    ''' </summary>
    Private embeddedMode As Boolean = False

    Private editMode As Boolean = False

    ''' <summary>
    ''' Last seen version numbers: index 0 for the module general config, index 1 for IP address
    ''' data. Both start at 0, so the first nonzero version seen causes a refresh.
    ''' </summary>
    Private lastParamVersion() As UShort = New UShort() {0, 0}


    Public Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN, loc As Point,
                   Optional ByVal embedded As Boolean = False, Optional ByVal accessLevel As Byte = 3)

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        parentLoc = loc
        neo = neoRef
        embeddedMode = embedded

        If neoRef IsNot Nothing Then
            ' The access level and centring are applied only when etxFwVer is at least 300; with a
            ' Nothing reference, neo stays Nothing.
            If neo.NeoConfig.deviceInfo.etxFwVer >= 300 Then
                UserLevelAccess = accessLevel
                lastParamVersion = New UShort() {0, 0}

                Me.CenterToParent()
            End If
        End If
    End Sub

    Private Sub formAesModule_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' For example, a parent at (100, 50) places this form at (120, 90).
        Location = Point.Add(parentLoc, New Size(20, 40))
        ' Kept hidden until the monitor is opened into it.
        SplitContainer1.Panel2.Visible = False

        Me.BringToFront()
        ' Must be set before updateFormInfo, or that call returns without filling anything.
        Iniciado = True
        updateFormInfo()

        ' monitorVisible starts False, so this first call creates the monitor and makes Panel2
        ' visible.
        btnMonitor_Click(Nothing, Nothing)
    End Sub


    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    Private Sub form_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The form closes only when standalone; when embedded, the host decides.
        If e.KeyCode = Keys.Escape And embeddedMode = False Then
            Me.Close()
        End If
    End Sub

    Private Sub formAesModule_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If editMode Then
            Dim res = MessageBox.Show(CType(Me, IWin32Window),
                                      "AES Module is being edited." & vbCrLf & vbCrLf & "Discard changes?", "Configuration Warning",
                                      MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)

            If res = DialogResult.OK Then
                ' Puts back the snapshot texts, then the close continues.
                btnDiscardChanges_Click(sender, Nothing)
            Else
                ' Cancel keeps the form open and still in edit mode.
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub btnEditMode_Click(sender As Object, e As EventArgs) Handles btnEditMode.Click
        If Not editMode Then
            Me.EnterToEditMode(True)
        End If
    End Sub

    Private Sub btnDiscardChanges_Click(sender As Object, e As EventArgs) Handles btnDiscardChanges.Click
        If editMode Then
            Me.EnterToEditMode(False)
        End If
    End Sub

    Private Sub btnConfirmChanges_Click(sender As Object, e As EventArgs) Handles btnConfirmChanges.Click
        If editMode Then
            Dim aesConfig As MELDAREL.Device.NEO240EN.stAES_MODULE_GENERAL_CONFIG
            Dim bResult As Boolean = True
            Dim staticIb As IPAddress
            Dim submaskIb As IPAddress
            Dim gatewayIb As IPAddress
            Dim ptpMulticast As IPAddress
            Dim priority1 As Byte
            Dim priority2 As Byte
            Dim ptpDomain As Byte
            Dim errorIp As String = ""
            ' A "." produces the generic message. The specific checks below replace it with a
            ' colon and a reason, and if both checks fail, the zero-address text wins because it
            ' is assigned last.
            errorIp = "."

            ' Each parse has its own Try, so all four run; a failure only clears bResult.
            Try
                staticIb = IPAddress.Parse(txtStaticIp.Text)
            Catch
                bResult = False
            End Try
            Try
                submaskIb = IPAddress.Parse(txtSubmask.Text)
            Catch
                bResult = False
            End Try
            Try
                gatewayIb = IPAddress.Parse(txtGateway.Text)
            Catch
                bResult = False
            End Try
            Try
                ptpMulticast = IPAddress.Parse(txtPtpMulticast.Text)
            Catch
                bResult = False
            End Try


            If bResult Then
                If ((ptpMulticast.Address) And &HF0) <> &HE0 Then
                    bResult = False
                    errorIp = ":" & vbCrLf & "PTP IP Address must be multicast."
                End If
                If staticIb.Address = 0 Or submaskIb.Address = 0 Or gatewayIb.Address = 0 Then
                    bResult = False
                    errorIp = ":" & vbCrLf & "Network Configuration have an invalid parameter."
                End If
            End If

            ' Convert.ToByte throws for non-numeric text or values outside 0–255, such as "256".
            ' One Try covers all three, so the first failure skips the rest.
            Try
                priority1 = Convert.ToByte(txtPtpPrio1.Text)
                priority2 = Convert.ToByte(txtPtpPrio2.Text)
                ptpDomain = Convert.ToByte(txtPtpDomain.Text)
            Catch
                bResult = False
            End Try

            If bResult Then
                ' Address values are stored in the same byte layout that updateFormInfo later
                ' splits with BitConverter.
                aesConfig.net.staticIp = staticIb.Address
                aesConfig.net.gateway = gatewayIb.Address
                aesConfig.net.submask = submaskIb.Address
                aesConfig.net.dhcp = cbDhcp.Checked
                aesConfig.net.broadcastFilter = cbBroadcastFilter.Checked

                aesConfig.ptp.multicastAddr = ptpMulticast.Address
                aesConfig.ptp.priority1 = priority1
                aesConfig.ptp.priority2 = priority2
                aesConfig.ptp.domainNumber = ptpDomain

                aesConfig.ptp.slaveOnly = cbPtpSlaveOnly.Checked
                aesConfig.ptp.disableDelayRequest = cbPtpDelayRequest.Checked
                neo.foSetMipaudConfig(aesConfig)

                ' Leaving edit mode puts back the texts saved when editing began. The fields show
                ' the sent values once updateFormInfo runs again.
                Me.EnterToEditMode(False)
            Else
                ' OK is the only button, so the warning is always followed by a discard.
                If MessageBox.Show(CType(Me, IWin32Window), "There is an error in the input data" & errorIp, "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    btnDiscardChanges_Click(sender, Nothing)
                End If
            End If
        End If
    End Sub


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If neo IsNot Nothing Then
            If neo.pvdll IsNot Nothing AndAlso neo.pvdll.Length > 0 Then
                ' Refreshes only when the config version differs from the one last seen and OnDate
                ' reports that data as current, then records the version so the next tick does not
                ' repeat the fill.
                If lastParamVersion(0) <> neo.pvdll(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.NEO_DATA_VER_MIPAUD_GENERAL_CONFIG) And
                        neo.OnDate(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.NEO_DATA_VER_MIPAUD_GENERAL_CONFIG) Then
                    updateFormInfo()
                    lastParamVersion(0) = neo.pvdll(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.NEO_DATA_VER_MIPAUD_GENERAL_CONFIG)
                End If
                If lastParamVersion(1) <> (neo.pvdll(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.NEO_DATA_VER_IP_ADDRESS) And (-neo.OnDate(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.NEO_DATA_VER_IP_ADDRESS))) And
                        neo.OnDate(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.NEO_DATA_VER_IP_ADDRESS) Then
                    updateFormInfo()
                    lastParamVersion(1) = (neo.pvdll(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.NEO_DATA_VER_IP_ADDRESS) And (-neo.OnDate(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.NEO_DATA_VER_IP_ADDRESS)))
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Shared by the four IP boxes through the late-bound sender. Text that IPAddress.Parse
    ''' rejects, for example "abc", turns red.
    ''' </summary>
    Private Sub txtStaticIp_TextChanged(sender As Object, e As EventArgs) Handles txtStaticIp.TextChanged, txtSubmask.TextChanged, txtGateway.TextChanged, txtPtpMulticast.TextChanged
        If Not Automatico Then
            Try
                IPAddress.Parse(sender.Text)
                sender.ForeColor = Color.Black
            Catch
                sender.ForeColor = Color.Red
            End Try
        End If
    End Sub

    Private Sub cbDhcp_CheckedChanged(sender As Object, e As EventArgs) Handles cbDhcp.CheckedChanged
        ' Acts only outside edit mode, for example when updateFormInfo sets cbDhcp. While editing,
        ' toggling DHCP leaves the boxes enabled, and EnterToEditMode(False) applies the rule
        ' again on exit.
        If Not editMode Then
            If cbDhcp.Checked Then
                txtStaticIp.Enabled = False
                txtSubmask.Enabled = False
                txtGateway.Enabled = False
            Else
                txtStaticIp.Enabled = True
                txtSubmask.Enabled = True
                txtGateway.Enabled = True
            End If
        End If
    End Sub

    Private Sub btnMonitor_Click(sender As Object, e As EventArgs) Handles btnMonitor.Click
        ' Static locals in an instance method are kept per form, so the monitor created here
        ' survives between clicks and is found again to close it.
        Static monitorVisible As Boolean = False
        Static monitorFrm As formAesLocalMonitor

        If monitorVisible = False Then
            monitorFrm = New formAesLocalMonitor(neo, Me.Location, True, UserLevelAccess)
            ' A Form must stop being top-level before it can be added as a child control of the
            ' panel.
            monitorFrm.TopLevel = False
            monitorFrm.SuspendLayout()
            monitorFrm.FormBorderStyle = FormBorderStyle.None
            monitorFrm.Dock = DockStyle.Fill
            monitorFrm.Parent() = SplitContainer1.Panel2
            SplitContainer1.Panel2.Controls.Add(monitorFrm)
            monitorFrm.ResumeLayout()
            monitorFrm.Show()
            monitorFrm.BringToFront()
            monitorVisible = True
        Else
            monitorVisible = False
            ' Closed and disposed on every toggle-off; the next open builds a new instance.
            monitorFrm.Close()
            monitorFrm.Dispose()
            monitorFrm = Nothing
        End If

        ' The panel and the button caption follow the toggled state in both branches.
        SplitContainer1.Panel2.Visible = monitorVisible
        btnMonitor.Text = If(monitorVisible, "Close Monitor <<", "Open Monitor >>")
    End Sub

    Private Sub btnLoadDefaultNet_Click(sender As Object, e As EventArgs) Handles btnLoadDefaultNet.Click
        If editMode Then
            txtStaticIp.Text = DEFAULT_NETWORK_IP
            txtSubmask.Text = DEFAULT_NETWORK_SUBMASK
            txtGateway.Text = DEFAULT_NETWORK_GATEWAY

            ' These literals match DEFAULT_NETWORK_DHCP and DEFAULT_NETWORK_BROADCAST_FILTER.
            cbDhcp.Checked = False
            cbBroadcastFilter.Checked = True
        End If
    End Sub

    Private Sub btnLoadDefaultPtp_Click(sender As Object, e As EventArgs) Handles btnLoadDefaultPtp.Click
        If editMode Then
            txtPtpMulticast.Text = DEFAULT_PTP_ADDR
            txtPtpDomain.Text = DEFAULT_PTP_DOMAIN_NUMBER

            ' A master device gets priorities 254/140; any other gets 254/130.
            txtPtpPrio1.Text = If(neo.NeoConfig.deviceInfo.master, DEFAULT_PTP_PRIORITY_1_MASTER, DEFAULT_PTP_PRIORITY_1_EXT)
            txtPtpPrio2.Text = If(neo.NeoConfig.deviceInfo.master, DEFAULT_PTP_PRIORITY_2_MASTER, DEFAULT_PTP_PRIORITY_2_EXT)

            cbPtpSlaveOnly.Checked = DEFAULT_PTP_SLAVE_ONLY
            cbPtpDelayRequest.Checked = DEFAULT_PTP_DISABLE_DELAY_REQUEST

        End If
    End Sub

    Private Sub updateFormInfo()
        If Iniciado Then
            Dim bDateCont() As Byte = {0, 0, 0, 0}

            ' Suppresses validation colouring while the IP boxes are rewritten below; cleared at
            ' the end.
            Automatico = True

            ' Shows the enum member name with its MELDAREL_DEV_TYPE_ prefix removed.
            txtModelCode.Text = CType(neo.NeoConfig.deviceInfo.mipaudInfo.modelCode, MELDAREL.Device.NEO240EN.MELDAREL_DEVICE_MODELS).ToString()
            txtModelCode.Text = txtModelCode.Text.Replace("MELDAREL_DEV_TYPE_", "")

            txtFirmVersion.Text = neo.NeoConfig.deviceInfo.mipaudInfo.fwVer
            txtBootVersion.Text = neo.NeoConfig.deviceInfo.mipaudInfo.blVer

            txtMac.Text = String.Empty
            For Each b As Byte In neo.NeoConfig.deviceInfo.mipaudInfo.mac
                txtMac.Text &= b.ToString("X2") & "-"
            Next
            ' Drops the trailing separator. An empty byte array would make the length -1, and
            ' Substring would throw.
            txtMac.Text = txtMac.Text.Substring(0, txtMac.Text.Length - 1)

            txtStaticIp.Text = String.Empty
            For Each b As Byte In BitConverter.GetBytes(neo.NeoConfig.aesModuleConfig.net.staticIp)
                txtStaticIp.Text &= b.ToString & "."
            Next
            txtStaticIp.Text = txtStaticIp.Text.Substring(0, txtStaticIp.Text.Length - 1)

            txtEffIp.Text = String.Empty
            ' effectiveIp is already a byte sequence and is shown as stored.
            For Each b As Byte In neo.NeoConfig.deviceInfo.mipaudInfo.effectiveIp
                txtEffIp.Text &= b.ToString & "."
            Next
            txtEffIp.Text = txtEffIp.Text.Substring(0, txtEffIp.Text.Length - 1)

            txtSubmask.Text = String.Empty
            For Each b As Byte In BitConverter.GetBytes(neo.NeoConfig.aesModuleConfig.net.submask)
                txtSubmask.Text &= b.ToString & "."
            Next
            txtSubmask.Text = txtSubmask.Text.Substring(0, txtSubmask.Text.Length - 1)

            txtGateway.Text = String.Empty
            For Each b As Byte In BitConverter.GetBytes(neo.NeoConfig.aesModuleConfig.net.gateway)
                txtGateway.Text &= b.ToString & "."
            Next
            txtGateway.Text = txtGateway.Text.Substring(0, txtGateway.Text.Length - 1)


            txtPtpMulticast.Text = String.Empty
            For Each b As Byte In BitConverter.GetBytes(neo.NeoConfig.aesModuleConfig.ptp.multicastAddr)
                txtPtpMulticast.Text &= b.ToString & "."
            Next
            txtPtpMulticast.Text = txtPtpMulticast.Text.Substring(0, txtPtpMulticast.Text.Length - 1)


            cbDhcp.Checked = neo.NeoConfig.aesModuleConfig.net.dhcp

            ' The DHCP error label appears only while the device reports one.
            lblDhcpError.Visible = neo.NeoConfig.deviceInfo.mipaudInfo.dhcpError

            cbBroadcastFilter.Checked = neo.NeoConfig.aesModuleConfig.net.broadcastFilter


            txtPtpDomain.Text = neo.NeoConfig.aesModuleConfig.ptp.domainNumber.ToString
            txtPtpPrio1.Text = neo.NeoConfig.aesModuleConfig.ptp.priority1.ToString
            txtPtpPrio2.Text = neo.NeoConfig.aesModuleConfig.ptp.priority2.ToString


            cbPtpSlaveOnly.Checked = neo.NeoConfig.aesModuleConfig.ptp.slaveOnly
            ' The delay-request option can be changed only when fwVerNum exceeds 1000301; its
            ' checked state is still loaded either way.
            cbPtpDelayRequest.Enabled = neo.NeoConfig.deviceInfo.mipaudInfo.fwVerNum > 1000301

            cbPtpDelayRequest.Checked = neo.NeoConfig.aesModuleConfig.ptp.disableDelayRequest

            ' From here on, text changes come from the user and are validated.
            Automatico = False
        End If
    End Sub

    Public Sub EnterToEditMode(enter As Boolean)

        ' Entering edit mode keeps the texts last loaded; leaving it restores them.
        Static ip As String = txtStaticIp.Text
        ' Static locals start once per form with the texts present on the first call, and keep
        ' values between calls.
        Static sm As String = txtSubmask.Text
        Static gw As String = txtGateway.Text
        Static ptpPrio1 As String = txtPtpPrio1.Text
        Static ptpPrio2 As String = txtPtpPrio2.Text
        Static ptpDomain As String = txtPtpDomain.Text
        Static ptpMulticast As String = txtPtpMulticast.Text

        ' All editing controls follow the same flag, so they are usable only in edit mode.
        btnConfirmChanges.Enabled = enter
        btnDiscardChanges.Enabled = enter
        btnLoadDefaultNet.Enabled = enter
        btnLoadDefaultPtp.Enabled = enter

        txtStaticIp.ReadOnly = Not enter
        txtSubmask.ReadOnly = Not enter
        txtGateway.ReadOnly = Not enter
        txtPtpMulticast.ReadOnly = Not enter
        txtPtpDomain.ReadOnly = Not enter
        txtPtpPrio1.ReadOnly = Not enter
        txtPtpPrio2.ReadOnly = Not enter

        labelEditMode.Visible = enter
        ' With AutoCheck off, clicks cannot toggle a box, but code can still set Checked, as
        ' updateFormInfo does.
        cbDhcp.AutoCheck = enter
        cbBroadcastFilter.AutoCheck = enter
        cbPtpSlaveOnly.AutoCheck = enter
        cbPtpDelayRequest.AutoCheck = enter

        If enter Then
            ' Snapshot taken on entry; it is what Discard, closing or Confirm put back.
            ip = txtStaticIp.Text : sm = txtSubmask.Text : gw = txtGateway.Text
            ptpPrio1 = txtPtpPrio1.Text : ptpPrio2 = txtPtpPrio2.Text : ptpDomain = txtPtpDomain.Text : ptpMulticast = txtPtpMulticast.Text
            txtStaticIp.BackColor = Color.White
            txtSubmask.BackColor = Color.White
            txtGateway.BackColor = Color.White
            txtPtpMulticast.BackColor = Color.White
            txtPtpDomain.BackColor = Color.White
            txtPtpPrio1.BackColor = Color.White
            txtPtpPrio2.BackColor = Color.White
        Else
            ' Only the seven text fields are put back from the snapshot; checkbox states stay as
            ' they are.
            txtStaticIp.Text = ip
            txtSubmask.Text = sm
            txtGateway.Text = gw


            txtPtpMulticast.Text = ptpMulticast
            txtPtpPrio1.Text = ptpPrio1
            txtPtpPrio2.Text = ptpPrio2
            txtPtpDomain.Text = ptpDomain

            txtStaticIp.BackColor = Color.Silver
            txtSubmask.BackColor = Color.Silver
            txtGateway.BackColor = Color.Silver

            ' The static IP fields are disabled while DHCP is checked, matching what
            ' cbDhcp_CheckedChanged does outside edit mode.
            txtStaticIp.Enabled = Not cbDhcp.Checked
            txtSubmask.Enabled = Not cbDhcp.Checked
            txtGateway.Enabled = Not cbDhcp.Checked

            txtPtpMulticast.BackColor = Color.Silver
            txtPtpDomain.BackColor = Color.Silver
            txtPtpPrio1.BackColor = Color.Silver
            txtPtpPrio2.BackColor = Color.Silver
        End If

        ' Set last, so the handlers fired by the restores above still see the previous mode.
        editMode = enter

    End Sub

End Class

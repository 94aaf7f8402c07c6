''' <summary>Settings of one port of the ETX communications switch.</summary>
Public Class formEtxCommSinglePort
#Region "VARIABLES, PROPIEDADES"
    Private myPortId As MELDAREL.Device.NEO240EN.ETX_COMM_PORTS
    ''' <summary>The port's settings as shown, with the user's edits.</summary>
    Private myConfig As MELDAREL.Device.NEO240EN.sNEO240EN_ETX_COMM_PORT
    ''' <summary>Raised while code fills the controls, so their change handlers do not report edits.</summary>
    Private Automatico As Boolean = False
#End Region

    ''' <summary>Raised when the user edits the port's settings.</summary>
    Public Event ConfigurationChanged()

#Region "METODOS PUBLICOS"
    ''' <summary>
    ''' Titles the panel from the port id, as formEtxPortStats does. neoPlus only changes the names of
    ''' the MCU and DSP ports.
    ''' </summary>
    Public Sub New(ByVal port_Id As MELDAREL.Device.NEO240EN.ETX_COMM_PORTS, Optional ByVal neoPlus As Boolean = False)
        InitializeComponent()

        Me.Dock = DockStyle.Fill
        Select Case port_Id
            Case MELDAREL.Device.NEO240EN.ETX_COMM_PORTS.PORT_A
                Me.GroupBoxTop.Text = "Port A"
            Case MELDAREL.Device.NEO240EN.ETX_COMM_PORTS.PORT_B
                Me.GroupBoxTop.Text = "Port B"
            Case MELDAREL.Device.NEO240EN.ETX_COMM_PORTS.PORT_X
                Me.GroupBoxTop.Text = "Port X"
            Case MELDAREL.Device.NEO240EN.ETX_COMM_PORTS.MCU
                Me.GroupBoxTop.Text = If(neoPlus, "Port MCU (iMX)", "Port MCU (Coldfire)")
            Case MELDAREL.Device.NEO240EN.ETX_COMM_PORTS.PORT_DSP
                Me.GroupBoxTop.Text = If(neoPlus, "Port DSP (AES Module)", "Port DSP (CM2)")
        End Select
        myPortId = port_Id
    End Sub

    ''' <summary>Fills the default VLAN list; the port's default VLAN stays selected when it is in it.</summary>
    Public Sub SetVlanList(ByVal vlanList() As UShort)
        Automatico = True
        comboDefVlan.Items.Clear()
        If vlanList IsNot Nothing Then
            For Each vid As UShort In vlanList
                comboDefVlan.Items.Add(vid)
            Next
        End If
        comboDefVlan.SelectedIndex = comboDefVlan.Items.IndexOf(myConfig.def_vlan)
        Automatico = False
    End Sub

    ''' <summary>Shows the port's settings and link state.</summary>
    Public Sub SetPortConfig(ByVal port_cfg As MELDAREL.Device.NEO240EN.sNEO240EN_ETX_COMM_PORT)
        Automatico = True
        myConfig = port_cfg
        chkEnabled.Checked = port_cfg.enabled
        comboDefVlan.SelectedIndex = comboDefVlan.Items.IndexOf(port_cfg.def_vlan)
        If port_cfg.link Then
            labelLink.ForeColor = Color.Green
            labelLink.Text = "LINK"
        Else
            labelLink.ForeColor = Color.DarkRed
            labelLink.Text = "NO LINK"
        End If
        Automatico = False
    End Sub

    ''' <summary>The settings as shown, with the user's edits.</summary>
    Public Sub GetPortConfig(ByRef port_cfg As MELDAREL.Device.NEO240EN.sNEO240EN_ETX_COMM_PORT)
        port_cfg = myConfig
    End Sub
#End Region

#Region "METODOS PRIVADOS"
    Private Sub chkEnabled_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnabled.CheckedChanged
        If Automatico Then Exit Sub
        myConfig.enabled = chkEnabled.Checked
        RaiseEvent ConfigurationChanged()
    End Sub

    Private Sub comboDefVlan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboDefVlan.SelectedIndexChanged
        If Automatico Then Exit Sub
        If comboDefVlan.SelectedIndex < 0 Then Exit Sub
        myConfig.def_vlan = CUShort(comboDefVlan.SelectedItem)
        RaiseEvent ConfigurationChanged()
    End Sub
#End Region

End Class

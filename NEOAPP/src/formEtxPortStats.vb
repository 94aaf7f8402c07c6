' Shows live statistics for one ETX communication port in a panel that fills its container. The
' constructor titles the panel from the port id and the neoPlus flag. After that, the caller
' pushes data in: LoadNewStats refreshes the packet and drop counters, and SetPortConfig refreshes
' the link indicator.
Option Strict On
Public Class formEtxPortStats
#Region "VARIABLES, PROPIEDADES"
    Private myPortId As MELDAREL.Device.NEO240EN.ETX_COMM_PORTS
    Private Automatico As Boolean = False
#End Region

#Region "METODOS PRIVADOS"

#End Region

#Region "METODOS PUBLICOS"
    Public Sub New(ByVal port_Id As MELDAREL.Device.NEO240EN.ETX_COMM_PORTS, Optional ByVal neoPlus As Boolean = False)
        ' La llamada es exigida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.Dock = DockStyle.Fill
        ' Ports A, B and X get fixed titles. The GPRS and DSP ports get a title that depends on
        ' neoPlus.
        If port_Id = MELDAREL.Device.NEO240EN.ETX_COMM_PORTS.ETX_PORT_A_232 Then
            Me.GroupBoxTop.Text = "Port A"
        ElseIf port_Id = MELDAREL.Device.NEO240EN.ETX_COMM_PORTS.ETX_PORT_B_232 Then
            Me.GroupBoxTop.Text = "Port B"
        ElseIf port_Id = MELDAREL.Device.NEO240EN.ETX_COMM_PORTS.ETX_PORT_X_TCP Then
            Me.GroupBoxTop.Text = "Port X"
        ElseIf port_Id = MELDAREL.Device.NEO240EN.ETX_COMM_PORTS.ETX_PORT_GPRS Then
            If neoPlus Then
                Me.GroupBoxTop.Text = "Port MCU (iMX)"
            Else
                Me.GroupBoxTop.Text = "Port MCU (Coldfire)"
            End If
        ElseIf port_Id = MELDAREL.Device.NEO240EN.ETX_COMM_PORTS.ETX_PORT_DSP_485 Then
            If neoPlus Then
                Me.GroupBoxTop.Text = "Port DSP (AES Module)"
            Else
                Me.GroupBoxTop.Text = "Port DSP (CM2)"
            End If
        Else
            ' Any other port id closes the control, but the constructor still goes on to store
            ' that id.
            Me.Close()
        End If

        Automatico = False
        myPortId = port_Id
    End Sub

    ''' <summary>
    ''' The values are only read and never written back, even though they are passed ByRef.
    ''' </summary>
    Public Sub LoadNewStats(ByRef stats As MELDAREL.Device.NEO240EN.stSWITCH_RUNTIME_STATS_SINGLE_PORT)
        Me.labelTX.Text = stats.tx_packets.ToString
        Me.labelRX.Text = stats.rx_packets.ToString
        ' Each drop count shows the current value plus the accumulated one, for example 3 drops of
        ' 10 in all gives "3 (10 total)".
        Me.labelTXDrops.Text = stats.tx_drops.ToString & " (" & stats.tx_drops_acum.ToString & " total)"
        Me.labelRXDrops.Text = stats.rx_drops.ToString & " (" & stats.rx_drops_acum.ToString & " total)"
    End Sub

    Public Sub SetPortConfig(ByVal port_cfg As MELDAREL.Device.NEO240EN.sNEO240EN_ETX_COMM_PORT)
        ' When link is False, the label reads "NO LINK" whatever enabled holds.
        If port_cfg.link = True And port_cfg.enabled = True Then
            Me.labelLink.ForeColor = Color.Green
            Me.labelLink.Text = "LINK"
        ElseIf port_cfg.link = True And port_cfg.enabled = False Then
            Me.labelLink.ForeColor = Color.Purple
            Me.labelLink.Text = "LINK (off)"
        Else
            Me.labelLink.ForeColor = Color.DarkRed
            Me.labelLink.Text = "NO LINK"
        End If
    End Sub
#End Region

End Class

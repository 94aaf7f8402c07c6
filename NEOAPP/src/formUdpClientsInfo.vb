' Shows the UDP clients that a NEO240EN device reports in a grid, and lets this app's own client
' switch its runtime and exclusive modes. The constructor stores the device and, if it is
' connected, requests the remote app status and starts Timer1. Each tick requests the status again
' and rebuilds the grid from neo.NeoConfig.remoteAppInfo. In embedded mode the back button is
' hidden and Escape does not close the form.
Imports MELDAREL.Device.NEO240EN

Public Class formUdpClientsInfo
    Private WithEvents neo As MELDAREL.Device.NEO240EN
    Private parentLoc As Point = (New Point(0, 0))
    Private Iniciado As Boolean = False
    Private Automatico As Boolean = False
    Private embedded_mode As Boolean = False
    ''' <summary>
    ''' Becomes True once the checkboxes have been loaded from the device, so later refreshes leave
    ''' the user's choice alone.
    ''' </summary>
    Private first_Refresh As Boolean = False
    Private Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean

    Public Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN, loc As Point, Optional embedded As Boolean = False)

        ' Llamada necesaria para el diseñador.
        Me.InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Dim hIcon As IntPtr = My.Resources.LOGO_MELDAREL64X.GetHicon
        ' The icon is cloned so the form owns a copy, which lets the native handle from GetHicon
        ' be released on the next line.
        Me.Icon = System.Drawing.Icon.FromHandle(hIcon).Clone
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hIcon)
        Call BrandTextHelper.BrandTextControl(Me)
        parentLoc = loc
        neo = neoRef
        ' When no device is passed, this block neither starts the timer nor sets Iniciado.
        If Not neoRef Is Nothing Then
            embedded_mode = embedded
            btnBack.Visible = Not embedded
            If neo.Connected Then
                Call neo.foGetRemoteAppStatus
                Timer1.Enabled = True
            End If
            MainForm.ControlEnableDoubleBuffered(dgUdpInfo)
            Iniciado = True
        End If
    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Places the form 20 px right of and 40 px below the given point, so (100,200) becomes
        ' (120,240).
        Me.Location = Point.Add(parentLoc, (New Size(20, 40)))
        Me.BringToFront()
    End Sub

    Private Sub refreshInfo()
        ' Any error ends the refresh early, leaving the rows added so far.
        On Error GoTo lbl_exit
        Dim I As Integer

        Dim strIp As String
        Dim wMode As String
        Dim exclusive As Boolean
        Dim connStart As Date
        Dim lastCom As Long
        Dim tag As String
        Dim [index] As Byte
        Dim levelAccess As Byte

        ' Rows are cleared first because each refresh adds every client again.
        dgUdpInfo.Rows.Clear()
        ' With no client array the grid stays empty and the count label keeps its previous text.
        If neo.NeoConfig.remoteAppInfo.udpClients Is Nothing Then GoTo lbl_exit
        Dim cnt As Integer = neo.NeoConfig.remoteAppInfo.udpClients.Length
        lblCount.Text = "Count = " & cnt.ToString
        If cnt >= 1 Then
            For I = 0 To neo.NeoConfig.remoteAppInfo.udpClients.Length - 1
                With neo.NeoConfig.remoteAppInfo.udpClients(I)
                    strIp = ""
                    wMode = "Configuration"
                    exclusive = .exclusive
                    lastCom = CLng(.lastCom)
                    tag = .tag
                    levelAccess = .levelAccess
                    [index] = .clientIndex
                    connStart = .connectionStart
                    For C As Integer = 0 To 3
                        strIp &= .ip(C).ToString
                        If C < 3 Then strIp &= "."
                    Next
                    If .runtime Then wMode = "Runtime"
                    dgUdpInfo.Rows.Add([index], strIp, .port, levelAccess, wMode, exclusive, connStart, lastCom, tag)
                End With
            Next
            ' Rows are added in array order, so localIndex is also the grid row of this app's
            ' client; a negative value disables both checkboxes.
            Dim lIndex As SByte = neo.NeoConfig.remoteAppInfo.localIndex

            If lIndex >= 0 Then
                ' Sombreamos la linea del cliente que se comunica con la app
                ' para facilitar la visibilidad
                dgUdpInfo.Rows(lIndex).DefaultCellStyle.BackColor = Color.NavajoWhite
                chkRuntime.Enabled = True
                chkExclusive.Enabled = True
                If first_Refresh = False Then
                    ' Setting Checked raises CheckedChanged when the value differs, so this first
                    ' load also sends the value back to the device.
                    chkRuntime.Checked = neo.NeoConfig.remoteAppInfo.udpClients(neo.NeoConfig.remoteAppInfo.localIndex).runtime
                    chkExclusive.Checked = neo.NeoConfig.remoteAppInfo.udpClients(neo.NeoConfig.remoteAppInfo.localIndex).exclusive
                    first_Refresh = True
                End If
            Else
                chkRuntime.Enabled = False
                chkExclusive.Enabled = False
            End If
            dgUdpInfo.ClearSelection()
        End If
lbl_exit:
        ' Reached on every exit, including errors, so Automatico is always reset.
        Automatico = False
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        neo.foGetRemoteAppStatus()
        refreshInfo()
    End Sub

    ''' <summary>
    ''' Each user toggle is sent to the device at once; the next refresh then shows the state the
    ''' device reports.
    ''' </summary>
    Private Sub chkRuntime_CheckedChanged(sender As Object, e As EventArgs) Handles chkRuntime.CheckedChanged
        neo.foSetUdpClientRuntimeMode(chkRuntime.Checked)
    End Sub

    Private Sub chkExclusive_CheckedChanged(sender As Object, e As EventArgs) Handles chkExclusive.CheckedChanged
        neo.foSetUdpClientExclusiveRequest(chkExclusive.Checked)
    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape And Not embedded_mode Then
            Me.Close()
        End If
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

End Class

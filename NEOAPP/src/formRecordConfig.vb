' Shows and edits a device's record-output routing and gain. A timer polls the device, and
' whenever neo.OnDate reports the ADAU record-parameter version, it copies the routing and volume
' into the controls. User changes then go back through foSetRecordOut. The Iniciado, Automatico
' and ocupado flags keep refreshes from being written back.
#Region "IMPORTAÇÕES"
Imports MELDAREL.Tools
Imports MELDAREL.Device
#End Region

Public Class formRecordConfig

#Region "VARIÁVEIS"
    Dim neo As MELDAREL.Device.NEO240EN
    Private parentLoc As Point = New Point(0, 0)
    Dim Iniciado As Boolean = False
    Dim Automatico As Boolean = False
#End Region

#Region "INICIALIZAÇÃO"

    Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN, ByVal loc As Point)
        ' This call is required by the designer.
        InitializeComponent()

        'This changes the form icon.
        Dim hIcon As IntPtr = My.Resources.LOGO_MELDAREL64X.GetHicon()
        Me.Icon = CType(System.Drawing.Icon.FromHandle(hIcon).Clone(), Icon)
        ' Clone gives the form its own icon, so the handle from GetHicon can be released without
        ' affecting it.
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hIcon)
        BrandTextHelper.BrandTextControl(Me)

        parentLoc = loc
        neo = neoRef
        Iniciado = True
        ' Polling starts only after neo is assigned, because the Tick handler uses neo directly.
        TimerRefresco.Start()
    End Sub

    Private Sub formLoad(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.CenterToParent()
        Me.BringToFront()
    End Sub
#End Region

#Region "FUNÇÕES"
    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Private Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
    End Function
#End Region

#Region "BOTÕES"


    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        End If
    End Sub
#End Region


    Private Sub setRecordOut(sender As Object, e As EventArgs) Handles scrollGainInput.Scroll, rbPrioInRouted.CheckedChanged, rbMatrixSignalRouted.CheckedChanged
        ' Static keeps one ocupado value across all three event sources, so a call made while a
        ' write is in progress returns early.
        Static ocupado As Boolean = False

        ' Automatico is False while the timer fills the controls, so their change events are not
        ' sent back to the device.
        If Not Iniciado Or ocupado Or Not Automatico Then
            Return
        Else
            ocupado = True
            labelVolume.Text = scrollGainInput.Value.ToString()
            ' CSByte throws an OverflowException if the scroll value is outside -128 to 127.
            neo.foSetRecordOut(rbPrioInRouted.Checked, CSByte(scrollGainInput.Value), False)
            ocupado = False
        End If

    End Sub

    Private Sub TimerRefresco_Tick(sender As Object, e As EventArgs) Handles TimerRefresco.Tick

        If (neo.OnDate(NEO240EN.NEO_DATA_VERSIONS.NEO_DATA_VERSION_ADAU_R_PARAM)) Then

            Automatico = False

            rbPrioInRouted.Checked = neo.NeoConfig.adau.recordOut.routed
            rbMatrixSignalRouted.Checked = Not neo.NeoConfig.adau.recordOut.routed

            ' The stored volume must lie within the scroll bar's Minimum and Maximum, or the
            ' assignment throws.
            scrollGainInput.Value = neo.NeoConfig.adau.recordOut.volume_dB
            labelVolume.Text = neo.NeoConfig.adau.recordOut.volume_dB.ToString

            scrollGainInput.Refresh()
            rbMatrixSignalRouted.Refresh()
            rbPrioInRouted.Refresh()
            Me.Refresh()
            Automatico = True
        End If
    End Sub

End Class

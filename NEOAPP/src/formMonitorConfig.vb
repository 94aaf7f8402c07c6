''' <summary>
''' Shows and edits the monitor output settings of the NEO240EN device passed in: tone on or off,
''' tone frequency, gain, soft clip and mute. A timer started in the constructor copies the device's
''' monitor configuration into the controls whenever neo.OnDate returns true for DATA_MONITOR. While
''' it writes them it clears Automatico, so the change handlers do not send those values back. After
''' that, user edits go through setMonitorOut to foSetMonitorOut. Escape or the back button closes
''' the form.
''' </summary>
Public Class formMonitorConfig

    '********************************************************************************************
    'VARIABLES
    '*********
#Region "Variables"

    Private neo As MELDAREL.Device.NEO240EN
    Private parentLoc As New Point(0, 0)
    ''' <summary>
    ''' Set only after neo is assigned, so setMonitorOut sends nothing while the constructor is
    ''' still running.
    ''' </summary>
    Private Iniciado As Boolean = False
    ''' <summary>
    ''' Stays False until the first timer tick ends and during each tick's control updates;
    ''' setMonitorOut sends only while it is True.
    ''' </summary>
    Private Automatico As Boolean = False

    Private Declare Auto Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean

#End Region

    '********************************************************************************************
    'INICIO
    '******
#Region "Inicio"
    Public Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN, loc As Point)

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Using bmpLogo As System.Drawing.Bitmap = My.Resources.Resources.LOGO_MELDAREL64X
            ' GetHicon returns a handle the caller must free; the Finally block releases it with
            ' DestroyIcon even if building the icon fails.
            Dim hIcon As IntPtr = bmpLogo.GetHicon()
            Try
                Using tmpIcon As System.Drawing.Icon = System.Drawing.Icon.FromHandle(hIcon)
                    Me.Icon = CType(tmpIcon.Clone(), System.Drawing.Icon)
                End Using
            Finally
                If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hIcon)
            End Try
        End Using
        BrandTextHelper.BrandTextControl(Me)
        parentLoc = loc
        neo = neoRef
        Iniciado = True

        TimerRefresco.Start()

    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles Me.Load
        'MOVERLO AL CENTRO DE FORMULARIO PADRE
        Me.CenterToParent()

        Me.BringToFront()
    End Sub

#End Region

    '********************************************************************************************
    'BOTONERA
    '********

#Region "Botonera"
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub
#End Region

    '********************************************************************************************
    'AMPLIFICACION
    '*************
#Region "Amplificadores"

    Private Sub setMonitorOut(sender As Object, e As EventArgs) Handles scrollGainInput.Scroll, rbToneOn.CheckedChanged, rbToneOFF.CheckedChanged, _
    numToneFreq.ValueChanged, numSoftClip.ValueChanged, checkMute.CheckedChanged

        On Error Resume Next

        ' Static, so it keeps its value between calls and blocks re-entry while foSetMonitorOut is
        ' running.
        Static yaEstoy As Boolean = False

        ' Updated before the guards, so the label follows the scroll bar even while the timer is
        ' loading values.
        labelVolume.Text = scrollGainInput.Value.ToString

        If Not Iniciado Or yaEstoy Or Not Automatico Then Exit Sub

        yaEstoy = True

        neo.foSetMonitorOut(rbToneOn.Checked, numToneFreq.Value, scrollGainInput.Value, checkMute.Checked, numSoftClip.Value, False)

        yaEstoy = False

    End Sub

    Private Sub TimerRefresco_Tick(sender As Object, e As EventArgs) Handles TimerRefresco.Tick

        ' A failing assignment does not stop the later ones, and execution still reaches the line
        ' that sets Automatico back to True.
        On Error Resume Next

        ' Each assignment below raises setMonitorOut's events, and this keeps them from being sent
        ' to the device.
        Automatico = False

        If neo.OnDate(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.DATA_MONITOR) Then

            rbToneOn.Checked = neo.NeoConfig.adau.monitorOut.toneEnabled
            rbToneOFF.Checked = Not neo.NeoConfig.adau.monitorOut.toneEnabled
            scrollGainInput.Value = neo.NeoConfig.adau.monitorOut.volume_dB
            labelVolume.Text = neo.NeoConfig.adau.monitorOut.volume_dB.ToString
            numToneFreq.Value = neo.NeoConfig.adau.monitorOut.toneFreq
            numSoftClip.Value = neo.NeoConfig.adau.monitorOut.softClip
            checkMute.Checked = neo.NeoConfig.adau.monitorOut.mute

        End If

        Automatico = True

        rbToneOFF.Refresh()
        rbToneOn.Refresh()

        Me.Refresh()

    End Sub

#End Region

    '********************************************************************************************
    'FORMULARIO
    '**********

#Region "Formulario"

    Private Sub form_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        'CERRAR LA VENTANA SI SE PULSA ESC
        If e.KeyCode = Keys.Escape Then Me.Close()

    End Sub

#End Region

End Class

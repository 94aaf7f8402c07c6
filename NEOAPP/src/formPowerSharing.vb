' A form that applies preset fast and slow limiter settings to all four output channels of a
' connected NEO240EN device, chosen by a parallel channel count and a load selection, and shows
' the limiter configuration the device reports. The two combo boxes enable the send button only
' once both have a selection. Sending turns the dynamic limiters off, then writes both limiters
' for each channel with short pauses between writes. A timer watches a few entries of neo.pvdll,
' and when they change it rewrites the info text and shows an "updated" label for about three
' seconds.
Imports MELDAREL.Device

Public Class formPowerSharing

    '-- Pre-set Limiter configurations
    Private WithEvents neo As NEO240EN
    Dim parentLoc As Point = New Point(0, 0)
    Dim Iniciado As Boolean = False

    Dim Automatico As Boolean = False

    Private Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean

    ''' <summary>
    ''' Each threshold table is indexed by cbChCount.SelectedIndex (chParallelCount - 1). For
    ''' example, index 2 means three channels, so Thresholds_Fast_40ohms(2) gives -13. Every table
    ''' needs one entry per item in cbChCount.
    ''' </summary>
    Dim Thresholds_Fast_16ohms() As Single = {-11, -14, -15, -16}                  'Channel.config_threshold
    Dim Thresholds_Fast_20ohms() As Single = {-11, -12, -13, -16}                  'Channel.config_threshold
    Dim Thresholds_Fast_40ohms() As Single = {-11, -12, -13, -14}                  'Channel.config_threshold
    Dim Thresholds_Fast_60ohms() As Single = {-11, -12, -13, -14}              'Channel.config_threshold

    ''' <summary>
    ''' RMS_TC_Fast_16ohms is used for the 16 ohm load, and for the 20 ohm load only when four
    ''' channels are paralleled. Every other case uses RMS_TC_Fast.
    ''' </summary>
    Dim RMS_TC_Fast_16ohms As Integer = 8000                         'Channel.config_rms_tc
    Dim RMS_TC_Fast As Integer = 6200                         'Channel.config_rms_tc
    Dim DECAY_Fast As Integer = 8                                 'Channel.config_decay


    ''' <summary>
    ''' The slow limiter thresholds use the same indexing as the fast tables. The slow RMS time
    ''' constant and decay are shared by all loads.
    ''' </summary>
    Dim Thresholds_Slow_16ohms() As Single = {-12.4, -15, -16.7, -18}
    Dim Thresholds_Slow_20ohms() As Single = {-12.4, -14, -15.7, -17}
    Dim Thresholds_Slow_40ohms() As Single = {-12.4, -12.4, -12.7, -14}
    Dim Thresholds_Slow_60ohms() As Single = {-12.4, -12.4, -12.4, -12.4}

    Dim RMS_TC_Slow As Integer = 50
    Dim DECAY_Slow As Integer = 15

    '--- NEO Related --
    Private Sub cbChCount_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbChCount.SelectedIndexChanged, cbChLoad.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is chosen. This handler serves both combo boxes, so the
        ' button is enabled only when both have a selection.
        If cbChCount.SelectedIndex >= 0 And cbChLoad.SelectedIndex >= 0 Then
            btnSendConfig.Enabled = True
        Else
            btnSendConfig.Enabled = False
        End If
    End Sub
    Private Sub btnSendConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendConfig.Click
        Dim chParallelCount As Integer


        ' The combo index is 0 based, so index 0 means one channel and index 3 means four.
        chParallelCount = cbChCount.SelectedIndex + 1

        ' With no device, or a device that is not connected, nothing is sent.
        If neo Is Nothing Then Exit Sub
        If neo.Connected = False Then Exit Sub

        ' The dynamic limiters are turned off first, and the 100 ms pause separates that command
        ' from the limiter writes that follow.
        neo.foSetDinamicLimitersDisable(True, True)
        System.Threading.Thread.Sleep(100)

        ' The load index picks which pair of threshold tables to use. The same fast and slow
        ' threshold is written to all four channels.
        Select Case cbChLoad.SelectedIndex
            Case 0 '166 w or less (96 ohms)

                For ch As Integer = 0 To 3
                    ' The device channels are numbered 1 to 4, hence ch + 1. A 20 ms pause follows
                    ' each channel's pair of writes.
                    neo.foSetLimiter(NEO240EN.eNeo240En_adauDevice.outProc, ch + 1, True, RMS_TC_Fast, DECAY_Fast, Thresholds_Fast_60ohms(chParallelCount - 1), False)
                    neo.foSetSlowLimiter(NEO240EN.eNeo240En_adauDevice.outProc, ch + 1, True, RMS_TC_Slow, DECAY_Slow, Thresholds_Slow_60ohms(chParallelCount - 1), False)
                    System.Threading.Thread.Sleep(20)
                Next

            Case 1 '250w (40 ohms)
                For ch As Integer = 0 To 3
                    neo.foSetLimiter(NEO240EN.eNeo240En_adauDevice.outProc, ch + 1, True, RMS_TC_Fast, DECAY_Fast, Thresholds_Fast_40ohms(chParallelCount - 1), False)
                    neo.foSetSlowLimiter(NEO240EN.eNeo240En_adauDevice.outProc, ch + 1, True, RMS_TC_Slow, DECAY_Slow, Thresholds_Slow_40ohms(chParallelCount - 1), False)
                    System.Threading.Thread.Sleep(20)
                Next
            Case 2 '(20 ohms)
                For ch As Integer = 0 To 3
                    ' Example: at index 3 (four channels), the fast limiter gets RMS_TC 8000 and
                    ' threshold -16, and the slow limiter gets -17.
                    If chParallelCount >= 4 Then
                        neo.foSetLimiter(NEO240EN.eNeo240En_adauDevice.outProc, ch + 1, True, RMS_TC_Fast_16ohms, DECAY_Fast, Thresholds_Fast_20ohms(chParallelCount - 1), False)
                    Else
                        neo.foSetLimiter(NEO240EN.eNeo240En_adauDevice.outProc, ch + 1, True, RMS_TC_Fast, DECAY_Fast, Thresholds_Fast_20ohms(chParallelCount - 1), False)
                    End If
                    neo.foSetSlowLimiter(NEO240EN.eNeo240En_adauDevice.outProc, ch + 1, True, RMS_TC_Slow, DECAY_Slow, Thresholds_Slow_20ohms(chParallelCount - 1), False)
                    System.Threading.Thread.Sleep(20)
                Next
            Case 3 '625 W (16 ohms)
                For ch As Integer = 0 To 3
                    neo.foSetLimiter(NEO240EN.eNeo240En_adauDevice.outProc, ch + 1, True, RMS_TC_Fast_16ohms, DECAY_Fast, Thresholds_Fast_16ohms(chParallelCount - 1), False)
                    neo.foSetSlowLimiter(NEO240EN.eNeo240En_adauDevice.outProc, ch + 1, True, RMS_TC_Slow, DECAY_Slow, Thresholds_Slow_16ohms(chParallelCount - 1), False)
                    System.Threading.Thread.Sleep(20)
                Next
        End Select

    End Sub

    '--------- Form related

    Public Sub New(ByRef neoRef As NEO240EN, ByVal loc As System.Drawing.Point, Optional ByVal embedded As Boolean = False, Optional accessLevel As Byte = 3)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' GetHicon creates an unmanaged icon handle that Icon.FromHandle does not own. The icon is
        ' cloned so the handle can be released through DestroyIcon on NT platforms.
        Dim hIcon As IntPtr = My.Resources.LOGO_MELDAREL64X.GetHicon()
        Me.Icon = System.Drawing.Icon.FromHandle(hIcon).Clone
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hIcon)
        BrandTextHelper.BrandTextControl(Me)

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        parentLoc = loc
        ' The neo reference is shared by the send handler, the timer and PrintLimiterConfig.
        neo = neoRef


        ' These defaults (four channels, 20 ohm load) raise SelectedIndexChanged, which enables
        ' the send button from the start.
        cbChCount.SelectedIndex = 3
        cbChLoad.SelectedIndex = 2


        Me.CenterToParent()

    End Sub


    ''' <summary>
    ''' Rebuilds txtInfo from the configuration cached in neo.NeoConfig rather than from the send
    ''' settings. It expects neo to be set, which the timer checks before calling it.
    ''' </summary>
    Private Sub PrintLimiterConfig()

        txtInfo.Text = "* Dinamic Limiters Disabled: "
        If neo.NeoConfig.deviceInfo.Disable_dinamic_limiters Then
            txtInfo.Text &= "YES" & vbCrLf
        Else
            txtInfo.Text &= "NO" & vbCrLf
        End If

        For i As Integer = 0 To 3
            With neo.NeoConfig.adau.outProc(i)
                txtInfo.Text &= vbCrLf & "* CH" & (i + 1).ToString & " Fast limiter: "
                txtInfo.Text &= "RMS_TC = " & .limiter.rms_tc.ToString
                txtInfo.Text &= ", Decay = " & .limiter.decay.ToString
                txtInfo.Text &= ", Threshold = " & .limiter.threshold.ToString & " dB"


                txtInfo.Text &= vbCrLf & "* CH" & (i + 1).ToString & " Slow limiter: "
                txtInfo.Text &= "RMS_TC = " & .slowLimiter.rms_tc.ToString
                txtInfo.Text &= ", Decay = " & .slowLimiter.decay.ToString
                txtInfo.Text &= ", Threshold = " & .slowLimiter.threshold.ToString & " dB"
                txtInfo.Text &= vbCrLf

            End With
        Next

    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' These Static locals keep their values between ticks. The value -1 means "unknown", so
        ' the first connected tick always prints.
        Static configAlpha As Integer = -1
        Static configLengthMs As Integer = -1
        Static configLengthPct As Integer = -1
        Static configLimit As Integer = -1
        Static configDcBlock As Integer = -1

        Static lastUpdate2 As Date

        Dim pvdll() As Short

        ' Resetting the cached values on disconnect forces a reprint once the device is connected
        ' again.
        If neo Is Nothing OrElse neo.Connected = False Then
            configAlpha = -1
            configLengthMs = -1
            configLengthPct = -1
            configLimit = -1
            configDcBlock = -1


            txtInfo.Text = "<not available>"
            Return
        End If

        pvdll = neo.pvdll

        ' The text is reprinted only when a watched pvdll entry differs and the ADAU data is up to
        ' date. If that data is not current, the cached values stay old, so the check runs again
        ' on the next tick.
        If (configAlpha <> pvdll(8) Or configLengthMs <> pvdll(9) Or configLengthPct <> pvdll(10) Or configLimit <> pvdll(11) Or configDcBlock <> pvdll(18)) And neo.OnDate(NEO240EN.NEO_DATA_VERSIONS.ADAU) Then
            PrintLimiterConfig()

            lastUpdate2 = Date.Now
            labelConfigUpdated.Visible = True

            configAlpha = pvdll(8) 'System_limiter_Channel_Fast.config_rms_tc
            configLengthMs = pvdll(9) 'System_limiter_Channel_Fast.config_decay
            configLengthPct = pvdll(10) 'System_limiter_Channel_Slow.config_rms_tc
            configLimit = pvdll(11)    'System_limiter_Channel_Slow.config_decay
            configDcBlock = pvdll(18)  ' System_limiter_Channel_Fast.config_threshold

            ' Returning here keeps the label visible on the tick that refreshed it.
            Return
        End If

        ' The label hides once 3000 ms have passed since the last refresh.
        If labelConfigUpdated.Visible Then
            If (Date.Now - lastUpdate2).TotalMilliseconds > 3000 Then labelConfigUpdated.Visible = False
        End If

    End Sub
End Class

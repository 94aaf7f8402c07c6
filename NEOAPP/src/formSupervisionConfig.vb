' Form for viewing and editing the supervision settings of the device held in neo. These cover
' tone-based line supervision, amplifier supervision and temperature thresholds, CIE enable, fault
' detection and NC mode per zone, and the status and recording outputs. The constructor keeps the
' device reference and groups the per-channel designer controls into index-ordered ArrayLists. It
' then enables or hides controls by firmware version, master role and access level, and sets
' Iniciado only after that. Each change handler exits unless Iniciado is True, Automatico is False
' and neo exists, and most also need a live connection. It then sends a single setter call to the
' device, and On Error Resume Next discards any failure.
Imports MELDAREL.Device
Imports System.Windows.Forms


Partial Public Class formSupervisionConfig
    Inherits System.Windows.Forms.Form

    Friend WithEvents check24hModeOnlyLines As CheckBox
    Friend WithEvents num24hModeMinute As NumericUpDown
    Friend WithEvents num24hModeHour As NumericUpDown
    Friend WithEvents labelLastMeasure As Label
    Friend WithEvents labelLaunchTimeTag As Label
    Friend WithEvents btnBack2 As Button
    Friend WithEvents label24hBeta As Label
    Friend WithEvents chkInternalPowerMonitor As CheckBox
    Friend WithEvents labelEPS_PwrInputs As Label
    ''' <summary>
    ''' Shown only when the constructor receives an access level of 5 or more.
    ''' </summary>
    Friend WithEvents groupPowerDebug As GroupBox
    ''' <summary>
    ''' Shown only when the constructor receives an access level of 4 or more.
    ''' </summary>
    Friend WithEvents btnEnableAllCIEs As Button

    ''' <summary>
    ''' Assigned from the constructor's reference. WithEvents lets this form handle events raised by
    ''' the device object.
    ''' </summary>
    Dim WithEvents neo As NEO240EN

    ''Variables de control de la situacion del formulario...
    Dim parentLoc As New Point(0, 0)
    ''' <summary>
    ''' Stays False until the constructor finishes, so value-change events raised while
    ''' InitializeComponent and the constructor set up controls do not write to the device.
    ''' </summary>
    Dim Iniciado As Boolean = False
    ''' <summary>
    ''' While True, every change handler returns without sending anything, so code can fill the
    ''' controls without echoing the values back to the device.
    ''' </summary>
    Dim Automatico As Boolean = False
    Dim Need2UpdateForm As Boolean = True                       'Para controlar si es necesario actualizar la visualización de lineas en pantalla
    Dim formDisplayedChannels As Integer = 8

    Dim EciHasChanged As Boolean = False
    Dim AmpSupEnableHasChanged As Boolean = False
    Dim AmpTempThresholdHasChanged As Boolean = False
    Dim AmpVIThresholdHasChanged As Boolean = False
    Dim AmpSupParametersHasChanged As Boolean = False
    Dim AmpSupImpedanceConfigHasChanged As Boolean = False
    Dim EOLConfigHasChanged As Boolean = False
    Dim LineZSupEnableHasChanged As Boolean = False
    ''' <summary>
    ''' Sized to eight entries in the constructor, one per zone, all starting False.
    ''' </summary>
    Dim ImpedanceHasChanged() As Boolean            'Flags de cambio de impedancia en cada zona...
    Dim LsConfigHasChanged As Boolean = False

    ''' <summary>
    ''' Each list is filled in the constructor. Position i holds the control for output or channel
    ''' i+1, and the handlers turn a sender's position into a channel number.
    ''' </summary>
    Dim listChecksA As ArrayList = Nothing
    Dim listChecksB As ArrayList = Nothing
    Dim listChecksAmpCh As ArrayList = Nothing                  'Destinado al enable de las salidas de alarma de supervision de amplificador...
    ''' <summary>
    ''' The three CIE lists hold nine entries: position 0 is the general control and positions 1 to
    ''' 8 are zones 1 to 8.
    ''' </summary>
    Dim listChecksEciEnable As ArrayList = Nothing
    Dim listChecksEciFltEnable As ArrayList = Nothing           'Destinado a las deteccion de fallo de supervision de lineas...
    Dim listChecksEciNcMode As ArrayList = Nothing              'Destinado al modo de supervision de ECI...
    Dim listChecksLineZSupervision As ArrayList = Nothing       'Destinado al modo de supervision de lineas..


    Dim listChecksAbEnable As ArrayList = Nothing
    Dim listChecksClassAEnable As ArrayList = Nothing
    Dim listChecksProtectEnable As ArrayList = Nothing


    Dim labelsStatusEOLA As ArrayList = Nothing
    Dim labelsStatusEOLB As ArrayList = Nothing
    Dim labelsInputEOLA As ArrayList = Nothing
    Dim labelsInputEOLB As ArrayList = Nothing
    Dim labelsTestTone As ArrayList = Nothing
    Dim labelsCalibrationState As ArrayList = Nothing

    ''' <summary>
    ''' Nominal impedance controls per channel. The A and B variants are enabled only on firmware
    ''' above 127.
    ''' </summary>
    Dim numImpedances As ArrayList = Nothing
    Dim numImpedancesA As ArrayList = Nothing
    Dim numImpedancesB As ArrayList = Nothing

    Dim updateECIEnable As Boolean = True
    Dim updateSupervisionConfig As Boolean = True
    Dim updateSupervisionEnable As Boolean = True
    Dim updateAmpSupervisionParams As Boolean = True
    Dim updatePwrSupervisionParams As Boolean = True
    Dim updateEOLStatus As Boolean = True

    ''' <summary>
    ''' Taken from the constructor's embedded argument. When it is True, both back buttons are
    ''' hidden.
    ''' </summary>
    Dim embedded_mode As Boolean = False

    Dim updateCalibrationState As Boolean = True

    Dim ComboBoxSupModes As ArrayList = Nothing

    ''' <summary>
    ''' Win32 call that frees the icon handle created by GetHicon, since that handle is not released
    ''' automatically.
    ''' </summary>
    Private Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean

    ''' <summary>
    ''' neoRef must be a live device object or the form closes at once. loc places the form relative
    ''' to its parent, embedded hides the back buttons, and accessLevel (default 3) decides which
    ''' privileged groups appear.
    ''' </summary>
    Public Sub New(ByRef neoRef As NEO240EN, ByVal loc As Point, Optional ByVal embedded As Boolean = False, Optional ByVal accessLevel As Byte = 3)

        ' Llamada necesaria al diseñador.
        InitializeComponent()

        ' Add cualquier inicialización después de la llamada a InitializeComponent().

        Dim hIcon As IntPtr = My.Resources.LOGO_MELDAREL64X.GetHicon
        ' The icon is cloned so the form keeps its own copy, because the handle it was built from
        ' is destroyed on the next line.
        Me.Icon = Icon.FromHandle(hIcon).Clone()
        ' The handle is released only on NT-family Windows, where the user32 call exists.
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hIcon)

        BrandTextHelper.BrandTextControl(Me)

        ' Closing and leaving before neo is touched leaves the control lists as Nothing and
        ' Iniciado False, so any handler that still fires exits at its guard.
        If neoRef Is Nothing Then
            Me.Close()
            Exit Sub
        End If

        embedded_mode = embedded

        btnBack1.Visible = Not embedded
        btnBack2.Visible = Not embedded

        ' Privilege thresholds: level 5 shows the power debug group and level 4 shows the
        ' enable-all button. The default of 3 shows neither.
        groupPowerDebug.Visible = accessLevel >= 5
        btnEnableAllCIEs.Visible = accessLevel >= 4

        ' Instanciamos el objeto NEOEN a traves de la referencia...
        parentLoc = loc
        neo = neoRef

        ' The order inside each array matters, since handlers map list position to channel.
        ' Reordering these would send changes to the wrong output.
        listChecksA = New ArrayList({checkOut1A, checkOut2A, checkOut3A, checkOut4A, checkOut5A, checkOut6A, checkOut7A, checkOut8A})
        listChecksB = New ArrayList({checkOut1B, checkOut2B, checkOut3B, checkOut4B, checkOut5B, checkOut6B, checkOut7B, checkOut8B})
        listChecksAmpCh = New ArrayList({checkAmpChOut1, checkAmpChOut2, checkAmpChOut3, checkAmpChOut4, checkAmpChOut5, checkAmpChOut6, checkAmpChOut7, checkAmpChOut8})
        ' Nine CIE entries, with the general checkbox first so that position 0 means general and
        ' position n means zone n.
        listChecksEciEnable = New ArrayList({chkCIE_EnabledGen, chkCIE_EnableZ1, chkCIE_EnableZ2, chkCIE_EnableZ3, chkCIE_EnableZ4, chkCIE_EnableZ5, chkCIE_EnableZ6, chkCIE_EnableZ7, chkCIE_EnableZ8})
        listChecksEciFltEnable = New ArrayList({chkCIE_FLTGen, chkCIE_FLTZ1, chkCIE_FLTZ2, chkCIE_FLTZ3, chkCIE_FLTZ4, chkCIE_FLTZ5, chkCIE_FLTZ6, chkCIE_FLTZ7, chkCIE_FLTZ8})
        listChecksEciNcMode = New ArrayList({chkCIE_NcModeGen, chkCIE_NcModeZ1, chkCIE_NcModeZ2, chkCIE_NcModeZ3, chkCIE_NcModeZ4, chkCIE_NcModeZ5, chkCIE_NcModeZ6, chkCIE_NcModeZ7, chkCIE_NcModeZ8})
        listChecksProtectEnable = New ArrayList({checkProtectEnable1, checkProtectEnable2, checkProtectEnable3, checkProtectEnable4, checkProtectEnable5, checkProtectEnable6, checkProtectEnable7, checkProtectEnable8})


        labelsStatusEOLA = New ArrayList({labelStatusEOL_A1, labelStatusEOL_A2, labelStatusEOL_A3, labelStatusEOL_A4, labelStatusEOL_A5, labelStatusEOL_A6, labelStatusEOL_A7, labelStatusEOL_A8})
        labelsStatusEOLB = New ArrayList({labelStatusEOL_B1, labelStatusEOL_B2, labelStatusEOL_B3, labelStatusEOL_B4, labelStatusEOL_B5, labelStatusEOL_B6, labelStatusEOL_B7, labelStatusEOL_B8})
        labelsInputEOLA = New ArrayList({labelInputEOLA1, labelInputEOLA2, labelInputEOLA3, labelInputEOLA4, labelInputEOLA5, labelInputEOLA6, labelInputEOLA7, labelInputEOLA8})
        labelsInputEOLB = New ArrayList({labelInputEOLB1, labelInputEOLB2, labelInputEOLB3, labelInputEOLB4, labelInputEOLB5, labelInputEOLB6, labelInputEOLB7, labelInputEOLB8})
        labelsTestTone = New ArrayList({labelTestTone1, labelTestTone2, labelTestTone3, labelTestTone4, labelTestTone5, labelTestTone6, labelTestTone7, labelTestTone8})
        labelsCalibrationState = New ArrayList({labelCalibrationState1, labelCalibrationState2, labelCalibrationState3, labelCalibrationState4, labelCalibrationState5, labelCalibrationState6, labelCalibrationState7, labelCalibrationState8})

        numImpedances = New ArrayList({numNomImp1, numNomImp2, numNomImp3, numNomImp4, numNomImp5, numNomImp6, numNomImp7, numNomImp8})
        numImpedancesA = New ArrayList({numNomImpA1, numNomImpA2, numNomImpA3, numNomImpA4, numNomImpA5, numNomImpA6, numNomImpA7, numNomImpA8})
        numImpedancesB = New ArrayList({numNomImpB1, numNomImpB2, numNomImpB3, numNomImpB4, numNomImpB5, numNomImpB6, numNomImpB7, numNomImpB8})

        ComboBoxSupModes = New ArrayList({ComboBoxSupMode1, ComboBoxSupMode2, ComboBoxSupMode3, ComboBoxSupMode4, ComboBoxSupMode5, ComboBoxSupMode6, ComboBoxSupMode7, ComboBoxSupMode8})

        ' ReDim with upper bound 7 gives eight elements, indexes 0 to 7.
        ReDim ImpedanceHasChanged(7)                    'Inicializamos el array de flags de cambio de impedacia...
        For i As Integer = 0 To (ImpedanceHasChanged.Length - 1) Step 1
            ImpedanceHasChanged(i) = False
        Next

        ' Firmware gate used for the NC mode, status output and auto-reset controls: version above
        ' 126, or exactly 126 with build 10 (&HA) or later. For example, 126 build 9 disables
        ' them, 126 build 10 enables them, and 127 with any build enables them.
        For i As Integer = 0 To (listChecksEciNcMode.Count - 1) Step 1
            listChecksEciNcMode.Item(i).Enabled = ((Me.neo.NeoConfig.deviceInfo.etxFwVer > 126) Or (Me.neo.NeoConfig.deviceInfo.etxFwVer = 126 And Me.neo.NeoConfig.deviceInfo.etxBuildNum >= &HA))
        Next

        cbStatusOutMode.Enabled = ((Me.neo.NeoConfig.deviceInfo.etxFwVer > 126) Or (Me.neo.NeoConfig.deviceInfo.etxFwVer = 126 And Me.neo.NeoConfig.deviceInfo.etxBuildNum >= &HA))
        chkStatusOutNormClosed.Enabled = ((Me.neo.NeoConfig.deviceInfo.etxFwVer > 126) Or (Me.neo.NeoConfig.deviceInfo.etxFwVer = 126 And Me.neo.NeoConfig.deviceInfo.etxBuildNum >= &HA))

        chkEciAutoReset.Enabled = ((Me.neo.NeoConfig.deviceInfo.etxFwVer > 126) Or (Me.neo.NeoConfig.deviceInfo.etxFwVer = 126 And Me.neo.NeoConfig.deviceInfo.etxBuildNum >= &HA))
        ' The auto-reset option is visible only when the device reports itself as master. The same
        ' applies to the recording-output and message-cut options below.
        chkEciAutoReset.Visible = neo.NeoConfig.deviceInfo.master

        labelStatusOutMode.Enabled = ((Me.neo.NeoConfig.deviceInfo.etxFwVer > 126) Or (Me.neo.NeoConfig.deviceInfo.etxFwVer = 126 And Me.neo.NeoConfig.deviceInfo.etxBuildNum >= &HA))
        labelECINCMode.Enabled = ((Me.neo.NeoConfig.deviceInfo.etxFwVer > 126) Or (Me.neo.NeoConfig.deviceInfo.etxFwVer = 126 And Me.neo.NeoConfig.deviceInfo.etxBuildNum >= &HA))

        chkRecOutActiveHigh.Enabled = ((Me.neo.NeoConfig.deviceInfo.etxFwVer > 126) Or (Me.neo.NeoConfig.deviceInfo.etxFwVer = 126 And Me.neo.NeoConfig.deviceInfo.etxBuildNum >= &HA))
        chkRecOutActiveHigh.Visible = neo.NeoConfig.deviceInfo.master
        ' This option uses a stricter gate: the firmware version must be above 128 (&H80), with no
        ' build-number exception.
        chkAvoidVaMsgCut.Enabled = ((Me.neo.NeoConfig.deviceInfo.etxFwVer > &H80))
        chkAvoidVaMsgCut.Visible = neo.NeoConfig.deviceInfo.master


        ' Loops over eight channels. &H7E is 126, so the NC mode rule matches the one applied
        ' above, here for positions 0 to 7 only.
        For i As Integer = 0 To 7 Step 1
            listChecksEciNcMode.Item(i).Enabled = ((Me.neo.NeoConfig.deviceInfo.etxFwVer > 126) Or (Me.neo.NeoConfig.deviceInfo.etxFwVer = &H7E And Me.neo.NeoConfig.deviceInfo.etxBuildNum >= &HA))
            ' A/B impedances, protection enables and calibration-state labels all need firmware
            ' version 128 or later.
            numImpedancesA.Item(i).Enabled = ((Me.neo.NeoConfig.deviceInfo.etxFwVer > 127))
            numImpedancesB.Item(i).Enabled = ((Me.neo.NeoConfig.deviceInfo.etxFwVer > 127))

            listChecksProtectEnable.Item(i).Enabled = ((Me.neo.NeoConfig.deviceInfo.etxFwVer > 127))
            labelsCalibrationState.Item(i).Enabled = ((Me.neo.NeoConfig.deviceInfo.etxFwVer > 127))

            ' On firmware below 128 the "A+B" and "CLASS A" modes are removed from each channel's
            ' mode combo and item 1 is relabelled "ENABLE". This relies on at least two items
            ' remaining after the removals.
            If (Me.neo.NeoConfig.deviceInfo.etxFwVer < 128) Then
                ComboBoxSupModes.Item(i).Items.Remove("A+B")
                ComboBoxSupModes.Item(i).Items.Remove("CLASS A")
                ComboBoxSupModes.Item(i).Items(1) = "ENABLE"
            End If
        Next


        ' Set last so that none of the Enabled or Items changes above can reach the device through
        ' the handlers.
        Iniciado = True
        Automatico = False

        UpdateChannelCountOnForm()
    End Sub

    Private Sub formLoad(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The form opens 20 pixels right of and 40 pixels below the location the caller passed.
        Me.Location = Point.Add(parentLoc, New Size(20, 40))
        Me.BringToFront()

    End Sub


    ''' <summary>
    ''' Every handler follows the same pattern. Convert rounds the decimal value and throws on
    ''' overflow, for example a volume outside -128 to 127 for SByte, and On Error Resume Next then
    ''' skips the send silently.
    ''' </summary>
    Private Sub numToneVolume_ValueChanged(sender As Object, e As EventArgs) Handles numToneVolume.ValueChanged
        On Error Resume Next
        If (Iniciado = False) Or (Automatico = True) Or (neo Is Nothing) Then Exit Sub
        If (Me.neo.Connected = False) Then Exit Sub
        neo.foSetLineSupervisionToneVolume(Convert.ToSByte(numToneVolume.Value))
    End Sub

    Private Sub numToneFreq_ValueChanged(sender As Object, e As EventArgs) Handles numToneFreq.ValueChanged
        On Error Resume Next
        If (Iniciado = False) Or (Automatico = True) Or (neo Is Nothing) Then Exit Sub
        If (Me.neo.Connected = False) Then Exit Sub
        neo.foSetLineSupervisionToneFreq(Convert.ToSingle(numToneFreq.Value))
    End Sub

    Private Sub numTestPeriod_ValueChanged(sender As Object, e As EventArgs) Handles numTestPeriod.ValueChanged
        On Error Resume Next
        If (Iniciado = False) Or (Automatico = True) Or (neo Is Nothing) Then Exit Sub
        If (Me.neo.Connected = False) Then Exit Sub
        neo.foSetLineSupervisionTestPeriod(Convert.ToUInt16(numTestPeriod.Value))
    End Sub

    ''' <summary>
    ''' Three controls share this handler, and any one of them changing resends all three values
    ''' together in the order tolerance, minimum signal, minimum accuracy.
    ''' </summary>
    Private Sub numMinSignal_ValueChanged(sender As Object, e As EventArgs) Handles numMinSignal.ValueChanged, numMinAccuracy.ValueChanged, numGainTestTolerance.ValueChanged
        On Error Resume Next
        If (Iniciado = False) Or (Automatico = True) Or (neo Is Nothing) Then Exit Sub
        If (Me.neo.Connected = False) Then Exit Sub
        neo.foSetAmpSupervisionParameters(Convert.ToByte(numGainTestTolerance.Value), Convert.ToSByte(numMinSignal.Value), Convert.ToByte(numMinAccuracy.Value))
    End Sub

    ''' <summary>
    ''' Low, high and error temperature thresholds are always sent as a set of three bytes, so each
    ''' must stay within 0 to 255 or the conversion fails and nothing is sent.
    ''' </summary>
    Private Sub numLoThreshold_ValueChanged(sender As Object, e As EventArgs) Handles numLoThreshold.ValueChanged, numHiThreshold.ValueChanged, numErrorThreshold.ValueChanged
        On Error Resume Next
        If (Iniciado = False) Or (Automatico = True) Or (neo Is Nothing) Then Exit Sub
        If (Me.neo.Connected = False) Then Exit Sub
        neo.foSetAmpTemperatureThresholds(Convert.ToByte((numLoThreshold.Value)), Convert.ToByte((numHiThreshold.Value)), Convert.ToByte((numErrorThreshold.Value)))
    End Sub

    ''' <summary>
    ''' The channel number is the sender's list position plus one. For example, checkAmpChOut3 sits
    ''' at position 2 and is sent as channel 3.
    ''' </summary>
    Private Sub checkAmp_CheckedChanged(sender As Object, e As EventArgs) Handles checkAmpChOut1.CheckedChanged, checkAmpChOut2.CheckedChanged, checkAmpChOut3.CheckedChanged, checkAmpChOut4.CheckedChanged, checkAmpChOut5.CheckedChanged, checkAmpChOut6.CheckedChanged, checkAmpChOut7.CheckedChanged, checkAmpChOut8.CheckedChanged
        On Error Resume Next
        If (Iniciado = False) Or (Automatico = True) Or (neo Is Nothing) Then Exit Sub
        If (Me.neo.Connected = False) Then Exit Sub

        For i As Integer = 0 To (listChecksAmpCh.Count - 1) Step 1
            If (sender.Equals(listChecksAmpCh.Item(i))) Then
                neo.foSetAmpChSupervisionEnable((sender.Checked), CByte(i + 1), False)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Position 0 goes to the general enable. Any other position is passed directly as the zone
    ''' number, so chkCIE_EnableZ4 at position 4 sets zone 4.
    ''' </summary>
    Private Sub chkCIE_Enable_CheckedChanged(sender As Object, e As EventArgs) Handles chkCIE_EnableZ1.CheckedChanged, chkCIE_EnableZ2.CheckedChanged, chkCIE_EnableZ5.CheckedChanged, chkCIE_EnableZ4.CheckedChanged, chkCIE_EnableZ3.CheckedChanged, chkCIE_EnableZ6.CheckedChanged, chkCIE_EnableZ7.CheckedChanged, chkCIE_EnableZ8.CheckedChanged, chkCIE_EnabledGen.CheckedChanged
        On Error Resume Next
        If (Iniciado = False) Or (Automatico = True) Or (neo Is Nothing) Then Exit Sub
        If (Me.neo.Connected = False) Then Exit Sub

        For i As Integer = 0 To (listChecksEciEnable.Count - 1) Step 1
            If (sender.Equals(listChecksEciEnable.Item(i))) Then
                If (i = 0) Then
                    neo.foSetEciGeneralEnable(listChecksEciEnable.Item(i).Checked)
                Else
                    neo.foSetEciZonalEnable(listChecksEciEnable.Item(i).Checked, i)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Uses the same general-or-zone mapping as the enable handler, here for fault detection on
    ''' each CIE input.
    ''' </summary>
    Private Sub chkCIE_FLT_CheckedChanged(sender As Object, e As EventArgs) Handles chkCIE_FLTZ2.CheckedChanged, chkCIE_FLTZ3.CheckedChanged, chkCIE_FLTZ4.CheckedChanged, chkCIE_FLTZ5.CheckedChanged, chkCIE_FLTZ6.CheckedChanged, chkCIE_FLTZ7.CheckedChanged, chkCIE_FLTZ8.CheckedChanged, chkCIE_FLTZ1.CheckedChanged, chkCIE_FLTGen.CheckedChanged
        On Error Resume Next
        If (Iniciado = False) Or (Automatico = True) Or (neo Is Nothing) Then Exit Sub
        If (Me.neo.Connected = False) Then Exit Sub

        For i As Integer = 0 To (listChecksEciFltEnable.Count - 1) Step 1
            If (sender.Equals(listChecksEciFltEnable.Item(i))) Then
                If (i = 0) Then
                    neo.foSetEciGeneralFltDetect(listChecksEciFltEnable.Item(i).Checked)
                Else
                    neo.foSetEciZonalFltDetect(listChecksEciFltEnable.Item(i).Checked, i)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Uses the same general-or-zone mapping for the NC mode of each CIE input. These checkboxes
    ''' are disabled on older firmware, so this handler only runs for versions that support the
    ''' mode.
    ''' </summary>
    Private Sub chkCIE_NcMode_CheckedChanged(sender As Object, e As EventArgs) Handles chkCIE_NcModeZ2.CheckedChanged, chkCIE_NcModeZ3.CheckedChanged, chkCIE_NcModeZ4.CheckedChanged, chkCIE_NcModeZ5.CheckedChanged, chkCIE_NcModeZ6.CheckedChanged, chkCIE_NcModeZ7.CheckedChanged, chkCIE_NcModeZ8.CheckedChanged, chkCIE_NcModeZ1.CheckedChanged, chkCIE_NcModeGen.CheckedChanged
        On Error Resume Next
        If (Iniciado = False) Or (Automatico = True) Or (neo Is Nothing) Then Exit Sub
        If (Me.neo.Connected = False) Then Exit Sub

        For i As Integer = 0 To (listChecksEciNcMode.Count - 1) Step 1
            If (sender.Equals(listChecksEciNcMode.Item(i))) Then
                If (i = 0) Then
                    neo.foSetEciGeneralNCMode(listChecksEciNcMode.Item(i).Checked)
                Else
                    neo.foSetEciZonalNCMode(listChecksEciNcMode.Item(i).Checked, i)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Unlike the handlers above, this one and the ones below skip the Connected check. The combo
    ''' and the normally-closed checkbox both send the same pair, so changing either resends both.
    ''' SelectedIndex is -1 when nothing is selected.
    ''' </summary>
    Private Sub cbStatusOutMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbStatusOutMode.SelectedIndexChanged
        On Error Resume Next
        If (Iniciado = False) Or (Automatico = True) Or (neo Is Nothing) Then Exit Sub
        neo.foSetStatusOutMode(Me.chkStatusOutNormClosed.Checked, Me.cbStatusOutMode.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Sends the auto-reset flag for CIE alarms. The control is shown only on a master device and
    ''' enabled only on firmware that passes the 126/build 10 gate.
    ''' </summary>
    Private Sub chkEciAutoReset_CheckedChanged(sender As Object, e As EventArgs) Handles chkEciAutoReset.CheckedChanged
        On Error Resume Next
        If (Iniciado = False) Or (Automatico = True) Or (neo Is Nothing) Then Exit Sub
        neo.foSetECIAutoResetEnable(Me.chkEciAutoReset.Checked)
    End Sub

    ''' <summary>
    ''' Sends the flag controlling whether voice alarm messages may be cut. It is enabled only on
    ''' firmware above 128.
    ''' </summary>
    Private Sub chkAvoidVaMsgCut_CheckedChanged(sender As Object, e As EventArgs) Handles chkAvoidVaMsgCut.CheckedChanged
        On Error Resume Next
        If (Iniciado = False) Or (Automatico = True) Or (neo Is Nothing) Then Exit Sub
        neo.foSetAvoidVaMsgCutMode(Me.chkAvoidVaMsgCut.Checked)
    End Sub

    ''' <summary>
    ''' Sends the same status-output pair as the combo handler, so the mode index and the
    ''' normally-closed flag always travel together.
    ''' </summary>
    Private Sub chkStatusOutNormClosed_CheckedChanged(sender As Object, e As EventArgs) Handles chkStatusOutNormClosed.CheckedChanged
        On Error Resume Next
        If (Iniciado = False) Or (Automatico = True) Or (neo Is Nothing) Then Exit Sub
        neo.foSetStatusOutMode(Me.chkStatusOutNormClosed.Checked, Me.cbStatusOutMode.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Sends the active-level setting of the recording output. The checkbox is shown only on a
    ''' master device.
    ''' </summary>
    Private Sub chkRecOutActiveHigh_CheckedChanged(sender As Object, e As EventArgs) Handles chkRecOutActiveHigh.CheckedChanged
        On Error Resume Next
        If (Iniciado = False) Or (Automatico = True) Or (neo Is Nothing) Then Exit Sub
        neo.foSetRecOutActiveHigh(Me.chkRecOutActiveHigh.Checked)
    End Sub
End Class

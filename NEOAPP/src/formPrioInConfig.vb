''' <summary>
''' Lets the user view and change a NEO240EN device's priority input settings: linear gain, volume
''' in dB, an activation flag and which of eight inputs feeds the network TX. A timer started at the
''' end of the constructor copies the device's adau configuration into the controls whenever OnDate
''' reports that data current. While it writes, it clears Automatico so the control events it raises
''' send nothing back. User edits go to the device through the foSet methods, but only after
''' Iniciado is set and the first refresh has finished, since Automatico starts False.
''' </summary>
Public Class formPrioInConfig
    Dim neo As MELDAREL.Device.NEO240EN
    Dim parentLoc As New Point(0, 0)
    Dim Iniciado As Boolean = False
    Dim Automatico As Boolean = False
    Private prioTxSources As ArrayList
    Private embedded_mode As Boolean

    Public Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN, ByVal loc As Point, Optional ByVal embedded As Boolean = False)
        InitializeComponent()

        ' APP icon header
        Me.Icon = Drawing.Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon).Clone()
        ' BRAND NAME on Image
        BrandTextHelper.BrandTextControl(Me)

        parentLoc = loc

        neo = neoRef
        embedded_mode = embedded
        btnBack.Visible = Not embedded

        ' Order matters because the radio handler sends each button's index in this list, so
        ' Input1 must stay first and Input8 last.
        prioTxSources = New ArrayList(
                { rbPrioNetTX_Input1, rbPrioNetTX_Input2, rbPrioNetTX_Input3, rbPrioNetTX_Input4, rbPrioNetTX_Input5,
                 rbPrioNetTX_Input6, rbPrioNetTX_Input7, rbPrioNetTX_Input8
                })

        ' Set only after the list exists, so change events raised while the designer builds the
        ' controls are ignored by every handler.
        Iniciado = True
        TimerRefresco.Start()
    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Se centra en la APP
        Me.CenterToParent()
        Me.BringToFront()

    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    Private Sub form_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Key code 27 is Escape; in embedded mode the form stays open, matching the hidden back
        ' button.
        If (e.KeyCode = 27) And (Not embedded_mode) Then
            Me.Close()
        End If
    End Sub

    Private Sub setPrioInConfig(sender As Object, e As EventArgs) Handles scrollGainInput.Scroll, numLinearGain.ValueChanged
        Static on_event As Boolean = False

        ' Equivalent to Iniciado And Automatico And Not on_event; the static flag stops a nested
        ' run while the label update or device call is still in progress.
        If Not (Not Iniciado Or on_event Or Not Automatico) Then
            on_event = True
            labelVolume.Text = scrollGainInput.Value.ToString
            ' se inserta en el buffer la configuracion
            neo.foSetPrioInConfig(numLinearGain.Value, scrollGainInput.Value, False)
            on_event = False
        End If
    End Sub

    Private Sub rbPrioNetTX_CheckedChanged(sender As Object, e As EventArgs) Handles rbPrioNetTX_Input1.CheckedChanged,
        rbPrioNetTX_Input2.CheckedChanged, rbPrioNetTX_Input3.CheckedChanged, rbPrioNetTX_Input4.CheckedChanged,
        rbPrioNetTX_Input5.CheckedChanged, rbPrioNetTX_Input6.CheckedChanged, rbPrioNetTX_Input7.CheckedChanged,
        rbPrioNetTX_Input8.CheckedChanged

        ' Unchecking the previous button raises this event too, so only the newly checked button
        ' sends.
        If (Not sender.Checked) Or Not Iniciado Or Not Automatico Then Exit Sub
        ' List order sets the value sent: Input1 sends 0 and Input8 sends 7, as the tick reads
        ' prioNetTxSource.
        Dim val As SByte = prioTxSources.IndexOf(sender)
        neo.foSetPrionetTXSource(val, False)
    End Sub

    Private Sub checkPrioActivate_CheckedChanged(sender As Object, e As EventArgs) Handles checkPrioActivate.CheckedChanged
        If Not (Iniciado And Automatico) Then Exit Sub
        neo.foSetPrioInActivate(checkPrioActivate.Checked, False)
    End Sub

    Private Sub TimerRefresco_Tick(sender As Object, e As EventArgs) Handles TimerRefresco.Tick
        ' When the adau data is not current, the controls keep their last values and Automatico is
        ' left unchanged.
        If Not neo.OnDate(MELDAREL.Device.NEO240EN.NEO_DATA_VERSIONS.NEO_ADAU_DATA_VERSION) Then Exit Sub
        Automatico = False
        ' A source outside 0 to 7 leaves the radio selection as it was.
        Select Case neo.NeoConfig.adau.prioNetTxSource
            Case 0
                rbPrioNetTX_Input1.Checked = True
            Case 1
                rbPrioNetTX_Input2.Checked = True
            Case 2
                rbPrioNetTX_Input3.Checked = True
            Case 3
                rbPrioNetTX_Input4.Checked = True
            Case 4
                rbPrioNetTX_Input5.Checked = True
            Case 5
                rbPrioNetTX_Input6.Checked = True
            Case 6
                rbPrioNetTX_Input7.Checked = True
            Case 7
                rbPrioNetTX_Input8.Checked = True
        End Select

        checkPrioActivate.Checked = neo.NeoConfig.adau.prioActive <> 0

        numLinearGain.Value = neo.NeoConfig.adau.prioIn.linearGain
        scrollGainInput.Value = neo.NeoConfig.adau.prioIn.volume_dB
        labelVolume.Text = neo.NeoConfig.adau.prioIn.volume_dB.ToString

        checkPrioActivate.Refresh()
        rbPrioNetTX_Input1.Refresh()
        rbPrioNetTX_Input2.Refresh()
        rbPrioNetTX_Input3.Refresh()
        rbPrioNetTX_Input4.Refresh()
        rbPrioNetTX_Input5.Refresh()
        rbPrioNetTX_Input6.Refresh()
        rbPrioNetTX_Input7.Refresh()
        rbPrioNetTX_Input8.Refresh()
        scrollGainInput.Refresh()
        Me.Refresh()
        ' Sending is re-enabled only after every control holds the device's values.
        Automatico = True
    End Sub

End Class

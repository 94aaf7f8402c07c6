' Shows and edits the device's input-to-output audio matrix, with sixteen input radio buttons, ten
' output check boxes and one drawn line per output. The conexiones array records which input row
' feeds each output, or -1 for none. Clicking an input only repaints the matrix, while clicking an
' output sends a route to the device. TimerRefresco polls the device, picks a master or extension
' layout through SwitchFormMode and, once two seconds have passed since the last user action,
' redraws the matrix from the device's state in RefrescaPantalla. TimerAudioTestMode runs a step
' counter that, on a master, switches an audio test on, checks that the device applied it and
' later writes the saved broadcast settings back.
Imports MELDAREL.Device
Public Class formDsp

    ''' <summary>
    ''' Reads come from its NeoConfig and writes go through its fo* methods; the configuration
    ''' dialogs opened here get the same object.
    ''' </summary>
    Private WithEvents neo As NEO240EN = Nothing
    Private parentLoc As New Point(0, 0)
    Private embedded_mode As Boolean = False
    ''' <summary>
    ''' The four lists are index-aligned with the controls: rows 0-7 of entradas are the first input
    ''' bank, rows 8-15 the second bank, which SwitchFormMode moves up in extension layouts.
    ''' </summary>
    Private entradas As ArrayList
    Private entradas_conf As ArrayList
    Private salidas As ArrayList
    Private lineas As ArrayList
    ''' <summary>
    ''' One entry per output holding the input row that feeds it (0-15), or -1 when the device
    ''' reports no route; SByte is used so that -1 fits.
    ''' </summary>
    Private conexiones() As SByte
    Private userAccessLevel As UInt16
    ''' <summary>
    ''' Stays False until the constructor has built the lists, so matrixInputSelectionChanged and
    ''' TimerAudioTestMode_Tick ignore events raised during setup.
    ''' </summary>
    Private Iniciado As Boolean = False
    ''' <summary>
    ''' While False, the output and live-source handlers send nothing; code that sets control states
    ''' itself clears it so they do not echo device state back.
    ''' </summary>
    Private Automatico As Boolean = True
    ''' <summary>
    ''' Set by SetLastActionTime on every user action; TimerRefresco skips RefrescaPantalla until
    ''' more than two seconds have passed since then.
    ''' </summary>
    Private lastControlChangued As DateTime
    ''' <summary>
    ''' The three layout flags are what TimerRefresco compares with the device to decide whether
    ''' SwitchFormMode must run again.
    ''' </summary>
    Private form_Master_Mode As Boolean = True
    Private form_Mode_8_Ch As Boolean = True
    Private form_Mode_Live_Sources As Boolean = False
    ''' <summary>
    ''' Design-time locations of all sixteen input rows and their buttons, kept so that
    ''' SwitchFormMode can move rows 8-15 up and later put them back.
    ''' </summary>
    Private entradas_positions() As Point = Nothing
    Private entradas_conf_positions() As Point = Nothing
    ''' <summary>
    ''' Row used as the priority input in extension layouts; SwitchFormMode always sets it to 0.
    ''' </summary>
    Private prioInputLocation As Integer = 0
    ''' <summary>
    ''' Offset from device input numbers 1-8 to rows: 1 in the live-source layout, where row 0 is
    ''' the priority input, otherwise 0.
    ''' </summary>
    Private firstInputLocation As Integer = 0
    Private colorOn As Color = System.Drawing.Color.Chocolate
    Private colorOff As Color = System.Drawing.Color.Black
    ''' <summary>
    ''' Offsets from a control's Location to the end of its line, computed once in the constructor.
    ''' </summary>
    Private margenInput, margenOutput As Point
    ''' <summary>
    ''' Single modeless delays window, reused by btnDelays_Click while it is still open.
    ''' </summary>
    Private formDelays As formDelays = Nothing

    Private Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean



    Public Sub New(ByRef neoRef As NEO240EN, ByVal loc As System.Drawing.Point, ByVal userAccess As UInt16, Optional ByVal embedded As Boolean = False)

        neo = New NEO240EN
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Icon.FromHandle does not take over the native handle that GetHicon creates, so the form
        ' gets a cloned icon and the handle is freed on the next line.
        Dim hIcon As IntPtr = My.Resources.LOGO_MELDAREL64X.GetHicon
        Me.Icon = Icon.FromHandle(hIcon).Clone
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hIcon)

        BrandTextControl(Me)

        parentLoc = loc
        neo = neoRef
        userAccessLevel = userAccess
        embedded_mode = embedded

        entradas_conf = New ArrayList(New Object() {btnInConf1, btnInConf2, btnInConf3, btnInConf4, btnInConf5, btnInConf6, btnInConf7, btnInConf8, btnConfigCobranet1, btnConfigCobranet2, btnConfigCobranet3, btnConfigCobranet4, btnConfigCobranet5, btnConfigCobranet6, btnConfigCobranet7, btnConfigCobranet8})
        entradas = New ArrayList(New Object() {rbInput1, rbInput2, rbInput3, rbInput4, rbInput5, rbInput6, rbInput7, rbInput8, rbInput9, rbInput10, rbInput11, rbInput12, rbInput13, rbInput14, rbInput15, rbInput16})
        salidas = New ArrayList(New Object() {chkOutput1, chkOutput2, chkOutput3, chkOutput4, chkOutput5, chkOutput6, chkOutput7, chkOutput8, chkOutput9, chkOutput10})
        lineas = New ArrayList(New Object() {LineShape1, LineShape2, LineShape3, LineShape4, LineShape5, LineShape6, LineShape7, LineShape8, LineShape9, LineShape10})
        ' One entry per output, ten in all.
        ReDim conexiones(salidas.Count - 1)

        ' The line starts at the right edge of an input and a quarter of its height above its top;
        ' a 100 x 24 button gives an offset of (100, -6).
        margenInput = New Point(rbInput1.Size.Width, -0.25 * rbInput1.Size.Height)
        margenOutput = New Point(-5, -0.25 * chkOutput1.Size.Height)

        ' Inicializar Iniciadoacion
        Dim i As Byte
        ' Because Automatico is already True, checking an output here runs
        ' matrixOutputSelectionChanged; conexiones(i) is set first so that handler sends a route
        ' only when the first checked input is not row i.
        For i = 0 To salidas.Count - 1
            conexiones(i) = i
            entradas(i).Checked = True

            salidas(i).Checked = True
            lineas(i).BorderColor = colorOff
            lineas(i).EndPoint = CType(salidas(i).Location, Point) + margenOutput

        Next ' i
        ' All sixteen rows are recorded, including the eight the loop above did not touch.
        ReDim entradas_positions(15)
        ReDim entradas_conf_positions(15)
        For i = 0 To 15
            entradas_positions(i) = entradas(i).Location
            entradas_conf_positions(i) = entradas_conf(i).Location
        Next ' i
        ' On this variant, the second bank is renamed to receive slots and its configuration
        ' buttons stay hidden; SwitchFormMode keeps them hidden too.
        If neo.NeoConfig.deviceInfo.isNeoPlus Then
            For i = 8 To 15
                entradas(i).Text = "AES RX Slot " + (i - 7).ToString
                entradas_conf(i).Visible = False
            Next
            labelRxBundle.Text = "RX Stream ID"
            labelTxBundle.Text = "TX Stream ID"
        End If

        ' With Iniciado now True, checking input 0 runs matrixInputSelectionChanged if its state
        ' changes; that lights only outputs whose conexiones entry is 0, which after the loop is
        ' output 1 alone.
        Iniciado = True
        Automatico = False
        entradas(0).Checked = True
        lineas(0).BorderColor = colorOn
        Automatico = True
        ' This also holds off RefrescaPantalla, so the tick that formLoad runs at once sets the
        ' layout but does not redraw the matrix unless two seconds have already passed.
        SetLastActionTime()
    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Opens offset 20 px right and 40 px down from the location given by the caller.
        Me.Location = Point.Add(parentLoc, New Size(20, 40))
        Me.BringToFront()

        ' Runs one refresh now so the layout matches the device before the first timer tick.
        TimerRefresco_Tick(Nothing, Nothing)

        ' For this model, rows 5-7 are relabelled as plain inputs 6-8; the comparison ignores case
        ' and surrounding spaces.
        If neo.NeoConfig.deviceInfo.modelo.ToUpper.Trim.Contains("ZES80") Then
            Me.rbInput6.Text = "INPUT 6"
            Me.rbInput7.Text = "INPUT 7"
            Me.rbInput8.Text = "INPUT 8"

        End If
    End Sub

    ''' <summary>
    ''' Closing with the test on steps TimerAudioTestMode by hand 11 times, 100 ms apart. On a master
    ''' this sends OFF and writes the saved broadcast settings back before the form goes; an
    ''' extension, which TimerRefresco serves, gets its OFF sent here. The window blocks for over a
    ''' second while this runs.
    ''' </summary>
    Private Sub formDsp_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.rbAudioTestModeON.Checked Then
            If neo.Connected And neo.NeoConfig.deviceInfo.extension Then neo.foSetAudioTestMode(False, Me.numTestRxBundle.Value, 1)
            ' From step 1, the shortest way back to step 0 takes six ticks (1, 5, 6, 7, 8, 9, 0),
            ' so eleven ticks leave room for the restore steps to repeat; if they still have not
            ' finished, the form closes with the counter where it stopped.
            For t As Integer = 0 To 10
                Me.rbAudioTestModeON.Checked = False
                TimerAudioTestMode_Tick(sender, Nothing)
                System.Threading.Thread.Sleep(100)
            Next
        End If
    End Sub


    ''' <summary>
    ''' The first eight input buttons map to input numbers 1-8, less firstInputLocation; in the
    ''' live-source layout btnInConf2 opens input 1, and btnInConf1 is hidden there.
    ''' </summary>
    Private Sub InputConfigurate(sender As Object, e As EventArgs) Handles btnInConf1.Click, btnInConf2.Click, btnInConf3.Click, btnInConf4.Click, btnInConf5.Click, btnInConf6.Click, btnInConf7.Click, btnInConf8.Click
        Dim numOutput As Byte

        If Not neo Is Nothing Then
            If neo.Connected Then

                If sender.Equals(btnInConf1) Then
                    numOutput = 1
                ElseIf sender.Equals(btnInConf2) Then
                    numOutput = 2
                ElseIf sender.Equals(btnInConf3) Then
                    numOutput = 3
                ElseIf sender.Equals(btnInConf4) Then
                    numOutput = 4
                ElseIf sender.Equals(btnInConf5) Then
                    numOutput = 5
                ElseIf sender.Equals(btnInConf6) Then
                    numOutput = 6
                ElseIf sender.Equals(btnInConf7) Then
                    numOutput = 7
                ElseIf sender.Equals(btnInConf8) Then
                    numOutput = 8
                End If
                numOutput -= Me.firstInputLocation
                With New formInputConfig(neo, numOutput, Me.Location, userAccessLevel)
                    .ShowDialog()
                End With

            End If
        End If
    End Sub

    ''' <summary>
    ''' Output buttons 1-8 map straight to output numbers 1-8; outputs 9 and 10 have their own
    ''' dialogs below.
    ''' </summary>
    Private Sub OutputConfigurate(sender As Object, e As EventArgs) Handles btnOutConf1.Click, btnOutConf2.Click, btnOutConf3.Click, btnOutConf4.Click, btnOutConf5.Click, btnOutConf6.Click, btnOutConf7.Click, btnOutConf8.Click
        Dim numOutput As Byte
        If Not neo Is Nothing Then
            If neo.Connected Then
                If sender.Equals(btnOutConf1) Then
                    numOutput = 1
                ElseIf sender.Equals(btnOutConf2) Then
                    numOutput = 2
                ElseIf sender.Equals(btnOutConf3) Then
                    numOutput = 3
                ElseIf sender.Equals(btnOutConf4) Then
                    numOutput = 4
                ElseIf sender.Equals(btnOutConf5) Then
                    numOutput = 5
                ElseIf sender.Equals(btnOutConf6) Then
                    numOutput = 6
                ElseIf sender.Equals(btnOutConf7) Then
                    numOutput = 7
                ElseIf sender.Equals(btnOutConf8) Then
                    numOutput = 8
                End If

                With New formOutputConfig(neo, numOutput, Me.Location, userAccessLevel)
                    .ShowDialog()
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' All eight second-bank buttons open the same dialog; which one was clicked is not used.
    ''' </summary>
    Private Sub btnCobranetConfig_click(sender As System.Object, e As System.EventArgs) Handles btnConfigCobranet1.Click, btnConfigCobranet2.Click, btnConfigCobranet3.Click, btnConfigCobranet4.Click, btnConfigCobranet5.Click, btnConfigCobranet6.Click, btnConfigCobranet7.Click, btnConfigCobranet8.Click

        If Not neo Is Nothing Then
            If neo.Connected Then
                With New formCobranetConfig(neo, Me.Location)
                    .ShowDialog()
                    'Dispose to avoid timers ON
                    .Dispose()
                End With
            End If
        End If
    End Sub

    Private Sub recordOutConfig(ByVal sender As Object, ByVal e As EventArgs) Handles btnOutConf9.Click
        If Not neo Is Nothing Then
            If neo.Connected Then
                With New formRecordConfig(neo, Me.Location)
                    .ShowDialog()
                    'Dispose to avoid timers ON
                    .Dispose()
                End With
            End If
        End If
    End Sub

    Private Sub monitorOutConfig(ByVal sender As Object, ByVal e As EventArgs) Handles btnOutConf10.Click
        If Not neo Is Nothing Then
            If neo.Connected Then
                With New formMonitorConfig(neo, Me.Location)
                    .ShowDialog()
                    'Dispose to avoid timers ON
                    .Dispose()
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' A closed modeless form is disposed, so a disposed instance is dropped and a new one is
    ''' shown; an open one is only brought forward.
    ''' </summary>
    Private Sub btnDelays_Click(sender As Object, e As EventArgs) Handles btnDelays.Click
        If Not Me.formDelays Is Nothing Then
            If Me.formDelays.IsDisposed Then Me.formDelays = Nothing
        End If
        If Me.formDelays Is Nothing Then
            Me.formDelays = New formDelays(neo, Me.Location, False)
            Me.formDelays.Show()
        End If
        Me.formDelays.BringToFront()
    End Sub

    Private Sub btnPowerShare_Click(sender As Object, e As EventArgs) Handles btnPowerShare.Click
        If Not neo Is Nothing Then
            If neo.Connected Then
                With New formPowerSharing(neo, Me.Location, False, 3)
                    .ShowDialog()
                    'Dispose to avoid timers ON
                    .Dispose()
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles only the input that becomes checked, and only after the constructor has finished;
    ''' the event for the input that loses its check is ignored.
    ''' </summary>
    Private Sub matrixInputSelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbInput1.CheckedChanged, rbInput2.CheckedChanged, rbInput3.CheckedChanged, rbInput4.CheckedChanged, rbInput5.CheckedChanged, rbInput6.CheckedChanged, rbInput7.CheckedChanged, rbInput8.CheckedChanged, rbInput9.CheckedChanged, rbInput10.CheckedChanged, rbInput11.CheckedChanged, rbInput12.CheckedChanged, rbInput13.CheckedChanged, rbInput14.CheckedChanged, rbInput15.CheckedChanged, rbInput16.CheckedChanged
        Dim ent, sal As Byte

        If Not (Not Iniciado Or Not sender.Checked) Then
            ' Automatico is cleared so that setting the output check boxes below does not send
            ' routes; the line colours show which outputs the selected input feeds.
            Automatico = False
            SetLastActionTime()
            ' For example, with conexiones = {0, 0, 3, ...}, selecting row 0 checks and lights
            ' outputs 1 and 2 and clears the rest.
            ent = entradas.IndexOf(sender)
            For sal = 0 To salidas.Count - 1
                If (conexiones(sal) = ent) Then
                    lineas(sal).BorderColor = colorOn
                    salidas(sal).Checked = True
                Else
                    lineas(sal).BorderColor = colorOff
                    salidas(sal).Checked = False
                End If
            Next ' salida
            Automatico = True
        End If
    End Sub

    ''' <summary>
    ''' Routes the clicked output to the checked input; if no input is checked, ent stays 0. Setting
    ''' Checked back to True means a click cannot clear an output. That set re-enters this handler
    ''' once: the nested call sends the route and records it, so the outer one sends nothing more.
    ''' </summary>
    Private Sub matrixOutputSelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkOutput1.CheckedChanged, chkOutput2.CheckedChanged, chkOutput3.CheckedChanged, chkOutput4.CheckedChanged, chkOutput5.CheckedChanged, chkOutput6.CheckedChanged, chkOutput7.CheckedChanged, chkOutput8.CheckedChanged, chkOutput10.CheckedChanged, chkOutput9.CheckedChanged
        Dim ent, sal As Byte
        If Not (Not Automatico) Then
            SetLastActionTime()
            sal = salidas.IndexOf(sender)
            ' The first checked row is taken, hidden rows included; ent keeps its default of 0 if
            ' none is checked.
            For i As Byte = 0 To 15
                If entradas(i).Checked Then
                    ent = i
                    Exit For
                End If
            Next ' i

            ' The line is moved to start at the chosen input whether or not the route changes.
            lineas(sal).StartPoint = CType(entradas(ent).Location, Point) + margenInput
            lineas(sal).Visible = True
            lineas(sal).BorderColor = colorOn
            lineas(sal).BringToFront()

            sender.Checked = True

            'anterior
            Dim viejo As SByte = conexiones(sal)
            ' A command is sent only when the routing changes; the device counts from 1.
            If viejo <> ent Then neo.foSetMatrix(ent + 1, sal + 1, False)
            ' The new route is recorded, so the same click repeated sends nothing; a stored -1
            ' never equals ent, so an unrouted output always gets a command.
            conexiones(sal) = ent
        End If
    End Sub

    'Actualizar la salida de audio tal como llega desde el objeto conectado a la red.
    Private Sub RefrescaPantalla()
        ' Remembers whether the priority input was active at the last refresh, so that the refresh
        ' after it turns off can be handled below.
        Static zoneDsp_and_master_button_on_lastState As Boolean = False
        Dim i, e As Byte
        Dim input_ch As Byte

        ' While Automatico is False, mirroring the live-source flag and the output states does not
        ' send them back to the device.
        Automatico = False
        chkLiveSourceEnable.Checked = neo.NeoConfig.zm_ex.liveSourcesTest
        ' input_ch is the selected row (0 if none); only outputs fed from it are checked and lit.
        For i = 0 To entradas.Count - 1
            If entradas(i).checked Then
                input_ch = i
                Exit For
            End If
        Next
        Static extension_active_lastState As Boolean = False
        For e = 0 To 9
            ' Each output takes the first case that applies: extension outputs beyond the device's
            ' count are hidden, and while the priority input is active every line starts at it.
            If (neo.NeoConfig.deviceInfo.extension) And e >= neo.NeoConfig.deviceInfo.outputsCount Then
                lineas(e).Visible = False
            ElseIf (extension_active_lastState) Or (neo.NeoConfig.deviceInfo.extension And neo.NeoConfig.zm_ex.prioInActive) Then
                lineas(e).Visible = True
                lineas(e).StartPoint = CType(entradas(prioInputLocation).Location, Point) + margenInput

            ElseIf (zoneDsp_and_master_button_on_lastState) And neo.NeoConfig.deviceInfo.extension Then
                lineas(e).Visible = False
                lineas(e).StartPoint = CType(entradas(e + 8).Location, Point) + margenInput
            ElseIf neo.NeoConfig.adau.matrix.salida Is Nothing Then
                lineas(e).Visible = False
                lineas(e).SendToBack()
                conexiones(e) = -1
            ElseIf neo.NeoConfig.adau.matrix.salida.Length <= e Then
                lineas(e).Visible = False
                lineas(e).SendToBack()
                conexiones(e) = -1
            ElseIf neo.NeoConfig.adau.matrix.salida(e) = 0 Then
                lineas(e).Visible = False
                lineas(e).SendToBack()
                conexiones(e) = -1
            Else
                'si esta activa
                i = neo.NeoConfig.adau.matrix.salida(e) - 1
                If i >= 0 And i < 8 Then
                    i += firstInputLocation
                End If
                ' Position, state and colour change only when the route differs from the stored
                ' one, so a colour set by the input handler survives later refreshes.
                If (conexiones(e) <> i) And (i >= 0) And (i <= 15) Then
                    lineas(e).StartPoint = CType(entradas(i).Location, Point) + margenInput
                    conexiones(e) = i
                    If i = input_ch Then
                        salidas(e).Checked = True
                        lineas(e).BorderColor = colorOn
                    Else
                        salidas(e).Checked = False
                        lineas(e).BorderColor = colorOff
                    End If
                End If
                lineas(e).Visible = True
                lineas(e).BringToFront()
            End If
        Next ' e
        ' Stored for the next call, which uses it to detect that the priority input has just
        ' turned off.
        zoneDsp_and_master_button_on_lastState = neo.NeoConfig.zm_ex.prioInActive Or extension_active_lastState
        Automatico = True
    End Sub

    Private Sub TimerRefresco_Tick(sender As Object, e As EventArgs) Handles TimerRefresco.Tick
        ' Any runtime error jumps to ErrHandler, which also runs on the normal path, so the
        ' re-entry flag is always cleared.
        On Error GoTo ErrHandler
        Static timerIsRunning As Boolean = False
        Static mode_on_count As Byte = 0

        ' Skips a tick that starts while another is still running, for example one called from
        ' formLoad.
        If timerIsRunning Then Exit Sub

        timerIsRunning = True

        ' With no link, or on a master, the full master layout is used.
        If Not neo.Connected Or neo.NeoConfig.deviceInfo.master Then
            If Not Me.form_Master_Mode Then SwitchFormMode(True, False, False)


        Else
            ' The live-source layout is chosen only for this model code.
            Dim isLiveMaterQueried As Boolean = (neo.NeoConfig.deviceInfo.modelCode = NEO240EN.NEO_DEVICE_MODELS.MODEL_TXNEOMASTER)

            ' The extension layout is re-evaluated only when the device reports fresh live-source
            ' data; the three branches switch only when the 8-channel or live-source choice
            ' differs from the current layout.
            If neo.get_OnDate(NEO240EN.NEO_DATA_VERSIONS.LIVE_SOURCE_VU_AND_LIVE_SOURCE_STATE) Then
                If Me.form_Master_Mode Then
                    'Aquí estoy en modo extensión, el maestro desaparece.
                    SwitchFormMode(False, (neo.NeoConfig.deviceInfo.outputsCount > 4), isLiveMaterQueried)
                ElseIf ((neo.NeoConfig.deviceInfo.outputsCount > 4) <> Me.form_Mode_8_Ch) Then
                    'Aquí están cambiando el número de canales en el master.
                    SwitchFormMode(False, (neo.NeoConfig.deviceInfo.outputsCount > 4), isLiveMaterQueried)
                ElseIf Me.form_Mode_Live_Sources <> isLiveMaterQueried Then
                    'Aquí estoy ralentizando el master.
                    SwitchFormMode(False, (neo.NeoConfig.deviceInfo.outputsCount > 4), isLiveMaterQueried)

                End If
            End If

        End If
        ' On an extension, the test command is resent on every tick while ON; after switching to
        ' OFF, OFF is sent on each of the next five ticks.
        If neo.Connected And neo.NeoConfig.deviceInfo.extension Then
            If Me.rbAudioTestModeON.Checked Then
                neo.foSetAudioTestMode(True, Me.numTestRxBundle.Value, 1) 'fo always send bundles for both streams
                mode_on_count = 5  '1 seconds refresh function only change instantly reintenting 5 times
            Else
                If mode_on_count > 0 Then
                    neo.foSetAudioTestMode(False, Me.numTestRxBundle.Value, 1)
                    mode_on_count -= 1
                End If
            End If
        End If

        'Sólo si han pasado 2 segundos desde la última vez que se ha tocado algún control.
        Dim now_DSP As DateTime = System.DateTime.Now
        ' For example, a click 1.5 s before this tick leaves the matrix as the user set it; the
        ' refresh happens on a later tick.
        Dim time_Dif As TimeSpan = now_DSP - Me.lastControlChangued

        If (neo.Connected) And (time_Dif.TotalSeconds > 2) Then
            'Selecciona el botón de entrada que corresponde
            RefrescaPantalla()

        End If
ErrHandler:
        timerIsRunning = False
    End Sub
    Private Sub SetLastActionTime()
        Me.lastControlChangued = System.DateTime.Now
    End Sub

    'Cuando se está conectado a un maestro virtual   extension8ch
    'O en esclavo en modo extensión de 8 canales     master    
    Private Sub SwitchFormMode(master As Boolean, extension8ch As Boolean, liveSources As Boolean)
        Dim num_outputs As Integer
        ' A master shows eight outputs plus outputs 9 and 10; an extension shows four, or eight
        ' when extension8ch is set.
        If master Or extension8ch Then
            num_outputs = 8
        Else
            num_outputs = 4
        End If

        Me.chkOutput5.Visible = master Or extension8ch
        Me.chkOutput6.Visible = master Or extension8ch
        Me.chkOutput7.Visible = master Or extension8ch
        Me.chkOutput8.Visible = master Or extension8ch
        Me.chkOutput9.Visible = master
        Me.btnOutConf5.Visible = master Or extension8ch
        Me.btnOutConf6.Visible = master Or extension8ch
        Me.btnOutConf7.Visible = master Or extension8ch
        Me.btnOutConf8.Visible = master Or extension8ch
        Me.btnOutConf9.Visible = master
        Me.chkOutput10.Visible = master
        Me.btnOutConf10.Visible = master
        Me.lineas(8).Visible = master
        Me.lineas(9).Visible = master
        ' The TX bundle is editable only on a master, and not while a test is on.
        Me.numTestTxBundle.Enabled = master And Not Me.rbAudioTestModeON.Checked
        Me.labelTxBundle.Enabled = master

        Dim i, e As Integer
        ' On a master all eight first-bank rows are plain, enabled inputs and the device's numbers
        ' map to rows directly.
        If master Then
            firstInputLocation = 0
            For e = 0 To 7
                entradas(e).Text = "INPUT " + (e + 1).ToString
                entradas(e).Enabled = True
                entradas(e).Visible = True
                entradas_conf(e).Visible = True
                entradas_conf(e).Enabled = True
                lineas(e).Visible = True
            Next
        Else
            ' The live-source layout keeps row 0 for the priority input and shows rows 1-4 as
            ' disabled live inputs 1-4; rows 5-7 are hidden.
            If liveSources Then
                For e = 1 To 7
                    entradas(e).Text = "LIVE INPUT " + (e + 0).ToString
                    entradas(e).Enabled = False
                    entradas(e).Visible = e < 5
                    entradas_conf(e).Enabled = e < 5
                    entradas_conf(e).Visible = e < 5
                    lineas(e).Visible = e < 5
                Next
                prioInputLocation = 0
                firstInputLocation = 1
            Else
                For e = 0 To 7
                    entradas(e).Text = "INPUT " + (e + 1).ToString
                    entradas(e).Enabled = False
                    entradas(e).Visible = False
                    entradas_conf(e).Enabled = False
                    entradas_conf(e).Visible = False
                    lineas(e).Visible = False
                Next
                firstInputLocation = 0
                prioInputLocation = 0
            End If
            ' In both extension layouts row 0 becomes an unchecked, disabled priority row without
            ' a configuration button; unchecking it does not run the input handler's routing.
            entradas(prioInputLocation).Text = "PRIO INPUT"
            entradas(prioInputLocation).Visible = True
            entradas(prioInputLocation).Checked = False
            entradas(prioInputLocation).Enabled = False
            entradas_conf(prioInputLocation).Visible = False
        End If
        ' The second bank shows one row per output, and only a master can select them. In
        ' extension layouts they move up: with live sources row 8 goes to the place of row 5,
        ' below live input 4; without them it goes to the place of row 1, just below the priority
        ' row.
        For e = 8 To 15
            entradas(e).Visible = (e - 8) < num_outputs
            ' On the slot variant, these configuration buttons stay hidden as in the constructor.
            entradas_conf(e).Visible = (e - 8) < num_outputs And Not neo.NeoConfig.deviceInfo.isNeoPlus
            entradas(e).Enabled = master
            entradas_conf(e).Enabled = master Or (e - 8) < num_outputs
            If master Then
                entradas(e).Location = entradas_positions(e)
                entradas_conf(e).Location = entradas_conf_positions(e)
            ElseIf liveSources Then
                entradas(e).Location = entradas_positions(e - 3)
                entradas_conf(e).Location = entradas_conf_positions(e - 3)
            Else
                entradas(e).Location = entradas_positions(e - 7)
                entradas_conf(e).Location = entradas_conf_positions(e - 7)
            End If

        Next
        ' Delays appear only on a four-output extension with firmware value 140 or higher, placed
        ' under output 4.
        btnDelays.Visible = Not (extension8ch) And Not master And neo.NeoConfig.deviceInfo.etxFwVer >= 140
        btnDelays.Location = New Point(chkOutput4.Location.X, chkOutput4.Location.Y + chkOutput4.Height + 2)
        ' Power sharing needs the same four-output extension, access level 4 or more and this
        ' model code; it is placed under the delays button even when that button is hidden.
        btnPowerShare.Visible = Not (extension8ch) And Not master And userAccessLevel >= 4 And neo.NeoConfig.deviceInfo.modelCode = NEO240EN.NEO_DEVICE_MODELS.MODEL_TX400
        btnPowerShare.Location = New Point(btnDelays.Location.X, btnDelays.Location.Y + btnDelays.Height + 2)

        ' Recorded for TimerRefresco's comparisons; the live-source flag is never set on a master.
        Me.form_Master_Mode = master
        Me.form_Mode_8_Ch = extension8ch Or master
        Me.form_Mode_Live_Sources = liveSources And Not master
    End Sub

    ''' <summary>
    ''' Steps a counter once per tick. Step 0 waits for the test to be switched on and saves the
    ''' broadcast settings. Steps 1-4 send the test and check that the device applied it, going back
    ''' to 1 on any mismatch. Step 5 waits for the test to be switched off. Steps 6-8 write the
    ''' saved settings back and check them, going back to 6 on any mismatch.
    ''' </summary>
    Private Sub TimerAudioTestMode_Tick(sender As Object, e As EventArgs) Handles TimerAudioTestMode.Tick
        On Error GoTo ErrHandler
        Static last_audio_test_mode_status_tick As DateTime = New DateTime(0)
        Static check_audio_test_mode_line_counter As Byte = 0
        Dim ch_t As UInt16
        Dim ch_r As UInt16
        Dim ch_num As UInt16
        ' Broadcast settings saved when the test starts, so that steps 6-8 can write them back and
        ' compare against them.
        Static cnoTx As NEO240EN.sNEO240EN_COBRANET_BROADCAST
        If Not Me.Iniciado Then Exit Sub
        If neo Is Nothing Then Exit Sub
        If Not neo.Connected Then
            Me.groupAudioTestMode.Visible = False
            Me.groupLiveSourcesTest.Visible = False
        Else
            If neo.NeoConfig.deviceInfo.master Then
                ' On a master, the test group needs firmware value 122 or higher and access level
                ' 4; the live-source test group is shown only on an extension of the live-master
                ' model with firmware value 125 or higher.
                Me.groupAudioTestMode.Visible = neo.NeoConfig.deviceInfo.etxFwVer >= 122 And Me.userAccessLevel >= 4
                Me.groupLiveSourcesTest.Visible = False
            Else
                Me.groupAudioTestMode.Visible = Me.userAccessLevel >= 4
                Me.groupLiveSourcesTest.Visible = neo.NeoConfig.deviceInfo.etxFwVer >= 125 And neo.NeoConfig.deviceInfo.modelCode = NEO240EN.NEO_DEVICE_MODELS.MODEL_TXNEOMASTER And Me.userAccessLevel >= 4
            End If
            ' Bundle numbers are locked while a test is on, so the values sent and checked stay
            ' the same throughout.
            Me.numTestRxBundle.Enabled = neo.Connected And Not Me.rbAudioTestModeON.Checked
            Me.numTestTxBundle.Enabled = neo.Connected And Me.form_Master_Mode And Not Me.rbAudioTestModeON.Checked

            'Test bundles
            If neo.NeoConfig.systemStatus.EMG_Active Then
                Exit Sub
            End If
            ' Extensions get their test commands from TimerRefresco; here the counter advances
            ' only on a master and only when fresh source-status data has arrived.
            If Not neo.NeoConfig.deviceInfo.master Then
                Exit Sub
            End If
            If Not neo.get_OnDate(NEO240EN.NEO_DATA_VERSIONS.CN_SOURCES_STATUS_comm_and_broadcast_cn_and_ctl_to_tx_audio) Then
                Exit Sub
            End If

            ch_r = Me.numTestRxBundle.Value
            ch_t = Me.numTestTxBundle.Value
            Dim count_ch As UInt16 = 0
            Dim match_ch As Boolean = True
            ' Switching off during steps 1-4 sends OFF at once and jumps to step 5, which sends
            ' OFF again and goes on to restore the settings.
            If Not Me.rbAudioTestModeON.Checked And check_audio_test_mode_line_counter <> 0 And check_audio_test_mode_line_counter < 5 Then
                '40ms
                neo.foSetAudioTestMode(False, ch_r, ch_t)
                check_audio_test_mode_line_counter = 5
                Exit Sub
            End If

            With neo.NeoConfig
                Select Case check_audio_test_mode_line_counter
                    ' A test starts only once the broadcast data is current, so the settings saved
                    ' here are the device's own.
                    Case 0
                        If Me.rbAudioTestModeON.Checked And neo.get_OnDate(NEO240EN.NEO_DATA_VERSIONS.TX_AUDIO_CN_BROADCAST_BI) Then
                            check_audio_test_mode_line_counter = 1
                            cnoTx = neo.NeoConfig.zm.cnBroadcast
                        End If
                    ' ON is sent at most once every 300 ms; a failed check in steps 2-4 comes back
                    ' here and resends it.
                    Case 1
                        If Me.rbAudioTestModeON.Checked = False Then
                            check_audio_test_mode_line_counter = 5
                            Exit Sub
                        End If
                        'Enviar rx bundle
                        If (DateTime.Now - last_audio_test_mode_status_tick).TotalMilliseconds > 300 Then
                            last_audio_test_mode_status_tick = DateTime.Now
                            neo.foSetAudioTestMode(True, ch_r, ch_t)
                            check_audio_test_mode_line_counter += 1
                        End If
                    ' Sources with id 9-99 must be exactly eight, on channels 1-8 in order and all
                    ' on the RX bundle; for example, ids 9-16 on channels 1-8 of bundle 5 pass
                    ' when the RX bundle is 5.
                    Case 2
                        Dim cno As NEO240EN.sT_SOURCE_CN_STATUS
                        For Each cno In neo.NeoConfig.zm.sources_cn
                            '9 to 99 local connected audio sources are from  9/18... have e value 
                            If (cno.id >= 9) And (cno.id < 100) Then
                                ch_num += 1
                                If cno.cn_channel <> ch_num Or cno.cn_bundle <> ch_r Then
                                    match_ch = False
                                End If
                            End If
                        Next
                        If match_ch And ch_num = 8 Then
                            check_audio_test_mode_line_counter += 1
                        Else
                            check_audio_test_mode_line_counter = 1

                        End If
                    ' Zones 1-8 must each play source 9-16, zone i taking source i + 8.
                    Case 3
                        'check zm.zones(i).effectiveSource >= 9 BETWEEN 8 FIRST VIRTUAL NODES... 9 = AUDIO INPUT CN 1 ....
                        For i As Integer = 1 To 8
                            If .zm.zones(i - 1).effectiveSource <> (i + 8) Then
                                check_audio_test_mode_line_counter = 1
                                Exit Sub
                            End If
                        Next
                        check_audio_test_mode_line_counter += 1
                    Case 4
                        ' Broadcast must be enabled, static and on the TX bundle.
                        If .zm.cnBroadcast.bundle = ch_t And .zm.cnBroadcast.enable And Not .zm.cnBroadcast.dinamic Then
                            check_audio_test_mode_line_counter += 1
                        Else
                            check_audio_test_mode_line_counter = 1

                        End If

                    ' Holds here for as long as the test stays on.
                    Case 5
                        If Not Me.rbAudioTestModeON.Checked Then
                            neo.foSetAudioTestMode(False, ch_r, ch_t)
                            check_audio_test_mode_line_counter += 1
                        End If
                    ' The command is repeated on every tick until the device answers RESULT_OK;
                    ' the slot variant also restores the encryption and announcement settings.
                    Case 6
                        'CNO BI turn cn / zm to broadcast
                        If neo.NeoConfig.deviceInfo.isNeoPlus Then
                            If neo.foSetSourcesBroacastAdv(cnoTx.enable, cnoTx.dinamic, cnoTx.privateMode, cnoTx.encryptAudio, cnoTx.sapAnnouncement, cnoTx.bundle, cnoTx.disabledSources)("state") = NEO240EN.NEO_RESULT.RESULT_OK Then
                                check_audio_test_mode_line_counter += 1
                            End If
                        ElseIf neo.foSetSourcesBroacast(cnoTx.enable, cnoTx.dinamic, cnoTx.privateMode, cnoTx.bundle, cnoTx.disabledSources)("state") = NEO240EN.NEO_RESULT.RESULT_OK Then
                            check_audio_test_mode_line_counter += 1
                        End If
                    Case 7
                        If neo.NeoConfig.deviceInfo.isNeoPlus Then
                            If neo.get_OnDate(NEO240EN.NEO_DATA_VERSIONS.TX_AUDIO_CN_BROADCAST_BI) Then
                                ' Any field that differs from the saved settings sends the flow
                                ' back to step 6 to write them again; with no fresh data, the step
                                ' waits.
                                If .zm.cnBroadcast.bundle = cnoTx.bundle And
                                    .zm.cnBroadcast.enable = cnoTx.enable And
                                    .zm.cnBroadcast.dinamic = cnoTx.dinamic And
                                    .zm.cnBroadcast.encryptAudio = cnoTx.encryptAudio And
                                   .zm.cnBroadcast.sapAnnouncement = cnoTx.sapAnnouncement And
                                    .zm.cnBroadcast.privateMode = cnoTx.privateMode Then
                                    check_audio_test_mode_line_counter += 1
                                Else
                                    check_audio_test_mode_line_counter = 6
                                End If
                            End If
                        Else
                            If neo.get_OnDate(NEO240EN.NEO_DATA_VERSIONS.TX_AUDIO_CN_BROADCAST_TX400) Then
                                If .zm.cnBroadcast.bundle = cnoTx.bundle And
                                    .zm.cnBroadcast.enable = cnoTx.enable And
                                    .zm.cnBroadcast.dinamic = cnoTx.dinamic And
                                    .zm.cnBroadcast.privateMode = cnoTx.privateMode Then
                                    check_audio_test_mode_line_counter += 1
                                Else
                                    check_audio_test_mode_line_counter = 6
                                End If
                            End If


                        End If
                    Case 8
                        ' A missing saved list is treated as empty, so it matches a device list
                        ' that is missing or empty.
                        If cnoTx.disabledSources Is Nothing Then cnoTx.disabledSources = {}

                        If neo.get_OnDate(NEO240EN.NEO_DATA_VERSIONS.TX_AUDIO_CN_BROADCAST_TX400) Then
                            If .zm.cnBroadcast.disabledSources Is Nothing Then
                                If (cnoTx.disabledSources.Length > 0) Then
                                    check_audio_test_mode_line_counter = 6
                                Else
                                    check_audio_test_mode_line_counter = 9
                                End If

                            ElseIf .zm.cnBroadcast.disabledSources.Length <= 0 Then
                                If (cnoTx.disabledSources.Length > 0) Then
                                    check_audio_test_mode_line_counter = 6
                                Else
                                    check_audio_test_mode_line_counter = 9
                                End If
                            ' The lists must have the same length and the same entries in the same
                            ' order; any difference goes back to step 6.
                            ElseIf .zm.cnBroadcast.disabledSources.Length <> cnoTx.disabledSources.Length Then
                                check_audio_test_mode_line_counter = 6
                            Else
                                check_audio_test_mode_line_counter = 9
                                For i As Integer = 0 To .zm.cnBroadcast.disabledSources.Length - 1
                                    If .zm.cnBroadcast.disabledSources(i) <> cnoTx.disabledSources(i) Then
                                        check_audio_test_mode_line_counter = 6
                                    End If
                                Next
                            End If
                        End If
                    ' Step 9 only resets to 0, ready for the next test.
                    Case 9
                        check_audio_test_mode_line_counter = 0

                    Case Else
                        check_audio_test_mode_line_counter = 0


                End Select

            End With
            Exit Sub

        End If
        ' A tick while the link is down keeps the sequence where it was, as an emergency does;
        ' only a runtime error starts it again.
        Exit Sub
ErrHandler:
        check_audio_test_mode_line_counter = 0

    End Sub

    Private Sub chkLiveSourceEnable_CheckedChanged(sender As Object, e As EventArgs) Handles chkLiveSourceEnable.CheckedChanged
        ' The device is written only for a user change: RefrescaPantalla sets this box while
        ' Automatico is False. AndAlso stops before neo is used when it is Nothing.
        If Me.Iniciado AndAlso Me.Automatico AndAlso Not neo Is Nothing AndAlso neo.Connected Then
            neo.foSetLiveSourceTest(chkLiveSourceEnable.Checked)
            SetLastActionTime()
        End If
    End Sub

    Private Sub rbAudioTestModeON_CheckedChanged(sender As Object, e As EventArgs) Handles rbAudioTestModeON.CheckedChanged

    End Sub

    Private Sub rbAudioTestModeOFF_CheckedChanged(sender As Object, e As EventArgs) Handles rbAudioTestModeOFF.CheckedChanged

    End Sub

End Class

' Starts up the main window and launches its tool windows. When the window is first shown, it sets
' the title and the thread culture, and asks for a login. A level below 3 closes the window.
' Otherwise it builds the index-aligned lists of input, output and line controls, draws the
' default one-to-one routing, loads the configuration and creates the NEO240EN device object. Most
' button handlers share that one device object. Modal dialogs are rebuilt and disposed on each
' click, while modeless tools are kept in form-level fields and reused until disposed. On closing,
' the audio test mode is switched off, the tracked subforms are closed and released, and only then
' is the device closed.
Imports System.IO
Imports System.Threading
Imports MELDAREL.Device
Imports MELDAREL.NEO240EN_Definitions

Imports System.Runtime.InteropServices.Marshal
Imports System.GC
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Globalization
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class MainFormOld
    Inherits System.Windows.Forms.Form

    '********************************************************************************
    '* Internationalization Settings
    '********************************************************************************
    Friend Shared LANGUAGE As String = "en-US"
    '********************************************************************************
    '* NEO Device members
    '********************************************************************************
    Private WithEvents neo As MELDAREL.Device.NEO240EN = Nothing
    '********************************************************************************
    '* NEO Application members
    '********************************************************************************
    Private app_build_num As String = String.Empty
    ''' <summary>
    ''' Raised at the end of a successful OnShown setup; it stays False when the login is rejected.
    ''' </summary>
    Private Iniciado As Boolean = False
    ''' <summary>
    ''' Lowered only while OnShown selects the first input and colours its line, then raised again
    ''' straight away.
    ''' </summary>
    Private Automatico As Boolean = True
    Private Bound As Boolean = False
    Private reconnect As Boolean = False
    Private reconnectStep As Integer = 0
    Private showDeviceInfoPending As Boolean = False
    Private EnableEMGCommands As Boolean = False
    Private ArpCleanDone As Boolean = False
    Private form_Master_Mode As Boolean = True
    Private form_Mode_8_Ch As Boolean = True
    Private form_Mode_Live_Sources As Boolean = False
    ''' <summary>
    ''' While True, the Files / Firmware button aborts the UDP file transfer instead of opening the
    ''' firmware dialog.
    ''' </summary>
    Private sending_firmware_file As Boolean = False
    Private timeCheckDone As Boolean = False
    Private ENABLE_TIME_AUTO_UPDATE As Boolean = False
    ' Logging Handling
    Private prioInputLocation As Integer = 0
    ''' <summary>
    ''' Subtracted from the 1-based button number in InputConfigurate before that number reaches
    ''' formInputConfig.
    ''' </summary>
    Private firstInputLocation As Integer = 0
    ''' <summary>
    ''' Copied from the login form, so it is 3 or higher once startup continues. It is then handed
    ''' to several tool windows and shown in the startup log as "L" plus the number.
    ''' </summary>
    Private userAccessLevel As Integer = 0
    Private UdpPasswordIsNeeded As Boolean = False
    Private UserPasswordIsProccessing As Boolean = False
    Private UdpAccessPassword As UInt16 = &HFFFF
    Private gotSavedPassword As Boolean = False
    '********************************************************************************
    '* trazas de debug
    '********************************************************************************
    Private colorOn As Color = Color.Chocolate
    ''' <summary>
    ''' colorOn marks the line of the selected input, and colorOff is the colour every line starts
    ''' with.
    ''' </summary>
    Private colorOff As Color = Color.Black
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs the whole startup after the window becomes visible; a rejected login closes the window
    ''' from here.
    ''' </summary>
    Protected Overrides Sub OnShown(e As System.EventArgs)
        MyBase.OnShown(e)
        Me.Icon = Drawing.Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon).Clone

        RetrieveLinkerTimestamp()

        Dim vSplit As String() = Application.ProductVersion.Split("."c)

        app_build_num = "v" & vSplit(0) & "." & vSplit(1)

        Me.Text = "NEOAPP " & app_build_num

        ' The culture named by LANGUAGE is kept, but its short date is forced to day/month/year
        ' and its times to 24-hour with seconds, for both UI and formatting on this thread.
        Dim ci As New CultureInfo(LANGUAGE)
        ci.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        ci.DateTimeFormat.ShortTimePattern = "HH:mm:ss"
        ci.DateTimeFormat.LongTimePattern = "HH:mm:ss"
        Thread.CurrentThread.CurrentUICulture = ci
        Thread.CurrentThread.CurrentCulture = ci

        addMessage("Started " + Me.Text)

        addMessage("Using " & MELDAREL.Device.NEO240EN.fsGetDllName() & " v" & MELDAREL.Device.NEO240EN.fsGetDllVersion())

        ' A -pass= argument anywhere on the command line is passed to the login form, so
        ' "-pass=abc" gives "abc". An empty value lets the scan continue, and the first non-empty
        ' value wins.
        Dim userPass As String = ""
        If My.Application.CommandLineArgs.Count > 0 Then
            For Each arg In My.Application.CommandLineArgs
                If arg.Trim.Contains("-pass=") Then
                    userPass = arg.Trim.Replace("-pass=", "")
                    If userPass.Length > 0 Then
                        Exit For
                    End If
                End If
            Next
        End If

        Dim fLogin As New formLogin(userPass, 0, False, False)

        ' The main form stays disabled until a level of 3 or more is confirmed below.
        Me.Enabled = False
        fLogin.StartPosition = FormStartPosition.CenterParent
        Thread.Sleep(150)

        fLogin.ShowDialog()
        ' Levels 0 to 2 end here. Form_Closing then runs with neo still Nothing and every subform
        ' field empty, which its null checks allow.
        If fLogin.AccessLevel < 3 Then
            fLogin = Nothing
            Me.Close()
        Else
            userAccessLevel = fLogin.AccessLevel
            ' A save request from the dialog reuses the menu handler, called with null sender and
            ' arguments.
            If fLogin.savePassRequest Then
                RememberPasswordToolStripMenuItem_Click(Nothing, Nothing)
            End If
            gotSavedPassword = fLogin.gotSavedPassword
            fLogin = Nothing
            Me.Enabled = True

            ' The lists are index-aligned. entradas_conf holds 8 input buttons followed by 8
            ' Cobranet buttons, entradas holds 16 radio buttons, salidas and lineas hold 10 each,
            ' and conexiones holds one SByte for each of the 10 outputs.
            entradas_conf = New ArrayList(New Button() {btnInConf1, btnInConf2, btnInConf3, btnInConf4, btnInConf5, btnInConf6, btnInConf7, btnInConf8, btnConfigCobranet1, btnConfigCobranet2, btnConfigCobranet3, btnConfigCobranet4, btnConfigCobranet5, btnConfigCobranet6, btnConfigCobranet7, btnConfigCobranet8})
            entradas = New ArrayList(New RadioButton() {rbInput1, rbInput2, rbInput3, rbInput4, rbInput5, rbInput6, rbInput7, rbInput8, rbInput9, rbInput10, rbInput11, rbInput12, rbInput13, rbInput14, rbInput15, rbInput16})
            salidas = New ArrayList(New CheckBox() {chkOutput1, chkOutput2, chkOutput3, chkOutput4, chkOutput5, chkOutput6, chkOutput7, chkOutput8, chkOutput9, chkOutput10})
            lineas = New ArrayList(New LineShape() {LineShape1, LineShape2, LineShape3, LineShape4, LineShape5, LineShape6, LineShape7, LineShape8, LineShape9, LineShape10})
            conexiones = New SByte(9) {}
            ' Line anchors: an input anchor sits at the right edge of its radio button and a
            ' quarter of its height up, so a 20-pixel-high button gives an offset of (width, -5).
            ' Outputs anchor 5 pixels left of the checkbox, at the same quarter height.
            margenInput = New System.Drawing.Point(rbInput1.Size.Width, -0.25 * rbInput1.Size.Height)
            margenOutput = New System.Drawing.Point(-5, -0.25 * chkOutput1.Size.Height)


            Dim h As Byte
            ' Default routing is one-to-one: for h = 0 to 9, output h takes input h, both controls
            ' are checked, the line starts in colorOff and ends at its output's anchor.
            ' entradas(0) is selected again after setup.
            For h = 0 To salidas.Count - 1

                conexiones(h) = h

                entradas(h).Checked = True
                salidas(h).Checked = True

                lineas(h).BorderColor = colorOff

                lineas(h).EndPoint = salidas(h).Location + margenOutput
            Next

            ' The configuration path is resolved against the executable's folder and the working
            ' subfolder before LoadConfig runs.
            CONFIG_FILENAME = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, _
                    DEFAULT_WORKING_DIR, CONFIG_FILENAME)

            LoadConfig()
            ' The locations of all 16 inputs and their configuration buttons are stored after
            ' LoadConfig. Indices 0 to 15 match the two lists.
            entradas_positions = New Point(15) {}
            entradas_conf_positions = New Point(15) {}
            For i As Byte = 0 To 15
                entradas_positions(i) = entradas(i).Location
                entradas_conf_positions(i) = entradas_conf(i).Location
            Next

            ' The device object exists only after a login of level 3 or more, which is why most
            ' handlers below first test it for Nothing and for a connection.
            neo = New NEO240EN()

            ' The test-mode group sits 7 pixels from the bottom-right corner of its parent, and
            ' the live-sources group sits 4 pixels to its left. A parent of 800x600 and a group of
            ' 200x100 give (593, 493); a live-sources group 150 wide then lands at (439, 493).
            groupAudioTestMode.Location = New Point(groupAudioTestMode.Parent.Width - groupAudioTestMode.Size.Width - 7, groupAudioTestMode.Parent.Height - groupAudioTestMode.Size.Height - 7)
            groupLiveSourcesTest.Location = groupAudioTestMode.Location - New Point(groupLiveSourcesTest.Size.Width + 4, 0)
            Iniciado = True
            Automatico = False
            entradas(0).Checked = True
            lineas(0).BorderColor = colorOn
            Automatico = True
            ' With the form complete, the last-action time, button enablement and access-level
            ' controls are refreshed before the level is logged.
            SetLastActionTime()
            UpdateButtonsEnabled()
            updateControllersAccessLevel()
            addMessage("User access level is L" & userAccessLevel.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Deletes every ARP cache entry by writing "arp -d *" and then "exit" to a hidden cmd process
    ''' through its redirected standard input. The Using block does not wait for the process to end;
    ''' disposing only releases the Process object, so the commands may still be running when this
    ''' returns.
    ''' </summary>
    Private Sub ClearArpCache()


        Dim arpProcess As ProcessStartInfo = New ProcessStartInfo("cmd")
        arpProcess.CreateNoWindow = True
        arpProcess.RedirectStandardInput = True
        arpProcess.RedirectStandardOutput = True
        arpProcess.UseShellExecute = False

        Using proc As Process = Process.Start(arpProcess)
            ' clears system cara pata
            proc.StandardInput.WriteLine("arp -d *")

            ' exit the child process
            proc.StandardInput.WriteLine("exit")
        End Using


    End Sub

    ''' <summary>
    ''' Reads the link time stored in this executable's PE header. The 32-bit value at byte 60 gives
    ''' the offset of the PE header, and the TimeDateStamp lies 8 bytes past it, counted in seconds
    ''' since the Unix epoch.
    ''' </summary>
    Private Function RetrieveLinkerTimestamp() As DateTime
        Dim filePath As String = System.Reflection.Assembly.GetCallingAssembly.Location
        Const c_PeHeaderOffset As Integer = 60
        Const c_LinkerTimestampOffset As Integer = 8
        ' Only the first 2048 bytes are read, so the header offset plus 12 must fall inside them.
        Dim b(2047) As Byte
        Dim s As Stream = Nothing
        Try
            s = New FileStream(filePath, FileMode.Open, FileAccess.Read)
            s.Read(b, 0, 2048)
        Finally
            If Not (s Is Nothing) Then
                s.Close()
            End If
        End Try
        Dim i As Integer = BitConverter.ToInt32(b, c_PeHeaderOffset)
        Dim SecondsSince1970 As Integer = BitConverter.ToInt32( _
           b, i + c_LinkerTimestampOffset)
        Dim dt As New DateTime(1970, 1, 1, 0, 0, 0)
        dt = dt.AddSeconds(SecondsSince1970)
        ' The local offset is added in whole hours only, so +5:30 adds 5 hours. A stamp of 86400
        ' is one day past the epoch before that adjustment.
        dt = dt.AddHours(TimeZone.CurrentTimeZone.GetUtcOffset(dt).Hours)
        Return dt
    End Function

    ''' <summary>
    ''' Closes each tracked modeless tool that still holds a reference. The fields are left set
    ''' here, and Form_Closing clears them afterwards.
    ''' </summary>
    Private Sub CloseAllSubforms()
        If Not vumetersPanel Is Nothing Then
            vumetersPanel.Close()
        End If
        If Not formAmpSup Is Nothing Then
            formAmpSup.Close()
        End If
        If Not formEvents Is Nothing Then
            formEvents.Close()
        End If
        If Not formZM Is Nothing Then
            formZM.Close()
        End If
        If Not formFlexMaster Is Nothing Then
            formFlexMaster.Close()
        End If
        If Not formTrace Is Nothing Then
            formTrace.Close()
        End If
        If Not formSime Is Nothing Then
            formSime.Close()
        End If
        If Not serialPortsForm Is Nothing Then
            serialPortsForm.Close()
        End If
        If Not formAcsiDevices Is Nothing Then
            formAcsiDevices.Close()
        End If
        If Not formAcsiDevices2 Is Nothing Then
            formAcsiDevices2.Close()
        End If
        If Not formGpio Is Nothing Then
            formGpio.Close()
        End If
        If Not formEtxComm Is Nothing Then
            formEtxComm.Close()
        End If
        If Not formSys Is Nothing Then
            formSys.Close()
        End If
        If Not formPresets Is Nothing Then
            formPresets.Close()
        End If
        If Not formAudioMsg Is Nothing Then
            formAudioMsg.Close()
        End If
        If Not formSupervision Is Nothing Then
            formSupervision.Close()
        End If
        If Not formUdpClientsInfo Is Nothing Then
            formUdpClientsInfo.Close()
        End If
        If Not formUdpPassAccess Is Nothing Then
            formUdpPassAccess.Close()
        End If
        If Not formDelays Is Nothing Then
            formDelays.Close()
        End If
    End Sub


    ''' <summary>
    ''' Tears down in a fixed order: audio test mode first, then the subforms that were built with
    ''' the device object, and last the device itself, so no subform outlives the connection it
    ''' uses.
    ''' </summary>
    Private Sub Form_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) _
    Handles Me.Closing
        ' The test mode is switched off by unchecking it and calling the timer handler directly
        ' eleven times (i = 0 to 10), with a 100 ms pause each time. Closing can therefore block
        ' the UI for about 1.1 seconds.
        If rbAudioTestModeON.Checked Then
            For i As Integer = 0 To 10
                rbAudioTestModeON.Checked = False
                TimerAudioTestMode_Tick(sender, Nothing) ' para forzar el desactivado
                Thread.Sleep(100) ' ESPERO A QUE TERMINE
            Next
        End If

        CloseAllSubforms()

        ' References are released so that any later check on these fields sees Nothing.
        vumetersPanel = Nothing
        formAmpSup = Nothing
        formEvents = Nothing
        formZM = Nothing
        formFlexMaster = Nothing
        formTrace = Nothing
        formSime = Nothing
        serialPortsForm = Nothing
        formAcsiDevices = Nothing
        formAcsiDevices2 = Nothing
        formGpio = Nothing
        formEtxComm = Nothing
        formSys = Nothing
        formPresets = Nothing
        formAudioMsg = Nothing
        formSupervision = Nothing
        formUdpClientsInfo = Nothing
        formUdpPassAccess = Nothing
        formDelays = Nothing

        ' pClose is called only when the device object exists, which is not the case after a
        ' rejected login.
        If Not neo Is Nothing Then
            neo.pClose()
        End If

        neo = Nothing
    End Sub


    ''' <summary>
    ''' Opens the modal input settings dialog for buttons 1-8, passing the button number minus
    ''' firstInputLocation. With firstInputLocation = 0, button 3 gives 3; with 1, it gives 2. Byte
    ''' arithmetic is checked, so an offset larger than the number raises OverflowException, and a
    ''' sender that matches no button keeps 0.
    ''' </summary>
    Private Sub InputConfigurate(sender As Object, e As EventArgs) _
    Handles btnInConf1.Click, btnInConf2.Click, btnInConf3.Click, btnInConf4.Click, btnInConf5.Click, _
    btnInConf6.Click, btnInConf8.Click, btnInConf7.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            Dim btnID As Byte
            If sender.Equals(Me.btnInConf1) Then
                btnID = 1
            ElseIf sender.Equals(Me.btnInConf2) Then
                btnID = 2
            ElseIf sender.Equals(Me.btnInConf3) Then
                btnID = 3
            ElseIf sender.Equals(Me.btnInConf4) Then
                btnID = 4
            ElseIf sender.Equals(Me.btnInConf5) Then
                btnID = 5
            ElseIf sender.Equals(Me.btnInConf6) Then
                btnID = 6
            ElseIf sender.Equals(Me.btnInConf7) Then
                btnID = 7
            ElseIf sender.Equals(Me.btnInConf8) Then
                btnID = 8
            End If
            btnID -= firstInputLocation

            ' ShowDialog blocks until the dialog closes and Dispose then frees it, so modal
            ' dialogs are rebuilt on every click.
            Dim CFG_FORM As New formInputConfig(neo, btnID, Me.Location, userAccessLevel)
            CFG_FORM.ShowDialog()
            CFG_FORM.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same button-to-number mapping as InputConfigurate for outputs 1-8, but with no
    ''' offset. Outputs 9 and 10 have their own handlers below.
    ''' </summary>
    Private Sub OutputConfigurate(sender As Object, e As EventArgs) _
    Handles btnOutConf1.Click, btnOutConf2.Click, btnOutConf3.Click, btnOutConf4.Click, btnOutConf5.Click, _
    btnOutConf6.Click, btnOutConf7.Click, btnOutConf8.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            Dim btnID As Byte
            If sender.Equals(Me.btnOutConf1) Then
                btnID = 1
            ElseIf sender.Equals(Me.btnOutConf2) Then
                btnID = 2
            ElseIf sender.Equals(Me.btnOutConf3) Then
                btnID = 3
            ElseIf sender.Equals(Me.btnOutConf4) Then
                btnID = 4
            ElseIf sender.Equals(Me.btnOutConf5) Then
                btnID = 5
            ElseIf sender.Equals(Me.btnOutConf6) Then
                btnID = 6
            ElseIf sender.Equals(Me.btnOutConf7) Then
                btnID = 7
            ElseIf sender.Equals(Me.btnOutConf8) Then
                btnID = 8
            End If
            Dim CFG_FORM As New formOutputConfig(neo, btnID, Me.Location, userAccessLevel)
            CFG_FORM.ShowDialog()
            CFG_FORM.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Single-instance modeless pattern shared by most tools below. A disposed window's reference
    ''' is dropped, a new window is created and shown only when none is alive, and the window is
    ''' brought to the front either way. A connected device is required.
    ''' </summary>
    Private Sub btnOpenVumeters_Click(sender As System.Object, e As System.EventArgs) Handles btnOpenVumeters.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            If Not vumetersPanel Is Nothing AndAlso vumetersPanel.IsDisposed Then
                vumetersPanel = Nothing
            End If
            If vumetersPanel Is Nothing Then
                vumetersPanel = New formVumeters(neo, Me.Location, False)
                vumetersPanel.Show()
            End If
            vumetersPanel.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' The supervision window follows the same single-instance pattern and also receives the user's
    ''' access level.
    ''' </summary>
    Private Sub btnSupervision_Click(sender As System.Object, e As System.EventArgs) Handles btnSupervision.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            If Not formSupervision Is Nothing AndAlso formSupervision.IsDisposed Then
                formSupervision = Nothing
            End If
            If formSupervision Is Nothing Then
                formSupervision = New formSupervisionConfig(neo, Me.Location, False, Me.userAccessLevel)
                formSupervision.Show()
            End If
            formSupervision.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Output button 9 opens the record settings as a modal dialog, rebuilt on each click.
    ''' </summary>
    Private Sub recordOutConfig(sender As Object, e As EventArgs) Handles btnOutConf9.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            Dim REC_FORM As New formRecordConfig(neo, Me.Location)
            REC_FORM.ShowDialog()
            REC_FORM.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Output button 10 opens the monitor settings in the same modal way.
    ''' </summary>
    Private Sub monitorOutConfig(sender As Object, e As EventArgs) Handles btnOutConf10.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            Dim REC_FORM As New formMonitorConfig(neo, Me.Location)
            REC_FORM.ShowDialog()
            REC_FORM.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The GPIO window is single-instance and receives the access level.
    ''' </summary>
    Private Sub btnGPIOConfig_Click(sender As System.Object, e As System.EventArgs) Handles btnGPIOConfig.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            If Not formGpio Is Nothing AndAlso formGpio.IsDisposed Then
                formGpio = Nothing
            End If
            If formGpio Is Nothing Then
                formGpio = New formGPIO(neo, Me.Location, False, userAccessLevel)
                formGpio.Show()
            End If
            formGpio.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' All eight Cobranet buttons open the same dialog; which button was pressed is not passed on.
    ''' </summary>
    Private Sub btnCobranetConfig_click(sender As Object, e As EventArgs) _
    Handles btnConfigCobranet1.Click, btnConfigCobranet2.Click, btnConfigCobranet3.Click,
        btnConfigCobranet4.Click, btnConfigCobranet5.Click, btnConfigCobranet6.Click, btnConfigCobranet7.Click, btnConfigCobranet8.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            Dim CFG_FORM As New formCobranetConfig(neo, Me.Location)
            CFG_FORM.ShowDialog()
            CFG_FORM.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Cobranet information opens as a modal dialog that is disposed on return.
    ''' </summary>
    Private Sub btnCobranetInfo_Click(sender As System.Object, e As System.EventArgs) Handles btnCobranetInfo.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            Dim INFO_FORM As New formCobranetInfo(neo, Me.Location, False)
            INFO_FORM.ShowDialog()
            INFO_FORM.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' This emulator needs no connection. It is built from the text in textIP at the first click,
    ''' and a live window keeps that address until it is disposed.
    ''' </summary>
    Private Sub btnSimeTest_Click(sender As System.Object, e As System.EventArgs) Handles btnSimeTest.Click
        If Not formSime Is Nothing AndAlso formSime.IsDisposed Then
            formSime = Nothing
        End If
        If formSime Is Nothing Then
            formSime = New formSimeEmulation(Me.textIP.Text, Me.Location, False)
            formSime.Show()
        End If
        formSime.BringToFront()
    End Sub

    ''' <summary>
    ''' There is no connection check here, so the trace window receives neo whether or not it is
    ''' connected.
    ''' </summary>
    Private Sub btnTrace_Click(sender As System.Object, e As System.EventArgs) Handles btnTrace.Click
        If Not formTrace Is Nothing AndAlso formTrace.IsDisposed Then
            formTrace = Nothing
        End If
        If formTrace Is Nothing Then
            formTrace = New formNeoTrace(neo, Me.Location, False)
            formTrace.Show()
        End If
        formTrace.BringToFront()
    End Sub

    ''' <summary>
    ''' The save dialog opens in the device's working folder when a device object exists and
    ''' suggests a default name. On OK, the device writes the full entry list to the absolute path
    ''' chosen.
    ''' </summary>
    Private Sub btnPrintLogEntries_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintLogEntries.Click
        Dim fileDialog As New SaveFileDialog

        fileDialog.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        fileDialog.FilterIndex = 1
        If Not neo Is Nothing Then
            fileDialog.InitialDirectory = Path.GetFullPath(neo.NEOLDAWorkingPath)
        End If
        fileDialog.FileName = "NEO log entries list.txt"
        If fileDialog.ShowDialog() = DialogResult.OK Then
            neo.foLogGenerateFullEntriesLists(Path.GetFullPath(fileDialog.FileName))
        End If
    End Sub

    ''' <summary>
    ''' The UDP socket tool takes no device and follows the single-instance pattern.
    ''' </summary>
    Private Sub btnHercules_Click(sender As System.Object, e As System.EventArgs) Handles btnHercules.Click
        If Not formUdpTool Is Nothing AndAlso formUdpTool.IsDisposed Then
            formUdpTool = Nothing
        End If
        If formUdpTool Is Nothing Then
            formUdpTool = New formUdpSckTool(Me.Location, False)
            formUdpTool.Show()
        End If
        formUdpTool.BringToFront()
    End Sub

    ''' <summary>
    ''' The Flexnet master window opens only when the device reports itself as master; for other
    ''' devices the click does nothing.
    ''' </summary>
    Private Sub btnFlexnet_Click(sender As System.Object, e As System.EventArgs) Handles btnFlexnet.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            ' dos ventanas simultaneas de audiomessages me estan petando el apr0xy
            Dim closeBeforeOpen As Boolean = False
            ' closeBeforeOpen is True when no live window exists, either never created or
            ' disposed, and then a fresh window is built. A live window is only raised.
            If neo.NeoConfig.deviceInfo.master Then
                If formFlexMaster Is Nothing Then
                    closeBeforeOpen = True
                Else
                    If formFlexMaster.IsDisposed Then
                        closeBeforeOpen = True
                    Else
                        closeBeforeOpen = False
                    End If
                End If
                If closeBeforeOpen Then
                    formFlexMaster = Nothing
                    formFlexMaster = New formFlexnetMaster(neo, Me.Location, False, 3)
                    formFlexMaster.Show()
                End If
                ' The 100 ms pause runs on the UI thread before the window is raised, whether or
                ' not it was just created.
                Thread.Sleep(100)
                formFlexMaster.BringToFront()
            End If
        End If
    End Sub


    ''' <summary>
    ''' The priority input settings open as a modal dialog, rebuilt on each click.
    ''' </summary>
    Private Sub btnPrioInConfig_Click(sender As System.Object, e As System.EventArgs) Handles btnPrioConfig.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            Dim CFG_FORM As New formPrioInConfig(neo, Me.Location, False)
            CFG_FORM.ShowDialog()
            CFG_FORM.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The events window is single-instance and needs a connected device.
    ''' </summary>
    Private Sub btnEvents_Click(sender As System.Object, e As System.EventArgs) Handles btnEvents.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            If Not formEvents Is Nothing AndAlso formEvents.IsDisposed Then
                formEvents = Nothing
            End If
            If formEvents Is Nothing Then
                formEvents = New formEvents(neo, Me.Location, False)
                formEvents.Show()
            End If
            formEvents.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Without a connected device, the messages window opens modal in its device-less form and is
    ''' disposed and released on return. With a device, it opens modeless with neo and stays
    ''' tracked. If a live tracked window already exists, the click does nothing, and the window is
    ''' not brought forward.
    ''' </summary>
    Private Sub btnAudioMsg_Click(sender As System.Object, e As System.EventArgs) Handles btnAudioMsg.Click
        Dim closeBeforeOpen As Boolean = False
        If neo Is Nothing OrElse neo.Connected = False Then
            closeBeforeOpen = True
        Else
            closeBeforeOpen = False
        End If
        If Not formAudioMsg Is Nothing AndAlso formAudioMsg.IsDisposed Then
            formAudioMsg = Nothing
        End If
        If formAudioMsg Is Nothing Then
            If closeBeforeOpen Then
                formAudioMsg = New formAudioMessages(Me.Location, False)
                formAudioMsg.ShowDialog()
                formAudioMsg.Dispose()
                formAudioMsg = Nothing
            Else
                ' debo tener en cuenta que el controlador está configurado como MASTER porque he creado el audiomessages con neo
                formAudioMsg = New formAudioMessages(neo, Me.Location, False)
                formAudioMsg.Show()
                formAudioMsg.BringToFront()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The system window is single-instance and receives the access level.
    ''' </summary>
    Private Sub btnSystem_Click(sender As System.Object, e As System.EventArgs) Handles btnSystem.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            If Not formSys Is Nothing AndAlso formSys.IsDisposed Then
                formSys = Nothing
            End If
            If formSys Is Nothing Then
                formSys = New formSystem(neo, Me.Location, userAccessLevel, False)
                formSys.Show()
            End If
            formSys.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' The ETX communication tool is single-instance and receives the access level.
    ''' </summary>
    Private Sub btnETXComm_Click(sender As System.Object, e As System.EventArgs) Handles btnETXComm.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            If Not formEtxComm Is Nothing AndAlso formEtxComm.IsDisposed Then
                formEtxComm = Nothing
            End If
            If formEtxComm Is Nothing Then
                formEtxComm = New formETXCommTool(neo, Me.Location, False, userAccessLevel)
                formEtxComm.Show()
            End If
            formEtxComm.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Stale references to both ACSI windows are dropped first, then the device's ETX firmware
    ''' version picks one. Below 140 (for example 139), the older window opens, and its third
    ''' argument is True for any non-zero access level. At 140 and above, the newer window receives
    ''' the access level itself.
    ''' </summary>
    Private Sub btnAcsi_Click(sender As System.Object, e As System.EventArgs) Handles btnAcsi.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            If Not formAcsiDevices Is Nothing AndAlso formAcsiDevices.IsDisposed Then
                formAcsiDevices = Nothing
            End If
            If Not formAcsiDevices2 Is Nothing AndAlso formAcsiDevices2.IsDisposed Then
                formAcsiDevices2 = Nothing
            End If
            If neo.NeoConfig.deviceInfo.etxFwVer < 140 Then
                If formAcsiDevices Is Nothing Then
                    formAcsiDevices = New formAcsiDevices(neo, Me.Location, (userAccessLevel <> 0), 3)
                    formAcsiDevices.Show()
                End If
                formAcsiDevices.BringToFront()
            Else
                If formAcsiDevices2 Is Nothing Then
                    formAcsiDevices2 = New formAcsiDevices2(neo, Me.Location, False, userAccessLevel)
                    formAcsiDevices2.Show()
                End If
                formAcsiDevices2.BringToFront()
            End If
        End If
    End Sub

    ''' <summary>
    ''' While a firmware file is being sent, this button aborts the UDP transfers, restores its
    ''' caption and colour, and hides the progress bar. Otherwise it opens the modal firmware dialog
    ''' with the access level.
    ''' </summary>
    Private Sub btnFirmware_Click(sender As System.Object, e As System.EventArgs) Handles btnFirmware.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            If sending_firmware_file Then
                neo.foUdpFileAbortTransfers()
                btnFirmware.Text = "Files / Firmware"
                btnFirmware.ForeColor = Color.Black
                ProgressBar1.Visible = False
            Else
                Dim fStatus As New formFirmwareUpdate(neo, Me.Location, False, userAccessLevel)
                fStatus.ShowDialog()
                fStatus.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The measurements window is single-instance and is tracked in formAmpSup, which
    ''' CloseAllSubforms closes.
    ''' </summary>
    Private Sub btnAmpMeas_Click(sender As System.Object, e As System.EventArgs) Handles btnMeasurements.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            If Not formAmpSup Is Nothing AndAlso formAmpSup.IsDisposed Then
                formAmpSup = Nothing
            End If
            If formAmpSup Is Nothing Then
                formAmpSup = New formMeasurements(neo, Me.Location, False)
                formAmpSup.Show()
            End If
            formAmpSup.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' The presets window is single-instance and needs a connected device.
    ''' </summary>
    Private Sub btnPresets_Click(sender As System.Object, e As System.EventArgs) Handles btnPresets.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            If Not formPresets Is Nothing AndAlso formPresets.IsDisposed Then
                formPresets = Nothing
            End If
            If formPresets Is Nothing Then
                formPresets = New formPresets(neo, Me.Location, False)
                formPresets.Show()
            End If
            formPresets.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' The Adau test opens as a modal dialog that is disposed on return.
    ''' </summary>
    Private Sub btnAdauTest_Click(sender As System.Object, e As System.EventArgs) Handles btnAdauTest.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            Dim CFG_FORM As New formAdauTest(neo, Me.Location, False)
            CFG_FORM.ShowDialog()
            CFG_FORM.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Master devices get the single-instance zone manager window. Other devices get the extended
    ''' version as a modal dialog created on each click.
    ''' </summary>
    Private Sub btnZoneManager_Click(sender As System.Object, e As System.EventArgs) Handles btnZoneManager.Click
        If Not neo Is Nothing AndAlso neo.Connected Then
            If neo.NeoConfig.deviceInfo.master Then
                If Not formZM Is Nothing AndAlso formZM.IsDisposed Then
                    formZM = Nothing
                End If
                If formZM Is Nothing Then
                    formZM = New formZoneManager(neo, Me.Location, False, 3)
                    formZM.Show()
                End If
                formZM.BringToFront()
            Else
                Dim CFG_FORM As New formZoneManagerEx(neo, Me.Location, False)
                CFG_FORM.ShowDialog()
                CFG_FORM.Dispose()
            End If
        End If
    End Sub


End Class

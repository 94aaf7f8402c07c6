' Sets up the main device form and wires its configuration buttons and input-to-output matrix
' display. When the form is first shown, OnShown creates the shared NEO240EN device object `neo`
' and builds three parallel lists: 16 input radio buttons, 10 output checkboxes and 10 connecting
' lines. It then loads the configuration and selects input 1. Each configuration button opens a
' dialog that receives `neo` and the form's location. Vumeters, measurements and zone manager are
' instead single modeless windows, reused until closed. Automatico is set False while code changes
' the controls and set back to True afterwards.
Imports System.Drawing
Imports System.Net.Sockets
Imports System.Net
Imports System.IO
Imports MELDAREL.Device
Imports System.Linq


Partial Public Class MainFormTALDEZA
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Closes the device connection with pClose and then disposes the form; when `neo` is Nothing,
    ''' neither step runs.
    ''' </summary>
    Public Sub Dispose()

        If neo IsNot Nothing Then
            neo.pClose()
            Me.Dispose(True)
        End If
    End Sub

    ''' <summary>
    ''' Calls the parameterless Dispose above, so closing the window also closes the device
    ''' connection.
    ''' </summary>
    Private Sub MainFormTALDEZA_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub


    Protected Overrides Sub OnShown(ByVal e As EventArgs)
        MyBase.OnShown(e)

        Me.Icon = Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon).Clone()

        ' This single device instance is passed to every configuration dialog opened below.
        neo = New NEO240EN()

#Region "Elements Handler"
        ' List order matches the control numbering, so index 0 is rbInput1;
        ' matrixInputSelectionChanged relies on IndexOf against this list.
        entradas = New ArrayList(New RadioButton() {rbInput1, rbInput2, rbInput3, rbInput4, rbInput5, rbInput6, rbInput7, rbInput8, rbInput9, rbInput10, rbInput11, rbInput12, rbInput13, rbInput14, rbInput15, rbInput16})
        salidas = New ArrayList(New CheckBox() {chkOutput1, chkOutput2, chkOutput3, chkOutput4, chkOutput5, chkOutput6, chkOutput7, chkOutput8, chkOutput9, chkOutput10})
        ' Parallel to salidas: element k is the line drawn to output k.
        lineas = New ArrayList(New PowerPacks.LineShape() {LineShape1, LineShape2, LineShape3, LineShape4, LineShape5, LineShape6, LineShape7, LineShape8, LineShape9, LineShape10})

        ' Indices 0 to 9 give one slot per output; each slot holds the input index routed to that
        ' output.
        ReDim conexiones(9)
        ' Anchors line ends at the right edge of an input, a quarter of its height up; a 100x20
        ' button gives (100, -5). Outputs get 5 px to the left at the same height.
        margenInput = New Point(rbInput1.Size.Width, -0.25 * rbInput1.Size.Height)
        margenOutput = New Point(-5, -0.25 * chkOutput1.Size.Height)

        ' Runs over the 10 outputs only, so output k starts routed to input k and inputs 11 to 16
        ' start unrouted. The input checks here happen before Iniciado is set True, so the matrix
        ' handler returns early.
        Dim k As Byte
        For k = 0 To salidas.Count - 1
            conexiones(k) = k
            entradas(k).Checked = True
            salidas(k).Checked = True
            lineas(k).BorderColor = colorOff
            ' Point plus Size moves the output's location by margenOutput to place the line's end
            ' next to that output.
            lineas(k).EndPoint = CType(salidas(k).Location, Point) + CType(margenOutput, Size)
        Next

        ' Turns the bare file name into a full path under the application's base directory and
        ' working folder, before LoadConfig reads it.
        CONFIG_FILENAME = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, DEFAULT_WORKING_DIR, CONFIG_FILENAME)

        LoadConfig()

#End Region

        Iniciado = True
        Automatico = False
        entradas.Item(0).Checked = True
        lineas.Item(0).BorderColor = colorOn
        Automatico = True
        SetLastActionTime()


    End Sub


#Region "Config"

    ''' <summary>
    ''' On Error Resume Next lets any error in building or showing the dialog pass silently. nro is
    ''' the 1-based input number of the pressed button.
    ''' </summary>
    Private Sub InputConfigurate(sender As Object, e As System.EventArgs) Handles btnInConf1.Click, btnInConf2.Click, btnInConf3.Click, btnInConf4.Click, btnInConf5.Click, btnInConf6.Click, btnInConf7.Click, btnInConf8.Click
        On Error Resume Next
        Dim nro As Byte
        If sender.Equals(btnInConf1) Then
            nro = 1
        ElseIf sender.Equals(btnInConf2) Then
            nro = 2
        ElseIf sender.Equals(btnInConf3) Then
            nro = 3
        ElseIf sender.Equals(btnInConf4) Then
            nro = 4
        ElseIf sender.Equals(btnInConf5) Then
            nro = 5
        ElseIf sender.Equals(btnInConf6) Then
            nro = 6
        ElseIf sender.Equals(btnInConf7) Then
            nro = 7
        ElseIf sender.Equals(btnInConf8) Then
            nro = 8
        End If
        Dim formulario As New formInputConfig(neo, nro, Me.Location)
        formulario.ShowDialog()
        formulario.Dispose()
        formulario = Nothing
    End Sub

    ''' <summary>
    ''' Covers outputs 1 to 8 only; buttons 9 and 10 open the record and monitor dialogs below.
    ''' </summary>
    Private Sub OutputConfigurate(sender As Object, e As System.EventArgs) Handles btnOutConf1.Click, btnOutConf2.Click, btnOutConf3.Click, btnOutConf4.Click, btnOutConf5.Click, btnOutConf6.Click, btnOutConf7.Click, btnOutConf8.Click
        Dim nro As Byte

        If sender.Equals(btnOutConf1) Then
            nro = 1
        ElseIf sender.Equals(btnOutConf2) Then
            nro = 2
        ElseIf sender.Equals(btnOutConf3) Then
            nro = 3
        ElseIf sender.Equals(btnOutConf4) Then
            nro = 4
        ElseIf sender.Equals(btnOutConf5) Then
            nro = 5
        ElseIf sender.Equals(btnOutConf6) Then
            nro = 6
        ElseIf sender.Equals(btnOutConf7) Then
            nro = 7
        ElseIf sender.Equals(btnOutConf8) Then
            nro = 8
        End If

        Dim formulario As New formOutputConfig(neo, nro, Me.Location, 3)
        formulario.ShowDialog()
        formulario.Dispose()

    End Sub

    ''' <summary>
    ''' Keeps one modeless window: it is reused while open and recreated only after it was closed
    ''' and disposed. It is brought to the front in both cases.
    ''' </summary>
    Private Sub btnOpenVumeters_Click(sender As Object, e As EventArgs) Handles btnOpenVumeters.Click
        If Me.vumetersPanel IsNot Nothing AndAlso Me.vumetersPanel.IsDisposed Then
            Me.vumetersPanel = Nothing
        End If

        If Me.vumetersPanel Is Nothing Then
            Me.vumetersPanel = New formVumeters(neo, Me.Location, False)
            Me.vumetersPanel.Show()
        End If
        Me.vumetersPanel.BringToFront()

    End Sub

    Private Sub btnSupervision_Click(sender As Object, e As EventArgs) Handles btnSupervision.Click
        Dim formulario As New formSupervisionConfig(neo, Me.Location, False, 3)
        formulario.ShowDialog()
        formulario.Dispose()
    End Sub

    Private Sub recordOutConfig(sender As Object, e As EventArgs) Handles btnOutConf9.Click
        Dim formulario As New formRecordConfig(neo, Me.Location)
        formulario.ShowDialog()
        formulario.Dispose()
    End Sub

    Private Sub monitorOutConfig(sender As Object, e As EventArgs) Handles btnOutConf10.Click
        Dim formulario As New formMonitorConfig(neo, Me.Location)
        formulario.ShowDialog()
        formulario.Dispose()
    End Sub


    Private Sub btnGPIOConfig_Click(sender As Object, e As EventArgs) Handles btnGPIOConfig.Click
        Dim formulario As New formGPIO(neo, Me.Location, False, 3)
        formulario.ShowDialog()
        formulario.Close()
    End Sub

    ''' <summary>
    ''' All eight Cobranet buttons open the same dialog; which button was pressed is not passed on.
    ''' </summary>
    Private Sub btnCobranetConfig_click(sender As System.Object, e As System.EventArgs) Handles btnConfigCobranet1.Click, btnConfigCobranet2.Click, _
        btnConfigCobranet3.Click, btnConfigCobranet4.Click, btnConfigCobranet5.Click, btnConfigCobranet6.Click, btnConfigCobranet7.Click, btnConfigCobranet8.Click
        Dim formulario As New formCobranetConfig(neo, Me.Location)
        formulario.ShowDialog()
        formulario.Dispose()
    End Sub

    Private Sub btnCobranetInfo_Click(sender As Object, e As EventArgs) Handles btnCobranetInfo.Click
        Dim formulario As New formCobranetInfo(neo, Me.Location, False)
        formulario.ShowDialog()
        formulario.Dispose()
    End Sub

    Private Sub btnPrioInConfig_Click(sender As Object, e As EventArgs) Handles btnPrioConfig.Click
        Dim formulario As New formPrioInConfig(neo, Me.Location, False)
        formulario.ShowDialog()
        formulario.Dispose()
    End Sub


    ''' <summary>
    ''' Unlike the reused windows, any earlier events window is disposed and a fresh one is shown
    ''' each time.
    ''' </summary>
    Private Sub btnEvents_Click(sender As Object, e As EventArgs) Handles btnEvents.Click

        If formEvents IsNot Nothing Then
            formEvents.Dispose()
        End If
        formEvents = New formEvents(neo, Me.Location, False)
        formEvents.Show()

    End Sub

    ''' <summary>
    ''' Errors while opening or closing the messages dialog are skipped.
    ''' </summary>
    Private Sub btnAudioMsg_Click(sender As Object, e As EventArgs) Handles btnAudioMsg.Click
        On Error Resume Next

        Dim formAudioMessages As New formAudioMessages(neo, Me.Location, False)
        formAudioMessages.ShowDialog()
        formAudioMessages.Dispose()

    End Sub

    Private Sub ButtonSystem_Click(sender As Object, e As EventArgs) Handles btnSystem.Click
        Dim formulario As New formSystem(neo, Me.Location, 3, False)
        formulario.ShowDialog()
        formulario.Dispose()
    End Sub

    Private Sub btnAcsi_Click(sender As Object, e As EventArgs) Handles btnAcsi.Click
        Dim formulario As New formAcsiDevices(neo, Me.Location, False, 3)
        formulario.ShowDialog()
        formulario.Dispose()
    End Sub

    Private Sub btnFirmware_Click(sender As Object, e As EventArgs) Handles btnFirmware.Click
        Dim formulario As New formFirmwareUpdate(neo, Me.Location, False, 3)
        formulario.ShowDialog()
        formulario.Dispose()
    End Sub

    ''' <summary>
    ''' Same single-window pattern as the vumeters button.
    ''' </summary>
    Private Sub btnAmpMeas_Click(sender As Object, e As EventArgs) Handles btnAmpMeas.Click
        If Me.formAmpSup IsNot Nothing AndAlso Me.formAmpSup.IsDisposed Then
            Me.formAmpSup = Nothing
        End If

        If Me.formAmpSup Is Nothing Then
            Me.formAmpSup = New formMeasurements(neo, Me.Location, False)
            Me.formAmpSup.Show()
        End If
        Me.formAmpSup.BringToFront()

    End Sub

    Private Sub btnPresets_Click(sender As Object, e As EventArgs) Handles btnPresets.Click
        Dim formulario As New formPresets(neo, Me.Location, False)
        formulario.ShowDialog()
        formulario.Dispose()
    End Sub

    Private Sub btnAdauTest_Click(sender As Object, e As EventArgs) Handles btnAdauTest.Click
        Dim formulario As New formAdauTest(neo, Me.Location, False)
        formulario.ShowDialog()
        formulario.Dispose()
    End Sub

    ''' <summary>
    ''' Same single-window pattern, for the zone manager.
    ''' </summary>
    Private Sub btnZoneManager_Click(sender As System.Object, e As System.EventArgs) Handles btnZoneManager.Click
        If formZM IsNot Nothing AndAlso formZM.IsDisposed Then
            formZM = Nothing
        End If

        If formZM Is Nothing Then
            formZM = New formZoneManager(neo, Me.Location, False, 3)
            formZM.Show()
        End If
        formZM.BringToFront()
    End Sub

    Private Sub btnSerialPorts_Click(sender As Object, e As EventArgs) Handles btnSerialPorts.Click
        Dim formulario As New formSerialPorts(neo, Me.Location, False, 3)
        formulario.ShowDialog()
        formulario.Dispose()
    End Sub

#End Region

#Region "Matrix"


    ''' <summary>
    ''' Shared by all 16 inputs. Unchecked senders are ignored, because a radio group raises
    ''' CheckedChanged for the button losing its check as well. With the initial routing, choosing
    ''' rbInput3 gives index 2: only output 3 is lit and checked. Choosing rbInput12 (index 11)
    ''' matches no entry, so every output is cleared.
    ''' </summary>
    Private Sub matrixInputSelectionChanged(sender As Object, e As EventArgs) Handles rbInput11.CheckedChanged, rbInput8.CheckedChanged, rbInput7.CheckedChanged, rbInput6.CheckedChanged, rbInput5.CheckedChanged, rbInput4.CheckedChanged, rbInput3.CheckedChanged, rbInput2.CheckedChanged, rbInput16.CheckedChanged, rbInput15.CheckedChanged, rbInput14.CheckedChanged, rbInput13.CheckedChanged, rbInput12.CheckedChanged, rbInput10.CheckedChanged, rbInput9.CheckedChanged, rbInput1.CheckedChanged
        If Iniciado = False Or Not sender.Checked Then
            Exit Sub
        End If
        Automatico = False
        SetLastActionTime()

        Dim index As Byte = entradas.IndexOf(sender)
        Dim k As Byte
        ' Each output is lit and checked when it is routed to the chosen input, and dimmed and
        ' unchecked otherwise.
        For k = 0 To salidas.Count - 1
            If conexiones(k) = index Then
                lineas(k).BorderColor = colorOn
                salidas(k).Checked = True
            Else
                lineas(k).BorderColor = colorOff
                salidas(k).Checked = False
            End If
        Next
        Automatico = True
    End Sub

#End Region
End Class

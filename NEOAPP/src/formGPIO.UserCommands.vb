' Turns user actions on the GPIO form into commands on the neo device object: ISL manual line
' control, GPIO pin direction and level, and override zones. Most handlers return until Iniciado
' is set, and they also return while Automatico is set, so values the form writes itself are not
' sent back to the device. The two bulk GPIO buttons set Automatico and disable the GPIO group
' around their loops, which keeps the per-pin label handlers quiet meanwhile. Pins, ISL lines and
' override channels are numbered from 1 on the device and are found by the sender's position in
' the form's control lists. SetFormMode lays the form out again for master and 4-channel modes.
Partial Public Class formGPIO
    Inherits System.Windows.Forms.Form

    'CANAL5-8
    ''' <summary>
    ''' Acts only once the form is loaded and only when the mode differs from the one already
    ''' applied.
    ''' </summary>
    Private Sub SetFormMode(ByVal master As Boolean, ByVal ext4Ch As Boolean)
        If Iniciado = True AndAlso (formModeMaster <> master Or formModeExt4Ch <> ext4Ch) Then

            Me.GroupBoxGPIO.Visible = master
            Me.btnAllGpioInputs.Visible = master
            Me.btnAllGpioOutputs.Visible = master

            ' dPos is how far everything below the GPIO group moves. It is non-zero only when the
            ' master flag flips. For example, with a group 120 high, turning master on moves the
            ' controls down 128 and turning it off moves them up 128. A change of ext4Ch alone
            ' gives 0.
            Dim dPos As Integer
            If formModeMaster = master Then
                dPos = 0
            ElseIf master Then
                dPos = Me.GroupBoxGPIO.Size.Height + 8
            Else
                dPos = 0 - Me.GroupBoxGPIO.Size.Height - 8
            End If
            Me.GroupCIE.Location = New Point(Me.GroupCIE.Location.X, Me.GroupCIE.Location.Y + dPos)
            Me.GroupEOL.Location = New Point(Me.GroupEOL.Location.X, Me.GroupEOL.Location.Y + dPos)
            Me.GroupEPS.Location = New Point(Me.GroupEPS.Location.X, Me.GroupEPS.Location.Y + dPos)
            Me.btnBack.Location = New Point(Me.btnBack.Location.X, Me.btnBack.Location.Y + dPos)
            Me.btnBack.BringToFront()

            ' Channels 5 to 8 are hidden only in a non-master 4-channel setup. Every other
            ' combination shows all eight.
            Me.panelOv5to8.Visible = master Or Not ext4Ch
            Me.panelTestOv5to8.Visible = master Or Not ext4Ch

            Me.labelCIETitleCh5.Visible = master Or Not ext4Ch
            Me.labelCIETitleCh6.Visible = master Or Not ext4Ch
            Me.labelCIETitleCh7.Visible = master Or Not ext4Ch
            Me.labelCIETitleCh8.Visible = master Or Not ext4Ch

            Me.labelEOLTitleCh5.Visible = master Or Not ext4Ch
            Me.labelEOLTitleCh6.Visible = master Or Not ext4Ch
            Me.labelEOLTitleCh7.Visible = master Or Not ext4Ch
            Me.labelEOLTitleCh8.Visible = master Or Not ext4Ch

            ' The lists are zero-based, so items 4 to 7 are channels 5 to 8.
            For index As Integer = 4 To 7
                labelsCieZxValues.Item(index).Visible = master Or Not ext4Ch
                labelsCieZxStatus.Item(index).Visible = master Or Not ext4Ch
                labelsEOL_A.Item(index).Visible = master Or Not ext4Ch
                labelsEOL_B.Item(index).Visible = master Or Not ext4Ch
            Next index

            ' Storing the applied mode here is what lets the next call compare against it.
            ' Together with the height change below, this keeps the shift from being added twice.
            formModeMaster = master
            formModeExt4Ch = ext4Ch
            Me.Size = New Size(Me.Size.Width, Me.Size.Height + dPos)

        End If

    End Sub

    Private Sub ISLConfiguration_CheckedChanged(sender As Object, e As EventArgs) Handles chkLine1A.CheckedChanged, chkLine2A.CheckedChanged, chkLine3A.CheckedChanged, chkLine4A.CheckedChanged,
                                                                                    chkLine5A.CheckedChanged, chkLine6A.CheckedChanged, chkLine7A.CheckedChanged, chkLine8A.CheckedChanged,
                                                                                    chkLine1B.CheckedChanged, chkLine2B.CheckedChanged, chkLine3B.CheckedChanged, chkLine4B.CheckedChanged,
                                                                                    chkLine5B.CheckedChanged, chkLine6B.CheckedChanged, chkLine7B.CheckedChanged, chkLine8B.CheckedChanged,
                                                                                    chkSpare1.CheckedChanged, chkSpare2.CheckedChanged, chkSpare3.CheckedChanged, chkSpare4.CheckedChanged,
                                                                                    chkSpare5.CheckedChanged, chkSpare6.CheckedChanged, chkSpare7.CheckedChanged, chkSpare8.CheckedChanged
        ' Any box in a column gives the same index. The command always carries all three boxes of
        ' that index, so one click resends the current spare, A and B states together.
        If Iniciado = False OrElse Automatico = True Then Exit Sub 'Se esta configurando, así que de momento, no actua

        Dim index As Integer
        ' Example: chkLine3B is not found in checksISLLineA, is found in checksISLLineB at
        ' position 2, and so gives index 3. A sender in none of the lists is ignored.
        If checksISLLineA.IndexOf(sender) >= 0 Then
            index = checksISLLineA.IndexOf(sender) + 1
        ElseIf checksISLLineB.IndexOf(sender) >= 0 Then
            index = checksISLLineB.IndexOf(sender) + 1
        ElseIf checksISLSpare.IndexOf(sender) >= 0 Then
            index = checksISLSpare.IndexOf(sender) + 1
        Else
            Exit Sub
        End If

        ' The Object cast makes the Checked reads late-bound, and each list index is one less than
        ' the device index.
        neo.foSetISLManualControl(index, CType(checksISLSpare.Item(index - 1), Object).Checked, CType(checksISLLineA.Item(index - 1), Object).Checked, CType(checksISLLineB.Item(index - 1), Object).Checked)

    End Sub

    Private Sub btnClearISLManualControl_Click(sender As Object, e As EventArgs) Handles btnClearISLManualControl.Click
        If Iniciado = False OrElse Automatico = True Then Exit Sub 'Se esta configurando, así que de momento, no actua
        ' 0 is the only argument sent here.
        neo.foSetClearISLManualControl(0)
    End Sub


    Private Sub chkAllSpare_Click(sender As Object, e As EventArgs) Handles chkAllSpare.Click, chkAllA.Click,
                                                                            chkAllB.Click

        Dim checksAll As ArrayList = Nothing

        ' These are counts of checked and unchecked boxes in the chosen column. Which column is
        ' used depends only on which of the three "all" boxes raised the click.
        Dim A_TurnOn As UInt16 = 0 'Cuantos hay que accionar para encender
        Dim A_TurnOff As UInt16 = 0 'Cuantos hay que apagar
        If sender.Equals(chkAllSpare) Then
            checksAll = checksISLSpare
        End If
        If sender.Equals(chkAllA) Then
            checksAll = checksISLLineA
        End If
        If sender.Equals(chkAllB) Then
            checksAll = checksISLLineB
        End If

        For Each check As CheckBox In checksAll
            If check.Checked = True Then
                A_TurnOn += 1
            Else
                A_TurnOff += 1
            End If
        Next check

        ' With eight boxes, 5 checked and 3 not turns all on. With 3 checked and 5 not, all are
        ' turned off. With none checked, all are turned on. With all 8 checked, A_TurnOff is 0 and
        ' all are turned off. Ties turn all on.
        If (A_TurnOn >= A_TurnOff Or A_TurnOn = 0) And A_TurnOff <> 0 Then
            ' Automatico is not set here, so each box whose state actually changes raises
            ' ISLConfiguration_CheckedChanged and sends its own command.
            For Each check As CheckBox In checksAll
                check.Checked = True
            Next
        Else
            For Each check As CheckBox In checksAll
                check.Checked = False
            Next
        End If

    End Sub

    Private Sub changeAllGpioLevel(sender As Object, e As EventArgs) Handles btnAllGpioHigh.Click, btnAllGpioLow.Click
        ' Poner todos a un determinado valor
        If Iniciado = False OrElse neo Is Nothing OrElse neo.Connected = False Then Exit Sub

        Dim level As Byte
        ' Any sender other than the Low button means high.
        If sender.Equals(btnAllGpioLow) Then
            level = 0
        Else
            level = 1
        End If

        ' Automatico and the disabled group keep the pin label and zone handlers from acting while
        ' the loop sends one command per pin.
        Automatico = True
        Me.GroupBoxGPIO.Enabled = False
        Cursor = Cursors.WaitCursor

        For index As Integer = 1 To neo.NeoConfig.ioPins.gpio.Length
            ' Only pins the configuration marks as outputs get the new level. Inputs are skipped,
            ' and the direction argument 0 keeps each as an output.
            If neo.NeoConfig.ioPins.gpio(index - 1).dirOutput Then neo.foSetGPIOPinConfig(index, 0, level, False)
        Next index

        Cursor = Cursors.Default
        Me.GroupBoxGPIO.Enabled = True
        Automatico = False

    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets every pin as input (direction 1) or as output (direction 0) at low level.
    ''' </summary>
    Private Sub changeAllGpioDirection(sender As Object, e As EventArgs) Handles btnAllGpioInputs.Click, btnAllGpioOutputs.Click
        If Iniciado = False OrElse neo Is Nothing OrElse neo.Connected = False Then Exit Sub

        Dim direction As Byte
        If sender.Equals(btnAllGpioInputs) Then
            direction = 1
        Else
            direction = 0
        End If

        Automatico = True
        Me.GroupBoxGPIO.Enabled = False
        Cursor = Cursors.WaitCursor

        For index As Integer = 1 To neo.NeoConfig.ioPins.gpio.Length
            ' Every pin from 1 up to the configured count gets a command, whatever its current
            ' direction.
            neo.foSetGPIOPinConfig(index, direction, 0, False)
        Next index

        Cursor = Cursors.Default
        Me.GroupBoxGPIO.Enabled = True
        Automatico = False
    End Sub

    ''' <summary>
    ''' Flips a pin's direction and keeps the level it reads. Pin number is the label's position in
    ''' labelsDir plus 1; pins the device does not have (shown X) do nothing.
    ''' </summary>
    Private Sub labelDir_Click(sender As Object, e As EventArgs) Handles labelDir1.Click, labelDir2.Click, labelDir3.Click, labelDir4.Click, labelDir5.Click, labelDir6.Click, labelDir7.Click, labelDir8.Click, labelDir9.Click, labelDir10.Click, labelDir11.Click, labelDir12.Click, labelDir13.Click, labelDir14.Click, labelDir15.Click, labelDir16.Click
        If Iniciado = False OrElse Automatico = True Then Exit Sub
        If neo Is Nothing OrElse Not neo.Connected Then Exit Sub

        ' IndexOf gives -1 for an unknown sender, so pinIdx becomes 0 and the range check below
        ' rejects it. The same check rejects labels past the device's pin count.
        Dim pinIdx As Integer = labelsDir.IndexOf(sender) + 1
        If pinIdx < 1 OrElse pinIdx > neo.NeoConfig.ioPins.gpio.Length Then Exit Sub

        ' The level kept is the one the pin reads now (labelsVal is only redrawn for outputs).
        Dim valor As Byte = If(neo.NeoConfig.ioPins.gpio(pinIdx - 1).currValue, 1, 0)
        Dim dir As Byte
        ' The labels are switched right away; the next redraw shows what the device took.
        If sender.Text = textoIn Then
            ' Direction 0 is output, matching the bulk buttons. The value label is shown only for
            ' outputs.
            dir = 0
            labelsDir(pinIdx - 1).Text = textoOut
            labelsDir(pinIdx - 1).ForeColor = textoOutColor
            labelsVal(pinIdx - 1).Text = If(valor = 1, textoHigh, textoLow)
            labelsVal(pinIdx - 1).ForeColor = If(valor = 1, textoHighColor, textoLowColor)
            labelsVal(pinIdx - 1).Visible = True
        Else
            dir = 1
            labelsDir(pinIdx - 1).Text = textoIn
            labelsDir(pinIdx - 1).ForeColor = textoInColor
            labelsVal(pinIdx - 1).Visible = False
        End If

        neo.foSetGPIOPinConfig(pinIdx, dir, valor, False)
    End Sub

    ''' <summary>
    ''' Flips the level of an output pin; its direction stays.
    ''' </summary>
    Private Sub labelVal_Click(sender As Object, e As EventArgs) Handles labelVal1.Click, labelVal2.Click, labelVal3.Click, labelVal4.Click, labelVal5.Click, labelVal6.Click, labelVal7.Click, labelVal8.Click, labelVal9.Click, labelVal10.Click, labelVal11.Click, labelVal12.Click, labelVal13.Click, labelVal14.Click, labelVal15.Click, labelVal16.Click
        If Iniciado = False OrElse Automatico = True Then Exit Sub
        If neo Is Nothing OrElse Not neo.Connected Then Exit Sub

        Dim pinIdx As Integer = labelsVal.IndexOf(sender) + 1
        If pinIdx < 1 OrElse pinIdx > neo.NeoConfig.ioPins.gpio.Length Then Exit Sub

        ' The direction sent is read from the label text, so it follows what the label currently
        ' shows rather than the stored configuration.
        Dim dir As Byte = If(labelsDir(pinIdx - 1).Text = textoIn, 1, 0)
        Dim valor As Byte
        ' The level is chosen by the label's current text: High becomes 0, and anything else
        ' becomes 1.
        If sender.Text = textoHigh Then
            valor = 0
            labelsVal(pinIdx - 1).Text = textoLow
            labelsVal(pinIdx - 1).ForeColor = textoLowColor
        Else
            valor = 1
            labelsVal(pinIdx - 1).Text = textoHigh
            labelsVal(pinIdx - 1).ForeColor = textoHighColor
        End If

        neo.foSetGPIOPinConfig(pinIdx, dir, valor, False)
    End Sub

    ''' <summary>
    ''' Sends the zone of an override channel. Returns while Automatico is set, since the redraw
    ''' writes .Value.
    ''' </summary>
    Private Sub numOvZone_ValueChanged(sender As Object, e As EventArgs) Handles numOv1Zone.ValueChanged, numOv2Zone.ValueChanged, numOv3Zone.ValueChanged, numOv4Zone.ValueChanged, numOv5Zone.ValueChanged, numOv6Zone.ValueChanged, numOv7Zone.ValueChanged, numOv8Zone.ValueChanged
        If Iniciado = False OrElse Automatico = True Then Exit Sub
        If neo Is Nothing OrElse Not neo.Connected Then Exit Sub

        ' The channel is the control's position in ovZones plus 1. A control not in the list gives
        ' 0 and is ignored.
        Dim channel As Integer = ovZones.IndexOf(sender) + 1
        If channel < 1 Then Exit Sub

        ' CUShort rounds a fractional Value to the nearest integer, with ties going to even. It
        ' throws an OverflowException for values outside 0 to 65535.
        neo.foSetOverrideZone(channel, CUShort(CType(sender, NumericUpDown).Value))
    End Sub
End Class

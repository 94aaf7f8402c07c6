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

            ' Offsets are added to the current positions, so the same mode must not be applied
            ' twice or the layout would drift.
            Dim dPos As Integer
            ' Example: a GPIO box 120 high gives +128 for master and -128 otherwise.
            If master Then
                dPos = Me.GroupBoxGPIO.Size.Height + 8
            Else
                dPos = 0 - Me.GroupBoxGPIO.Size.Height - 8
            End If
            Me.GroupCIE.Location = New Point(Me.GroupCIE.Location.X, Me.GroupCIE.Location.Y + dPos)
            Me.GroupEOL.Location = New Point(Me.GroupEOL.Location.X, Me.GroupEOL.Location.Y + dPos)
            Me.GroupEPS.Location = New Point(Me.GroupEPS.Location.X, Me.GroupEPS.Location.Y + dPos)
            Me.btnBack.Location = New Point(Me.btnBack.Location.X, Me.btnBack.Location.Y + dPos)
            Me.btnBack.BringToFront()

            ' Channels 5 to 8 stay visible on a master or on any unit that is not a four-channel
            ' extension.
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

            ' Zero-based items 4 to 7 are channels 5 to 8, so each list needs at least eight
            ' entries.
            For index As Integer = 4 To 7
                CType(labelsCieZxValues.Item(index), Object).Visible = master Or Not ext4Ch
                CType(labelsCieZxStatus.Item(index), Object).Visible = master Or Not ext4Ch
                CType(labelsEOL_A.Item(index), Object).Visible = master Or Not ext4Ch
                CType(labelsEOL_B.Item(index), Object).Visible = master Or Not ext4Ch
            Next index

            formModeMaster = master
            formModeExt4Ch = ext4Ch
            ' The form height follows the same offset so the moved groups still fit.
            Me.Size = New Size(Me.Size.Width, Me.Size.Height + dPos)

        End If

    End Sub

    Private Sub ISLConfiguration_CheckedChanged(sender As Object, e As EventArgs)
        If Iniciado = False OrElse Automatico = True Then Exit Sub 'Se esta configurando, así que de momento, no actua

        ' The index is one-based and counts the same way in all three lists, so they must be kept
        ' in the same order.
        Dim index As Integer
        If checksISLLineA.IndexOf(sender) >= 0 Then
            index = checksISLLineA.IndexOf(sender) + 1
        ElseIf checksISLLineB.IndexOf(sender) >= 0 Then
            index = checksISLLineB.IndexOf(sender) + 1
        ElseIf checksISLSpare.IndexOf(sender) >= 0 Then
            index = checksISLSpare.IndexOf(sender) + 1
        Else
            Exit Sub
        End If

        ' All three states for that row are sent together, whichever box changed.
        neo.foSetISLManualControl(index, CType(checksISLSpare.Item(index - 1), Object).Checked, CType(checksISLLineA.Item(index - 1), Object).Checked, CType(checksISLLineB.Item(index - 1), Object).Checked)

    End Sub

    Private Sub btnClearISLManualControl_Click(sender As Object, e As EventArgs) Handles btnClearISLManualControl.Click
        If Iniciado = False OrElse Automatico = True Then Exit Sub 'Se esta configurando, así que de momento, no actua
        neo.foSetClearISLManualControl(0)
    End Sub


    Private Sub chkAllSpare_Click(sender As Object, e As EventArgs) Handles chkAllSpare.Click, chkAllA.Click,
                                                                            chkAllB.Click

        Dim checksAll As ArrayList = Nothing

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

        ' Checks all boxes when some are unchecked and either checked boxes are at least as many
        ' as unchecked ones or none are checked. Otherwise it clears all. Example: 3 checked and 2
        ' unchecked check all. 1 checked and 4 unchecked clear all. All checked clear all.
        If (A_TurnOn >= A_TurnOff Or A_TurnOn = 0) And A_TurnOff <> 0 Then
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
        If sender.Equals(btnAllGpioLow) Then
            level = 0
        Else
            level = 1
        End If

        ' Raised so that other handlers ignore the changes while the pins are being set.
        Automatico = True
        Me.GroupBoxGPIO.Enabled = False
        Cursor = Cursors.WaitCursor

        ' Pin numbers sent to the device are one-based. Only pins configured as outputs are
        ' changed.
        For index As Integer = 1 To neo.NeoConfig.ioPins.gpio.Length
            If neo.NeoConfig.ioPins.gpio(index - 1).dirOutput Then neo.foSetGPIOPinConfig(index, 0, level, False)
        Next index

        Cursor = Cursors.Default
        Me.GroupBoxGPIO.Enabled = True
        Automatico = False

    End Sub
End Class

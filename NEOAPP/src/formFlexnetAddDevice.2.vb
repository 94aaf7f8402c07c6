' A dialog for choosing a Flexnet device model and an IP address, which it then passes to the
' NEO240EN device it was given. The constructor fills the model list from the device's plus and
' OEM flags and proposes an IP on the device's own subnet. Iniciado is set last, so change
' handlers skip validation while the form is being set up. After that, each IP edit or list change
' recolours the text and toggles the add button. The button, or Enter in the IP box, maps the
' chosen text to a model, sends it only when the model and IP are valid, and closes the form
' either way.
Imports MELDAREL.Device

Public Class formFlexnetAddDevice
    'declaring neo device for this class instance.
    Private neo As NEO240EN
    ''' <summary>
    ''' Stays False until the constructor ends, so the TextChanged raised by filling txtIP there
    ''' does not run UpdateFormStatus.
    ''' </summary>
    Private Iniciado As Boolean = False
    Private Automatico As Boolean = False

    'declaring parent location
    Private parentLoc As Point = New Point(0, 0)

    Public Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN, loc As Point)
        'This call is required by the designer.
        InitializeComponent()
        ' Adicione quaisquer inicializações após a chamada InitializeComponent().
        Me.ListBox1.Items.Clear()

        ' Plus devices list the "+" variants and OEM devices use the EX prefix. The leading spaces
        ' don't affect model matching, which uses Contains.
        If (neoRef.NeoConfig.deviceInfo.isNeoPlus) Then
            If (neoRef.NeoConfig.deviceInfo.oemDevice) Then
                Me.ListBox1.Items.AddRange(New Object() {"   EX4250E+", "   EX4500E+", "   EX4500LE+", "   EX8250E+"})
            Else
                Me.ListBox1.Items.AddRange(New Object() {"   NEO4250E+", "   NEO4500E+", "   NEO4500LE+", "   NEO8250E+"})

            End If
        Else
            If (neoRef.NeoConfig.deviceInfo.oemDevice) Then
                Me.ListBox1.Items.AddRange(New Object() {"   EX4250E", "   EX4500E", "   EX4500LE", "   EX8250E"})
            Else
                Me.ListBox1.Items.AddRange(New Object() {"   NEO4250E", "   NEO4500E", "   NEO4500LE", "   NEO8250E"})
            End If
        End If

        parentLoc = loc 'set current location

        neo = neoRef

        Dim refIP As String = String.Empty

        For i As Integer = 0 To 2
            refIP &= CByte(neo.NeoConfig.ethConfig.ip(i) And neo.NeoConfig.ethConfig.mask(i)).ToString
            refIP &= "."
        Next

        refIP &= ((neo.NeoConfig.ethConfig.ip(3) And neo.NeoConfig.ethConfig.mask(3)) + 3).ToString


        Me.txtIP.Text = refIP
        Iniciado = True

    End Sub


    Private Sub formLoad(sender As Object, e As EventArgs) Handles Me.Load
        Me.BringToFront()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub btnAddDevice_Click(sender As Object, e As EventArgs) Handles btnAddDevice.Click
        If Iniciado Then

            Dim validModel As Boolean = True
            Dim modelText As String = Me.ListBox1.SelectedItem.ToString
            Dim modelSelected As NEO240EN.NEO_DEVICE_MODELS


            ' "4500LE" must be tested before "4500", because an LE item also contains "4500".
            If modelText.Contains("8120") Then
                modelSelected = NEO240EN.NEO_DEVICE_MODELS.NEO8120
            ElseIf modelText.Contains("8250") Then
                modelSelected = NEO240EN.NEO_DEVICE_MODELS.NEO8250
            ElseIf modelText.Contains("4500LE") Then
                modelSelected = NEO240EN.NEO_DEVICE_MODELS.NEO4500LE
            ElseIf modelText.Contains("4500") Then
                modelSelected = NEO240EN.NEO_DEVICE_MODELS.NEO4500
            ElseIf modelText.Contains("4250") Then
                modelSelected = NEO240EN.NEO_DEVICE_MODELS.NEO4250
            Else
                validModel = False
            End If

            ' If the model or IP is invalid, nothing is sent, but the form still closes.
            If validModel And CheckValidIp(txtIP.Text) Then
                neo.foSetAddFlexnetDevice(txtIP.Text, modelSelected)
            End If

            Me.Close()

        End If
    End Sub

    Private Sub txtIP_TextChanged(sender As Object, e As EventArgs) Handles txtIP.TextChanged
        If Iniciado Then
            UpdateFormStatus()
        End If
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        If Iniciado Then
            UpdateFormStatus()
        End If
    End Sub

    Private Sub UpdateFormStatus()
        Dim isValid As Boolean = CheckValidIp(txtIP.Text)

        If isValid Then
            txtIP.ForeColor = Color.Black
        Else
            txtIP.ForeColor = Color.Red
        End If

        ' Adding needs both a parseable IP and a selected model.
        btnAddDevice.Enabled = isValid And ListBox1.SelectedIndex >= 0
    End Sub

    Private Function CheckValidIp(ipText As String) As Boolean
        Dim address As System.Net.IPAddress = Nothing

        If ipText Is Nothing Then Return False
        If ipText.Length < 7 Then Return False
        If ipText.Split("."c).Length - 1 <> 3 Then Return False

        ' this line checks if the text parses as an IP address
        If Not System.Net.IPAddress.TryParse(ipText, address) Then Return False

        Return True
    End Function

    Private Sub txtIP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIP.KeyPress
        ' Handled stops the text box from processing Enter. The click handler ignores its
        ' arguments, so Nothing is passed.
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            If btnAddDevice.Enabled Then
                btnAddDevice_Click(Nothing, Nothing) ' call btnAddDevice click event if enabled even without mouse click
            End If
        End If
    End Sub
End Class

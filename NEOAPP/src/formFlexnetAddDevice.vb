''' <summary>
''' Dialog for adding a Flexnet device: the user picks a model and a target IP, and the device
''' object is asked to add that device. The constructor fills the model list according to whether
''' the device is a plus unit and whether it is OEM, then proposes a default IP. Iniciado is set
''' only at the end of the constructor, so the change handlers do nothing before then. Afterwards
''' every IP edit or list selection calls UpdateFormStatus, which enables the add button only for a
''' valid dotted IP together with a selected model. Clicking the button, or pressing Enter in the IP
''' box while it is enabled, maps the item text to a model enum, sends the request and closes the
''' form.
''' </summary>
Public Class formFlexnetAddDevice

    Private neo As MELDAREL.Device.NEO240EN
    ''' <summary>
    ''' Set to True as the last constructor step; the event handlers check it so that they ignore
    ''' changes made during setup.
    ''' </summary>
    Private Iniciado As Boolean = False
    Private Automatico As Boolean = False
    Private parentLoc As New Point(0, 0)
    ''' <summary>
    ''' Frees the native icon handle that Bitmap.GetHicon creates.
    ''' </summary>
    Private Declare Function DestroyIcon Lib "user32" (hIcon As IntPtr) As Boolean

    Public Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN,
                   loc As Point)

        ' Esta llamada es exigida por el diseñador.
        InitializeComponent()

        ' Establecer icono
        Dim hIcon As IntPtr = My.Resources.LOGO_MELDAREL64X.GetHicon
        ' Icon.FromHandle does not take ownership of the handle, so a clone is kept for the form
        ' and the original handle is destroyed explicitly.
        Using tmpIcon As Icon = Icon.FromHandle(hIcon)
            Me.Icon = tmpIcon.Clone
        End Using
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hIcon)

        ' default white-label
        BrandTextControl(Me)

        ' Cargar modelos disponibles
        ListBox1.Items.Clear()
        ' Four model lists differ only in prefix and "+" suffix; each entry, leading spaces
        ' included, is passed through BrandText before it is shown.
        If neoRef.NeoConfig.deviceInfo.isNeoPlus Then
            If neoRef.NeoConfig.deviceInfo.oemDevice Then
                Dim tmp = {"   EX4250E+", "   EX4500E+", "   EX4500LE+", "   EX8250E+"}
                For i As Integer = 0 To tmp.Length - 1
                    tmp(i) = BrandText(tmp(i))
                Next
                ListBox1.Items.AddRange(tmp)
            Else
                Dim tmp = {"   NEO4250E+", "   NEO4500E+", "   NEO4500LE+", "   NEO8250E+"}
                For i As Integer = 0 To tmp.Length - 1
                    tmp(i) = BrandText(tmp(i))
                Next
                ListBox1.Items.AddRange(tmp)
            End If
        Else
            If neoRef.NeoConfig.deviceInfo.oemDevice Then
                Dim tmp = {"   EX4250E", "   EX4500E", "   EX4500LE", "   EX8250E"}
                For i As Integer = 0 To tmp.Length - 1
                    tmp(i) = BrandText(tmp(i))
                Next
                ListBox1.Items.AddRange(tmp)
            Else
                Dim tmp = {"   NEO4250E", "   NEO4500E", "   NEO4500LE", "   NEO8250E"}
                For i As Integer = 0 To tmp.Length - 1
                    tmp(i) = BrandText(tmp(i))
                Next
                ListBox1.Items.AddRange(tmp)
            End If
        End If

        ' Guardar locacion donde dibujar ventana
        parentLoc = loc ' para restaurar posicion

        ' Actualizar puntero a objeto SERIAL del NEO
        neo = neoRef

        ' Cargar IP target
        Dim ipRoot As String = String.Empty
        ' Builds the network address from the first three octets by ANDing ip with mask.
        For i As Integer = 0 To 2
            ipRoot += (neo.NeoConfig.ethConfig.ip(i) And neo.NeoConfig.ethConfig.mask(i)).ToString ' calcula ip de la red = device.ip * device.mask
            ipRoot += "." ' separator
        Next
        ' Sumamos 3 a partir de la IP de red (que aumente localhost)
        ipRoot += ((neo.NeoConfig.ethConfig.ip(3) And neo.NeoConfig.ethConfig.mask(3)) + 3).ToString


        ' TextChanged fires here, but Iniciado is still False, so UpdateFormStatus does not run
        ' yet.
        txtIP.Text = ipRoot

        ' Listo
        Iniciado = True
    End Sub

    Private Sub formLoad(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.BringToFront()
    End Sub

    ' =================================================================
    ' --------------------- EVENTOS -----------------------------------
    ' =================================================================

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub btnAddDevice_Click(sender As Object, e As EventArgs) Handles btnAddDevice.Click
        If Not Iniciado Then Exit Sub

        Dim ok As Boolean = True
        Dim item As String

        ' Ok, los datos son consistentes, pedir al serial que intente agregar el nuevo dispositivo
        Dim model As MELDAREL.Device.NEO240EN.NEO_DEVICE_MODELS
        ' Depends on a selected item, which UpdateFormStatus requires before it enables the
        ' button. "4500LE" is tested before "4500" because the LE item text contains both.
        item = ListBox1.SelectedItem.ToString
        If item.Contains("8120") Then
            model = MELDAREL.Device.NEO240EN.NEO_DEVICE_MODELS.MODEL_NEO8120E
        ElseIf item.Contains("8250") Then
            model = MELDAREL.Device.NEO240EN.NEO_DEVICE_MODELS.MODEL_NEO8250E
        ElseIf item.Contains("4500LE") Then
            model = MELDAREL.Device.NEO240EN.NEO_DEVICE_MODELS.MODEL_NEO4500LE
        ElseIf item.Contains("4500") Then
            model = MELDAREL.Device.NEO240EN.NEO_DEVICE_MODELS.MODEL_NEO4500E
        ElseIf item.Contains("4250") Then
            model = MELDAREL.Device.NEO240EN.NEO_DEVICE_MODELS.MODEL_NEO4250E
        Else
            ok = False
        End If

        ' If the model is not recognised or the IP is invalid, nothing is sent, yet the form still
        ' closes below.
        If ok And CheckValidIp(txtIP.Text) Then
            neo.foSetAddFlexnetDevice(txtIP.Text, model)
        End If

        Me.Close()
    End Sub

    Private Sub txtIP_TextChanged(sender As Object, e As EventArgs) Handles txtIP.TextChanged
        If Iniciado Then UpdateFormStatus()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        If Iniciado Then UpdateFormStatus()
    End Sub

    Private Sub UpdateFormStatus()
        ' Validate IP
        Dim valid As Boolean = CheckValidIp(txtIP.Text)
        If valid Then
            txtIP.ForeColor = Color.Black
        Else
            txtIP.ForeColor = Color.Red
        End If

        ' Both conditions are needed: a valid IP and a selected model.
        btnAddDevice.Enabled = valid And ListBox1.SelectedIndex >= 0
    End Sub

    Private Function CheckValidIp(ipText As String) As Boolean
        Dim tmp As System.Net.IPAddress = Nothing
        If ipText Is Nothing Then Return False
        If ipText.Length < 7 Then Return False
        If ipText.Split(".").Length - 1 <> 3 Then Return False ' needs 3 dots "."
        If Not System.Net.IPAddress.TryParse(ipText, tmp) Then Return False
        Return True
    End Function

    Private Sub txtIP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIP.KeyPress
        ' Fix para el "TING" molesto cuando se presiona ENTER
        If e.KeyChar = Chr(Keys.Return) Then
            e.Handled = True

            ' Boton de agregar dispositivo
            If btnAddDevice.Enabled Then
                ' Enter follows the same path as a button click, but only while validation has the
                ' button enabled.
                btnAddDevice_Click(Nothing, Nothing)
            End If
        End If
    End Sub
End Class

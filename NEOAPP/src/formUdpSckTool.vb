' A Windows Forms tool that opens a UDP socket to a typed remote IP and port, sends the text of
' sixteen command boxes when their buttons are clicked, and logs what is sent and received.
' Received datagrams arrive through the socket's DataArrival event, are decoded as ASCII and
' queued, and a timer moves them into the received log. The IP, both ports and the command texts
' can be saved to and loaded from a binary-serialized configuration file, and the default file
' next to the executable is loaded when the form loads. Iniciado is set at the end of the
' constructor and gates sending and configuration import and export.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Net

Public Class formUdpSckTool

    ' Private classes var declarations //////////////////////////////////////////////////////
    Dim sckUnicast As MELDAREL.Tools.UDP = Nothing
    Dim parentLoc As Point = New Point(0, 0)
    ''' <summary>
    ''' Set True only as the last step of the constructor; SendCmd, the import and export paths and
    ''' the send buttons do nothing while it is False.
    ''' </summary>
    Dim Iniciado As Boolean = False
    ''' <summary>
    ''' When True, the Back button is hidden and Escape does not close the form.
    ''' </summary>
    Dim embedded_mode As Boolean
    ''' <summary>
    ''' buttonsList and textBoxList are parallel: the button at index i sends the text of the
    ''' textbox at the same index.
    ''' </summary>
    Dim buttonsList As ArrayList = Nothing
    Dim textBoxList As ArrayList = Nothing
    ''' <summary>
    ''' Filled by sckUnicast_DataArrival and drained by TimerRefresh_Tick, one entry per tick.
    ''' </summary>
    Dim newLinesQueue As New Queue(Of String)

    'Configuration structure /////////////////////////////////////////////////////////////


    <Serializable()> Private Structure udpSocketToolConfigStruct_t
        ''' <summary>
        ''' Compared with CONFIG_STRUCT_VERSION on import; a file with any other version is ignored.
        ''' </summary>
        Dim structureVersion As Integer
        Dim destinationIP As String
        ''' <summary>
        ''' Ports are stored as the raw textbox text, so invalid text is saved and restored as typed
        ''' and only validated once it is back in the UI.
        ''' </summary>
        Dim destinationUdpPort As String
        Dim localUdpPort As String
        ''' <summary>
        ''' Export writes one entry per command textbox; import copies at most as many entries as
        ''' there are textboxes.
        ''' </summary>
        Dim sendCommands() As String
    End Structure
    Const CONFIG_DEFAULT_FILENAME = "udpSckConfig.cfg"
    Const CONFIG_STRUCT_VERSION = 1

    'Only the configuration structure may be read back from a configuration file
    Private Class ConfigBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        ''' <summary>
        ''' Accepts only the full name of the configuration structure and ignores assemblyName; any
        ''' other type name throws, which makes Deserialize fail so LoadConfig returns False.
        ''' </summary>
        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            If typeName = GetType(udpSocketToolConfigStruct_t).FullName Then
                Return GetType(udpSocketToolConfigStruct_t)
            End If
            Throw New System.Runtime.Serialization.SerializationException("Unexpected type in configuration file")
        End Function
    End Class


    'PUBLIC methods ///////////////////////////////////////////////////////////////////////////////////////////////
    Public Sub New(ByVal loc As Point, Optional ByVal embedded As Boolean = False)

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Add initialization code after InitializeComponent() if necessary.
        Me.Icon = Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon()).Clone()

        Call BrandTextHelper.BrandTextControl(Me)

        parentLoc = loc
        embedded_mode = embedded
        ' In embedded mode there is no Back button, so the form is closed by its host.
        btnBack.Visible = Not embedded

        'Make arrays
        buttonsList = New ArrayList({Button1, Button2, Button3, Button4, Button5, Button6, Button7, Button8, Button9, Button10, Button11, Button12, Button13, Button14, Button15, Button16})
        textBoxList = New ArrayList({TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10, TextBox11, TextBox12, TextBox13, TextBox14, TextBox15, TextBox16})

        ' Default texts CMD1 to CMD16; they are replaced when formLoad imports a configuration
        ' file.
        For i As Integer = 0 To textBoxList.Count - 1 Step 1
            textBoxList(i).Text = "CMD" & (i + 1).ToString()

        Next


        'Lockout UI
        panelSendButtons.Enabled = False
        ' Sending and the logs stay disabled until the socket is opened; only the address and port
        ' fields are editable.
        groupReceived.Enabled = False
        groupSent.Enabled = False
        txtIP.Enabled = True
        txtLocalPort.Enabled = True
        txtRemotePort.Enabled = True


        'Habilita el form///////////////////////////////////////////////////////////////
        Iniciado = True


    End Sub

    ''' <summary>
    ''' Runs after the constructor, so Iniciado is already True and the import is not skipped; if
    ''' the default file is missing or rejected the constructor's defaults remain.
    ''' </summary>
    Private Sub formLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        'si se abre el form se centra si es necesario y se pone delante de todos
        CenterToParent()
        BringToFront()

        'Load last configuration file (if available)
        ImportConfigurationFromFile(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, CONFIG_DEFAULT_FILENAME))
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Close()
    End Sub

    Private Sub form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Key code 27 is Escape.
        If e.KeyCode = 27 And Not embedded_mode Then
            'escape si se esta en modo normal y no en modo en forma embebida en appIsystem
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Closes and clears the socket if one is open.
    ''' </summary>
    Private Sub formUdpSckTool_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'Liberamos el socket
        If Not sckUnicast Is Nothing Then
            sckUnicast.Close()
            sckUnicast = Nothing

        End If
    End Sub


    ''' <summary>
    ''' Toggles the socket: an open socket is closed, otherwise the fields are validated, parsed,
    ''' and a new socket is configured, bound and subscribed to. isOpen stays False on the closing
    ''' path and on any exception, and the closing lines apply it to the UI.
    ''' </summary>
    Private Sub btnOpenClose_Click(sender As Object, e As EventArgs) Handles btnOpenClose.Click
        Dim localPort As UInt16 = 0, destinationPort As UInt16 = 0
        Dim isOpen As Boolean = False

        Try
            'Check if socket is opened
            If Not sckUnicast Is Nothing Then
                sckUnicast.Close()
                sckUnicast = Nothing
                btnOpenClose.Text = "Open"
            Else
                'Check the parameters first
                If Not CheckValidSocketParameters() Then
                    ' Returning here skips the UI update below, so the controls keep their current
                    ' state.
                    Exit Sub
                End If

                'Parameters are OK
                UInt16.TryParse(txtLocalPort.Text, localPort)
                ' The parse results are not checked because CheckValidSocketParameters has just
                ' confirmed both texts parse, e.g. "5000" gives 5000.
                UInt16.TryParse(txtRemotePort.Text, destinationPort)


                sckUnicast = New MELDAREL.Tools.UDP()

                sckUnicast.RemoteHost = txtIP.Text
                sckUnicast.LocalPort = localPort
                sckUnicast.RemotePort = destinationPort


                ' If Bind or any step above throws, the catch block closes and discards the
                ' half-built socket and resets the button text.
                sckUnicast.Bind()


                ' Each open creates a new socket instance, so the handler is attached once per
                ' instance.
                AddHandler sckUnicast.DataArrival, AddressOf sckUnicast_DataArrival

                btnOpenClose.Text = "Close"
                isOpen = True
            End If
        Catch ex As Exception
            If Not sckUnicast Is Nothing Then
                sckUnicast.Close()
                sckUnicast = Nothing
            End If
            btnOpenClose.Text = "Open"
        End Try

        'Set buttons enable status
        panelSendButtons.Enabled = isOpen
        groupReceived.Enabled = isOpen
        groupSent.Enabled = isOpen

        'Allow Edit IPAdress and port only if the socket is closed
        txtIP.Enabled = Not isOpen
        txtLocalPort.Enabled = Not isOpen
        txtRemotePort.Enabled = Not isOpen
    End Sub

    Private Sub textIP_TextChanged(sender As Object, e As EventArgs) Handles txtIP.TextChanged, txtLocalPort.TextChanged, txtRemotePort.TextChanged
        'Turns text fields red if invalid
        CheckValidSocketParameters()
    End Sub
    Private Sub textIP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIP.KeyPress, txtLocalPort.KeyPress, txtRemotePort.KeyPress
        'Enter applies the configurations
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            ' Enter calls the toggle directly, so pressing Enter while the socket is open closes
            ' it.
            btnOpenClose_Click(Nothing, Nothing)
        End If
    End Sub


    ''' <summary>
    ''' Finds the clicked button's index by comparing sender with each entry of buttonsList, then
    ''' sends the textbox at that index; nothing is sent while the socket is closed.
    ''' </summary>
    Private Sub ButtonSendAny_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click, Button14.Click, Button15.Click, Button16.Click
        'Send the command stored on the textbox

        If Not sckUnicast Is Nothing Then
            If (Iniciado) Then

                'Search for the sender button and send the contents of the associated textbox
                For i As Integer = 0 To buttonsList.Count - 1 Step 1
                    If buttonsList(i).Equals(sender) Then

                        ' Uses the single-string overload, which sends the text as-is with no line
                        ' terminator added.
                        SendCmd(textBoxList(i).Text().ToString())

                        Exit For

                    End If
                Next


            End If
        End If

    End Sub

    Private Sub btnImportConfig_Click(sender As Object, e As EventArgs) Handles btnImportConfig.Click
        'Imports the socket configuration from a .cfg file
        If (Iniciado) Then
            Dim openDialog As New OpenFileDialog

            openDialog.InitialDirectory = AppDomain.CurrentDomain.BaseDirectory
            ' Restricts the dialog to .cfg files and suggests the default file name in the
            ' executable's folder.
            openDialog.Filter = "Config files (*.cfg) | *.cfg"
            openDialog.FileName = CONFIG_DEFAULT_FILENAME
            If openDialog.ShowDialog() = DialogResult.OK Then
                ImportConfigurationFromFile(openDialog.FileName)
            End If

        End If

    End Sub

    Private Sub btnExportConfig_Click(sender As Object, e As EventArgs) Handles btnExportConfig.Click
        'Exports the socket configuration to a .cfg file
        If (Iniciado) Then
            Dim saveDialog As New SaveFileDialog()

            saveDialog.InitialDirectory = AppDomain.CurrentDomain.BaseDirectory
            saveDialog.Filter = "Config files (*.cfg) | *.cfg"
            saveDialog.FileName = CONFIG_DEFAULT_FILENAME
            If saveDialog.ShowDialog() = DialogResult.OK Then
                ExportConfigurationToFile(saveDialog.FileName)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Clears whichever log textbox was double-clicked.
    ''' </summary>
    Private Sub textLogger_DoubleClick(sender As Object, e As EventArgs) Handles textReceived.DoubleClick, textSent.DoubleClick
        'Double click on the text logger clears all data
        DirectCast(sender, TextBox).Clear()
    End Sub

    Private Sub TimerRefresh_Tick(sender As Object, e As EventArgs) Handles TimerRefresh.Tick
        'Refreshes the screen
        If newLinesQueue.Count > 0 Then
            ' Only one queued entry is shown per tick, so a burst of datagrams is displayed
            ' gradually at the timer's rate.
            textReceived.AppendText(newLinesQueue.Dequeue())
        End If
    End Sub

    Private Sub btnClearSentData_Click(sender As Object, e As EventArgs) Handles btnClearSentData.Click, btnClearReceivedData.Click
        'Clears sent/received data on screen
        If sender.Equals(btnClearSentData) Then
            textSent.Clear()
        ElseIf sender.Equals(btnClearReceivedData) Then
            textReceived.Clear()
        End If
    End Sub

    'PRIVATE methods //////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub sckUnicast_DataArrival(ByVal bytesTotal As System.UInt16)
        ' Static, so it persists between calls; while a previous call is still handling a
        ' datagram, any new arrival is skipped here without reading its data.
        Static MensajePosteado As Boolean = False

        If bytesTotal <> 0 AndAlso Not MensajePosteado Then
            'para que no vuelva a entrar hasta que no se salga del procedimiento de gestion del mensaje
            MensajePosteado = True
            Dim rcvData() As Byte
            Dim rcvChar As String
            ' The buffer's upper bound of bytesTotal - 1 gives exactly bytesTotal bytes, e.g. 5
            ' bytes give indexes 0 to 4; a zero count is excluded by the check above.
            Try
                'packing bytes into a single string
                ReDim rcvData(bytesTotal - 1)
                sckUnicast.GetData(rcvData)

                ' ASCII decoding turns each byte above 127 into '?'.
                rcvChar = System.Text.Encoding.ASCII.GetString(rcvData)


                If rcvChar IsNot Nothing AndAlso rcvChar.Length > 0 Then
                    'Si se recibio algo enviamos
                    newLinesQueue.Enqueue(rcvChar)

                End If

            Catch ex As Exception


            End Try
            ' Reset after the Try block, so it is cleared even when reading or decoding threw;
            ' such exceptions are discarded.
            MensajePosteado = False
        End If
    End Sub

    ''' <summary>
    ''' Parses the IP and both ports, colours each field red when invalid or black when valid, and
    ''' enables the Open/Close button only when all three are valid.
    ''' </summary>
    Private Function CheckValidSocketParameters() As Boolean
        'Checks drawing colors in red if invalid
        Dim tmpIP As IPAddress = Nothing
        Dim ipValid As Boolean = IPAddress.TryParse(txtIP.Text, tmpIP)
        Dim localPortValid As Boolean
        Dim destinationPortValid As Boolean

        Dim tmpPort As UInt16
        localPortValid = UInt16.TryParse(txtLocalPort.Text, tmpPort)
        ' tmpPort is reused, so after this line it holds the remote port; the zero check below
        ' therefore rejects only a remote port of 0, while a local port of "0" passes.
        destinationPortValid = UInt16.TryParse(txtRemotePort.Text, tmpPort)

        If tmpPort = 0 Then
            destinationPortValid = False
        End If


        If ipValid Then
            txtIP.ForeColor = Color.Black
        Else
            txtIP.ForeColor = Color.Red
        End If

        If localPortValid Then
            txtLocalPort.ForeColor = Color.Black
        Else
            txtLocalPort.ForeColor = Color.Red
        End If


        If destinationPortValid Then
            txtRemotePort.ForeColor = Color.Black
        Else
            txtRemotePort.ForeColor = Color.Red
        End If

        btnOpenClose.Enabled = ipValid And localPortValid And destinationPortValid

        Return ipValid And localPortValid And destinationPortValid
    End Function

    ''' <summary>
    ''' Sends each element in order and appends it to the sent log; an exception stops the loop and
    ''' is discarded, so earlier elements stay sent and logged.
    ''' </summary>
    Private Sub SendCmd(ByVal lines() As String)
        If Iniciado Then
            If Not lines Is Nothing Then
                Try
                    For item As Integer = 0 To lines.Length - 1 Step 1
                        sckUnicast.SendData(lines(item))
                        textSent.AppendText(lines(item))

                    Next
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' The log is appended only after SendData returns, so a send that throws is not shown in the
    ''' sent log.
    ''' </summary>
    Private Sub SendCmd(ByVal line As String)
        If Iniciado Then
            If Not line Is Nothing Then
                Try
                    sckUnicast.SendData(line)
                    textSent.AppendText(line)

                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads into a local structure and copies it to the UI only when loading succeeded and the
    ''' version matches, returning True in that case. Extra commands beyond the textbox count are
    ''' ignored, and fewer commands leave the remaining textboxes unchanged.
    ''' </summary>
    Private Function ImportConfigurationFromFile(filename As String) As Boolean
        If Not Iniciado Then
            Return False
        End If

        Dim configLoaded As Boolean = False
        Dim configImported As udpSocketToolConfigStruct_t

        configImported = New udpSocketToolConfigStruct_t

        ' AndAlso means the version is checked only after a successful load.
        If LoadConfig(filename, configImported) AndAlso configImported.structureVersion = CONFIG_STRUCT_VERSION Then
            'Import the structure to the UI
            txtIP.Text = configImported.destinationIP
            txtRemotePort.Text = configImported.destinationUdpPort
            txtLocalPort.Text = configImported.localUdpPort

            If Not configImported.sendCommands Is Nothing Then
                For i As Integer = 0 To configImported.sendCommands.Length - 1 Step 1
                    If textBoxList.Count <= i Then
                        Exit For
                    Else
                        textBoxList(i).Text = configImported.sendCommands(i)
                    End If
                Next
            End If

            configLoaded = True

        End If

        Return configLoaded
    End Function

    ''' <summary>
    ''' Copies the current field texts and all command texts into a new structure stamped with the
    ''' current version and saves it; returns SaveConfig's result.
    ''' </summary>
    Private Function ExportConfigurationToFile(filename As String) As Boolean
        If Not Iniciado Then
            Return False
        End If

        Dim configExport As udpSocketToolConfigStruct_t
        configExport = New udpSocketToolConfigStruct_t

        configExport.structureVersion = CONFIG_STRUCT_VERSION
        configExport.destinationIP = txtIP.Text
        configExport.destinationUdpPort = txtRemotePort.Text
        configExport.localUdpPort = txtLocalPort.Text

        ' An upper bound of Count - 1 gives one entry per textbox, 16 in all.
        ReDim configExport.sendCommands(textBoxList.Count - 1)
        For i As Integer = 0 To configExport.sendCommands.Length - 1 Step 1
            configExport.sendCommands(i) = textBoxList(i).Text
        Next


        Return SaveConfig(filename, configExport)

    End Function


    ''' <summary>
    ''' Returns False when the file does not exist or when opening or deserializing throws,
    ''' including when the binder rejects a type; dataObject is assigned only on success.
    ''' </summary>
    Private Overloads Function LoadConfig(ByVal filename As String, ByRef dataObject As udpSocketToolConfigStruct_t) As Boolean

        Try

            If My.Computer.FileSystem.FileExists(filename) Then

                Dim str As Stream = New FileStream(filename, FileMode.Open)
                Dim formatter As New BinaryFormatter
                ' Restricts deserialization to the configuration structure through ConfigBinder.
                formatter.Binder = New ConfigBinder()

                dataObject = formatter.Deserialize(str)
                str.Close()
                Return True
            End If

            Return False

        Catch


            Return False

        End Try

    End Function

    ''' <summary>
    ''' Deletes any existing file, then writes the serialized structure to a new one; any exception
    ''' returns False, and the dialog handler that calls it ignores the result.
    ''' </summary>
    Private Overloads Function SaveConfig(ByVal filename As String, ByRef dataObject As udpSocketToolConfigStruct_t) As Boolean

        Try

            If My.Computer.FileSystem.FileExists(filename) Then
                My.Computer.FileSystem.DeleteFile(filename)
            End If

            Dim str As Stream = New FileStream(filename, FileMode.Create)
            Dim formatter As New BinaryFormatter

            formatter.Serialize(str, dataObject)
            str.Close()
            Return True


        Catch ex As Exception
            Return False
        End Try


    End Function

End Class

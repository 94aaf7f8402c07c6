' Collects the settings for a new audio source, either an AES67 stream or a Cobranet bundle, in a
' modal dialog and hands them back through public fields. Standard mode picks a stream by number
' and asks the device for its address. Advanced mode takes a typed multicast address and port, and
' the Add button stays disabled until that address passes validation. The caller reads the
' selected_ fields after the form closes, and they are meaningful only when result_ok is True. The
' Iniciado flag keeps event handlers idle until the constructor has finished setting up the
' controls.
Imports MELDAREL.Device
Imports MELDAREL_SerialNumber
Imports System.Net


Public Class formAddAesStream

    Private neo As NEO240EN
    ''' <summary>
    ''' Stays False during construction so that change events raised while the designer sets control
    ''' values do nothing.
    ''' </summary>
    Private Iniciado As Boolean = False
    Private Automatico As Boolean = False
    Private isCobranet As Boolean = False
    Private parentLoc As New Point(0, 0)

    ''' <summary>
    ''' Set to True only by the Add path, so closing with Back, Escape or the window button leaves
    ''' it False.
    ''' </summary>
    Public result_ok As Boolean = False
    Public selected_streamId As Integer = -1
    Public selected_streamIp As String = String.Empty
    Public selected_port As UShort = 0
    Public selected_channel As Integer = -1
    Public selected_name As String = String.Empty
    Public selected_desc As String = String.Empty

    ''' <summary>
    ''' Cobranet mode hides the standard and advanced selector, so only the numeric id path is
    ''' available.
    ''' </summary>
    Sub New(ByRef neoRef As NEO240EN, CobranetMode As Boolean, loc As Point)

        ' This call is required by the designer.
        InitializeComponent()
        parentLoc = loc
        ' Add any initialization after the InitializeComponent() call.
        neo = neoRef
        Dim currentData As String = String.Empty

        'Set visible mode
        PanelModeSelection.Visible = Not CobranetMode
        isCobranet = CobranetMode
        PanelStandard.BringToFront()

        'Set view for cobranet mode
        If (CobranetMode = True) Then
            Me.Text = "Add new Cobranet source"
            LabelStreamID.Text = "Bundle"
            LabelStreamIP.Text = ""
            ' Cobranet bundles accept 1 to 65279, while AES67 stream ids accept only 1 to 255.
            numStreamId.Minimum = 1
            numStreamId.Maximum = 65279
        Else
            Me.Text = "Add new AES67 source"
            LabelStreamID.Text = "Stream ID"
            numStreamId.Minimum = 1
            numStreamId.Maximum = 255
        End If

        'Form already loaded
        Iniciado = True
        ' The designer's stream address text stands for another stream: show the selected one's.
        If Not CobranetMode Then numStreamId_ValueChanged(numStreamId, EventArgs.Empty)

    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BringToFront()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Close()
    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' In standard mode the port is fixed at 5004, and the address is filled in by the device for
    ''' the chosen id. In advanced mode the id is set to -1 and the typed address and port are used
    ''' instead.
    ''' </summary>
    Private Sub btnAddDevice_Click(sender As Object, e As EventArgs) Handles btnAdd.Click

        If Not Iniciado Then Exit Sub

        If rbStandardMode.Checked Then
            selected_streamId = numStreamId.Value
            selected_port = 5004
            neo.fbGetAesStreamInfo(numStreamId.Value, selected_streamIp)
        Else
            selected_streamId = -1
            selected_streamIp = textIP.Text
            selected_port = numPortNumber.Value
        End If

        selected_channel = numChannel.Value
        selected_name = textSourceName.Text
        selected_desc = textSourceDesc.Text
        result_ok = True
        Me.Close()

    End Sub

    Private Sub txtIP_TextChanged(sender As Object, e As EventArgs) Handles textIP.TextChanged
        If Not Iniciado Then Exit Sub
        UpdateFormStatus()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs)
        If Not Iniciado Then Exit Sub
        UpdateFormStatus()
    End Sub

    Private Sub UpdateFormStatus()

        ' Standard mode needs no typed address, so Add is always enabled there.
        If rbStandardMode.Checked Then
            btnAdd.Enabled = True
        Else
            btnAdd.Enabled = CheckValidMulticastIp(textIP.Text)
        End If

        ' The invalid-address warning and the red text both follow the enabled state of Add.
        LabelInvalidAddress.Visible = Not btnAdd.Enabled

        If btnAdd.Enabled Then
            textIP.ForeColor = Color.Black
        Else
            textIP.ForeColor = Color.Red
        End If

    End Sub

    Private Function CheckValidMulticastIp(ipText As String) As Boolean

        Dim ipAddress As IPAddress = Nothing

        'Check for null or empty string
        If ipText Is Nothing Then Return False
        ' Any text shorter than seven characters is rejected before it is split.
        If ipText.Length < 7 Then Return False

        'Check for valid format (decimal dot format)
        Dim sections() As String = ipText.Trim.ToUpper.Split(".")
        If sections.Length <> 4 Then Return False

        Dim value As Byte

        'Check first octet is multicast
        If Not Byte.TryParse(sections(0), value) Then Return False
        If value < 224 Or value > 239 Then Return False

        'Check format as IP address
        If Not IPAddress.TryParse(ipText, ipAddress) Then Return False

        Return True

    End Function

    Private Sub txtIP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textIP.KeyPress
        ' CChar of vbCrLf yields the carriage return, so pressing Enter submits the form only when
        ' the address is currently valid.
        If e.KeyChar = CChar(vbCrLf) Then
            e.Handled = True
            If btnAdd.Enabled Then btnAddDevice_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub rbStandardMode_CheckedChanged(sender As Object, e As EventArgs) Handles rbStandardMode.CheckedChanged
        If Not Iniciado Then Exit Sub

        ' Moves the visible panel to the front and swaps tab stops, so keyboard focus never lands
        ' on controls hidden behind it.
        If rbStandardMode.Checked Then
            PanelStandard.BringToFront()
            PanelStandard.TabStop = True
            PanelAdvanced.TabStop = False
            numStreamId.TabStop = True
            textIP.TabStop = False
        Else
            PanelAdvanced.BringToFront()
            PanelStandard.TabStop = False
            PanelAdvanced.TabStop = True
            numStreamId.TabStop = False
            textIP.TabStop = True
        End If
        UpdateFormStatus()
    End Sub

    Private Sub numStreamId_ValueChanged(sender As Object, e As EventArgs) Handles numStreamId.ValueChanged

        Dim streamIp As String
        Dim streamMac As String
        Dim streamPort As UShort

        ' This handler is also called directly at the end of the constructor, so the label matches
        ' the starting id.
        If Not Iniciado OrElse isCobranet Then Exit Sub

        'Get info of the selected stream
        neo.fbGetAesStreamInfoAdv(numStreamId.Value, streamIp, streamMac, streamPort)

        'Show IP and MAC info
        If neo.NeoConfig.deviceInfo.isNeoPlus Then
            LabelStreamIP.Text = "(IP:" & streamIp & "  MAC: " & streamMac & ")"
        Else
            LabelStreamIP.Text = ""
        End If
    End Sub

End Class

' The audio messages panel: lists, adds (WAV files) and deletes the audio messages of the connected device; without a device, those of the local message folder (work\messages, files "<id>_<name>.wav").

Public Class formAudioMessages
    Private WithEvents neo As MELDAREL.Device.NEO240EN
    Private parentLoc As Point = New Point(0, 0)
    Private Iniciado As Boolean = False
    Private embedded_mode As Boolean = False
    Private needToUpdatePanel As Boolean = True
    ''' <summary>The local message folder, used without a device.</summary>
    Private ReadOnly messagesDir As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "work", "messages")

    Protected Friend Event evSendInfo(ByVal text As String, ByVal Color As Color, ByVal bold As Boolean, ByVal sender As Object)

    ''' <summary>The messages of the connected device.</summary>
    Public Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN, ByVal loc As Point, Optional ByVal embedded As Boolean = False)
        ' The local-folder constructor runs first, so the title and the dialog folder are first
        ' set for the local folder. Only then is neo assigned, and the title is replaced with the
        ' device one.
        Me.New(loc, embedded)
        neo = neoRef
        GroupBox1.Text = "Audio Messages (device)"
    End Sub

    ''' <summary>Without a device: the messages of the local message folder.</summary>
    Public Sub New(ByVal loc As Point, Optional ByVal embedded As Boolean = False)
        InitializeComponent()
        Me.Icon = CType(System.Drawing.Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon()).Clone(), Icon)
        BrandTextHelper.BrandTextControl(Me)
        parentLoc = loc
        embedded_mode = embedded
        btnBack.Visible = Not embedded
        GroupBox1.Text = "Audio Messages (local folder " & messagesDir & ")"
        OpenFileDialog1.InitialDirectory = messagesDir
        MainForm.ControlEnableDoubleBuffered(dgMessages)
        ' The timer runs from construction onward. It redraws the grid only on ticks where
        ' needToUpdatePanel is set; the first draw happens in formLoad.
        Timer1.Enabled = True
        Iniciado = True
    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A standalone window opens 20 pixels right of and 40 pixels below the location it was
        ' given. An embedded one keeps the placement its host gives it.
        If Not embedded_mode Then Location = Point.Add(parentLoc, New Size(20, 40))
        UpdateMessagesOnPanel()
    End Sub

    ''' <summary>
    ''' The handler does not touch the grid. It only raises the flag, so the redraw happens on the
    ''' next Timer1 tick.
    ''' </summary>
    Private Sub neoDataOnDate() Handles neo.data_On_Date
        needToUpdatePanel = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If needToUpdatePanel Then UpdateMessagesOnPanel()
    End Sub

    Private ReadOnly Property OnDevice As Boolean
        Get
            ' Device mode depends only on whether a device was passed in. Each caller checks the
            ' connection separately.
            Return neo IsNot Nothing
        End Get
    End Property

    ''' <summary>The messages (ID, name, audio) of the device, or of the local folder.</summary>
    Private Function ReadMessages() As List(Of Tuple(Of String, String, Integer))
        Dim list As New List(Of Tuple(Of String, String, Integer))
        If OnDevice Then
            ' A disconnected device, or one with no record list yet, gives an empty list and so an
            ' empty grid.
            If Not neo.Connected OrElse neo.NeoConfig.audioRecords Is Nothing Then Return list
            For Each m As NEO240EN.sT_AUDIO_RECORD In neo.NeoConfig.audioRecords
                Dim data() As Byte = Nothing
                ' TryGetValue leaves data as Nothing when no audio bytes are held for the ID,
                ' which gives a size of 0.
                neo.NeoConfig.audioRecordsData.TryGetValue(m.id, data)
                list.Add(Tuple.Create(m.id, m.name, If(data Is Nothing, 0, data.Length)))
            Next
        ElseIf Directory.Exists(messagesDir) Then
            For Each f As String In Directory.GetFiles(messagesDir, "*.wav")
                Dim n As String = Path.GetFileNameWithoutExtension(f)
                Dim number As Integer
                ' A file is listed only as "NN_name". For example, "07_Alarm.wav" gives ID "07"
                ' and name "Alarm", while "Alarm.wav" or "7_Alarm.wav" is skipped.
                If n.Length > 3 AndAlso n(2) = "_"c AndAlso Integer.TryParse(n.Substring(0, 2), number) Then
                    list.Add(Tuple.Create(n.Substring(0, 2), n.Substring(3), CInt(New FileInfo(f).Length)))
                End If
            Next
            ' IDs are two characters, so an ordinal sort on the ID orders the list numerically,
            ' whatever order GetFiles returns.
            list.Sort(Function(a, b) String.CompareOrdinal(a.Item1, b.Item1))
        End If
        Return list
    End Function

    Private Sub UpdateMessagesOnPanel()
        ' The flag is cleared before reading. A notification that arrives during the redraw then
        ' triggers another one.
        needToUpdatePanel = False
        Dim selectedId As String = SelectedMessageId()
        dgMessages.Rows.Clear()
        For Each m As Tuple(Of String, String, Integer) In ReadMessages()
            ' The size is shown in KB with one decimal: 51200 bytes shows as "50.0".
            Dim row As Integer = dgMessages.Rows.Add(m.Item1, m.Item2, (m.Item3 / 1024.0).ToString("0.0"))
            ' Rebuilding clears the selection. The row whose ID matches the one selected before is
            ' reselected, and the others are deselected.
            dgMessages.Rows(row).Selected = (m.Item1 = selectedId)
        Next
    End Sub

    Private Function SelectedMessageId() As String
        If dgMessages.SelectedRows.Count = 0 Then Return Nothing
        ' Only the first selected row counts. Its ID cell drives both add and delete.
        Return CStr(dgMessages.SelectedRows(0).Cells(colId.Index).Value)
    End Function

    ''' <summary>Adds a WAV file as a new message under the first free ID ("01" to "99").</summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' The folder is created before the dialog so the dialog can start there and the later
        ' write has a target.
        If OnDevice AndAlso Not neo.Connected Then Return
        If Not OnDevice Then Directory.CreateDirectory(messagesDir)
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Return
        Dim data() As Byte = File.ReadAllBytes(OpenFileDialog1.FileName)
        If Not NEO240EN.fbIsWaveAudio(data) Then
            ShowMessage("The file is not WAV audio", Color.Red)
            Return
        End If
        Dim used As New List(Of String)
        For Each m As Tuple(Of String, String, Integer) In ReadMessages()
            used.Add(m.Item1)
        Next
        Dim id As String = Nothing
        For n As Integer = 1 To NEO240EN.AUDIO_RECORDS_MAX
            ' The first ID not in use wins. If "01", "02" and "04" are taken, the new message gets
            ' "03".
            If Not used.Contains(n.ToString("00")) Then
                id = n.ToString("00")
                Exit For
            End If
        Next
        If id Is Nothing Then
            ShowMessage("No free message ID", Color.Red)
            Return
        End If
        Dim name As String = Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)
        ' A file of the local folder keeps its name without its ID.
        If name.Length > 3 AndAlso name(2) = "_"c AndAlso Char.IsDigit(name(0)) AndAlso Char.IsDigit(name(1)) Then name = name.Substring(3)
        If OnDevice Then
            ' The device reply is a collection whose "state" entry holds the result. This branch
            ' does not set needToUpdatePanel, so the grid changes only when data_On_Date sets it.
            If neo.foSetAudioRecord(id, name, data)("state") <> NEO240EN.NEO_RESULT.NEO_SUCCESS Then
                ShowMessage("The message could not be sent", Color.Red)
                Return
            End If
        Else
            ' The file name follows the "NN_name.wav" pattern that ReadMessages parses back.
            File.WriteAllBytes(Path.Combine(messagesDir, id & "_" & name & ".wav"), data)
            needToUpdatePanel = True
        End If
        ShowMessage("Message " & id & " added")
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim id As String = SelectedMessageId()
        If id Is Nothing Then Return
        If MessageBox.Show("Delete message " & id & "?", "Audio Messages", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) <> DialogResult.OK Then Return
        If OnDevice Then
            If neo.foSetAudioRecordDelete(id)("state") <> NEO240EN.NEO_RESULT.NEO_SUCCESS Then
                ShowMessage("Message " & id & " could not be deleted", Color.Red)
                Return
            End If
        Else
            ' Every local file whose name starts with the ID is removed. With "03_a.wav" and
            ' "03_b.wav", both go.
            For Each f As String In Directory.GetFiles(messagesDir, id & "_*.wav")
                File.Delete(f)
            Next
            needToUpdatePanel = True
        End If
        ShowMessage("Message " & id & " deleted")
    End Sub

    Private Sub ShowMessage(ByVal text As String)
        ShowMessage(text, Color.Black)
    End Sub

    Private Sub ShowMessage(ByVal text As String, ByVal textColor As Color)
        ' Messages raised before the constructor finishes are dropped.
        If Iniciado Then RaiseEvent evSendInfo(text, textColor, False, Me)
    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the window only when it is standalone. An embedded panel is closed by its
        ' host.
        If e.KeyCode = Keys.Escape And Not embedded_mode Then Me.Close()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

End Class

' Dialog that reads one of the device's logs from its ETX SD card (for formLogsViewer2), or clears it.

Public Class formLogViewer
    Private WithEvents neo As MELDAREL.Device.NEO240EN
    Private parentLoc As Point
    Private clearMode As Boolean
    ''' <summary>Set by the transfer events: Nothing while the log file is on its way.</summary>
    Private transferOk As Object = Nothing

    ''' <summary>The device's logs: tag, name shown, file on its ETX SD card.</summary>
    Private Shared ReadOnly LOGS(,) As String = {
        {"ERR", "ERR - System events", "LOGERR.LOG"},
        {"EMG", "EMG - Emergencies", "LOGEMG.LOG"},
        {"FLT", "FLT - Faults", "LOGFLT.LOG"},
        {"DIS", "DIS - Disablements", "LOGDIS.LOG"},
        {"CON", "CON - Connections", "LOGCON.LOG"}}
    Private Const TRANSFER_TIMEOUT_S As Integer = 30

    ''' <summary>clear: the dialog clears the chosen log (shown with ShowDialog); else GetLogEntries reads one.</summary>
    Public Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN, ByVal loc As Point, ByVal clear As Boolean)
        InitializeComponent()
        Me.Icon = System.Drawing.Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon).Clone
        BrandTextHelper.BrandTextControl(Me)

        neo = neoRef
        parentLoc = loc
        clearMode = clear
        For i As Integer = 0 To LOGS.GetLength(0) - 1
            comboLog.Items.Add(LOGS(i, 1))
        Next
        comboLog.SelectedIndex = 0
        If clearMode Then
            Me.Text = "Clear device log"
            btnOk.Text = "Clear"
        Else
            Me.Text = "Read device log"
            btnOk.Text = "Read"
        End If
    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = Point.Add(parentLoc, New Size(40, 60))
    End Sub

    ''' <summary>
    ''' Asks which log to read, brings its file from the device's ETX SD card into the working folder
    ''' and decodes it. True with the entries and the log's tag (e.g. "EMG"); False when cancelled or
    ''' when the file could not be read or decoded.
    ''' </summary>
    Public Function GetLogEntries(ByRef entries As Collection, ByRef logTag As String) As Boolean
        If neo Is Nothing OrElse Not neo.Connected Then Return False
        If Me.ShowDialog() <> DialogResult.OK Then Return False

        Dim i As Integer = comboLog.SelectedIndex
        Dim folder As String = IO.Path.GetFullPath(neo.NEOLDAWorkingPath)
        Dim localFile As String = IO.Path.Combine(folder, LOGS(i, 2))

        transferOk = Nothing
        If neo.foUdpFileReadFromETXSD(LOGS(i, 2), folder, LOGS(i, 2))("state") <> MELDAREL.Device.NEO240EN.NEO_RESULT.NEO_SUCCESS Then Return False
        Dim until As Date = Date.Now.AddSeconds(TRANSFER_TIMEOUT_S)
        Do While transferOk Is Nothing And Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        If transferOk Is Nothing OrElse Not CBool(transferOk) Then
            MessageBox.Show("Can't read the log from the device.", "Read log", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If LOGS(i, 0) = "CON" Then
            entries = neo.foLogConnectionDecode(localFile)
        Else
            entries = neo.foLogDecode(localFile)
        End If
        logTag = LOGS(i, 0)
        Return entries IsNot Nothing
    End Function

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        If comboLog.SelectedIndex < 0 Then Exit Sub
        If clearMode Then
            If neo Is Nothing OrElse Not neo.Connected Then Exit Sub
            If MessageBox.Show("The device's " & comboLog.Text & " log will be cleared. Continue?", "Clear log", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) <> DialogResult.OK Then Exit Sub
            If neo.foUdpFileDeleteFromETXSD(LOGS(comboLog.SelectedIndex, 2))("state") <> MELDAREL.Device.NEO240EN.NEO_RESULT.NEO_SUCCESS Then
                MessageBox.Show("Can't clear the log.", "Clear log", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TransferOkHandler() Handles neo.udp_file_transfer_ok
        transferOk = True
    End Sub

    Private Sub TransferFailedHandler() Handles neo.udp_file_transfer_error, neo.udp_file_transfer_aborted
        transferOk = False
    End Sub

    Private Sub TransferDeniedHandler(ByVal reason As MELDAREL.Device.NEO240EN.UDP_TRANSFER_DENIED_REASONS) Handles neo.udp_file_transfer_denied
        transferOk = False
    End Sub

End Class

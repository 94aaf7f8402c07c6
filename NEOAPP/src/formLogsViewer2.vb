' Shows a NEO240EN device log in a grid, loaded either from the connected device or from a single
' dropped .bin, .log or .bkp file, and can save it to a text file. A timer also keeps a live list
' of local errors up to date. Every load goes through loadNewLogEntries, which stores the entries
' in logEntries, sets the caption and builds the page list. writeLogToGrid then draws the selected
' page. The Automatico flag stops the page combo's change handler from redrawing while the page
' list is being rebuilt. The form can run standalone or embedded; embedded mode hides the Back
' button and ignores Escape.
Imports MELDAREL.Device

Public Class formLogsViewer2

#Region "Declarations"
    ''' <summary>
    ''' The device object is shared with the caller when one is passed in; otherwise the constructor
    ''' creates its own. The timer reads its Connected state on every tick.
    ''' </summary>
    Private WithEvents neo As NEO240EN
    Dim parentLoc As New Point(0, 0) 'parent´s form location.
    Private Iniciado As Boolean = False
    Private Automatico As Boolean = False
    Private embedded_mode As Boolean = False 'TRUE: The log viewer is shown embedded on the main screen.
    ''' <summary>
    ''' Set while a device read is running so other code can ask for it through
    ''' getReadingLogInProgress. The button handler keeps a separate Static guard of the same name.
    ''' </summary>
    Private readingLogInProgress As Boolean = False
    Dim userAccessLevel = 3
    Dim showingLog As String = Nothing
    Dim appVer As String = Nothing
    ''' <summary>
    ''' Number of entries per grid page; pagination starts only when a log holds more than this many
    ''' entries.
    ''' </summary>
    Private Const LOG_PAGINATION_SIZE As Integer = 500
    ''' <summary>
    ''' Limit on lines saved to file when the user declines to save an oversized log. A log of
    ''' exactly this size is still saved whole, because the check is strictly greater-than.
    ''' </summary>
    Private Const MAX_LOG_WRITE_TO_FILE_SIZE As Integer = 5000
    ''' <summary>
    ''' 1-based Collection whose items are read late-bound through .fecha and .text. Nothing means
    ''' the last decode failed; an empty collection means the log has no entries.
    ''' </summary>
    Dim logEntries As Collection = Nothing
#End Region

#Region "Public methods and subrutines"

    ''' <summary>
    ''' Raised when the LIVE ERRORS tab is selected so that a listening parent can refresh the local
    ''' errors bitmap.
    ''' </summary>
    Protected Friend Event notifyLocalErrorsTab()


    Public Sub New(ByRef neoRef As NEO240EN, loc As Point, ByVal accessLevel As Byte, appTag As String, Optional embedded As Boolean = False)

        InitializeComponent()

        'Set the icon
        Me.Icon = System.Drawing.Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon).Clone

        BrandTextHelper.BrandTextControl(Me)

        'Store the parent´s form location.
        parentLoc = loc

        ' A Nothing reference gets a fresh NEO240EN, so the rest of the form can use neo without
        ' null checks.
        If neoRef Is Nothing Then
            neo = New NEO240EN
        Else
            neo = neoRef
        End If

        appVer = appTag
        embedded_mode = embedded
        btnBack.Visible = Not (embedded)

        MainForm.ControlEnableDoubleBuffered(dgViewer)

        userAccessLevel = accessLevel
        Iniciado = True

    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Places the form at an offset from the parent's stored location, e.g. a parent at (100,
        ' 50) puts this form at (120, 90).
        Me.Location = Point.Add(parentLoc, New Size(20, 40)) 'Important set form´s position here.
        Me.BringToFront()
    End Sub

#End Region

#Region "Buttons and controls"

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes only a standalone viewer, so an embedded viewer cannot be dismissed from
        ' the keyboard.
        If e.KeyCode = Keys.Escape And (Not embedded_mode) Then Me.Close()
    End Sub

    Private Sub btnReadErrorLog_Click(sender As Object, e As EventArgs) Handles btnReadErrorLog.Click
        ' The Static flag lasts across calls, so a second click while a read is still running
        ' returns at once instead of starting a second read.
        Static readingLogInProgress As Boolean = False
        Dim errorEntries As Collection = Nothing
        Dim f As formLogViewer

        If readingLogInProgress = False Then readingLogInProgress = True Else Exit Sub

        Me.readingLogInProgress = True
        ' The helper form is never shown; it is only used to fetch the entries from the device and
        ' is disposed straight after.
        f = New formLogViewer(neo, Me.Location, False)
        If f.GetLogEntries(errorEntries, Me.showingLog) Then
            ' localLog is True, so the caption tag comes from showingLog instead of being worked
            ' out from the first entry.
            loadNewLogEntries(errorEntries, True)
            writeLogToGrid()
        End If
        errorEntries = Nothing
        f.Dispose()

        Me.readingLogInProgress = False
        readingLogInProgress = False
    End Sub

    Private Sub btnClearErrorLog_Click(sender As Object, e As EventArgs) Handles btnClearErrorLog.Click
        Dim f As formLogViewer

        If neo Is Nothing Then Exit Sub
        If neo.Connected = False Then Exit Sub

        f = New formLogViewer(neo, Me.Location, True)
        f.ShowDialog()
        f.Dispose()
    End Sub



    Private Sub btnSaveLog_Click(sender As Object, e As EventArgs) Handles btnSaveErrorLog.Click
        Dim dlg As New SaveFileDialog
        Dim logData As String = Nothing
        Dim headerLines() As String = Nothing
        Dim entries As Collection = logEntries
        Dim i As Integer
        ' Keeps the text up to two characters before the first "(" of the application tag and
        ' passes it to the log header.
        Dim appTag As String = appVer.Substring(0, appVer.IndexOf("(") - 2)
        Dim logId As Byte = 0
        Dim linesWritten As Integer = 0


        dlg.Filter = "Log files (*.txt)|*.txt|All files (*.*)|*.*"
        dlg.FilterIndex = 1

        ' An undecodable file leaves only its "<file error>" row: nothing to save.
        If dgViewer.Rows.Count < 1 OrElse entries Is Nothing Then GoTo SALIR

        If dlg.ShowDialog() = DialogResult.OK Then
            ' Maps the showing-log tag to the same codes that loadNewLogEntries translates back
            ' (FLT 11, EMG 22, DIS 33, ERR 44). Any other tag leaves 0.
            If showingLog IsNot Nothing Then
                If showingLog.Contains("EMG") Then
                    logId = 22
                ElseIf showingLog.Contains("FLT") Then
                    logId = 11
                ElseIf showingLog.Contains("DIS") Then
                    logId = 33
                ElseIf showingLog.Contains("ERR") Then
                    logId = 44
                End If
            End If
            ' The header lines are joined with nothing in between, so each line must carry its own
            ' line break.
            neo.neoBuildLogHeader(headerLines, appTag, True, logId)
            For Each s In headerLines
                logData = logData & s
            Next

            'If the log size is too big we will ask to the user if wants to write the entire log.
            'If he refuses we will write only the last MAX_LOG_WRITE_TO_FILE_SIZE entries.
            If MAX_LOG_WRITE_TO_FILE_SIZE < entries.Count Then
                ' Only Yes or No can come back. Yes saves every entry; No stops after the newest
                ' MAX_LOG_WRITE_TO_FILE_SIZE entries.
                Dim dlgRes As DialogResult = MessageBox.Show("Due to excessive size (" & entries.Count.ToString & " entries), do you want to save all logs? Choosing 'No' will save only the last " & MAX_LOG_WRITE_TO_FILE_SIZE.ToString & " entries.", "Save Logs", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If dlgRes = Windows.Forms.DialogResult.Yes Then
                    If entries IsNot Nothing Then
                        i = entries.Count
                        ' Writes newest first, from the highest index down to 1, with the same
                        ' "000" numbering as the grid.
                        Do While i >= 1
                            logData = logData & "#" & i.ToString("000")
                            logData = logData & " -> "
                            logData = logData & entries(i).fecha.ToString
                            logData = logData & " -> "
                            logData = logData & entries(i).text
                            logData = logData & vbCrLf
                            i -= 1
                            linesWritten += 1
                        Loop
                    End If
                ElseIf dlgRes = Windows.Forms.DialogResult.No Then
                    If entries IsNot Nothing Then
                        i = entries.Count
                        Do While i >= 1
                            logData = logData & "#" & i.ToString("000")
                            logData = logData & " -> "
                            logData = logData & entries(i).fecha.ToString
                            logData = logData & " -> "
                            logData = logData & entries(i).text
                            logData = logData & vbCrLf
                            i -= 1
                            linesWritten += 1
                            ' With 7000 entries and No, lines #7000 down to #2001 are written,
                            ' 5000 in all, so the message below reports the partial save.
                            If linesWritten >= MAX_LOG_WRITE_TO_FILE_SIZE Then Exit Do
                        Loop
                    End If
                End If
            Else
                'Write the entire log
                If entries IsNot Nothing Then
                    i = entries.Count
                    Do While i >= 1
                        logData = logData & "#" & i.ToString("000")
                        logData = logData & " -> "
                        logData = logData & entries(i).fecha.ToString
                        logData = logData & " -> "
                        logData = logData & entries(i).text
                        logData = logData & vbCrLf
                        i -= 1
                        linesWritten += 1
                    Loop
                End If
            End If

            If logData IsNot Nothing Then
                System.IO.File.WriteAllText(dlg.FileName, logData)
                ' Fewer lines than entries can only happen on the No path, so only that case gets
                ' the longer message.
                If linesWritten < entries.Count Then
                    'If we have written the entire log there is no need to show a message because it is obvious that we have written all the available lines.
                    MessageBox.Show("Log has been successfully written to file" & vbCrLf & vbCrLf & "Due to excesive size (" & entries.Count.ToString & " entries)," & vbCrLf & "only the newer " & linesWritten.ToString & " have been written.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Log has been successfully written to file.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End If

SALIR:
        dlg.Dispose()
        logData = Nothing
    End Sub

    Private Sub dgViewer_DragEnter(sender As Object, e As DragEventArgs) Handles dgViewer.DragEnter
        ' GetData returns Nothing when the dragged data is not a file drop; that case is rejected
        ' below.
        Dim files() As String = e.Data.GetData(DataFormats.FileDrop)

        'Only one file at a time please. To avoid user mistakes.
        If files Is Nothing Then
            e.Effect = DragDropEffects.None
            GoTo SALIR
        End If
        If files.Length <> 1 Then
            e.Effect = DragDropEffects.None
            GoTo SALIR
        Else 'Only one file (*.bin, *.log or *.bkp) 
            ' The extension is lowercased before it is compared, so ".LOG" and ".log" are both
            ' accepted.
            If String.Compare(System.IO.Path.GetExtension(files(0)).ToLower, ".bin") <> 0 And String.Compare(System.IO.Path.GetExtension(files(0)).ToLower, ".log") <> 0 And String.Compare(System.IO.Path.GetExtension(files(0)).ToLower, ".bkp") <> 0 Then
                e.Effect = DragDropEffects.None
                GoTo SALIR
            End If
        End If

        ' Showing Copy here is what lets the DragDrop handler fire; any rejected case above leaves
        ' the drop refused.
        e.Effect = DragDropEffects.Copy
SALIR:
    End Sub

    Private Sub dgViewer_DragDrop(sender As Object, e As DragEventArgs) Handles dgViewer.DragDrop
        Dim files() As String = e.Data.GetData(DataFormats.FileDrop)
        ' This local shadows the field; loadNewLogEntries copies it into the field later.
        Dim logEntries As Collection = Nothing
        Dim fullFileName As String = Nothing

        If files Is Nothing Then GoTo SALIR
        If files.Length <> 1 Then GoTo SALIR 'Sólo se acepta un archivo cada vez para evitar errores del operador.

        ' The same checks as DragEnter are repeated, so a rejected drop exits without touching the
        ' grid or the stored entries.
        If String.Compare(System.IO.Path.GetExtension(files(0)).ToLower, ".bin") <> 0 And String.Compare(System.IO.Path.GetExtension(files(0)).ToLower, ".log") <> 0 And String.Compare(System.IO.Path.GetExtension(files(0)).ToLower, ".bkp") <> 0 Then GoTo SALIR 'Nos sirve tanto .BIN, .LOG y .BKP

        fullFileName = files(0)


        If fullFileName Is Nothing Then GoTo SALIR
        If System.IO.File.Exists(fullFileName) = False Then GoTo SALIR

        'Si tiene Path entonces nos lo quitamos porque de lo contrario fallan las llamadas a FOL....
        If fullFileName.Contains("\") Then
            Dim dirAux As String = fullFileName.Substring(0, fullFileName.LastIndexOf("\"))
            fullFileName = fullFileName.Substring(fullFileName.LastIndexOf("\") + 1)
            ' This changes the working directory of the whole process, not just of this form, and
            ' the change stays after the handler returns.
            System.IO.Directory.SetCurrentDirectory(dirAux)
        End If

        'Obtiene la lista de mensajes decodificada del log binario
        If fullFileName IsNot Nothing And System.IO.File.Exists(fullFileName) Then
            ' Files whose name contains "logcon", in any letter case, go to the connection-log
            ' decoder; all other files go to the general log decoder.
            If fullFileName.ToLower.Contains("logcon") Then
                logEntries = neo.foLogConnectionDecode(fullFileName)
            Else
                logEntries = neo.foLogDecode(fullFileName)
            End If
        End If

        'Show the log content.
        loadNewLogEntries(logEntries)
        writeLogToGrid()

SALIR:
    End Sub

    Private Sub comboLogPagination_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboLogPagination.SelectedIndexChanged
        ' Ignores the index changes that loadNewLogEntries makes while it rebuilds the list.
        If Automatico Then Exit Sub
        writeLogToGrid()
        Exit Sub
    End Sub

#End Region

#Region "Private methods and subroutines"

    ''' <summary>
    ''' Replaces the stored entries, then refreshes the caption and the page list. It does not
    ''' redraw the grid, so callers must call writeLogToGrid afterwards.
    ''' </summary>
    Private Sub loadNewLogEntries(entries As Collection, Optional localLog As Boolean = False)
        Dim typeTag As String = Nothing
        Dim logType As Byte = 0
        Dim i As Integer
        Dim maxEntries As Integer
        Dim oldAutomaticFlag As Boolean = Automatico

        logEntries = entries

        If Not localLog Then
            ' The type is read from the first entry only when there are at least two entries. A
            ' single-entry or missing log gets type 0 and an empty tag.
            If logEntries IsNot Nothing AndAlso logEntries.Count > 1 Then
                logType = neo.foSetLogType(logEntries(1))
            Else
                logType = 0
            End If
            Select Case logType
                Case 11
                    typeTag = "FLT"
                Case 22
                    typeTag = "EMG"
                Case 33
                    typeTag = "DIS"
                Case 44
                    typeTag = "ERR"
                Case Else
                    typeTag = ""
            End Select
        Else
            typeTag = Me.showingLog
        End If

        ' In VB a Nothing string compares equal to "", so a local log with no showingLog hides the
        ' caption.
        lblShowingLog.Visible = (typeTag <> "")
        lblShowingLog.Text = "Showing log: " & typeTag
        If logEntries Is Nothing OrElse logEntries.Count <= 0 Then
            With lblShowingLog
                .Text &= "       Total entries: 0"
            End With
        Else
            With lblShowingLog
                .Text &= "       Total entries: " & logEntries.Count.ToString
            End With
        End If

        ' Blocks the combo's change handler so that clearing the list and setting SelectedIndex do
        ' not redraw the grid with the old data.
        Automatico = True

        'Handles log pagination
        comboLogPagination.Items.Clear()
        comboLogPagination.Visible = (logEntries IsNot Nothing AndAlso logEntries.Count > Me.LOG_PAGINATION_SIZE)
        If logEntries IsNot Nothing AndAlso logEntries.Count > Me.LOG_PAGINATION_SIZE Then
            ' With 1200 entries, the pages are "1 to 500", "501 to 1000" and "1001 to 1200"; the
            ' last page holds the newest entries and is selected by default.
            For i = 1 To logEntries.Count Step LOG_PAGINATION_SIZE
                maxEntries = i + LOG_PAGINATION_SIZE - 1
                If maxEntries > logEntries.Count Then maxEntries = logEntries.Count
                comboLogPagination.Items.Add("Show entries from " & i.ToString & " to " & maxEntries.ToString)
            Next
            comboLogPagination.SelectedIndex = comboLogPagination.Items.Count - 1
        End If

        ' Restores the flag's earlier value instead of clearing it, so an outer caller that set it
        ' stays protected.
        Automatico = oldAutomaticFlag

    End Sub

    ''' <summary>
    ''' Draws one page of logEntries, newest first, or a single placeholder row when there is
    ''' nothing to show.
    ''' </summary>
    Private Sub writeLogToGrid()
        Dim i As Integer
        Dim logFirst As Integer
        Dim logLast As Integer

        dgViewer.Rows.Clear()

        ' The placeholder row keeps the grid non-empty and tells a failed decode (Nothing) apart
        ' from an empty log.
        If logEntries Is Nothing OrElse logEntries.Count <= 0 Then
            dgViewer.Rows.Add(1)
            dgViewer.Item(colId.Index, 0).Value = "---"
            dgViewer.Item(colDate.Index, 0).Value = "---"
            dgViewer.Item(colType.Index, 0).Value = "---"
            dgViewer.Item(colDescription.Index, 0).Value = If(logEntries Is Nothing, "<file error>", "<log is empty>")
            GoTo SALIR
        End If

        'Determine which entries are shown according to the pagination index.
        If logEntries.Count > Me.LOG_PAGINATION_SIZE Then
            ' The page index maps to a range; e.g. index 2 gives 1001 to 1500, and with 1200
            ' entries that range is cut down to 1001 to 1200.
            logFirst = 1 + comboLogPagination.SelectedIndex * Me.LOG_PAGINATION_SIZE
            logLast = logFirst + Me.LOG_PAGINATION_SIZE - 1
            If logLast > logEntries.Count Then logLast = logEntries.Count
        Else
            logFirst = 1
            logLast = logEntries.Count
        End If

        For i = logLast To logFirst Step -1
            dgViewer.Rows.Add(1)
            dgViewer.Item(colId.Index, dgViewer.RowCount - 1).Value = i.ToString("000")
            dgViewer.Item(colDate.Index, dgViewer.RowCount - 1).Value = logEntries(i).fecha.ToString
            dgViewer.Item(colType.Index, dgViewer.RowCount - 1).Value = String.Empty
            dgViewer.Item(colDescription.Index, dgViewer.RowCount - 1).Value = logEntries(i).text
        Next

SALIR:
    End Sub

    Private Sub grid_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles dgViewer.SortCompare
        ' Compares the cell values as integers, so the zero-padded IDs sort numerically rather
        ' than as text.
        e.SortResult = CInt(e.CellValue1).CompareTo(CInt(e.CellValue2))
        e.Handled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Holds the last bitmap shown so that the error list is rebuilt only when the device
        ' reports a change.
        Static lastReadLocalErrorsBitMap() As Boolean = Nothing

        btnClearErrorLog.Enabled = neo.Connected

        'If the NEO device is connected.
        If neo.Connected Then
            'No main form and visible.
            If Me.ParentForm Is MainForm AndAlso Not Me.Visible Then GoTo SALTAR_EVENTOS_DE_VISUALIZACION
            If TabControl1.SelectedTab Is TabControl1.TabPages(1) Then
                'LIVE ERRORS tab is selected

                If neo.NeoConfig.deviceInfo.etxFwVer >= 118 Then
                    ' Error vectors are read only when the device firmware reports version 118 or
                    ' later; older firmware gets a placeholder text instead.
                    Dim currentReadErrosBitMap() As Boolean = neo.foGetErrorsVector(200)
                    Dim arraysMatch As Boolean = False

                    ' arraysMatch is set True when the list must be rebuilt: the first read, a
                    ' change in length, or any element that differs. A Nothing read leaves it
                    ' False, so the list stays as it is.
                    If currentReadErrosBitMap IsNot Nothing Then
                        If lastReadLocalErrorsBitMap Is Nothing Then
                            arraysMatch = True
                        Else
                            If lastReadLocalErrorsBitMap.Length <> currentReadErrosBitMap.Length Then
                                arraysMatch = True
                            Else
                                For i As Integer = 0 To lastReadLocalErrorsBitMap.Length - 1
                                    If lastReadLocalErrorsBitMap(i) <> currentReadErrosBitMap(i) Then
                                        arraysMatch = True
                                        Exit For
                                    End If
                                Next
                            End If
                        End If
                    End If

                    If arraysMatch Then
                        listBoxErrors.Items.Clear()
                        Dim i As Integer
                        For i = 0 To currentReadErrosBitMap.Length - 1
                            If currentReadErrosBitMap(i) Then
                                ' The position in the bitmap is the error index passed to
                                ' GetLocalErrorText.
                                listBoxErrors.Items.Add(NEO240EN.GetLocalErrorText(i))
                            End If
                        Next
                        lastReadLocalErrorsBitMap = currentReadErrosBitMap
                    End If
                Else
                    ' The placeholder is added only once, because the list is no longer empty on
                    ' later ticks.
                    If listBoxErrors.Items.Count <= 0 Then
                        listBoxErrors.Items.Add("< not available >")
                    End If
                End If
            ElseIf TabControl1.SelectedTab Is TabControl1.TabPages(0) Then
                ' The Save button is enabled only on the log tab; since the placeholder row
                ' counts, it is normally enabled once a log has been drawn.
                btnSaveErrorLog.Enabled = (dgViewer.Rows.Count > 0)
            End If
        Else
            If TabControl1.SelectedTab Is TabControl1.TabPages(0) Then
                btnSaveErrorLog.Enabled = (dgViewer.Rows.Count > 0)
            End If
        End If

SALTAR_EVENTOS_DE_VISUALIZACION:
    End Sub
#End Region

#Region "Public functions"
    Function getReadingLogInProgress() As Boolean
        Return Me.readingLogInProgress
    End Function
#End Region

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

        ' Only switching to the LIVE ERRORS tab raises the event; switching back to the log tab
        ' does nothing.
        If TabControl1.SelectedTab Is TabControl1.TabPages(1) Then
            'User has selected LIVE ERRORS tab.
            'Ask to parent form to update the LIVE ERRORS bitmap.
            RaiseEvent notifyLocalErrorsTab()
        End If

    End Sub
End Class

' Shows live statistics for one networked audio device, reached through a Slink connection to the
' given IP. When the protocol handler raises UpdatedSoundStatsEvent, updateSoundStats reads the
' latest payloads. It refreshes the PTP and recorder labels, passes each channel's stats to the
' matching child view, and appends a CSV row if logging is on. Checkboxes add or remove receive
' views (ids 1 to 8) and transmit views (ids 1 to 2), and DrawChViews lays them out. The CSV
' header written by btnLog_Click must list its columns in the same order as the rows built in
' updateSoundStats.
Imports System.IO

Public Class myAesView
    ''' <summary>
    ''' Raised only by the close button, with this view's IP; raising it does not close the
    ''' connection, which only Close() does.
    ''' </summary>
    Public Event DeleteAesViewEvent(sender As Object, IP As String)

    ''' <summary>
    ''' Numbering starts at 1, so a raw ptpState of 1 reads "Initializing" and 9 reads "Slave"; a
    ''' value outside 1 to 9 is shown by Enum.ToString as the bare number.
    ''' </summary>
    Public Enum PtpStateEnum
        Initializing = 1
        Faulty
        Disabled
        Listening
        Pre_master
        Master
        Passive
        Uncalibrated
        Slave
    End Enum

    Public ReadOnly IP As String
    Public slinkConnection As Slink
    ''' <summary>
    ''' No type is declared, so this is an Object. It bounds the loops over the sound stats payload
    ''' and the CSV columns, so the payload array must hold at least this many entries.
    ''' </summary>
    Private SOUND_CHANNELS = 8
    ''' <summary>
    ''' Bounds the loops over the transmit-slot payload and its CSV columns in the same way.
    ''' </summary>
    Private AES_TX_SLOTS = 2

    ''' <summary>
    ''' While True, numRequestPeriod_ValueChanged ignores value changes. It starts True so the
    ''' constructor can load the period into the control without resetting the device timer.
    ''' </summary>
    Private automatic As Boolean = True
    Private chViews As List(Of chView)
    Private chViewLab As chViewLabel
    Private txChViews As List(Of aesTxChView)
    Private txChViewLab As aesTxChViewLabel
    Private ptpConfig As ptpConfigure
    Public myPtpStats As Slink.Protocol.PtpStats
    Private myRecorderStats As Slink.Protocol.RecorderStats
    ''' <summary>
    ''' Starts as the Documents folder and serves as the save dialog's start directory; once a log
    ''' file is chosen, it holds that file's path.
    ''' </summary>
    Private logFilePath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
    Private logIsOn As Boolean = False
    Private logSeparator As String = ";"
    ''' <summary>
    ''' Guards DrawChViews against re-entry through its own Resize handler.
    ''' </summary>
    Private drawing As Boolean = False

    Public Sub New(ipStr As String)
        InitializeComponent()
        IP = ipStr
        slinkConnection = New Slink(ipStr)
        GroupBox1.Text = "IP: " & IP
        chViews = New List(Of chView)()
        chViewLab = New chViewLabel()
        chViewLab.TopLevel = False
        txChViews = New List(Of aesTxChView)()
        txChViewLab = New aesTxChViewLabel()
        txChViewLab.TopLevel = False
        ' Every refresh of this view is driven by this event; nothing here polls the connection.
        AddHandler slinkConnection.protocolHandler.UpdatedSoundStatsEvent, AddressOf updateSoundStats
        SplitContainer3.AutoSize = True
        SplitContainer3.Panel1.AutoSize = True
        SplitContainer3.Panel1.AutoSizeMode = AutoSizeMode.GrowAndShrink
        SplitContainer3.Panel2.AutoSize = True
        SplitContainer3.Panel2.AutoSizeMode = AutoSizeMode.GrowAndShrink
        lblTimeout.Visible = slinkConnection.ENABLE_TIMEOUT_COUNTER
        lblTimeOutTitle.Visible = slinkConnection.ENABLE_TIMEOUT_COUNTER

        ' This static setting applies to every control in the process, not just this one.
        Control.CheckForIllegalCrossThreadCalls = False
        ' automatic is still True here, so loading the current period does not send a timer reset
        ' back to the device.
        numRequestPeriod.Value = slinkConnection.getStatsTimerPeriod()
        automatic = False
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        RaiseEvent DeleteAesViewEvent(Me, IP)
    End Sub

    Public Sub Close()
        slinkConnection.Close()
    End Sub

    Private Sub updatePtpStats(ptpStats As Slink.Protocol.PtpStats)
        myPtpStats = ptpStats
        Dim myClockIdentity = ""
        Dim myGrandMasterIdentity = ""
        ' Each of the eight identity bytes becomes two uppercase hex digits, giving a 16-character
        ' string; for example, a byte of 10 adds "0A".
        myClockIdentity += ptpStats.clockIdentity_1.ToString("X2")
        myClockIdentity += ptpStats.clockIdentity_2.ToString("X2")
        myClockIdentity += ptpStats.clockIdentity_3.ToString("X2")
        myClockIdentity += ptpStats.clockIdentity_4.ToString("X2")
        myClockIdentity += ptpStats.clockIdentity_5.ToString("X2")
        myClockIdentity += ptpStats.clockIdentity_6.ToString("X2")
        myClockIdentity += ptpStats.clockIdentity_7.ToString("X2")
        myClockIdentity += ptpStats.clockIdentity_8.ToString("X2")
        myGrandMasterIdentity += ptpStats.grandmasterIdentity_1.ToString("X2")
        myGrandMasterIdentity += ptpStats.grandmasterIdentity_2.ToString("X2")
        myGrandMasterIdentity += ptpStats.grandmasterIdentity_3.ToString("X2")
        myGrandMasterIdentity += ptpStats.grandmasterIdentity_4.ToString("X2")
        myGrandMasterIdentity += ptpStats.grandmasterIdentity_5.ToString("X2")
        myGrandMasterIdentity += ptpStats.grandmasterIdentity_6.ToString("X2")
        myGrandMasterIdentity += ptpStats.grandmasterIdentity_7.ToString("X2")
        myGrandMasterIdentity += ptpStats.grandmasterIdentity_8.ToString("X2")
        lblStatus.Text = CType(ptpStats.ptpState, PtpStateEnum).ToString()
        lblIdentity.Text = myClockIdentity
        lblDomain.Text = ptpStats.domainNumber.ToString()
        ' Any nonzero slaveOnly byte shows as "True".
        lblSlaveOnly.Text = (Not (ptpStats.slaveOnly = 0)).ToString()
        lblPriority1.Text = ptpStats.priority1.ToString()
        lblPriority2.Text = ptpStats.priority2.ToString()
        lblMasterId.Text = myGrandMasterIdentity
        lblOffset.Text = ptpStats.offsetFromMasterNs.ToString() + " ns"
        lblDelay.Text = ptpStats.meanPathDelayNs.ToString() + " ns"
        lblDrift.Text = ptpStats.observedDrift.ToString()
        lblMasterChangeCount.Text = ptpStats.masterChangeCount.ToString()
        lblResets.Text = ptpStats.resetCount.ToString()
        ' When the flag is off, these two labels are never written and keep their designer text.
        If (slinkConnection.PTP_ENABLE_TIMESTAMP_STATS) Then
            lblTsFails.Text = ptpStats.txTimestampCaptureFails.ToString()
            lblTsLong.Text = ptpStats.txTimestampCaptureLong.ToString()
        End If
    End Sub

    Private Sub updateRecorderStats(recorderStats As Slink.Protocol.RecorderStats)
        myRecorderStats = recorderStats
        lblPushCount.Text = recorderStats.pushCounter.ToString()
        lblRecOverflow.Text = recorderStats.overflow.ToString()
    End Sub

    Private Sub updateTimeouts(timeout As UShort)
        lblTimeout.Text = timeout.ToString()
    End Sub

    ''' <summary>
    ''' Runs on each UpdatedSoundStatsEvent. It reads all four payloads from the protocol handler,
    ''' refreshes PTP and recorder labels, fans the per-channel stats out to the open views and then
    ''' logs, all from the same snapshot.
    ''' </summary>
    Private Sub updateSoundStats()
        Dim soundStats As Slink.Protocol.SoundChannelStats() = slinkConnection.protocolHandler.payloadSoundStats
        Dim ptpStats As Slink.Protocol.PtpStats = slinkConnection.protocolHandler.payloadPtpStats
        Dim recorderStats As Slink.Protocol.RecorderStats = slinkConnection.protocolHandler.payloadRecorderStats
        Dim aesTxStats As Slink.Protocol.AesTxSlotStats() = slinkConnection.protocolHandler.payloadAesTxStats
        Dim logStr As String = ""
        updatePtpStats(ptpStats)
        updateRecorderStats(recorderStats)
        If Not chViews Is Nothing Then
            ' Each payload entry goes to the view whose id equals the entry's id. Views and
            ' payload must share the 1-based ids set by the checkboxes, and entries for channels
            ' with no open view are dropped.
            For i = 0 To SOUND_CHANNELS - 1
                For Each chView As chView In chViews
                    If chView.id = soundStats(i).id Then chView.updateSoundStats(soundStats(i))
                Next
            Next
        End If
        If Not txChViews Is Nothing Then
            For i = 0 To AES_TX_SLOTS - 1
                For Each txChView As aesTxChView In txChViews
                    If txChView.id = aesTxStats(i).id Then txChView.updateAesRxStats(aesTxStats(i))
                Next
            Next
        End If

        ' Logging stops without notice if the file is deleted or moved after the header was
        ' written. The newline comes first because the header is written without one, so each row
        ' starts its own line.
        If logIsOn And File.Exists(logFilePath) Then
            File.AppendAllText(logFilePath, vbNewLine)
            ' Ten fields per channel, so with 8 channels this adds 80 columns, each followed by
            ' the separator.
            For i = 0 To SOUND_CHANNELS - 1
                logStr += soundStats(i).rxCounter.ToString & logSeparator
                logStr += soundStats(i).totalLost.ToString & logSeparator
                logStr += soundStats(i).qorsMean_2.ToString & logSeparator
                logStr += soundStats(i).pushFail.ToString & logSeparator
                logStr += soundStats(i).pushCounter.ToString & logSeparator
                logStr += soundStats(i).empty.ToString & logSeparator
                logStr += soundStats(i).overflow.ToString & logSeparator
                logStr += soundStats(i).outAdvance.ToString & logSeparator
                logStr += soundStats(i).outLate.ToString & logSeparator
                logStr += soundStats(i).syncFail.ToString & logSeparator
            Next
            ' Header and rows both use 11 PTP columns, plus two more when timestamp stats are
            ' enabled.
            logStr += ptpStats.offsetFromMasterNs.ToString & logSeparator
            logStr += ptpStats.adjPid.ToString & logSeparator
            logStr += ptpStats.meanPathDelayNs.ToString & logSeparator
            ' The state is logged by name, matching the Status label rather than the raw number.
            logStr += CType(ptpStats.ptpState, PtpStateEnum).ToString & logSeparator
            logStr += ptpStats.grandmasterIdentity_1.ToString("X2")
            logStr += ptpStats.grandmasterIdentity_2.ToString("X2")
            logStr += ptpStats.grandmasterIdentity_3.ToString("X2")
            logStr += ptpStats.grandmasterIdentity_4.ToString("X2")
            logStr += ptpStats.grandmasterIdentity_5.ToString("X2")
            logStr += ptpStats.grandmasterIdentity_6.ToString("X2")
            logStr += ptpStats.grandmasterIdentity_7.ToString("X2")
            ' The eight master-identity bytes form one 16-digit hex column, so the separator comes
            ' only after the last byte.
            logStr += ptpStats.grandmasterIdentity_8.ToString("X2") & logSeparator
            logStr += ptpStats.masterChangeCount.ToString & logSeparator
            logStr += ptpStats.resetCount.ToString & logSeparator
            logStr += ptpStats.tsFollowUpSendSecs.ToString & logSeparator
            logStr += ptpStats.tsFollowUpSendNano.ToString & logSeparator
            logStr += ptpStats.tsFollowUpRecvSecs.ToString & logSeparator
            logStr += ptpStats.tsFollowUpRecvNano.ToString & logSeparator
            If (slinkConnection.PTP_ENABLE_TIMESTAMP_STATS) Then
                logStr += ptpStats.txTimestampCaptureFails.ToString & logSeparator
                logStr += ptpStats.txTimestampCaptureLong.ToString & logSeparator
            End If
            logStr += recorderStats.pushCounter.ToString & logSeparator
            logStr += recorderStats.overflow.ToString & logSeparator
            ' Three columns per transmit slot; with 2 slots each row has 99 columns, or 101 with
            ' timestamp stats.
            For i = 0 To AES_TX_SLOTS - 1
                logStr += aesTxStats(i).txCounter.ToString & logSeparator
                logStr += aesTxStats(i).outOfTime.ToString & logSeparator
                logStr += aesTxStats(i).txFails.ToString & logSeparator
            Next
            File.AppendAllText(logFilePath, logStr)
        End If
    End Sub

    ''' <summary>
    ''' Sends the user's period to the device, then shows the period the connection reports back.
    ''' automatic is True during that write-back so it does not trigger a second reset.
    ''' </summary>
    Private Sub numRequestPeriod_ValueChanged(sender As Object, e As EventArgs) Handles numRequestPeriod.ValueChanged
        If Not automatic Then
            Dim period As UInt16 = Convert.ToUInt16(numRequestPeriod.Value)
            slinkConnection.resetStatsTimer(period)
            automatic = True
            numRequestPeriod.Value = slinkConnection.getStatsTimerPeriod
            automatic = False
        End If
    End Sub

    ''' <summary>
    ''' Returns False when no view has this id, so callers can skip a redraw. With no declared
    ''' return type, the result is a boxed Boolean.
    ''' </summary>
    Private Function DeleteChView(id As Byte)
        Dim indexOfChViewToDelete As Integer = chViews.FindIndex(Function(chView) chView.id.Equals(id))
        If indexOfChViewToDelete.Equals(-1) Then
            Return False
        Else
            ' The view leaves the list before it is closed: closing it takes it out of its panel,
            ' which resizes this view, and the redraw that follows must not put it back.
            Dim view As chView = chViews.ElementAt(indexOfChViewToDelete)
            chViews.RemoveAt(indexOfChViewToDelete)
            view.Close()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Refuses duplicate ids and returns whether a view was added. The new view stays off screen
    ''' until DrawChViews places it.
    ''' </summary>
    Private Function AddNewChView(ByVal index As Byte)
        If Not chViews.Any(Function(x) x.id = index) Then
            chViews.Add(New chView(index))
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Clears the panel and rebuilds it left to right in id order: the channel label, the channel
    ''' views, the transmit label and the transmit views. Each x is the previous x plus the previous
    ''' width; for example, a 100-pixel label and 60-pixel views put views at 100, 160 and 220.
    ''' </summary>
    Private Sub DrawChViews() Handles Me.Resize
        ' Adding the views resizes this view, which raises Resize again while the lists are walked.
        If drawing Then Return
        drawing = True
        SplitContainer3.Panel2.Controls.Clear()
        ' Resize can fire inside InitializeComponent before the constructor creates the lists;
        ' then both are Nothing, and the flag is cleared before returning.
        If chViews Is Nothing And txChViews Is Nothing Then drawing = False : Return
        chViews.Sort(Function(i, j) i.id.CompareTo(j.id))
        txChViews.Sort(Function(i, j) i.id.CompareTo(j.id))
        ' A gap of zero places the views edge to edge.
        Dim space As Integer = 0
        Dim x As Integer = space
        Dim y As Integer = space
        If chViews.Count > 0 Then
            chViewLab.Location = New Point(x, y)
            chViewLab.Visible = False
            SplitContainer3.Panel2.Controls.Add(chViewLab)
            x = x + chViewLab.Width
            For Each chView As chView In chViews
                chView.Location = New Point(x, y)
                x = x + chView.Width + space
                chView.Visible = False
                SplitContainer3.Panel2.Controls.Add(chView)
            Next
            chViewLab.Visible = True
        End If

        ' The transmit block starts where the channel block ended, or at 0 if no channel views are
        ' open.
        If txChViews.Count > 0 Then
            txChViewLab.Visible = False
            txChViewLab.Location = New Point(x, y)
            SplitContainer3.Panel2.Controls.Add(txChViewLab)
            x = x + txChViewLab.Width
            For Each chView As aesTxChView In txChViews
                chView.Location = New Point(x, y)
                x = x + chView.Width + space
                chView.Visible = False
                SplitContainer3.Panel2.Controls.Add(chView)
            Next
            txChViewLab.Visible = True
        End If

        ' Views are added hidden and shown only after every one is placed.
        For Each chView As chView In chViews
            chView.Visible = True
        Next
        For Each chView As aesTxChView In txChViews
            chView.Visible = True
        Next
        drawing = False
    End Sub

    Private Function DeleteTxChView(id As Byte)
        Dim indexOfChViewToDelete As Integer = txChViews.FindIndex(Function(txChView) txChView.id.Equals(id))
        If indexOfChViewToDelete.Equals(-1) Then
            Return False
        Else
            Dim view As aesTxChView = txChViews.ElementAt(indexOfChViewToDelete)
            txChViews.RemoveAt(indexOfChViewToDelete)
            view.Close()
            Return True
        End If
    End Function

    Private Function AddNewTxChView(ByVal index As Byte)
        If Not txChViews.Any(Function(x) x.id = index) Then
            txChViews.Add(New aesTxChView(index))
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Uses Click rather than CheckedChanged, so the All and None handlers can set Checked without
    ''' this running. Clicks on the transmit boxes end at the Else branch, since their
    ''' CheckedChanged handler covers them.
    ''' </summary>
    Private Sub cbRxChannel_Click(sender As Object, e As EventArgs) Handles cb1.Click, cb2.Click, cb3.Click, cb4.Click, cb5.Click, cb6.Click, cb7.Click, cb8.Click, cbTx2.Click, cbTx1.Click
        Dim index As Byte
        If sender Is cb1 Then
            index = 1
        ElseIf sender Is cb2 Then
            index = 2
        ElseIf sender Is cb3 Then
            index = 3
        ElseIf sender Is cb4 Then
            index = 4
        ElseIf sender Is cb5 Then
            index = 5
        ElseIf sender Is cb6 Then
            index = 6
        ElseIf sender Is cb7 Then
            index = 7
        ElseIf sender Is cb8 Then
            index = 8
        Else
            Return
        End If
        Dim result As Boolean
        ' sender is an Object, so Checked is resolved at run time.
        If sender.Checked Then
            result = AddNewChView(index)
        Else
            result = DeleteChView(index)
        End If
        If result Then DrawChViews()
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        ' Clears the device counters, then restarts the stats timer through the overload with no
        ' period.
        slinkConnection.resetStats()
        slinkConnection.resetStatsTimer()
    End Sub

    Private Sub btnRestart_Click(sender As Object, e As EventArgs) Handles btnRestart.Click
        slinkConnection.restartDevice()
    End Sub

    ''' <summary>
    ''' Turns logging off first, so cancelling the dialog or failing to write the header leaves it
    ''' off. WriteAllText replaces any existing file with a header-only line.
    ''' </summary>
    Private Sub btnLog_Click(sender As Object, e As EventArgs) Handles btnLog.Click
        Dim SaveFileDialog = New SaveFileDialog()
        Dim csvLine As String = ""
        logIsOn = False
        SaveFileDialog.Filter = "csv files (*.csv)|*.csv"
        SaveFileDialog.FileName = ""

        SaveFileDialog.InitialDirectory = logFilePath
        If (SaveFileDialog.ShowDialog() = DialogResult.OK) Then
            logFilePath = SaveFileDialog.FileName
            ' Column numbers are 1-based, so "RxCounter_1" holds soundStats(0).
            For i = 1 To SOUND_CHANNELS
                ' The header uses a literal ";", so changing logSeparator would make the rows
                ' differ from the header.
                csvLine += "RxCounter_" & i.ToString & ";"
                csvLine += "Lost_" & i.ToString & ";"
                csvLine += "Qors_" & i.ToString & ";"
                csvLine += "PushFail_" & i.ToString & ";"
                csvLine += "PushCounter_" & i.ToString & ";"
                csvLine += "Empty_" & i.ToString & ";"
                csvLine += "OverFlow_" & i.ToString & ";"
                csvLine += "OutAdvance_" & i.ToString & ";"
                csvLine += "OutLate_" & i.ToString & ";"
                csvLine += "SyncFail_" & i.ToString & ";"
            Next
            csvLine += "PtpOffsetFromMaster;"
            csvLine += "PtpPidAdj;"
            csvLine += "PtpNetworkDelay;"
            csvLine += "Status;"
            csvLine += "MasterID;"
            csvLine += "MasterChangeCount;"
            csvLine += "ResetCount;"
            csvLine += "tsFollowUpSendSecs;"
            csvLine += "tsFollowUpSendNano;"
            csvLine += "tsFollowUpRecvSecs;"
            csvLine += "tsFollowUpRecvNano;"
            If (slinkConnection.PTP_ENABLE_TIMESTAMP_STATS) Then
                csvLine += "PtpTsFails;"
                csvLine += "PtpTsLong;"
            End If
            csvLine += "Rec.Push;"
            csvLine += "Rec.Overflow;"
            For i = 1 To AES_TX_SLOTS
                csvLine += "TxCount_" & i.ToString & ";"
                csvLine += "OutOfTime_" & i.ToString & ";"
                csvLine += "TxFails_" & i.ToString & ";"
            Next
            Try
                File.WriteAllText(logFilePath, csvLine)
                ' Set only after the header is written, so rows are never appended to a file
                ' without one.
                logIsOn = True
            Catch ex As Exception
                MessageBox.Show("Error occured while opening the file.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Setting Checked here does not raise Click, so the views are added directly. AddNewChView
    ''' skips ids already open, and a single redraw follows.
    ''' </summary>
    Private Sub lbChAll_Click(sender As Object, e As EventArgs) Handles lbChAll.Click
        If Not cb1.Checked Then cb1.Checked = True
        If Not cb2.Checked Then cb2.Checked = True
        If Not cb3.Checked Then cb3.Checked = True
        If Not cb4.Checked Then cb4.Checked = True
        If Not cb5.Checked Then cb5.Checked = True
        If Not cb6.Checked Then cb6.Checked = True
        If Not cb7.Checked Then cb7.Checked = True
        If Not cb8.Checked Then cb8.Checked = True
        For i = 1 To 8
            AddNewChView(i)
        Next
        DrawChViews()
    End Sub

    ''' <summary>
    ''' Mirrors the All handler: unchecks the boxes, removes each view still open and redraws once.
    ''' </summary>
    Private Sub lbChNone_Click(sender As Object, e As EventArgs) Handles lbChNone.Click
        If cb1.Checked Then cb1.Checked = False
        If cb2.Checked Then cb2.Checked = False
        If cb3.Checked Then cb3.Checked = False
        If cb4.Checked Then cb4.Checked = False
        If cb5.Checked Then cb5.Checked = False
        If cb6.Checked Then cb6.Checked = False
        If cb7.Checked Then cb7.Checked = False
        If cb8.Checked Then cb8.Checked = False
        For i = 1 To 8
            DeleteChView(i)
        Next
        DrawChViews()
    End Sub

    Private Sub lbCh_MouseEnter(sender As Object, e As EventArgs) Handles lbChNone.MouseEnter, lbChAll.MouseEnter
        Cursor = Cursors.Hand
    End Sub

    Private Sub lbCh_MouseLeave(sender As Object, e As EventArgs) Handles lbChNone.MouseLeave, lbChAll.MouseLeave
        Cursor = Cursors.Default
    End Sub

    Private Sub btnPtpConfig_Click(sender As Object, e As EventArgs) Handles btnPtpConfig.Click
        ' A new dialog is built on each click and shown modally, owned by the form that holds this
        ' view.
        ptpConfig = New ptpConfigure(Me)
        ptpConfig.ShowDialog(Me.FindForm())
    End Sub

    ''' <summary>
    ''' Reacts to CheckedChanged, so transmit views follow the boxes even when Checked is set from
    ''' code.
    ''' </summary>
    Private Sub cbTx1_CheckedChanged(sender As Object, e As EventArgs) Handles cbTx1.CheckedChanged, cbTx2.CheckedChanged
        Dim index As Byte
        If sender Is cbTx1 Then
            index = 1
        ElseIf sender Is cbTx2 Then
            index = 2
        Else
            Return
        End If
        Dim result As Boolean
        If sender.Checked Then
            result = AddNewTxChView(index)
        Else
            result = DeleteTxChView(index)
        End If
        If result Then DrawChViews()
    End Sub

    Private Sub btnDebug_Click(sender As Object, e As EventArgs) Handles btnDebug.Click
        ' Only sent when the connection enables debug commands; Convert.ToByte throws if the value
        ' is outside 0 to 255.
        If slinkConnection.ENABLE_DEBUG_COMMAND Then slinkConnection.sendDebug(Convert.ToByte(numDebug.Value))
    End Sub
End Class

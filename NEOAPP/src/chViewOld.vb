''' <summary>
''' Shows one sound channel's statistics as a child form hosted inside another control rather than
''' as its own window. The constructor stores the channel index and titles the group box with it,
''' and each call to updateSoundStats copies the counters from a SoundChannelStats into the labels.
''' </summary>
Public Class chViewOld
    Public ReadOnly id As Byte

    Public Sub New(index As Byte)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.id = index
        ' An index of 3 gives the title "CH3".
        Me.gbCh.Text = "CH" + Me.id.ToString

        Me.SetTopLevel(False)

        ' This setting applies to the whole application, not just this form, so other code may
        ' call updateSoundStats from a thread other than the UI thread.
        Control.CheckForIllegalCrossThreadCalls = False
    End Sub

    Public Sub updateSoundStats(ByRef statsStruct As Slink.Protocol.SoundChannelStats)

        ' Any nonzero flag counts as linked and turns the label green; zero turns it red.
        lblAesLink.ForeColor = If(statsStruct.aesSlotLinked <> 0, Color.Green, Color.Red)
        lblAesCount.Text = statsStruct.rxCounter.ToString()
        lblAesSLost.Text = statsStruct.skipLoss.ToString()
        lblAesTLost.Text = statsStruct.totalLost.ToString()
        lblAesAdvance.Text = statsStruct.timeAdvance.ToString()
        lblAesLate.Text = statsStruct.timeLate.ToString()
        lblAesPushFail.Text = statsStruct.pushFail.ToString()

        lblSoundActive.ForeColor = If(statsStruct.active <> 0, Color.Green, Color.Red)
        lblSoundCount.Text = statsStruct.pushCounter.ToString()
        lblSoundEmpty.Text = statsStruct.empty.ToString()
        lblSoundOverflow.Text = statsStruct.overflow.ToString()
        lblSoundAdvance.Text = statsStruct.timeAdvance.ToString()
        lblSoundLate.Text = statsStruct.timeLate.ToString()
        lblSoundOutAdvance.Text = statsStruct.outAdvance.ToString()
        lblSoundOutLate.Text = statsStruct.outLate.ToString()
        lblSoundSyncCount.Text = statsStruct.syncCounter.ToString()
        lblSoundSyncFail.Text = statsStruct.syncFail.ToString()

    End Sub
End Class

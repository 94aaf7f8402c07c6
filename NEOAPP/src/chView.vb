' Shows one sound channel's link and playback statistics as label text. The constructor sets the
' channel caption and makes the form embeddable. updateSoundStats then overwrites each statistic
' label from a SoundChannelStats value on every call.
Imports NEO240_DLL
Imports HsCOM
Imports Slink

Public Class chView
    Public ReadOnly id As Byte
    Public Sub New(ByVal index As Byte)
        InitializeComponent()
        id = index
        ' For example, index 3 gives the caption "Channel 3".
        chLabel.Text = "Channel " & id.ToString
        ' Lets this form be added to another container's controls rather than open as its own
        ' window.
        Me.SetTopLevel(False)
        ' This is a shared setting, so it turns the cross-thread check off for all controls and
        ' lets updateSoundStats run off the UI thread without an exception.
        Form.CheckForIllegalCrossThreadCalls = False

    End Sub
    Public Sub updateSoundStats(ByRef statsStruct As Protocol.SoundChannelStats)
        ' Each Boolean field shows green text when true and red when false. Counters are shown
        ' through plain ToString.
        If statsStruct.aesSlotLinked Then
            lblAesLink.Text = "LINKED"
            lblAesLink.ForeColor = Color.Green
        Else
            lblAesLink.Text = "NO LINK"
            lblAesLink.ForeColor = Color.Red
        End If
        lblAesCount.Text = statsStruct.rxCounter.ToString
        lblAesSLost.Text = statsStruct.skipLoss.ToString
        lblAesTLost.Text = statsStruct.totalLost.ToString
        lblAesQors1.Text = statsStruct.qorsMean_1.ToString
        lblAesQors2.Text = statsStruct.qorsMean_2.ToString
        lblAesQors3.Text = statsStruct.qorsMean_3.ToString
        lblAesPushFail.Text = statsStruct.pushFail.ToString
        If statsStruct.active Then
            lblSoundActive.Text = "PLAYING"
            lblSoundActive.ForeColor = Color.Green
        Else
            lblSoundActive.Text = "STOPPED"
            lblSoundActive.ForeColor = Color.Red
        End If
        lblSoundCount.Text = statsStruct.pushCounter.ToString
        lblSoundEmpty.Text = statsStruct.empty.ToString
        lblSoundOverflow.Text = statsStruct.overflow.ToString
        lblSoundAdvance.Text = statsStruct.timeAdvance.ToString
        lblSoundLate.Text = statsStruct.timeLate.ToString
        lblSoundOutAdvance.Text = statsStruct.outAdvance.ToString
        lblSoundOutLate.Text = statsStruct.outLate.ToString
        lblSoundSyncCount.Text = statsStruct.syncCounter.ToString
        lblSoundSyncFail.Text = statsStruct.syncFail.ToString

    End Sub
End Class

''' <summary>Statistics of one AES67 transmit slot.</summary>
Public Class aesTxChView
    Public ReadOnly id As Byte

    Public Sub New(ByVal index As Byte)
        ' This call is required by the designer.
        InitializeComponent()
        id = index
        txLabel.Text = "Tx Slot " & id.ToString
        ' Not top-level, so the AES view can add it to its panel.
        Me.SetTopLevel(False)
    End Sub

    ''' <summary>Shows the slot's latest figures; a nonzero enable byte means the slot sends.</summary>
    Public Sub updateAesRxStats(ByRef statsStruct As Protocol.AesTxSlotStats)
        If statsStruct.enable <> 0 Then
            lblTxEnable.Text = "ENABLED"
            lblTxEnable.ForeColor = Color.Green
        Else
            lblTxEnable.Text = "DISABLED"
            lblTxEnable.ForeColor = Color.Red
        End If
        lblTxCount.Text = statsStruct.txCounter.ToString
        lblTxOutOfTime.Text = statsStruct.outOfTime.ToString
        lblTxFails.Text = statsStruct.txFails.ToString
    End Sub
End Class

' Polls a connected Neo+ device for I2C debug statistics on a timer and adds one grid row per
' sample, with the newest row at the top. Each sample takes two steps: a timer tick sends a
' request, the device's i2cDebugStatsReceived event stores the reply and sets gotNewStats, and a
' later tick writes the row. A reset clears the grid and restarts the elapsed-time base. For three
' ticks after a reset, each tick sends a reset command and incoming stats are dropped. A radio
' button switches between per-branch columns and totals columns.
Imports MELDAREL.Device
Imports System.ComponentModel
Imports System.Net.Sockets
Imports System.Drawing
Imports NEOAPP.LANForm
Imports Microsoft.Win32

Public Class formI2CMonitor
    Private WithEvents neo As NEO240EN
    Dim Iniciado As Boolean = False
    Dim Automatico As Boolean = False
    Private parentLoc As Point = New Point(0, 0)
    Private embedded_mode As Boolean
    ''' <summary>
    ''' Holds the latest accepted sample. The event handler writes it, and Timer1_Tick reads it only
    ''' while gotNewStats is True.
    ''' </summary>
    Private i2cStats As NEO240EN.stI2C_DEBUG_STATS_v2 = Nothing
    ''' <summary>
    ''' Flag passed between the event handler and Timer1_Tick. A sample is rendered once, because
    ''' the tick clears the flag before using it.
    ''' </summary>
    Private gotNewStats As Boolean = False
    ''' <summary>
    ''' Number of remaining ticks that send a stats reset instead of polling. While it is above
    ''' zero, received samples are ignored.
    ''' </summary>
    Private statsDisabledCountdown As Integer = 0
    ''' <summary>
    ''' Base time for the grid's elapsed-seconds column. It is set at construction and on every
    ''' reset.
    ''' </summary>
    Private formEnterTimestamp As DateTime

    ''' <summary>
    ''' In embedded mode the back button is hidden and ESC does not close the form.
    ''' </summary>
    Public Sub New(ByRef neoRef As NEO240EN, ByVal loc As Point, Optional ByVal embedded As Boolean = False)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        parentLoc = loc
        neo = neoRef
        embedded_mode = embedded
        btnBack.Visible = Not embedded
        formEnterTimestamp = DateTime.Now
        Iniciado = True
    End Sub


    'FORM LOAD-------------------------------------------------------------------------------------------------
    'Centers the form if runs as freestanding (or will leave the parent Usercontrol center as is).
    Private Sub formLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterToParent()
        Me.BringToFront()
    End Sub

    'HANDLES CLOSING OF THE FORM
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    Private Sub form_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Detach from the shared device so its events no longer reach this form
        neo = Nothing
    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Just close the panel when user press ESC key
        If ((e.KeyCode = Keys.Escape) And (embedded_mode = False)) Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Each tick does exactly one thing: a reset step, rendering a pending sample, or sending a new
    ''' request. Rendering and requesting fall on separate ticks, so a new row appears at most every
    ''' second tick.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If neo Is Nothing Then Return
        If Not neo.Connected Then Return
        If Not neo.NeoConfig.deviceInfo.isNeoPlus Then Return          ' I2C stats only available for Neo+ board

        ' Temporal var to hold accumulations of data
        Dim tmpAggTxOk As Integer = 0, tmpAggRxOk As Integer = 0, tmpAggTxErr As Integer = 0, tmpAggRxErr As Integer = 0

        ' A countdown of 3 gives three reset ticks before polling resumes. Clearing gotNewStats
        ' here discards a reply that arrived before the reset.
        If statsDisabledCountdown > 0 Then
            neo.foSetI2CStatsReset()
            statsDisabledCountdown -= 1
            gotNewStats = False
            Return
        End If

        ' The flag is cleared even when rbStatsRun is unchecked, so a sample that arrives while
        ' paused is dropped rather than shown later.
        If gotNewStats Then
            gotNewStats = False
            If rbStatsRun.Checked Then
                ' Inserting at index 0 keeps the newest sample on the top row.
                dgStats.Rows.Insert(0)
                With dgStats.Rows.Item(0)
                    ' Sums the five branches, indexes 0 to 4, into the totals. The totals leave
                    ' out the ic counters.
                    For i As Integer = 0 To 4 Step 1
                        tmpAggTxOk = tmpAggTxOk + i2cStats.txOk(i)
                        tmpAggRxOk = tmpAggRxOk + i2cStats.rxOk(i)
                        tmpAggTxErr = tmpAggTxErr + i2cStats.txErr(i)
                        tmpAggRxErr = tmpAggRxErr + i2cStats.rxErr(i)
                    Next

                    ' Add the per-branch data to the field columns (used only when running in detail-per-branch mode)
                    .Cells(colTimestamp.Index).Value = Convert.ToUInt32((DateTime.Now - formEnterTimestamp).TotalSeconds).ToString()
                    .Cells(colRecover.Index).Value = i2cStats.recover.ToString
                    ' For example, branch totals of txOk 10, txErr 1, rxOk 8 and rxErr 0, plus ic
                    ' counters 3, 0, 2 and 1, give 25.
                    .Cells(colTotalOps.Index).Value = (tmpAggTxOk + tmpAggTxErr + tmpAggRxOk + tmpAggRxErr + i2cStats.icTxOk + i2cStats.icTxErr + i2cStats.icRxOk + i2cStats.icRxErr).ToString

                    ' Each branch column merges tx and rx, so branch 0 with txOk 4 and rxOk 5
                    ' shows 9.
                    .Cells(col_r0_ok.Index).Value = (i2cStats.txOk(0) + i2cStats.rxOk(0)).ToString
                    .Cells(col_r0_err.Index).Value = (i2cStats.txErr(0) + i2cStats.rxErr(0)).ToString
                    .Cells(col_r1_ok.Index).Value = (i2cStats.txOk(1) + i2cStats.rxOk(1)).ToString
                    .Cells(col_r1_err.Index).Value = (i2cStats.txErr(1) + i2cStats.rxErr(1)).ToString
                    .Cells(col_r2_ok.Index).Value = (i2cStats.txOk(2) + i2cStats.rxOk(2)).ToString
                    .Cells(col_r2_err.Index).Value = (i2cStats.txErr(2) + i2cStats.rxErr(2)).ToString
                    .Cells(col_r3_ok.Index).Value = (i2cStats.txOk(3) + i2cStats.rxOk(3)).ToString
                    .Cells(col_r3_err.Index).Value = (i2cStats.txErr(3) + i2cStats.rxErr(3)).ToString
                    .Cells(col_r4_ok.Index).Value = (i2cStats.txOk(4) + i2cStats.rxOk(4)).ToString
                    .Cells(col_r4_err.Index).Value = (i2cStats.txErr(4) + i2cStats.rxErr(4)).ToString

                    .Cells(col_ic_tx_ok.Index).Value = i2cStats.icTxOk.ToString
                    .Cells(col_ic_tx_err.Index).Value = i2cStats.icTxErr.ToString
                    .Cells(col_ic_rx_ok.Index).Value = i2cStats.icRxOk.ToString
                    .Cells(col_ic_rx_err.Index).Value = i2cStats.icRxErr.ToString
                    .Cells(col_total_tx_ok.Index).Value = tmpAggTxOk.ToString
                    .Cells(col_total_rx_ok.Index).Value = tmpAggRxOk.ToString
                    .Cells(col_total_tx_err.Index).Value = tmpAggTxErr.ToString
                    .Cells(col_total_rx_err.Index).Value = tmpAggRxErr.ToString

                End With
            End If
        Else
            ' Only sends the request. The reply arrives later through OnI2CDebugStatsReceived.
            If rbStatsRun.Checked Then neo.foGetI2CDebugStats()
        End If

    End Sub

    Private Sub btnResetStats_Click(sender As Object, e As EventArgs) Handles btnResetStats.Click
        If neo Is Nothing Then Return
        If Not neo.Connected Then Return
        If Not neo.NeoConfig.deviceInfo.isNeoPlus Then Return          ' I2C stats only available for Neo+ board

        ' Restarting the time base makes the first row after the reset count seconds from zero.
        formEnterTimestamp = DateTime.Now
        ' Set stats as being reseted...
        statsDisabledCountdown = 3  'Avoid displaying stats until counter has reached zero
        ' Reset dataGridView containing stats
        dgStats.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Samples that arrive while the reset countdown is running are discarded, so counts from
    ''' before the reset never reach the grid.
    ''' </summary>
    Private Sub OnI2CDebugStatsReceived(newI2cStats As NEO240EN.stI2C_DEBUG_STATS_v2) Handles neo.i2cDebugStatsReceived
        If Not statsDisabledCountdown > 0 Then
            i2cStats = newI2cStats
            gotNewStats = True
        End If
    End Sub

    ''' <summary>
    ''' The per-branch columns and the totals columns are always shown opposite to each other,
    ''' driven by this one radio button's state.
    ''' </summary>
    Private Sub rbViewBranches_CheckedChanged(sender As Object, e As EventArgs) Handles rbViewBranches.CheckedChanged
        col_r0_ok.Visible = rbViewBranches.Checked
        col_r0_err.Visible = rbViewBranches.Checked
        col_r1_ok.Visible = rbViewBranches.Checked
        col_r1_err.Visible = rbViewBranches.Checked
        col_r2_ok.Visible = rbViewBranches.Checked
        col_r2_err.Visible = rbViewBranches.Checked
        col_r3_ok.Visible = rbViewBranches.Checked
        col_r3_err.Visible = rbViewBranches.Checked
        col_r4_ok.Visible = rbViewBranches.Checked
        col_r4_err.Visible = rbViewBranches.Checked

        col_total_tx_ok.Visible = Not rbViewBranches.Checked
        col_total_tx_err.Visible = Not rbViewBranches.Checked
        col_total_rx_ok.Visible = Not rbViewBranches.Checked
        col_total_rx_err.Visible = Not rbViewBranches.Checked
    End Sub
End Class

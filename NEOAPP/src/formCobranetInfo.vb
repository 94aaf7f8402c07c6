' CobraNet information panel of the debug tools: shows the device's CobraNet (CM2) state from
' NeoConfig.cm2 (slot bundles and submaps, advanced supervision) and the CM2 runtime counters.

Public Class formCobranetInfo

    Private WithEvents neo As NEO240EN
    Private parentLoc As New Point(0, 0)
    Private Iniciado As Boolean = False
    Private embedded_mode As Boolean = False
    ''' <summary>
    ''' This holds the latest runtime reply. It is written by OnEventCm2RuntimeStatus and read by
    ''' the timer.
    ''' </summary>
    Private cm2RuntimeInfo As NEO240EN.sNEO240EN_CM2_RUNTIME_INFO
    ''' <summary>
    ''' This counts the replies received. While it is 0, the failure rows stay blank.
    ''' </summary>
    Private receivedStatsCounter As UInt32 = 0

    ''' <summary>
    ''' These counts fix the slot grid layout. Input slot x is row x, and output slot x is row
    ''' IN_SLOTS + x.
    ''' </summary>
    Private Const IN_SLOTS As Integer = 8
    Private Const OUT_SLOTS As Integer = 4
    ''' <summary>
    ''' The order here is the dgStatus row order. The timer writes rows by fixed index (0 to 8), so
    ''' inserting or reordering an item shifts every value into the wrong row.
    ''' </summary>
    Private ReadOnly statusItems() As String = {"Advanced supervision", "Runtime error threshold", "Fatal error threshold",
        "Runtime failures", "Fatal failures", "HMI failures", "Link failures", "Audio link failures", "Status replies"}

    Public Sub New(ByRef neoRef As NEO240EN, ByVal loc As Point, Optional ByVal embedded As Boolean = False)
        InitializeComponent()
        Me.Icon = Drawing.Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon).Clone()
        BrandTextHelper.BrandTextControl(Me)

        parentLoc = loc
        neo = neoRef
        embedded_mode = embedded
        btnBack.Visible = Not embedded

        ' Rows 0 to 7 are the input slots and 8 to 11 the output slots.
        For i As Integer = 1 To IN_SLOTS
            dgSlots.Rows.Add("In " & i, "", "")
        Next
        For i As Integer = 1 To OUT_SLOTS
            dgSlots.Rows.Add("Out " & i, "", "")
        Next
        For Each item As String In statusItems
            dgStatus.Rows.Add(item, "")
        Next

        Iniciado = True
        ' The timer starts here and is stopped in FormClosing, so ticks do not run against a
        ' closing form.
        TimerRefresco.Start()
    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        CenterToParent()
        Me.BringToFront()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape And Not embedded_mode Then Me.Close()
    End Sub

    Private Sub formCobranetInfo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        TimerRefresco.Stop()
    End Sub

    ''' <summary>A slot's submap: the channel at each position, "-" where none.</summary>
    Private Shared Function SubmapText(ByVal submap As Array) As String
        ' Each element is converted with CInt. For example, a submap of 1, 2, 0, 4 gives "1 2 -
        ' 4".
        Dim parts As New List(Of String)
        For Each ch As Object In submap
            parts.Add(If(CInt(ch) = 0, "-", CInt(ch).ToString()))
        Next
        Return String.Join(" ", parts)
    End Function

    Private Sub TimerRefresco_Tick(sender As Object, e As EventArgs) Handles TimerRefresco.Tick
        ' With no connected device the tick does nothing, and the grids keep the last values
        ' shown.
        If Not Iniciado OrElse neo Is Nothing OrElse Not neo.Connected Then Exit Sub

        ' The counters come back in cm2RuntimeStatusReceived and are shown on a later tick.
        neo.foGetCm2RuntimeStatus()

        ' The slot and supervision values come from NeoConfig.cm2 as held at each tick.
        With neo.NeoConfig.cm2
            For x As Integer = 0 To IN_SLOTS - 1
                dgSlots.Rows(x).Cells(colBundle.Index).Value = .inSlot(x).bundle_addr.ToString()
                dgSlots.Rows(x).Cells(colSubmap.Index).Value = SubmapText(.inSlot(x).submap)
            Next
            For x As Integer = 0 To OUT_SLOTS - 1
                ' Output slots follow the input rows, so output index 1 goes to row 9.
                dgSlots.Rows(IN_SLOTS + x).Cells(colBundle.Index).Value = .outSlot(x).bundle_addr.ToString()
                dgSlots.Rows(IN_SLOTS + x).Cells(colSubmap.Index).Value = SubmapText(.outSlot(x).submap)
            Next
            dgStatus.Rows(0).Cells(colValue.Index).Value = If(.advSupervision.enabled, "Enabled", "Disabled")
            dgStatus.Rows(1).Cells(colValue.Index).Value = .advSupervision.runtime_err_threshold.ToString()
            dgStatus.Rows(2).Cells(colValue.Index).Value = .advSupervision.fatal_err_threshold.ToString()
        End With

        ' Failure counters appear only after at least one reply. Before that, rows 3 to 7 stay
        ' empty rather than showing zeros.
        If receivedStatsCounter > 0 Then
            dgStatus.Rows(3).Cells(colValue.Index).Value = cm2RuntimeInfo.runFailures.ToString()
            dgStatus.Rows(4).Cells(colValue.Index).Value = cm2RuntimeInfo.fatFailures.ToString()
            dgStatus.Rows(5).Cells(colValue.Index).Value = cm2RuntimeInfo.hmiFailures.ToString()
            dgStatus.Rows(6).Cells(colValue.Index).Value = cm2RuntimeInfo.lnkFailures.ToString()
            dgStatus.Rows(7).Cells(colValue.Index).Value = cm2RuntimeInfo.audioLinkFailures.ToString()
        End If
        ' The reply count is written on every connected tick. It shows 0 until the first reply.
        dgStatus.Rows(8).Cells(colValue.Index).Value = receivedStatsCounter.ToString()
    End Sub

    ''' <summary>Keeps the latest reply; the timer shows it.</summary>
    Private Sub OnEventCm2RuntimeStatus(cm2Info As NEO240EN.sNEO240EN_CM2_RUNTIME_INFO) Handles neo.cm2RuntimeStatusReceived
        ' The reply is only stored and counted here. The timer shows it on its next tick.
        cm2RuntimeInfo = cm2Info
        receivedStatsCounter += 1UI
    End Sub

End Class

' The vumeters panel: the signal level of each input and output of the device (dBFS, bars from -60 to 0 dB), refreshed while it is open.

Public Class formVumeters
    Private WithEvents neo As MELDAREL.Device.NEO240EN
    Private parentLoc As Point = New Point(0, 0)
    Private Iniciado As Boolean = False
    Private embedded_mode As Boolean = False
    ''' <summary>The lowest level a bar shows.</summary>
    Private Const FLOOR_DB As Integer = -60
    Private inputBars As New List(Of ProgressBar)
    Private inputLabels As New List(Of Label)
    Private outputBars As New List(Of ProgressBar)
    Private outputLabels As New List(Of Label)

    Public Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN, ByVal loc As Point, Optional ByVal embedded As Boolean = False)
        InitializeComponent()
        Me.Icon = CType(System.Drawing.Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon()).Clone(), Icon)
        BrandTextHelper.BrandTextControl(Me)
        parentLoc = loc
        neo = neoRef
        embedded_mode = embedded
        btnBack.Visible = Not embedded
        If neo IsNot Nothing Then
            AddMeters(tlpInputs, "IN ", NEO240EN.VUMETER_CHANNELS, inputBars, inputLabels)
            AddMeters(tlpOutputs, "OUT ", Math.Min(CInt(neo.NeoConfig.deviceInfo.outputsCount), NEO240EN.VUMETER_CHANNELS), outputBars, outputLabels)
            Timer1.Enabled = True
            Iniciado = True
        End If
    End Sub

    ''' <summary>One row per channel: its name, a level bar and the level in dB.</summary>
    Private Sub AddMeters(ByVal table As TableLayoutPanel, ByVal prefix As String, ByVal count As Integer, ByVal bars As List(Of ProgressBar), ByVal labels As List(Of Label))
        table.SuspendLayout()
        table.RowStyles.Clear()
        ' A last, empty row takes the height the meters leave.
        table.RowCount = count + 1
        For i As Integer = 0 To count - 1
            table.RowStyles.Add(New RowStyle(SizeType.Absolute, 28))
            Dim bar As New ProgressBar With {.Minimum = 0, .Maximum = -FLOOR_DB, .Dock = DockStyle.Fill}
            Dim level As New Label With {.TextAlign = ContentAlignment.MiddleLeft, .Dock = DockStyle.Fill}
            table.Controls.Add(New Label With {.Text = prefix & (i + 1).ToString(), .TextAlign = ContentAlignment.MiddleLeft, .Dock = DockStyle.Fill}, 0, i)
            table.Controls.Add(bar, 1, i)
            table.Controls.Add(level, 2, i)
            bars.Add(bar)
            labels.Add(level)
        Next
        table.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        table.ResumeLayout()
    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not embedded_mode Then Location = Point.Add(parentLoc, New Size(20, 40))
        RefreshMeters()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        RefreshMeters()
    End Sub

    Private Sub RefreshMeters()
        ' Iniciado is False whenever the constructor got no device, and OrElse then returns before
        ' neo is dereferenced.
        If Not Iniciado OrElse Not neo.Connected Then Return
        ShowLevels(neo.NeoConfig.vumeters.inputs, inputBars, inputLabels)
        ShowLevels(neo.NeoConfig.vumeters.outputs, outputBars, outputLabels)
    End Sub

    Private Sub ShowLevels(ByVal levels() As SByte, ByVal bars As List(Of ProgressBar), ByVal labels As List(Of Label))
        If levels Is Nothing Then Return
        ' Only as many channels as both the level array and the bar list hold are drawn; surplus
        ' levels are ignored and surplus bars keep their last value.
        For i As Integer = 0 To Math.Min(levels.Length, bars.Count) - 1
            ' The level is clamped to -60..0 and shifted up by 60 into the bar's 0..60 range: -12
            ' dB gives 48, -75 gives 0, and +3 gives 60.
            bars(i).Value = Math.Max(FLOOR_DB, Math.Min(0, CInt(levels(i)))) - FLOOR_DB
            ' The label shows the raw level, not the clamped one, so +3 reads "3 dB", while the
            ' silence marker reads "---".
            labels(i).Text = If(levels(i) = NEO240EN.VUMETER_SILENCE, "---", levels(i).ToString() & " dB")
        Next
    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape And Not embedded_mode Then Me.Close()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

End Class

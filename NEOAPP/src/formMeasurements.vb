' The measurements panel: what the amplifier of each output of the device measures (voltage, current, line impedance), refreshed while it is open.

Public Class formMeasurements
    Private WithEvents neo As MELDAREL.Device.NEO240EN
    Private parentLoc As Point = New Point(0, 0)
    Private Iniciado As Boolean = False
    Private embedded_mode As Boolean = False

    ''' <summary>
    ''' The timer starts and Iniciado is set only when a device is given, so without one the form
    ''' shows an empty grid and never refreshes.
    ''' </summary>
    Public Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN, ByVal loc As Point, Optional ByVal embedded As Boolean = False)
        InitializeComponent()
        Me.Icon = CType(System.Drawing.Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon()).Clone(), Icon)
        BrandTextHelper.BrandTextControl(Me)
        parentLoc = loc
        neo = neoRef
        embedded_mode = embedded
        btnBack.Visible = Not embedded
        MainForm.ControlEnableDoubleBuffered(dgMeasurements)
        If neo IsNot Nothing Then
            Timer1.Enabled = True
            Iniciado = True
        End If
    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only a standalone form is placed beside its parent; an embedded one keeps the place its
        ' host gives it.
        If Not embedded_mode Then Location = Point.Add(parentLoc, New Size(20, 40))
        RefreshMeasurements()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        RefreshMeasurements()
    End Sub

    ''' <summary>One row per output of the device.</summary>
    Private Sub RefreshMeasurements()
        ' Iniciado is tested first, so neo.Connected is never read when neo is Nothing.
        If Not Iniciado OrElse Not neo.Connected Then Return
        ' The row count is the smaller of the two, so index i stays inside ampMeasurements; for
        ' example, 8 outputs with 6 measurements gives 6 rows.
        Dim outputs As Integer = Math.Min(CInt(neo.NeoConfig.deviceInfo.outputsCount), neo.NeoConfig.ampMeasurements.Length)
        ' Rows are rebuilt only when the count changes, so most ticks just rewrite cell values.
        If dgMeasurements.Rows.Count <> outputs Then
            dgMeasurements.Rows.Clear()
            For i As Integer = 1 To outputs
                dgMeasurements.Rows.Add("OUT " & i.ToString())
            Next
        End If
        For i As Integer = 0 To outputs - 1
            With neo.NeoConfig.ampMeasurements(i)
                dgMeasurements.Rows(i).Cells(colVoltage.Index).Value = .voltage.ToString("0.0")
                dgMeasurements.Rows(i).Cells(colCurrent.Index).Value = .current.ToString("0.00")
                dgMeasurements.Rows(i).Cells(colImpedance.Index).Value = .impedance.ToString("0.0")
            End With
        Next
    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes only a standalone form, matching the hidden back button when embedded.
        If e.KeyCode = Keys.Escape And Not embedded_mode Then Me.Close()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

End Class

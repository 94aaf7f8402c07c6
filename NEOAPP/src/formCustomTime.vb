Imports MELDAREL.Device
Imports System.Net.Sockets
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports System.Drawing.Drawing2D

Public Class formCustomTime

    ' Device
    Private WithEvents neo As NEO240EN

    ' Public constructor
    Public Sub New(ByRef neoRef As NEO240EN)

        ' This call is required by the designer.
        InitializeComponent()

        ' Mono makes a day's cell as high as the font's height and leaves out a day whose line
        ' is taller, as at the default 8.25 pt: at 8 pt every day shows and can be clicked.
        calendar.Font = New Font(calendar.Font.FontFamily, 8)

        ' Neo
        neo = neoRef

        ' Add any initialization after the InitializeComponent() call.
        Dim currentTime As DateTime

        ' On failure the picker keeps its designer value. The picker shows only the time of day,
        ' so the device's time goes on the picker's own date (a date outside 2025–2050 would throw).
        If neo.foGetDeviceTime(currentTime, 500)("state") = NEO240EN.NEO_RESULT.NEO_SUCCESS Then
            customTime.Value = customTime.Value.Date + currentTime.TimeOfDay
        End If

    End Sub

    Public Declare Auto Function GetKeyState Lib "user32.dll" (ByVal keyCode As Integer) As Short

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        ' The date comes only from the calendar and the time only from the picker. The picker's
        ' own date part is ignored, and milliseconds are zero.
        Dim newDateTime As DateTime = New DateTime(calendar.SelectionStart.Year, calendar.SelectionStart.Month, calendar.SelectionStart.Day, customTime.Value.Hour, customTime.Value.Minute, customTime.Value.Second)
        neo.foSetTime(newDateTime)
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class

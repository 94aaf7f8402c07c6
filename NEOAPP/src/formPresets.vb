' The presets panel: lists the presets the device keeps, recalls or deletes one, and imports a preset file under an ID chosen in formImportPreset.

Public Class formPresets
    ''' <summary>
    ''' WithEvents binds the device's data_On_Date event to neoDataOnDate; when the constructor
    ''' receives Nothing, the timer stays off and Iniciado stays False.
    ''' </summary>
    Private WithEvents neo As MELDAREL.Device.NEO240EN
    Private parentLoc As Point = New Point(0, 0)
    Private Iniciado As Boolean = False
    Private embedded_mode As Boolean = False
    ''' <summary>
    ''' Starts True, so the first tick after the device is connected fills the grid. neoDataOnDate
    ''' sets it again, and UpdatePresetsOnPanel clears it.
    ''' </summary>
    Private needToUpdatePanel As Boolean = True

    Protected Friend Event evSendInfo(ByVal text As String, ByVal Color As Color, ByVal bold As Boolean, ByVal sender As Object)

    Public Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN, ByVal loc As Point, Optional ByVal embedded As Boolean = False)
        InitializeComponent()
        Me.Icon = CType(System.Drawing.Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon()).Clone(), Icon)
        BrandTextHelper.BrandTextControl(Me)
        parentLoc = loc
        neo = neoRef
        embedded_mode = embedded
        btnBack.Visible = Not embedded
        MainForm.ControlEnableDoubleBuffered(dgPresets)
        If neo IsNot Nothing Then
            Timer1.Enabled = True
            Iniciado = True
        End If
    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Floating windows open offset from the parent, e.g. a parent at (100, 50) puts this form
        ' at (120, 90); embedded windows keep their own position.
        If Not embedded_mode Then Location = Point.Add(parentLoc, New Size(20, 40))
        If Iniciado AndAlso neo.Connected Then UpdatePresetsOnPanel()
    End Sub

    Private Sub neoDataOnDate() Handles neo.data_On_Date
        needToUpdatePanel = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If needToUpdatePanel AndAlso neo.Connected Then UpdatePresetsOnPanel()
    End Sub

    ''' <summary>One row per stored preset; the selection stays on the same ID.</summary>
    Private Sub UpdatePresetsOnPanel()
        ' Cleared before the rebuild, so a data_On_Date raised after this point triggers another
        ' rebuild on a later tick.
        needToUpdatePanel = False
        ' Read before Clear, because clearing the rows drops the selection; 0 matches no row since
        ' IDs start at 1.
        Dim selectedId As Integer = SelectedPresetId()
        dgPresets.Rows.Clear()
        ' Slot i is shown as ID i + 1 and unused slots are skipped, so with slots 0 and 2 used the
        ' rows show IDs 1 and 3; the last column is True only where activePreset equals that ID.
        For i As Integer = 0 To neo.NeoConfig.presets.Length - 1
            With neo.NeoConfig.presets(i)
                If .used Then
                    Dim row As Integer = dgPresets.Rows.Add(i + 1, .name, .data.Length, neo.NeoConfig.activePreset = i + 1)
                    dgPresets.Rows(row).Selected = (i + 1 = selectedId)
                End If
            End With
        Next
    End Sub

    ''' <summary>The ID of the selected row; 0 without one.</summary>
    Private Function SelectedPresetId() As Integer
        If dgPresets.SelectedRows.Count = 0 Then Return 0
        Return CInt(dgPresets.SelectedRows(0).Cells(colId.Index).Value)
    End Function

    Private Sub btnRecall_Click(sender As Object, e As EventArgs) Handles btnRecall.Click
        Dim id As Integer = SelectedPresetId()
        If id = 0 Then Return
        ' The grid is not rebuilt here; it changes only when needToUpdatePanel is set again.
        If neo.foSetPresetRecall(id)("state") = NEO240EN.NEO_RESULT.NEO_SUCCESS Then
            ShowMessage("Preset " & id.ToString() & " recalled")
        Else
            ShowMessage("Preset " & id.ToString() & " could not be recalled", Color.Red)
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim id As Integer = SelectedPresetId()
        If id = 0 Then Return
        ' Cancelling returns before any call to the device.
        If MessageBox.Show("Delete preset " & id.ToString() & "?", "Presets", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) <> DialogResult.OK Then Return
        If neo.foSetPresetDelete(id)("state") = NEO240EN.NEO_RESULT.NEO_SUCCESS Then
            ShowMessage("Preset " & id.ToString() & " deleted")
        Else
            ShowMessage("Preset " & id.ToString() & " could not be deleted", Color.Red)
        End If
    End Sub

    ''' <summary>Sends a preset file to the device under the ID the user chooses.</summary>
    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Return
        ' The file is read before an ID is chosen, so backing out of the chooser discards the
        ' bytes unused.
        Dim data() As Byte = IO.File.ReadAllBytes(OpenFileDialog1.FileName)
        Dim id As Integer
        Using chooser As New formImportPreset()
            chooser.ShowDialog()
            id = chooser.GetSelectedId()
        End Using
        ' No choice gives an ID below 1; a chosen ID maps to slot id - 1, so it must not exceed
        ' the number of preset slots.
        If id < 1 Then Return
        ' AndAlso asks for confirmation only when that slot is already used.
        If neo.NeoConfig.presets(id - 1).used AndAlso
           MessageBox.Show("Preset " & id.ToString() & " already exists. Replace it?", "Import Preset", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) <> DialogResult.OK Then Return
        ' The preset is named after the file, e.g. "Hall.bin" becomes "Hall".
        Dim name As String = IO.Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)
        If neo.foSetPreset(id, name, data)("state") = NEO240EN.NEO_RESULT.NEO_SUCCESS Then
            ShowMessage("Preset " & id.ToString() & " imported")
        Else
            ShowMessage("The preset file could not be imported", Color.Red)
        End If
    End Sub

    Private Sub ShowMessage(ByVal text As String)
        ShowMessage(text, Color.Black)
    End Sub

    Private Sub ShowMessage(ByVal text As String, ByVal textColor As Color)
        ' Messages are raised only when a device was given at construction.
        If Iniciado Then RaiseEvent evSendInfo(text, textColor, False, Me)
    End Sub

    Private Sub form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Escape is ignored in embedded mode, matching the hidden Back button.
        If e.KeyCode = Keys.Escape And Not embedded_mode Then Me.Close()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

End Class

Public Class formImportPreset
    Private selectedID As Integer

    Public Function GetSelectedId() As Integer
        Return selectedID
    End Function

    Declare Auto Function GetKeyState Lib "user32.dll" (keyCode As Integer) As Short

    Public Sub New()

        ' Chiamata richiesta da Progettazione di Windows Forms.
        InitializeComponent()

        ' Cancel or closing the window leaves -2, which never clashes with a chosen ID, always 1
        ' to 50.
        selectedID = -2 ' Inizializziamo con un valore speciale se il form viene chiuso senza confermare l'ID

        ' Aggiungi qualsiasi inizializzazione dopo la chiamata a InitializeComponent.
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' No decimal places, so this conversion is exact.
        selectedID = Convert.ToInt32(customID.Value)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class

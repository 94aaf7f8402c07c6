''' <summary>The column of row captions beside the chView panels of an AES view.</summary>
Public Class chViewLabel

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub
End Class

''' <summary>The column of row captions beside the chView panels of an AES view.</summary>
Public Class chViewLabel
    Inherits Form
End Class

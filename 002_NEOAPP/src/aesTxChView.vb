''' <summary>Statistics of one AES67 transmit slot.</summary>
Public Class aesTxChView
    Inherits Form
End Class

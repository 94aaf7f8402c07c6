''' <summary>Settings of one port of the ETX communications switch.</summary>
Public Class formEtxCommSinglePort
    Inherits Form
End Class

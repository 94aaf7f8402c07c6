''' <summary>The column of row captions beside the aesTxChView panels of an AES view.</summary>
Public Class aesTxChViewLabel

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub
End Class

''' <summary>The column of row captions beside the aesTxChView panels of an AES view.</summary>
Public Class aesTxChViewLabel
    Inherits Form
End Class

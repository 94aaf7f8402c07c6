Namespace NEXOApp.SubForms

    ''' <summary>Edit / Confirm / Discard bar of an editable panel.</summary>
    Public Class meldarelEditBar
        Inherits UserControl

        Public Event EditModeChanged As EditModeChangedEventHandler
    End Class

End Namespace

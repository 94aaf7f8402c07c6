' Declares the callback signature used to report edit-mode changes.
Namespace NEXOApp.SubForms

    ''' <summary>
    ''' Handlers receive whether editing is active and whether to confirm changes.
    ''' </summary>
    Public Delegate Sub EditModeChangedEventHandler(editModeActive As Boolean, confirmChanges As Boolean)

End Namespace

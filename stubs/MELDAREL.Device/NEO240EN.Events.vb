' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): event manager (triggers, conditions, actions, events).
Namespace MELDAREL.Device
    Partial Public Class NEO240EN
        Public Structure sT_TRIGGER
            Dim type As Byte
        End Structure
        Public Structure sT_CONDITION
            Dim id As Byte
        End Structure
        Public Structure sT_ACTION
            Dim type As Byte
        End Structure
        Public Structure sT_EVENT
            Dim id As Byte
        End Structure
    End Class
End Namespace

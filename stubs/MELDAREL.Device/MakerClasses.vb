' STAND-IN for two enums of the maker's class libraries (MELDAREL.EventManagement, MELDAREL_Classes_v9),
' which can't be had: the ones formEvents.5.vb and .8.vb take from the namespaces they import.
Namespace MELDAREL.EventManagement
    ''' <summary>How the triggers' menu makes conditions of the selected triggers (formEvents.RunAutoConditionGenerator).</summary>
    Public Enum AutoCondGenType As Byte
        ''' <summary>One condition per trigger.</summary>
        SINGLE_CONDITION = 1
        ''' <summary>One condition: any of the triggers.</summary>
        MULTIPLE_CONDITION_OR = 2
        ''' <summary>One condition: all of the triggers.</summary>
        MULTIPLE_CONDITION_AND = 3
    End Enum
End Namespace

Namespace MELDAREL_Classes_v9.Classes
    Public Class OpenStructure
        ''' <summary>ACSI systems an ACSI trigger can name (its type byte).</summary>
        Public Enum ACSI_SYSTEM_TYPE As Byte
            NONE = 0
            MPS8Z_NEO = 1
            MPS8Z_NEOPLUS = 2
            VAP1 = 3
        End Enum
    End Class
End Namespace

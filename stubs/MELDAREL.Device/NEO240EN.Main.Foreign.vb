' PLACEHOLDER (delete at merge): other areas' declarations that NEO240EN.Main.vb uses, in the shape
' their callers read, only so this library builds alone: flexnetSlaveConfig (A11) and the audio
' records sT_AUDIO_RECORD / audioRecords (A8, read by formEvents.3.vb).
Namespace MELDAREL.Device
    Partial Public Class NEO240EN
        Public Structure sNEO240EN_FLEXNET_SLAVE_CONFIG
            Dim linkedToAMaster As Boolean
            Dim linkActive As Boolean
            Dim masterIP() As Byte
        End Structure

        Public Structure sT_AUDIO_RECORD
            Dim id As String
            Dim name As String
        End Structure

        Partial Public Class NEO_CONFIG
            Public flexnetSlaveConfig As sNEO240EN_FLEXNET_SLAVE_CONFIG
            Public audioRecords() As sT_AUDIO_RECORD = New sT_AUDIO_RECORD() {}
        End Class
    End Class
End Namespace

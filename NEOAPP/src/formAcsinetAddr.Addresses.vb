' The ACSINet multicast addressing that formAcsinetAddr lists (written for the missing helpers).
Option Explicit On
Option Strict On

Partial Public Class formAcsinetAddr

    ''' <summary>
    ''' Every ACSINet domain (block 1 to 128) has its own multicast group range in the
    ''' organization-local scope 239.192.0.0/16: 239.192.block.0 carries the control traffic and
    ''' 239.192.block.n the audio stream n (1 to 16).
    ''' </summary>
    Private Const ACSINET_MULTICAST_BASE As String = "239.192."

    Private Shared Function acsinet_getControlAddrText(ByVal blockId As Byte) As String
        Return ACSINET_MULTICAST_BASE & blockId.ToString() & ".0"
    End Function

    Private Shared Function acsinet_getAudioAddrText(ByVal blockId As Byte, ByVal streamId As Byte) As String
        Return ACSINET_MULTICAST_BASE & blockId.ToString() & "." & streamId.ToString()
    End Function

End Class

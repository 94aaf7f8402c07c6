' Slink's protocol: the PTP port states the device reports and the serializer that turns a
' command (header, then body structure or bytes) into the bytes sent.
Partial Public Class Slink
    Partial Public Class Protocol

        ''' <summary>
        ''' PTP port states as the device numbers them (from 1), the same values as
        ''' myAesView.PtpStateEnum and formAesLocalMonitor.PTP_STATES.
        ''' </summary>
        Public Enum PtpState As Byte
            INITIALIZING = 1
            PTP_FAULTY
            PTP_DISABLED
            PTP_LISTENING
            PTP_PRE_MASTER
            PTP_MASTER
            PTP_PASSIVE
            PTP_UNCALIBRATED
            PTP_SLAVE
        End Enum

        ''' <summary>
        ''' The bytes of one structure as the device lays it out (sequential, as marshaled), or of
        ''' an Object() of parts one after the other: structures are marshaled, Byte() parts are
        ''' copied as they are and Nothing parts add nothing.
        ''' </summary>
        Public Function RawSerialize(anything As Object) As Byte()
            If anything Is Nothing Then Return New Byte() {}
            If TypeOf anything Is Byte() Then Return CType(anything, Byte())
            If TypeOf anything Is Object() Then
                Dim bytes As New List(Of Byte)
                For Each part As Object In CType(anything, Object())
                    bytes.AddRange(RawSerialize(part))
                Next
                Return bytes.ToArray()
            End If
            Dim size As Integer = System.Runtime.InteropServices.Marshal.SizeOf(anything.GetType())
            Dim raw(size - 1) As Byte
            Dim buffer As IntPtr = System.Runtime.InteropServices.Marshal.AllocHGlobal(size)
            Try
                System.Runtime.InteropServices.Marshal.StructureToPtr(anything, buffer, False)
                System.Runtime.InteropServices.Marshal.Copy(buffer, raw, 0, size)
            Finally
                System.Runtime.InteropServices.Marshal.FreeHGlobal(buffer)
            End Try
            Return raw
        End Function

    End Class
End Class

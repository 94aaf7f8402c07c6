' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): firmware update, SD card files, logs.
Namespace MELDAREL.Device
    Partial Public Class NEO240EN
        Public Enum UDP_TRANSFER_DENIED_REASONS
            NONE = 0
        End Enum
        Public Event firmware_update_result(ByVal ok As Boolean)
        Public Event udp_file_transfer_ok()
        Public Event udp_file_transfer_error()
        Public Event udp_file_transfer_denied(ByVal reason As UDP_TRANSFER_DENIED_REASONS)
        Public Event udp_file_transfer_aborted()
        Public Event unplug_to_finish_fw_update()
        Public Event device_reset_occurred()
        Public Event evSdFormatResult(ByVal success As Boolean, ByVal sdCardId As Byte)
    End Class
End Namespace

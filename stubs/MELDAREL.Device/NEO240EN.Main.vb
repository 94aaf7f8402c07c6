' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): main window services (UDP password access, restarts, calibration, EMG debug).
Namespace MELDAREL.Device
    Partial Public Class NEO240EN
        Public Event evUdpPassAccessRequest()
        Public Event evUdpPassAccessValid(ByVal passValid As Boolean)
    End Class
End Namespace

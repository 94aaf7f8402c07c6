' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): system settings, serial ports, MODBUS, VCC, supervision (amplifiers, lines, ECI, power).
Namespace MELDAREL.Device
    Partial Public Class NEO240EN
        Public Enum SERIAL_MODES
            NONE = 0
        End Enum
    End Class
End Namespace

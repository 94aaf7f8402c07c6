' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): system settings, serial ports, MODBUS, VCC, supervision (amplifiers, lines, ECI, power).
Imports System.Net.Sockets
Imports System.Text
Imports MELDAREL.Tools

Namespace MELDAREL.Device
    Partial Public Class NEO240EN

#Region "Types"

        Public Enum SERIAL_MODES As Byte
            MODE_232 = 0
            MODE_485 = 1
        End Enum

        ''' <summary>Index in the full list 300 ... 230400 baud.</summary>
        Public Enum SERIAL_BAUD_RATES As Byte
            BR_300 = 0
            BR_600 = 1
            BR_1200 = 2
            BR_2400 = 3
            BR_4800 = 4
            BR_9600 = 5
            BR_14400 = 6
            BR_19200 = 7
            BR_38400 = 8
            BR_57600 = 9
            BR_115200 = 10
            BR_230400 = 11
        End Enum

        Public Enum SERIAL_PARITY As Byte
            NONE = 0
            EVEN = 1
            ODD = 2
        End Enum

        Public Enum SERIAL_STOP_BITS As Byte
            ONE = 1
            TWO = 2
        End Enum

        Public Enum EOL_STATUS_CODES As Byte
            ES_LOSS = 0
            ES_STATUS_VALID = 1
            ES_OPEN = 2
            ES_SHORT = 3
            ES_LLOSS = 4
        End Enum

        Public Enum LINE_CALIBRATION_STATES As Byte
            NOT_CALIBRATED = 0
            CALIBRATED = 1
            FAILED = 2
        End Enum

        Public Structure sSERIAL_PORT_CONFIG
            Dim mode As SERIAL_MODES
            Dim baud_rate As SERIAL_BAUD_RATES
            Dim parity As SERIAL_PARITY
            Dim stopBits As SERIAL_STOP_BITS
        End Structure

        Public Structure sSERIAL_PORTS_CONFIG
            Dim PA As sSERIAL_PORT_CONFIG
            Dim VA As sSERIAL_PORT_CONFIG
        End Structure

        ''' <summary>A VCC (volume control console) on the RS-485 bus, by its address 0-7.</summary>
        Public Structure sVCC_CONFIG
            Dim addr As Byte
            Dim zoneId As UShort
            Dim info As String
        End Structure

        Public Structure sMODBUS_CONFIG
            Dim enabled As Boolean
            Dim mode_rtu As Boolean
            Dim mode_tcp As Boolean
            Dim rtu_addr As Byte
            Dim tcp_port As UShort
            Dim accessLevel As Byte
            Dim linkTimeout As Byte
        End Structure

        Public Structure sSERIAL_SELFTEST_RESULT
            Dim lastExecution As Date
            Dim test_error As Boolean
            Dim PA_to_VA_error As Boolean
            Dim VA_to_PA_error As Boolean
        End Structure

        Public Structure sEOL_LINE
            Dim enableA As Boolean
            Dim enableB As Boolean
            Dim statusA As EOL_STATUS_CODES
            Dim statusB As EOL_STATUS_CODES
            Dim testToneActive As Boolean
        End Structure

        Public Structure sLINE_SUPERVISOR_CONFIG
            Dim toneVolume_dB As SByte
            Dim toneFreq_Hz As Single
            Dim testPeriod_seg As UShort
            Dim fakeActThreshold As Byte
            Dim eol() As sEOL_LINE
        End Structure

        Public Structure s24H_MODE_CONFIG
            Dim lineEnabled As Boolean
            Dim ampEnable As Boolean
            Dim activateOverrides As Boolean
            Dim hour As Byte
            Dim minute As Byte
            Dim lastMeasure As Date
        End Structure

        Public Structure sAMP_SUPERVISION_CONFIG
            Dim gainTestTolerance As Byte
            Dim minSignalLevel As SByte
            Dim minAccuracyLevel As Byte
            Dim tLoThreshold As Byte
            Dim tHiThreshold As Byte
            Dim tErrorThreshold As Byte
            Dim chEnable() As Boolean
            Dim forcedFailure() As Boolean
            Dim lineProtectEnable() As Boolean
            Dim lineZmeasEnable() As Boolean
            Dim lineAbModeEnable() As Boolean
            Dim lineClassAModeEnable() As Boolean
            Dim lineCalibrationState() As LINE_CALIBRATION_STATES
            Dim zNominal() As UShort
            Dim zNominalA() As UShort
            Dim zNominalB() As UShort
            Dim vLoThreshold As Single
            Dim vHiThreshold As Single
            Dim iLoThreshold As Single
            Dim iHiThreshold As Single
            Dim zHWMin As UShort
            Dim zHWMax As UShort
            Dim zLowerTolerance As Byte
            Dim zUpperTolerance As Byte
            Dim config24hMode As s24H_MODE_CONFIG
        End Structure

        ''' <summary>Fire panel (CIE/ECI) inputs: general input and eight zones; status 0 disabled, 1 switch off, 2 switch on.</summary>
        Public Structure sECI_CONFIG
            Dim generalEnable As Boolean
            Dim generalFltEnable As Boolean
            Dim generalNCMode As Boolean
            Dim zonalEnable() As Boolean
            Dim zonalFltEnable() As Boolean
            Dim zonalNCMode() As Boolean
            Dim statusOutFLTDISMode As Byte
            Dim statusOutNormallyClosed As Boolean
            Dim enableAutoReset As Boolean
            Dim avoidVaMsgCutMode As Boolean
            Dim generalEciEntryPoint As Byte
            Dim Zx_status() As Byte
            Dim Zx_values() As Boolean
            Dim EMG_status As Byte
            Dim EMG_value As Boolean
            Dim RST_status As Byte
            Dim RST_value As Boolean
        End Structure

        ''' <summary>The power supply's relay contacts as last read back.</summary>
        Public Structure sEPS_READBACK
            Dim timestamp As Date
            Dim mainNC As Boolean
            Dim mainNO As Boolean
            Dim battNC As Boolean
            Dim battNO As Boolean
            Dim chgNC As Boolean
            Dim chgNO As Boolean
        End Structure

        Public Structure sPOWER_CONFIG
            Dim main_supervision As Boolean
            Dim batt_supervision As Boolean
            Dim chg_supervision As Boolean
            Dim internalAcDcIMonitor As Boolean
            Dim main_error As Boolean
            Dim batt_error As Boolean
            Dim chg_error As Boolean
            Dim ac_pwr_input_error As Boolean
            Dim dc_pwr_input_error As Boolean
            Dim batteryMode As Boolean
            Dim last_readback As sEPS_READBACK
        End Structure

        Partial Public Class NEO_CONFIG
            Public serialPorts As sSERIAL_PORTS_CONFIG = New sSERIAL_PORTS_CONFIG With {
                .PA = New sSERIAL_PORT_CONFIG With {.mode = SERIAL_MODES.MODE_485, .baud_rate = SERIAL_BAUD_RATES.BR_19200, .parity = SERIAL_PARITY.EVEN, .stopBits = SERIAL_STOP_BITS.ONE},
                .VA = New sSERIAL_PORT_CONFIG With {.mode = SERIAL_MODES.MODE_485, .baud_rate = SERIAL_BAUD_RATES.BR_19200, .parity = SERIAL_PARITY.EVEN, .stopBits = SERIAL_STOP_BITS.ONE}}
            Public vcc() As sVCC_CONFIG = New sVCC_CONFIG() {}
            Public modbusConfig As sMODBUS_CONFIG = New sMODBUS_CONFIG With {.rtu_addr = 1, .tcp_port = 502, .accessLevel = 1, .linkTimeout = 10}
            Public lineSupervisor As sLINE_SUPERVISOR_CONFIG = FactoryLineSupervisor()
            Public ampSupervisionConfig As sAMP_SUPERVISION_CONFIG = FactoryAmpSupervision()
            Public eci As sECI_CONFIG = New sECI_CONFIG With {
                .zonalEnable = New Boolean(7) {}, .zonalFltEnable = New Boolean(7) {}, .zonalNCMode = New Boolean(7) {},
                .Zx_status = New Byte(7) {}, .Zx_values = New Boolean(7) {}}
            Public powerConfig As sPOWER_CONFIG
            Public rtcAdjust As Short
            Public recOutActiveHigh As Boolean
            ''' <summary>The RS-485 self-test's last result, as the device keeps it.</summary>
            Friend serialSelfTest As sSERIAL_SELFTEST_RESULT

            Private Shared Function FactoryLineSupervisor() As sLINE_SUPERVISOR_CONFIG
                Dim ls As New sLINE_SUPERVISOR_CONFIG With {.toneVolume_dB = -20, .toneFreq_Hz = 20000, .testPeriod_seg = 60, .fakeActThreshold = 10, .eol = New sEOL_LINE(7) {}}
                For i As Integer = 0 To 7
                    ls.eol(i).statusA = EOL_STATUS_CODES.ES_LOSS
                    ls.eol(i).statusB = EOL_STATUS_CODES.ES_LOSS
                Next
                Return ls
            End Function

            Private Shared Function FactoryAmpSupervision() As sAMP_SUPERVISION_CONFIG
                Return New sAMP_SUPERVISION_CONFIG With {
                    .gainTestTolerance = 3, .minSignalLevel = -30, .minAccuracyLevel = 80,
                    .tLoThreshold = 70, .tHiThreshold = 80, .tErrorThreshold = 90,
                    .chEnable = New Boolean(7) {}, .forcedFailure = New Boolean(7) {}, .lineProtectEnable = New Boolean(7) {},
                    .lineZmeasEnable = New Boolean(7) {}, .lineAbModeEnable = New Boolean(7) {}, .lineClassAModeEnable = New Boolean(7) {},
                    .lineCalibrationState = New LINE_CALIBRATION_STATES(7) {},
                    .zNominal = New UShort(7) {}, .zNominalA = New UShort(7) {}, .zNominalB = New UShort(7) {},
                    .vLoThreshold = 5, .vHiThreshold = 120, .iLoThreshold = 0.1, .iHiThreshold = 10,
                    .zHWMin = 2, .zHWMax = 2000, .zLowerTolerance = 20, .zUpperTolerance = 20}
            End Function
        End Class

        ''' <summary>The RS-485 self-test's result as foGet485SelfTestResult last read it.</summary>
        Public serial_selftest_result As sSERIAL_SELFTEST_RESULT

        ''' <summary>A firmware-style revision text: high byte, dot, low byte.</summary>
        Public Shared Function FormatMcuRevision(ByVal revision As UShort) As String
            Return (revision >> 8).ToString() & "." & (revision And &HFFUS).ToString()
        End Function

        ''' <summary>The device's clock.</summary>
        Private Function DeviceNow() As Date
            Return Date.Now + NeoConfig.clockOffset
        End Function

        ''' <summary>
        ''' The common shape of a setting: when linked and the arguments are valid, the change is
        ''' made on the device's state and the areas' versions go up; the result says which.
        ''' </summary>
        Private Function Apply(ByVal valid As Boolean, ByVal change As Action, ByVal ParamArray areas() As NEO_DATA_VERSIONS) As Collection
            Dim r As Collection = Checked(valid)
            If CInt(r("state")) <> NEO_RESULT.NEO_SUCCESS Then Return r
            change()
            Changed(areas)
            Return r
        End Function

        Private Shared Function InRange(ByVal value As Decimal, ByVal min As Decimal, ByVal max As Decimal) As Boolean
            Return value >= min AndAlso value <= max
        End Function

#End Region

#Region "Device info, passwords and special features"

        Public Function foSetSerialNumber(ByVal serial As String, ByVal waitAnswer As Boolean) As Collection
            Return Apply(Not String.IsNullOrEmpty(serial) AndAlso serial.All(Function(c) Char.IsDigit(c)), Sub() NeoConfig.deviceInfo.serial = serial, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetPlace(ByVal place As String, ByVal waitAnswer As Boolean) As Collection
            Return Apply(place IsNot Nothing, Sub() NeoConfig.deviceInfo.place = place, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetOem(ByVal enable As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.oemModeActive = enable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        ''' <summary>A password is four digits, 0000 to 9999.</summary>
        Private Shared Function ParsePassword(ByVal text As String, ByRef value As UShort) As Boolean
            Return text IsNot Nothing AndAlso text.Length = 4 AndAlso text.All(Function(c) Char.IsDigit(c)) AndAlso UShort.TryParse(text, value)
        End Function

        Public Function foSetPassL2(ByVal pass As String, ByVal waitAnswer As Boolean) As Collection
            Dim p As UShort
            Return Apply(ParsePassword(pass, p), Sub() NeoConfig.deviceInfo.passL2 = p, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetPassL3(ByVal pass As String, ByVal waitAnswer As Boolean) As Collection
            Dim p As UShort
            Return Apply(ParsePassword(pass, p), Sub() NeoConfig.deviceInfo.passL3 = p, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetPassL2Enable(ByVal enable As Boolean, ByVal waitAnswer As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.passL2Enable = enable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetPassL3Enable(ByVal enable As Boolean, ByVal waitAnswer As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.passL3Enable = enable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetPassUDPEnable(ByVal enable As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.enableUdpPassAccess = enable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetSysUnderSimeControl(ByVal enable As Boolean, ByVal waitAnswer As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.sysUnderSimeControl = enable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetPAMicInVAEnable(ByVal enable As Boolean, ByVal waitAnswer As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.PA_MIC_in_VA_Enable = enable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetPASrcInVAEnable(ByVal enable As Boolean, ByVal waitAnswer As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.PA_SRC_in_VA_Enable = enable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetPASrcInBattEnable(ByVal enable As Boolean, ByVal waitAnswer As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.PA_SRC_in_Batt_Enable = enable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetDingDongInPAEnable(ByVal enable As Boolean, ByVal waitAnswer As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.Ptt_ding_dong_in_PA = enable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetDingDongInVAEnable(ByVal enable As Boolean, ByVal waitAnswer As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.Ptt_ding_dong_in_VA = enable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetPttMicSupervisionDisable(ByVal disable As Boolean, ByVal waitAnswer As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.Ptt_supervision_disabled = disable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetSystemBeepDisable(ByVal disable As Boolean, ByVal waitAnswer As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.Disable_system_beep = disable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetCM2SupervisionDisable(ByVal disable As Boolean, ByVal waitAnswer As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.disableCM2Supervision = disable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetEnableSwitchRestartOnCM2Fault(ByVal enable As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.enableSwitchRestartOnCm2Fault = enable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetAudioLinkSupervisionEnable(ByVal enable As Boolean, ByVal waitAnswer As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.enableAudioLinkSupervision = enable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetEnablePortXAudioOnEMG(ByVal enable As Boolean, ByVal waitAnswer As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.enablePortXAudioOnEMG = enable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetEnablePortXDataOnEMG(ByVal enable As Boolean, ByVal waitAnswer As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.enablePortXDataOnEMG = enable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetEnablePortXDuringHibernation(ByVal enable As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.enablePortXDuringHibernation = enable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetEventUDPTriggerEcho(ByVal enable As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.enableUDPTriggerEcho = enable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetPAMicsOverrideActivation(ByVal enable As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.enableOverrideWithPAMics = enable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetSupervisionDateTime(ByVal enable As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.enableSupervisionDateTime = enable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetBackupLinkSupervisionDisable(ByVal disable As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.disableNetworkBackupLinkSupervision = disable, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        ''' <summary>All-call push-to-talk of the VA microphones (isVa) or of the PA ones.</summary>
        Public Function foSetAllCallPtt(ByVal enable As Boolean, ByVal isVa As Boolean, ByVal waitAnswer As Boolean) As Collection
            Return Apply(True, Sub()
                If isVa Then NeoConfig.deviceInfo.enableAllCallPttVa = enable Else NeoConfig.deviceInfo.enableAllCallPttPa = enable
            End Sub, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        Public Function foSetConductorPriority(ByVal priority As Byte) As Collection
            Return Apply(True, Sub() NeoConfig.deviceInfo.conductorPriority = priority, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        ''' <summary>Screen brightness levels 1-100 %, hi when in use and lo when saving.</summary>
        Public Function foSetScreenSaverConfig(ByVal enable As Boolean, ByVal hiLevel As Integer, ByVal loLevel As Integer) As Collection
            Return Apply(InRange(hiLevel, 1, 100) AndAlso InRange(loLevel, 1, 100),
                         Sub() NeoConfig.deviceInfo.ScreenSaver = New sSCREEN_SAVER With {.enable = enable, .hiLevel = CByte(hiLevel), .loLevel = CByte(loLevel)},
                         NEO_DATA_VERSIONS.deviceInfo)
        End Function

        ''' <summary>The real-time clock's cycle adjust, -254 to 254 ppm.</summary>
        Public Function foSetAdjustPpmRtc(ByVal ppm As Short) As Collection
            Return Apply(InRange(ppm, -254, 254), Sub() NeoConfig.rtcAdjust = ppm, NEO_DATA_VERSIONS.deviceInfo)
        End Function

        ''' <summary>Selects the NEO-in converter (soda or not); the device then disables every amplifier and line supervision.</summary>
        Public Function foSetHwNeoInModel(ByVal neoInSoda As Boolean) As Collection
            Return Apply(True, Sub()
                NeoConfig.deviceInfo.hardwareConfig.neoInSoda = neoInSoda
                With NeoConfig.ampSupervisionConfig
                    For i As Integer = 0 To 7
                        .chEnable(i) = False
                        .lineZmeasEnable(i) = False
                        .lineAbModeEnable(i) = False
                        .lineClassAModeEnable(i) = False
                    Next
                End With
            End Sub, NEO_DATA_VERSIONS.deviceInfo, NEO_DATA_VERSIONS.SUPERVISION)
        End Function

#End Region

#Region "Network"

        Public Function foSetEthernetConfig(ByVal ip() As Byte, ByVal mask() As Byte, ByVal gateway() As Byte, ByVal dns() As Byte, ByVal waitAnswer As Boolean) As Collection
            Dim valid As Boolean = ip IsNot Nothing AndAlso ip.Length = 4 AndAlso mask IsNot Nothing AndAlso mask.Length = 4 AndAlso
                                   gateway IsNot Nothing AndAlso gateway.Length = 4 AndAlso ip(0) <> 0
            Return Apply(valid, Sub()
                NeoConfig.ethConfig.ip = CType(ip.Clone(), Byte())
                NeoConfig.ethConfig.mask = CType(mask.Clone(), Byte())
                NeoConfig.ethConfig.gateway = CType(gateway.Clone(), Byte())
            End Sub, NEO_DATA_VERSIONS.ethConfig, NEO_DATA_VERSIONS.NEO_DATA_VER_IP_ADDRESS)
        End Function

        ''' <summary>The control (data) and audio VLANs of the system, 1-4095: this device's and those of the FLEXNET extensions it reaches.</summary>
        Public Function foSetVLAN(ByVal vlanData As Integer, ByVal vlanAudio As Integer, ByVal waitAnswer As Boolean) As Collection
            Dim r As Collection = foSetVLANOnDevice(vlanData, vlanAudio, waitAnswer)
            If CInt(r("state")) <> NEO_RESULT.NEO_SUCCESS Then Return r
            For Each x As sNEO240EN_FLEXNET_SLAVES_INFO In NeoConfig.flexnetSlaves.Where(Function(e) Not e.missing)
                Dim ext As NEO_CONFIG = ExtensionState(FromUInt(ToUInt(x.IP)), Nothing)
                If ext Is Nothing Then Continue For
                ext.ethConfig.vlan_datos = CUShort(vlanData)
                ext.ethConfig.vlan_audio = CUShort(vlanAudio)
                ChangedOn(ext, NEO_DATA_VERSIONS.ethConfig)
            Next
            Return r
        End Function

        ''' <summary>The VLANs of this device only, 1-4095.</summary>
        Public Function foSetVLANOnDevice(ByVal vlanData As Integer, ByVal vlanAudio As Integer, ByVal waitAnswer As Boolean) As Collection
            Return Apply(InRange(vlanData, 1, 4095) AndAlso InRange(vlanAudio, 1, 4095), Sub()
                NeoConfig.ethConfig.vlan_datos = CUShort(vlanData)
                NeoConfig.ethConfig.vlan_audio = CUShort(vlanAudio)
            End Sub, NEO_DATA_VERSIONS.ethConfig)
        End Function

        ''' <summary>
        ''' Loads the factory configuration: the device is told (as the discovery tool does) and
        ''' restarts; the link then takes up its new configuration, with the old network
        ''' configuration when keepEthConfig.
        ''' </summary>
        Public Function foSetFactoryReset(ByVal keepEthConfig As Boolean) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            Dim eth As sNEO240EN_ETH_CONFIG = NeoConfig.ethConfig
            Dim clock As TimeSpan = NeoConfig.clockOffset
            Dim ip As String = deviceKey.Split(":"c)(0)
            Dim port As Integer = CInt(deviceKey.Split(":"c)(1))
            Dim msg() As Byte = Encoding.ASCII.GetBytes(MELDAREL_Discover.HEADER & ";CMD=HARDRESET;MAC=" &
                String.Join(":", NeoConfig.deviceInfo.mac.Select(Function(b) b.ToString("X2"))))
            Using udp As New UdpClient()
                udp.Send(msg, msg.Length, ip, port)
            End Using
            Dim r As Collection = foConnect(ip, port, False, appName)
            If CInt(r("state")) <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.clockOffset = clock
            If keepEthConfig Then NeoConfig.ethConfig = eth
            Changed(NEO_DATA_VERSIONS.ethConfig)
            Return r
        End Function

#End Region

#Region "Serial ports, VCC, MODBUS"

        ''' <summary>
        ''' One port's settings: the VA port (isVaPort) is always RS-485 and runs up to 57600 baud;
        ''' a NEO Plus starts at 4800 baud.
        ''' </summary>
        Public Function foSetSerialPortConfig(ByVal isVaPort As Boolean, ByVal mode As SERIAL_MODES, ByVal baudRate As SERIAL_BAUD_RATES, ByVal parity As SERIAL_PARITY, ByVal stopBits As SERIAL_STOP_BITS, ByVal waitAnswer As Boolean) As Collection
            Dim cfg As New sSERIAL_PORT_CONFIG With {.mode = mode, .baud_rate = baudRate, .parity = parity, .stopBits = stopBits}
            Dim valid As Boolean = [Enum].IsDefined(GetType(SERIAL_MODES), mode) AndAlso [Enum].IsDefined(GetType(SERIAL_PARITY), parity) AndAlso
                                   [Enum].IsDefined(GetType(SERIAL_STOP_BITS), stopBits) AndAlso
                                   baudRate <= If(isVaPort, SERIAL_BAUD_RATES.BR_57600, SERIAL_BAUD_RATES.BR_230400) AndAlso
                                   (baudRate >= SERIAL_BAUD_RATES.BR_4800 OrElse Not NeoConfig.deviceInfo.isNeoPlus) AndAlso
                                   (mode = SERIAL_MODES.MODE_485 OrElse Not isVaPort)
            Return Apply(valid, Sub()
                If isVaPort Then NeoConfig.serialPorts.VA = cfg Else NeoConfig.serialPorts.PA = cfg
            End Sub, NEO_DATA_VERSIONS.SERIAL_PORTS)
        End Function

        ''' <summary>Adds the VCC at addr (0-7) or changes its zone, and its info unless info is Nothing.</summary>
        Public Function foSetConfigVCC(ByVal addr As Integer, ByVal zoneId As Integer, ByVal info As String, ByVal waitAnswer As Boolean) As Collection
            Return Apply(InRange(addr, 0, 7) AndAlso InRange(zoneId, 0, UShort.MaxValue), Sub()
                Dim list As List(Of sVCC_CONFIG) = NeoConfig.vcc.ToList()
                Dim i As Integer = list.FindIndex(Function(v) v.addr = addr)
                Dim v2 As New sVCC_CONFIG With {.addr = CByte(addr), .zoneId = CUShort(zoneId), .info = If(info, String.Empty)}
                If i < 0 Then
                    list.Add(v2)
                Else
                    If info Is Nothing Then v2.info = list(i).info
                    list(i) = v2
                End If
                NeoConfig.vcc = list.OrderBy(Function(v) v.addr).ToArray()
            End Sub, NEO_DATA_VERSIONS.SERIAL_PORTS)
        End Function

        Public Function foSetRemoveVCC(ByVal addr As Integer, ByVal waitAnswer As Boolean) As Collection
            Return Apply(NeoConfig.vcc.Any(Function(v) v.addr = addr), Sub() NeoConfig.vcc = NeoConfig.vcc.Where(Function(v) v.addr <> addr).ToArray(), NEO_DATA_VERSIONS.SERIAL_PORTS)
        End Function

        Public Function foSetRemoveAllVCC(ByVal waitAnswer As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.vcc = New sVCC_CONFIG() {}, NEO_DATA_VERSIONS.SERIAL_PORTS)
        End Function

        ''' <summary>
        ''' Runs the RS-485 self-test: frames go from PA to VA and back over the bus, which carries
        ''' them only when the PA port is in RS-485 mode with the VA port's speed and framing.
        ''' </summary>
        Public Function foSetExecuteSerial485SelfTest() As Collection
            Return Apply(True, Sub()
                Dim pa As sSERIAL_PORT_CONFIG = NeoConfig.serialPorts.PA
                Dim va As sSERIAL_PORT_CONFIG = NeoConfig.serialPorts.VA
                Dim linked As Boolean = pa.mode = SERIAL_MODES.MODE_485 AndAlso pa.baud_rate = va.baud_rate AndAlso pa.parity = va.parity AndAlso pa.stopBits = va.stopBits
                NeoConfig.serialSelfTest = New sSERIAL_SELFTEST_RESULT With {.lastExecution = DeviceNow(), .test_error = Not linked, .PA_to_VA_error = Not linked, .VA_to_PA_error = Not linked}
            End Sub, NEO_DATA_VERSIONS.SERIAL_PORTS)
        End Function

        ''' <summary>Reads the self-test's last result into serial_selftest_result.</summary>
        Public Function foGet485SelfTestResult() As Collection
            Dim r As Collection = Checked(True)
            If CInt(r("state")) = NEO_RESULT.NEO_SUCCESS Then serial_selftest_result = NeoConfig.serialSelfTest
            Return r
        End Function

        Public Function foSetModbusConfigDisabled() As Collection
            Return Apply(True, Sub()
                NeoConfig.modbusConfig.enabled = False
                NeoConfig.modbusConfig.mode_rtu = False
                NeoConfig.modbusConfig.mode_tcp = False
            End Sub, NEO_DATA_VERSIONS.SERIAL_PORTS)
        End Function

        ''' <summary>MODBUS RTU on the RS-485 bus: access level 1-3, address 1-247, link timeout 0-255 s.</summary>
        Public Function foSetModbusConfigRTU485(ByVal accessLevel As Integer, ByVal rtuAddr As Integer, ByVal linkTimeout As Integer) As Collection
            Return Apply(InRange(accessLevel, 1, 3) AndAlso InRange(rtuAddr, 1, 247) AndAlso InRange(linkTimeout, 0, 255), Sub()
                NeoConfig.modbusConfig = New sMODBUS_CONFIG With {
                    .enabled = True, .mode_rtu = True, .rtu_addr = CByte(rtuAddr), .tcp_port = NeoConfig.modbusConfig.tcp_port,
                    .accessLevel = CByte(accessLevel), .linkTimeout = CByte(linkTimeout)}
            End Sub, NEO_DATA_VERSIONS.SERIAL_PORTS)
        End Function

        ''' <summary>MODBUS TCP: access level 1-3, port 1-65535, link timeout 0-255 s.</summary>
        Public Function foSetModbusConfigTCP(ByVal accessLevel As Integer, ByVal tcpPort As Integer, ByVal linkTimeout As Integer) As Collection
            Return Apply(InRange(accessLevel, 1, 3) AndAlso InRange(tcpPort, 1, 65535) AndAlso InRange(linkTimeout, 0, 255), Sub()
                NeoConfig.modbusConfig = New sMODBUS_CONFIG With {
                    .enabled = True, .mode_tcp = True, .rtu_addr = NeoConfig.modbusConfig.rtu_addr, .tcp_port = CUShort(tcpPort),
                    .accessLevel = CByte(accessLevel), .linkTimeout = CByte(linkTimeout)}
            End Sub, NEO_DATA_VERSIONS.SERIAL_PORTS)
        End Function

#End Region

#Region "Line and amplifier supervision"

        Public Function foSetLineSupervisionToneVolume(ByVal volume_dB As SByte) As Collection
            Return Apply(InRange(volume_dB, -80, 0), Sub() NeoConfig.lineSupervisor.toneVolume_dB = volume_dB, NEO_DATA_VERSIONS.SUPERVISION)
        End Function

        Public Function foSetLineSupervisionToneFreq(ByVal freq_Hz As Single) As Collection
            Return Apply(InRange(CDec(freq_Hz), 20, 22000), Sub() NeoConfig.lineSupervisor.toneFreq_Hz = freq_Hz, NEO_DATA_VERSIONS.SUPERVISION)
        End Function

        Public Function foSetLineSupervisionTestPeriod(ByVal period_s As UShort) As Collection
            Return Apply(InRange(period_s, 1, 3600), Sub() NeoConfig.lineSupervisor.testPeriod_seg = period_s, NEO_DATA_VERSIONS.SUPERVISION)
        End Function

        Public Function foSetLineSupervisorFakeActThreshold(ByVal threshold As Integer) As Collection
            Return Apply(InRange(threshold, 0, 255), Sub() NeoConfig.lineSupervisor.fakeActThreshold = CByte(threshold), NEO_DATA_VERSIONS.SUPERVISION)
        End Function

        ''' <summary>End-of-line supervision of line 1-8, sides A and B: an enabled side reads its end-of-line device, a disabled one shows lost.</summary>
        Public Function foSetLineSupEOLEnable(ByVal line As Integer, ByVal enableA As Boolean, ByVal enableB As Boolean) As Collection
            Return Apply(InRange(line, 1, 8), Sub()
                With NeoConfig.lineSupervisor.eol(line - 1)
                    .enableA = enableA
                    .enableB = enableB
                    .statusA = If(enableA, EOL_STATUS_CODES.ES_STATUS_VALID, EOL_STATUS_CODES.ES_LOSS)
                    .statusB = If(enableB, EOL_STATUS_CODES.ES_STATUS_VALID, EOL_STATUS_CODES.ES_LOSS)
                End With
            End Sub, NEO_DATA_VERSIONS.SUPERVISION)
        End Function

        Public Function foSetAmpSupervisionParameters(ByVal gainTestTolerance As Byte, ByVal minSignalLevel As SByte, ByVal minAccuracyLevel As Byte) As Collection
            Return Apply(InRange(gainTestTolerance, 0, 20) AndAlso InRange(minSignalLevel, -80, 0) AndAlso InRange(minAccuracyLevel, 0, 100), Sub()
                NeoConfig.ampSupervisionConfig.gainTestTolerance = gainTestTolerance
                NeoConfig.ampSupervisionConfig.minSignalLevel = minSignalLevel
                NeoConfig.ampSupervisionConfig.minAccuracyLevel = minAccuracyLevel
            End Sub, NEO_DATA_VERSIONS.SUPERVISION)
        End Function

        ''' <summary>Amplifier temperature thresholds (low, high, error) in degrees Celsius, 0-150.</summary>
        Public Function foSetAmpTemperatureThresholds(ByVal lo As Byte, ByVal hi As Byte, ByVal err As Byte) As Collection
            Return Apply(lo <= 150 AndAlso hi <= 150 AndAlso err <= 150, Sub()
                NeoConfig.ampSupervisionConfig.tLoThreshold = lo
                NeoConfig.ampSupervisionConfig.tHiThreshold = hi
                NeoConfig.ampSupervisionConfig.tErrorThreshold = err
            End Sub, NEO_DATA_VERSIONS.SUPERVISION)
        End Function

        ''' <summary>Amplifier channel 1-8 supervision on or off.</summary>
        Public Function foSetAmpChSupervisionEnable(ByVal enable As Boolean, ByVal channel As Byte, ByVal waitAnswer As Boolean) As Collection
            Return Apply(InRange(channel, 1, 8), Sub() NeoConfig.ampSupervisionConfig.chEnable(channel - 1) = enable, NEO_DATA_VERSIONS.SUPERVISION)
        End Function

        ''' <summary>Forces (or releases) a failure on amplifier 1-8; while any is forced the device is in fault.</summary>
        Public Function foSetForcedFailureOnAmplifier(ByVal amp As Byte, ByVal force As Boolean) As Collection
            Return Apply(InRange(amp, 1, 8), Sub()
                NeoConfig.ampSupervisionConfig.forcedFailure(amp - 1) = force
                NeoConfig.systemStatus.FLT_Active = NeoConfig.ampSupervisionConfig.forcedFailure.Contains(True)
            End Sub, NEO_DATA_VERSIONS.SUPERVISION, NEO_DATA_VERSIONS.SYSTEM_STATUS)
        End Function

        ''' <summary>Voltage (V) and current (A) limits of the impedance measure, 0-200 V and 0-20 A.</summary>
        Public Function foSetAmpVIMeasureThresholds(ByVal vMin As Single, ByVal vMax As Single, ByVal iMin As Single, ByVal iMax As Single) As Collection
            Return Apply(InRange(CDec(vMin), 0, 200) AndAlso InRange(CDec(vMax), 0, 200) AndAlso InRange(CDec(iMin), 0, 20) AndAlso InRange(CDec(iMax), 0, 20), Sub()
                NeoConfig.ampSupervisionConfig.vLoThreshold = vMin
                NeoConfig.ampSupervisionConfig.vHiThreshold = vMax
                NeoConfig.ampSupervisionConfig.iLoThreshold = iMin
                NeoConfig.ampSupervisionConfig.iHiThreshold = iMax
            End Sub, NEO_DATA_VERSIONS.SUPERVISION)
        End Function

        ''' <summary>Impedance measure: hardware range in ohms (0-10000) and tolerances in % (0-100).</summary>
        Public Function foSetLineZMeasConfig(ByVal hwMin As Integer, ByVal hwMax As Integer, ByVal lowerTolerance As Integer, ByVal upperTolerance As Integer) As Collection
            Return Apply(InRange(hwMin, 0, 10000) AndAlso InRange(hwMax, 0, 10000) AndAlso InRange(lowerTolerance, 0, 100) AndAlso InRange(upperTolerance, 0, 100), Sub()
                NeoConfig.ampSupervisionConfig.zHWMin = CUShort(hwMin)
                NeoConfig.ampSupervisionConfig.zHWMax = CUShort(hwMax)
                NeoConfig.ampSupervisionConfig.zLowerTolerance = CByte(lowerTolerance)
                NeoConfig.ampSupervisionConfig.zUpperTolerance = CByte(upperTolerance)
            End Sub, NEO_DATA_VERSIONS.SUPERVISION)
        End Function

        ''' <summary>Impedance supervision of line 1-8: off, on, or on in A+B or class-A wiring.</summary>
        Public Function foSetLineZMeasEnable(ByVal enable As Boolean, ByVal line As Integer, Optional ByVal abMode As Boolean = False, Optional ByVal classAMode As Boolean = False) As Collection
            Return Apply(InRange(line, 1, 8) AndAlso Not (abMode AndAlso classAMode), Sub()
                NeoConfig.ampSupervisionConfig.lineZmeasEnable(line - 1) = enable
                NeoConfig.ampSupervisionConfig.lineAbModeEnable(line - 1) = enable AndAlso abMode
                NeoConfig.ampSupervisionConfig.lineClassAModeEnable(line - 1) = enable AndAlso classAMode
            End Sub, NEO_DATA_VERSIONS.SUPERVISION)
        End Function

        Public Function foSetLineProtectEnable(ByVal enable As Boolean, ByVal line As Integer) As Collection
            Return Apply(InRange(line, 1, 8), Sub() NeoConfig.ampSupervisionConfig.lineProtectEnable(line - 1) = enable, NEO_DATA_VERSIONS.SUPERVISION)
        End Function

        ''' <summary>Calibrates line 1-8's impedance measure; a line whose measure is off fails.</summary>
        Public Function foSetCalibrateLine(ByVal line As Integer) As Collection
            Return Apply(InRange(line, 1, 8), Sub() NeoConfig.ampSupervisionConfig.lineCalibrationState(line - 1) =
                If(NeoConfig.ampSupervisionConfig.lineZmeasEnable(line - 1), LINE_CALIBRATION_STATES.CALIBRATED, LINE_CALIBRATION_STATES.FAILED),
                         NEO_DATA_VERSIONS.SUPERVISION)
        End Function

        ''' <summary>Nominal impedance of line 1-8 in ohms, 0-10000 (plain, side A, side B).</summary>
        Public Function foSetNominalImpedance(ByVal line As Integer, ByVal ohms As Integer) As Collection
            Return Apply(InRange(line, 1, 8) AndAlso InRange(ohms, 0, 10000), Sub() NeoConfig.ampSupervisionConfig.zNominal(line - 1) = CUShort(ohms), NEO_DATA_VERSIONS.SUPERVISION)
        End Function

        Public Function foSetNominalImpedanceA(ByVal line As Integer, ByVal ohms As Integer) As Collection
            Return Apply(InRange(line, 1, 8) AndAlso InRange(ohms, 0, 10000), Sub() NeoConfig.ampSupervisionConfig.zNominalA(line - 1) = CUShort(ohms), NEO_DATA_VERSIONS.SUPERVISION)
        End Function

        Public Function foSetNominalImpedanceB(ByVal line As Integer, ByVal ohms As Integer) As Collection
            Return Apply(InRange(line, 1, 8) AndAlso InRange(ohms, 0, 10000), Sub() NeoConfig.ampSupervisionConfig.zNominalB(line - 1) = CUShort(ohms), NEO_DATA_VERSIONS.SUPERVISION)
        End Function

        ''' <summary>The daily (24 h) measure: lines, amplifiers, overrides during it, and its time of day.</summary>
        Public Function foSet24hModeConfiguration(ByVal lineEnabled As Boolean, ByVal ampEnable As Boolean, ByVal activateOverrides As Boolean, ByVal hour As Byte, ByVal minute As Byte) As Collection
            Return Apply(hour <= 23 AndAlso minute <= 59, Sub()
                With NeoConfig.ampSupervisionConfig.config24hMode
                    .lineEnabled = lineEnabled
                    .ampEnable = ampEnable
                    .activateOverrides = activateOverrides
                    .hour = hour
                    .minute = minute
                End With
            End Sub, NEO_DATA_VERSIONS.SUPERVISION)
        End Function

        ''' <summary>Runs the 24 h measure now (when the mode is on); its time becomes the last measure.</summary>
        Public Function foSet24hModeLaunchNow() As Collection
            Return Apply(NeoConfig.ampSupervisionConfig.config24hMode.lineEnabled, Sub() NeoConfig.ampSupervisionConfig.config24hMode.lastMeasure = DeviceNow(), NEO_DATA_VERSIONS.SUPERVISION)
        End Function

        ''' <summary>The CM2 (CobraNet module) custom error thresholds, 20 to 1000000, and whether they apply.</summary>
        Public Function foSetCM2AdvSupervision(ByVal enable As Boolean, ByVal runtimeThreshold As Integer, ByVal fatalThreshold As Integer) As Collection
            Return Apply(InRange(runtimeThreshold, 20, 1000000) AndAlso InRange(fatalThreshold, 20, 1000000), Sub()
                NeoConfig.cm2.advSupervision.enabled = enable
                NeoConfig.cm2.advSupervision.runtime_err_threshold = runtimeThreshold
                NeoConfig.cm2.advSupervision.fatal_err_threshold = fatalThreshold
            End Sub, NEO_DATA_VERSIONS.COBRANET)
        End Function

#End Region

#Region "Fire panel (ECI) and power"

        ''' <summary>An enabled fire panel input reads "switch off" until the panel closes it; a disabled one reads disabled.</summary>
        Private Shared Function EciInputStatus(ByVal enabled As Boolean) As Byte
            Return If(enabled, CByte(1), CByte(0))
        End Function

        Public Function foSetEciGeneralEnable(ByVal enable As Boolean) As Collection
            Return Apply(True, Sub()
                NeoConfig.eci.generalEnable = enable
                NeoConfig.eci.EMG_status = EciInputStatus(enable)
                NeoConfig.eci.RST_status = EciInputStatus(enable)
            End Sub, NEO_DATA_VERSIONS.ECI)
        End Function

        ''' <summary>Zone 1-8's fire panel input on or off.</summary>
        Public Function foSetEciZonalEnable(ByVal enable As Boolean, ByVal zone As Integer) As Collection
            Return Apply(InRange(zone, 1, 8), Sub()
                NeoConfig.eci.zonalEnable(zone - 1) = enable
                NeoConfig.eci.Zx_status(zone - 1) = EciInputStatus(enable)
            End Sub, NEO_DATA_VERSIONS.ECI)
        End Function

        Public Function foSetEciGeneralFltDetect(ByVal enable As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.eci.generalFltEnable = enable, NEO_DATA_VERSIONS.ECI)
        End Function

        Public Function foSetEciZonalFltDetect(ByVal enable As Boolean, ByVal zone As Integer) As Collection
            Return Apply(InRange(zone, 1, 8), Sub() NeoConfig.eci.zonalFltEnable(zone - 1) = enable, NEO_DATA_VERSIONS.ECI)
        End Function

        Public Function foSetEciGeneralNCMode(ByVal normallyClosed As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.eci.generalNCMode = normallyClosed, NEO_DATA_VERSIONS.ECI)
        End Function

        Public Function foSetEciZonalNCMode(ByVal normallyClosed As Boolean, ByVal zone As Integer) As Collection
            Return Apply(InRange(zone, 1, 8), Sub() NeoConfig.eci.zonalNCMode(zone - 1) = normallyClosed, NEO_DATA_VERSIONS.ECI)
        End Function

        ''' <summary>The status output: what it signals (mode 0-2, as the screen's list) and whether it is normally closed.</summary>
        Public Function foSetStatusOutMode(ByVal normallyClosed As Boolean, ByVal mode As Integer) As Collection
            Return Apply(InRange(mode, 0, 2), Sub()
                NeoConfig.eci.statusOutNormallyClosed = normallyClosed
                NeoConfig.eci.statusOutFLTDISMode = CByte(mode)
            End Sub, NEO_DATA_VERSIONS.ECI)
        End Function

        Public Function foSetECIAutoResetEnable(ByVal enable As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.eci.enableAutoReset = enable, NEO_DATA_VERSIONS.ECI)
        End Function

        Public Function foSetAvoidVaMsgCutMode(ByVal enable As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.eci.avoidVaMsgCutMode = enable, NEO_DATA_VERSIONS.ECI)
        End Function

        Public Function foSetRecOutActiveHigh(ByVal activeHigh As Boolean) As Collection
            Return Apply(True, Sub() NeoConfig.recOutActiveHigh = activeHigh, NEO_DATA_VERSIONS.ECI)
        End Function

        ''' <summary>Supervision of the mains, battery and charger, and the internal AC/DC input current monitor.</summary>
        Public Function foSetPowerSupervisionEnable(ByVal main As Boolean, ByVal batt As Boolean, ByVal charger As Boolean, ByVal internalAcDcIMonitor As Boolean) As Collection
            Return Apply(True, Sub()
                NeoConfig.powerConfig.main_supervision = main
                NeoConfig.powerConfig.batt_supervision = batt
                NeoConfig.powerConfig.chg_supervision = charger
                NeoConfig.powerConfig.internalAcDcIMonitor = internalAcDcIMonitor
            End Sub, NEO_DATA_VERSIONS.POWER)
        End Function

        ''' <summary>Writes ac.csv on the device's ETX SD card: the time and the power supervision state, one row per call.</summary>
        Public Function foSetACSupervisionCreateCSV() As Collection
            Return Apply(True, Sub()
                Dim card As Dictionary(Of String, Byte()) = NeoConfig.sdCards.etx
                SyncLock card
                Dim old() As Byte = Nothing
                Dim csv As New StringBuilder()
                If card.TryGetValue("ac.csv", old) Then
                    csv.Append(Encoding.ASCII.GetString(old))
                Else
                    csv.AppendLine("time;main_supervision;main_error;batt_supervision;batt_error;chg_supervision;chg_error;ac_input_error;dc_input_error;battery_mode")
                End If
                With NeoConfig.powerConfig
                    csv.AppendLine(String.Join(";", DeviceNow().ToString("yyyy-MM-dd HH:mm:ss"), .main_supervision, .main_error, .batt_supervision, .batt_error,
                        .chg_supervision, .chg_error, .ac_pwr_input_error, .dc_pwr_input_error, .batteryMode))
                End With
                card("ac.csv") = Encoding.ASCII.GetBytes(csv.ToString())
                End SyncLock
            End Sub)
        End Function

#End Region

    End Class
End Namespace

Namespace NEOAPP.LibNEODataAccess
    ''' <summary>
    ''' A driver call's result as the driver's data-access layer hands it over: "state" (a
    ''' NEO_RESULT) and whatever keys the call adds; made from the Collection the calls return.
    ''' </summary>
    Public Class NEOResponse
        Private ReadOnly values As Collection

        Public Sub New(ByVal values As Collection)
            Me.values = values
        End Sub

        Default Public ReadOnly Property Item(ByVal key As String) As Object
            Get
                Return If(values IsNot Nothing AndAlso values.Contains(key), values(key), Nothing)
            End Get
        End Property

        Public Shared Widening Operator CType(ByVal values As Collection) As NEOResponse
            Return New NEOResponse(values)
        End Operator
    End Class
End Namespace

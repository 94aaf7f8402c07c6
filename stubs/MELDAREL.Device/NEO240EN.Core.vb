' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN), which can't be had.
' This part: the link to the device (connect probe to the device stand-in, close), the state the
' driver mirrors in NeoConfig (kept per device, shared by every NEO240EN linked to it), data
' versions and their sync flags, result shapes, models, device info, time.
' The other areas of the driver are in NEO240EN.<Area>.vb, one Partial class.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports MELDAREL.Tools

Namespace MELDAREL.Device

    Partial Public Class NEO240EN
        Implements IDisposable

#Region "Results, versions, models"

        Public Enum NEO_RESULT As Integer
            NEO_ERROR = 0
            NEO_SUCCESS = 1
            OK = 1
            RESULT_OK = 1
            ResultOK = 1
            RESUL_OK = 1
            NEO_OP_OK = 1
            NEO_NOT_CONNECTED = 2
            NEO_INVALID_PARAM = 3
            NEO_TIMEOUT = 4
            RESUL_FILE_NOT_EXISTS = 5
            RESUL_INVALID_FILE = 6
            RESUL_HW_ERR_HIGH = 7
        End Enum

        ''' <summary>Data areas the driver keeps in step with the device; each has a version.</summary>
        Public Enum NEO_DATA_VERSIONS As UShort
            deviceInfo = 0
            ethConfig = 1
            NEO_CFG_VERSION = 2
            SYNC = 3
            ADAU = 4
            NEO_ADAU_DATA_VERSION = 5
            INPUT_PAGE = 6
            NEO_DATA_VERSION_ADAU_R_PARAM = 7
            DATA_MONITOR = 8
            LIVE_SOURCE_VU_AND_LIVE_SOURCE_STATE = 9
            CN_SOURCES_STATUS_comm_and_broadcast_cn_and_ctl_to_tx_audio = 10
            TX_AUDIO_CN_BROADCAST_BI = 11
            TX_AUDIO_CN_BROADCAST_TX400 = 12
            ZONE_MANAGER_EX_DATA = 13
            ''' <summary>The extension's zone data: the FLEXNET extension table reads its version at index &amp;H29.</summary>
            DATA_VERSION_EXTENSION_ZM = 41
            DATA_VERSION_NEO_240_FLEX = 15
            eventInfo = 16
            release_1_2_3_4 = 17
            ver_124__EPS_rev4 = 18
            NEOCONFIG_VERSION_LAYOUT_1_234 = 19
            VER200 = 20
            PHASOR_2023_GENERAL_STATUS = 21
            NEO_DATA_VER_IP_ADDRESS = 22
            NEO_DATA_VER_MIPAUD_GENERAL_CONFIG = 23
            ZONE_MANAGER = 24
            GROUPS = 25
            SUPERVISION = 26
            SERIAL_PORTS = 27
            FLEXNET = 28
            ACSI_LOCAL_BUS = 29
            ACSINET_CONFIG = 30
            ACSINET_RUNTIME = 31
            ACSI_DEVICES_TABLE = 32
            AES_RUNTIME = 33
            AUDIO_RECORDS = 34
            PRESETS = 35
            GPIO = 36
            ECI = 37
            COBRANET = 38
            POWER = 39
            LOGS = 40
            REMOTE_APPS = 14
            SYSTEM_STATUS = 42
            ETX_COMM_CONFIG = 43
            ALL = 44
        End Enum

        Public Enum NEO_DEVICE_MODELS As Integer
            NEO_DEVICE_STANDALONE = 0
            NEO_DEVICE_6060 = 1
            NEO_DEVICE_8060 = 2
            NEO_DEVICE_8080 = 3
            NEO_DEVICE_8060ME_L = 4
            NEO_DEV_TYPE_NEOPLUS4L = 4
            NEO_DEVICE_8060ME = 5
            NEO_DEVICE_8080V = 6
            NEO_DEVICE_MINI = 7
            Z80 = 8
            MODEL_TX400 = 9
            MODEL_TXNEOMASTER = 10
            NEOX_4CH = 11
            NEOX_4CH_EXT = 12
            NEOX_4CH_PLUS = 13
            NEOX_4CH_PLUS_EXT = 14
            NEOX_8CH_EXT = 15
            NEOX_8CH_PLUS_EXT = 16
            MODEL_NEO4250E = 17
            NEO4250 = 17
            MODEL_NEO4500E = 18
            NEO4500 = 18
            MODEL_NEO4500LE = 19
            NEO4500LE = 19
            MODEL_NEO8120E = 20
            NEO8120 = 20
            MODEL_NEO8250E = 21
            NEO8250 = 21
            NEO_PLUS = 22
        End Enum

        Public Enum MELDAREL_DEVICE_MODELS As Byte
            NEO = 0
            NEO_6060 = 1
            NEO_8060 = 2
            NEO_8080 = 3
            NEO_8060ME_L = 4
            NEO_8060ME = 5
            NEO_8080V = 6
            NEO_MINI = 7
            NEOPLUS_8040 = 18
            NEOPLUS_8060 = 9
            NEOPLUS_8060ME = 10
            NEOPLUS_8060ME_L = 11
            NEOPLUS_8120 = 12
            NEOX_4CH = 13
            NEOX_4CH_EXT = 14
            NEOX_4CH_PLUS = 15
            NEOX_8CH = 16
            NEOX_8CH_EXT = 17
            MIPAUD = 8
        End Enum

        ''' <summary>The model's name, as the device reports it in its identity.</summary>
        Public Shared Function fsGetNeoDeviceModelsString(ByVal model As NEO_DEVICE_MODELS, ByVal oem As Boolean, ByVal isNeoPlus As Boolean) As String
            Dim name As String = [Enum].GetName(GetType(NEO_DEVICE_MODELS), model)
            If name Is Nothing Then Return "unknown"
            name = name.Replace("NEO_DEVICE_", "NEO").Replace("MODEL_", "")
            If isNeoPlus AndAlso Not name.EndsWith("PLUS") Then name &= "plus"
            Return name
        End Function

#End Region

#Region "Device state"

        Public Structure sMIPAUD_INFO
            Dim modelCode As Byte
            Dim fwVer As String
            Dim fwVerNum As Integer
            Dim blVer As String
            Dim mac() As Byte
            Dim effectiveIp() As Byte
            Dim dhcpError As Boolean
        End Structure

        Public Structure sMASTER_BACKUP_CONFIG
            Dim enable As Boolean
            Dim iAmBackup As Boolean
            Dim modeHibernationActive As Boolean
            Dim MainMasterIP() As Byte
            Dim BackupMasterIP() As Byte
        End Structure

        Public Structure sHARDWARE_CONFIG
            Dim neoInSoda As Boolean
        End Structure

        Public Structure sSCREEN_SAVER
            Dim enable As Boolean
            Dim loLevel As Byte
            Dim hiLevel As Byte
        End Structure

        Public Structure sNEO240EN_DEVICE_INFO
            Dim modelo As String
            Dim modelCode As NEO_DEVICE_MODELS
            Dim manufacturer As String
            Dim serial As String
            Dim place As String
            Dim mac() As Byte
            Dim deviceUID As UInteger
            Dim mcuRevision As UShort
            Dim ap_ver As String
            Dim so_ver As String
            Dim bootloader_ver As String
            Dim etxFwVer As Integer
            Dim etxBuildNum As Integer
            Dim frontFwVer As Integer
            Dim frontBuildNum As Integer
            Dim isNeoPlus As Boolean
            Dim master As Boolean
            Dim extension As Boolean
            Dim outputsCount As Byte
            Dim oemDevice As Boolean
            Dim oemModeActive As Boolean
            Dim safeModeActivated As Boolean
            Dim sysUnderSimeControl As Boolean
            Dim passL2 As UShort
            Dim passL3 As UShort
            Dim passL2Enable As Boolean
            Dim passL3Enable As Boolean
            Dim enableUdpPassAccess As Boolean
            Dim conductorPriority As Byte
            Dim mipaudInfo As sMIPAUD_INFO
            Dim masterBkpConfig As sMASTER_BACKUP_CONFIG
            Dim hardwareConfig As sHARDWARE_CONFIG
            Dim ScreenSaver As sSCREEN_SAVER
            Dim Disable_dinamic_limiters As Boolean
            Dim Disable_system_beep As Boolean
            Dim Ptt_supervision_disabled As Boolean
            Dim Ptt_ding_dong_in_VA As Boolean
            Dim Ptt_ding_dong_in_PA As Boolean
            Dim PA_SRC_in_VA_Enable As Boolean
            Dim PA_SRC_in_Batt_Enable As Boolean
            Dim PA_MIC_in_VA_Enable As Boolean
            Dim enableUDPTriggerEcho As Boolean
            Dim enableSwitchRestartOnCm2Fault As Boolean
            Dim enableSupervisionDateTime As Boolean
            Dim enablePortXDuringHibernation As Boolean
            Dim enablePortXDataOnEMG As Boolean
            Dim enablePortXAudioOnEMG As Boolean
            Dim enableOverrideWithPAMics As Boolean
            Dim enableFlexnetSubnetBroadcast As Boolean
            Dim enableAudioLinkSupervision As Boolean
            Dim enableAllCallPttVa As Boolean
            Dim enableAllCallPttPa As Boolean
            Dim disableNetworkBackupLinkSupervision As Boolean
            Dim disableCM2Supervision As Boolean
        End Structure

        Public Structure sNEO240EN_SYSTEM_STATUS
            Dim EMG_Active As Boolean
            Dim FLT_Active As Boolean
            Dim DIS_Active As Boolean
            Dim Test_Mode As Boolean
            Dim Record_Playing As Boolean
            Dim FLT_Beep_Active As Boolean
            Dim EMG_Beep_Active As Boolean
            Dim EMG_Source_EVAC As Boolean
            Dim EMG_Source_EMIC As Boolean
            Dim EMG_Source_ALERT As Boolean
            Dim EMG_From_NET As Boolean
            Dim EMG_From_FR As Boolean
            Dim EMG_From_Event As Boolean
            Dim EMG_From_ECI As Boolean
            Dim ACSI_Mode As Byte
        End Structure

        Public Structure sNEO240EN_ETH_CONFIG
            Dim ip() As Byte
            Dim mask() As Byte
            Dim gateway() As Byte
            Dim vlan_datos As UShort
            Dim vlan_audio As UShort
        End Structure

        ''' <summary>
        ''' The device's state as the driver mirrors it. One object per device, shared by every
        ''' NEO240EN linked to that device; each area of the driver adds its own fields, each with
        ''' its factory default as initializer, in its own part of this class.
        ''' </summary>
        Partial Public Class NEO_CONFIG
            Public deviceInfo As sNEO240EN_DEVICE_INFO
            Public systemStatus As sNEO240EN_SYSTEM_STATUS
            Public ethConfig As sNEO240EN_ETH_CONFIG = New sNEO240EN_ETH_CONFIG With {
                .ip = New Byte() {192, 168, 0, 3}, .mask = New Byte() {255, 255, 255, 0}, .gateway = New Byte() {192, 168, 0, 1}, .vlan_datos = 1, .vlan_audio = 2}
            ''' <summary>The device's version of each data area (pvneo).</summary>
            Friend versions(NEO_DATA_VERSIONS.ALL) As Short
            ''' <summary>The device's clock, as an offset from this machine's.</summary>
            Friend clockOffset As TimeSpan
            ''' <summary>Every driver instance linked to this device.</summary>
            Friend ReadOnly links As New List(Of NEO240EN)
            ''' <summary>Configuration generation the device reported; a factory reset raises it.</summary>
            Friend generation As String
        End Class

        ''' <summary>The devices this process is linked to, by "ip:port".</summary>
        Private Shared ReadOnly devices As New Dictionary(Of String, NEO_CONFIG)

        Public NeoConfig As NEO_CONFIG = New NEO_CONFIG()
        Private _pvdll(NEO_DATA_VERSIONS.ALL) As Short
        Private syncEnabled(NEO_DATA_VERSIONS.ALL) As Boolean
        Private _connected As Boolean
        Private deviceKey As String

        Public Event data_On_Date()

        Public ReadOnly Property Connected As Boolean
            Get
                Return _connected
            End Get
        End Property

        ''' <summary>The versions of each data area this driver holds.</summary>
        Public ReadOnly Property pvdll As Short()
            Get
                Return _pvdll
            End Get
        End Property

        ''' <summary>The versions of each data area the device holds.</summary>
        Public ReadOnly Property pvneo As Short()
            Get
                Return NeoConfig.versions
            End Get
        End Property

        ''' <summary>True when the driver holds the device's current version of the data area.</summary>
        Public Function OnDate(Optional ByVal version As NEO_DATA_VERSIONS = NEO_DATA_VERSIONS.ALL) As Boolean
            If Not _connected Then Return False
            If version = NEO_DATA_VERSIONS.ALL Then
                For i As Integer = 0 To NEO_DATA_VERSIONS.ALL - 1
                    If syncEnabled(i) AndAlso _pvdll(i) <> NeoConfig.versions(i) Then Return False
                Next
                Return True
            End If
            Return _pvdll(version) = NeoConfig.versions(version)
        End Function

        Public Function get_OnDate(ByVal version As NEO_DATA_VERSIONS) As Boolean
            Return OnDate(version)
        End Function

        Public Sub SetParameterSyncEnable(ByVal version As NEO_DATA_VERSIONS, ByVal enable As Boolean)
            If version > NEO_DATA_VERSIONS.ALL Then Return
            syncEnabled(version) = enable
            If enable AndAlso _connected Then
                _pvdll(version) = NeoConfig.versions(version)
                RaiseEvent data_On_Date()
            End If
        End Sub

        Public Function GetParameterSyncEnable(ByVal version As NEO_DATA_VERSIONS) As Boolean
            If version > NEO_DATA_VERSIONS.ALL Then Return False
            Return syncEnabled(version)
        End Function

        ''' <summary>
        ''' The device's data changed: its versions go up, and every driver linked to it that
        ''' syncs those areas takes them and raises data_On_Date.
        ''' </summary>
        Protected Friend Sub Changed(ByVal ParamArray areas() As NEO_DATA_VERSIONS)
            OnChanged(areas)
            For Each a As NEO_DATA_VERSIONS In areas
                NeoConfig.versions(a) += 1S
            Next
            NeoConfig.versions(NEO_DATA_VERSIONS.NEO_CFG_VERSION) += 1S
            For Each link As NEO240EN In NeoConfig.links.ToArray()
                link.TakeVersions()
            Next
        End Sub

        ''' <summary>What the device keeps of its links and changes (its client list and log): NEO240EN.Files.vb.</summary>
        Partial Private Sub OnLinked(ByVal clientName As String)
        End Sub
        Partial Private Sub OnUnlinking()
        End Sub
        Partial Private Sub OnChanged(ByVal areas() As NEO_DATA_VERSIONS)
        End Sub

        Private Sub TakeVersions()
            For i As Integer = 0 To NEO_DATA_VERSIONS.ALL - 1
                If syncEnabled(i) Then _pvdll(i) = NeoConfig.versions(i)
            Next
            RaiseEvent data_On_Date()
        End Sub

        ''' <summary>The result shape most calls return: a Collection with "state" (1 = success).</summary>
        Protected Friend Shared Function Result(ByVal state As NEO_RESULT, ByVal ParamArray keyValues() As Object) As Collection
            Dim r As New Collection
            r.Add(CInt(state), "state")
            For i As Integer = 0 To keyValues.Length - 2 Step 2
                r.Add(keyValues(i + 1), CStr(keyValues(i)))
            Next
            Return r
        End Function

        ''' <summary>A Collection result: success when linked and the argument check passed.</summary>
        Protected Friend Function Checked(ByVal argumentsValid As Boolean) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            Return Result(If(argumentsValid, NEO_RESULT.NEO_SUCCESS, NEO_RESULT.NEO_INVALID_PARAM))
        End Function

#End Region

#Region "Link"

        ''' <summary>How long the connect probe waits for the device's answer.</summary>
        Public Const CONNECT_TIMEOUT_MS As Integer = 1500

        Private ReadOnly appName As String
        Public BroadcastMode As Boolean
        Public disableVAEventsRestrictions As Boolean
        Public NEOLDAWorkingPath As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "work")
        Private language As String = "en-US"
        Private timeAutoUpdate As Boolean

        Public Sub New()
            For i As Integer = 0 To NEO_DATA_VERSIONS.ALL
                syncEnabled(i) = True
            Next
            syncEnabled(NEO_DATA_VERSIONS.ETX_COMM_CONFIG) = False
            syncEnabled(NEO_DATA_VERSIONS.DATA_VERSION_EXTENSION_ZM) = False
        End Sub

        ''' <summary>Links to the device at ip:port: state 1 when it answers the probe, else 0.</summary>
        Public Function foConnect(ByVal ip As String, ByVal port As Integer, ByVal waitFullSync As Boolean, ByVal clientName As String) As Collection
            pClose()
            Dim answer As Dictionary(Of String, String) = Probe(ip, port)
            If answer Is Nothing Then Return Result(NEO_RESULT.NEO_ERROR)
            Link(ip & ":" & port, answer)
            OnLinked(clientName)
            Changed()
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Links as the Sime (the building-management client) does, on the default port.</summary>
        Public Function foConnectFromSime(ByVal ip As String, ByVal waitFullSync As Boolean) As Collection
            Return foConnect(ip, 60000, waitFullSync, "SIME")
        End Function

        ''' <summary>Sends the probe and returns the device's identity, or Nothing when no answer comes in time.</summary>
        Private Shared Function Probe(ByVal ip As String, ByVal port As Integer) As Dictionary(Of String, String)
            Dim address As IPAddress = Nothing
            If Not IPAddress.TryParse(ip, address) Then Return Nothing
            Using udp As New UdpClient(New IPEndPoint(IPAddress.Any, 0))
                udp.Client.ReceiveTimeout = CONNECT_TIMEOUT_MS
                Dim request() As Byte = Encoding.ASCII.GetBytes(MELDAREL_Discover.HEADER & ";CMD=PROBE")
                Try
                    udp.Send(request, request.Length, New IPEndPoint(address, port))
                    Dim until As Date = Date.Now.AddMilliseconds(CONNECT_TIMEOUT_MS)
                    Do While Date.Now < until
                        Dim from As New IPEndPoint(IPAddress.Any, 0)
                        Dim f As Dictionary(Of String, String) = MELDAREL_Discover.ParseMessage(Encoding.ASCII.GetString(udp.Receive(from)))
                        If f IsNot Nothing AndAlso f.ContainsKey("CMD") AndAlso f("CMD") = "DEVICE" Then Return f
                    Loop
                Catch ex As SocketException
                End Try
            End Using
            Return Nothing
        End Function

        ''' <summary>Takes the device's state (kept while this process runs) or builds its factory one.</summary>
        Private Sub Link(ByVal key As String, ByVal answer As Dictionary(Of String, String))
            SyncLock devices
                Dim cfg As NEO_CONFIG = Nothing
                If Not devices.TryGetValue(key, cfg) OrElse cfg.generation <> answer("CFGGEN") Then
                    cfg = New NEO_CONFIG()
                    cfg.generation = answer("CFGGEN")
                    If devices.ContainsKey(key) Then cfg.links.AddRange(devices(key).links)
                    devices(key) = cfg
                    For Each other As NEO240EN In cfg.links
                        other.NeoConfig = cfg
                    Next
                End If
                NeoConfig = cfg
                cfg.links.Add(Me)
            End SyncLock
            With NeoConfig.deviceInfo
                .modelo = answer("MODEL")
                .modelCode = CType(CInt(answer("MODELCODE")), NEO_DEVICE_MODELS)
                .serial = answer("SERIAL")
                .mac = answer("MAC").Split(":"c).Select(Function(h) Convert.ToByte(h, 16)).ToArray()
                .etxFwVer = CInt(answer("FWVER"))
                .etxBuildNum = CInt(answer("ETXBUILD"))
                .frontFwVer = CInt(answer("FRONTFW"))
                .frontBuildNum = CInt(answer("FRONTBUILD"))
                .master = answer("MASTER") = "1"
                .extension = answer("EXTENSION") = "1"
                .isNeoPlus = answer("PLUS") = "1"
                .ap_ver = "v" & (.etxFwVer \ 100).ToString("00") & "." & (.etxFwVer Mod 100).ToString("00") & "." & .frontFwVer.ToString("00") & "." & .etxBuildNum.ToString("00")
                If .manufacturer Is Nothing Then .manufacturer = "MELDAREL"
                If .ScreenSaver.hiLevel = 0 Then .ScreenSaver = New sSCREEN_SAVER With {.loLevel = 50, .hiLevel = 100}
                If .outputsCount = 0 Then .outputsCount = If(.modelCode = NEO_DEVICE_MODELS.MODEL_TX400 OrElse .modelCode = NEO_DEVICE_MODELS.NEOX_4CH OrElse .modelCode = NEO_DEVICE_MODELS.NEOX_4CH_EXT OrElse .modelCode = NEO_DEVICE_MODELS.NEOX_4CH_PLUS OrElse .modelCode = NEO_DEVICE_MODELS.NEOX_4CH_PLUS_EXT, CByte(4), CByte(8))
            End With
            NeoConfig.ethConfig.ip = IPAddress.Parse(answer("IP")).GetAddressBytes()
            deviceKey = key
            _connected = True
        End Sub

        ''' <summary>Ends the link; the device keeps its state for the next link.</summary>
        Public Sub pClose()
            If Not _connected Then Return
            OnUnlinking()
            _connected = False
            SyncLock devices
                NeoConfig.links.Remove(Me)
            End SyncLock
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            pClose()
        End Sub

        Public Sub pSetLanguage(ByVal culture As String)
            language = culture
        End Sub

        ''' <summary>Goes online: the driver takes every data area it syncs.</summary>
        Public Sub pSetOnline(ByVal offline As Boolean, ByVal a As Integer, ByVal b As Integer, ByVal c As Integer)
            If _connected AndAlso Not offline Then TakeVersions()
        End Sub

#End Region

#Region "Time"

        Public Sub foSetTimeAutoUpdateEnable(ByVal enable As Boolean)
            timeAutoUpdate = enable
            If enable AndAlso _connected Then foSetTime()
        End Sub

        ''' <summary>Reads the device's clock; state 1 and the time when linked.</summary>
        Public Function foGetDeviceTime(ByRef deviceTime As Date, ByVal timeoutMs As Integer) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            deviceTime = Date.Now + NeoConfig.clockOffset
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Sets the device's clock to this machine's time.</summary>
        Public Function foSetTime() As Collection
            Return foSetTime(Date.Now)
        End Function

        Public Function foSetTime(ByVal newTime As Date) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            NeoConfig.clockOffset = newTime - Date.Now
            Changed(NEO_DATA_VERSIONS.deviceInfo)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

#End Region

    End Class
End Namespace

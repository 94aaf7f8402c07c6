' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): zone manager (sources, outputs, zones, groups), zone manager of extensions, GPIO.
' The zone manager's state is NeoConfig.zm (master) and NeoConfig.zm_ex (what an extension shows of its
' own outputs, mirrored from zm plus its own priority and live-source settings); GPIO, overrides, EOL
' lines, ISL lines and override relays are NeoConfig.ioPins, isl and reles.
' sT_SOURCE_CN_STATUS and sNEO240EN_COBRANET_BROADCAST are the DSP area's types (NEO240EN.Dsp.vb).
Imports System.IO
Imports System.Text
Imports System.Threading

Namespace MELDAREL.Device
    Partial Public Class NEO240EN

#Region "Types"

        ''' <summary>Priority of a hidden source in the zone manager (the _NC levels do not clear lower ones).</summary>
        Public Enum ZM_SOURCE_PRIO_LEVELS As Byte
            ZERO = 0
            PRIO_1 = 1
            PRIO_1_NC = 2
            PRIO_2 = 3
            PRIO_2_NC = 4
            PRIO_3 = 5
            PRIO_3_NC = 6
            PRIO_4 = 7
            PRIO_4_NC = 8
        End Enum

        ''' <summary>Priority of a live source of an extension, as the screen's combo lists them ([0] to [6]).</summary>
        Public Enum LIVE_SOURCES_PRIO_LEVELS As Byte
            DISABLED = 0
            OVER_NONE = 1
            OVER_PA = 2
            OVER_SIME = 3
            OVER_MSG = 4
            OVER_ACSI_PA = 5
            OVER_PTT_MIC = 6
        End Enum

        <Flags>
        Public Enum LIVE_SOURCES_MODE_FLAGS As Byte
            OVER_SYS_VOL = 1
        End Enum

        Public Enum GROUP_CONFIG_VALIDATION_RESULTS
            NONE = 0
            INVALID_GROUP_ID = 1
            DUPLICATED_GROUP_ID = 2
            INVALID_GROUP_SELECTION = 3
            SELF_DEPENDENCY = 4
            SELECTION_UNEXISTING_REFERENCES = 5
            ALL_GROPUS_INDIRECT_CALL = 6
            ALL_ZONES_INDIRECT_CALL = 7
            UNSAFE_LOOPS = 8
        End Enum

        ''' <summary>Group types, in the order of the groups screen's type combo.</summary>
        Private Enum GROUP_TYPES As Byte
            ALL_ZONES = 0
            ALL_GROUPS = 1
            SEL_ZONES = 2
            SEL_GROUPS = 3
        End Enum

        ''' <summary>A group of zones: all zones, all groups, a selection of zones or a selection of groups.</summary>
        Public Structure stGROUP_CONFIG
            Dim id As Byte
            Dim type As Byte
            Dim itemIdList() As UInt16
            Dim desc As String
            ''' <summary>0 for groups of zones; 1 + the deepest level a group of groups calls.</summary>
            Dim recursivityLevel As UInt16
        End Structure

        ''' <summary>A source of the zone manager: local input, CobraNet/AES67 input or hidden (Sime, ACSI) source.</summary>
        Public Structure sNEO240EN_ZM_SOURCE
            Dim id As UShort
            Dim simeId As UShort
            Dim gain As SByte
            Dim gainVaEnable As Boolean
            Dim gainVA As SByte
            Dim mute As Boolean
            Dim enhancer As Boolean
            Dim equalizer As Boolean
            Dim eventId As UShort
            Dim name As String
            Dim desc As String
            Dim hidden As Boolean
            Dim permanent As Boolean
            Dim prioLevel As ZM_SOURCE_PRIO_LEVELS
            Dim preLinked As Boolean
        End Structure

        Public Structure sNEO240EN_ZM_OUTPUT
            Dim id As UShort
            ''' <summary>The output's zone; 0 = none.</summary>
            Dim zone As UShort
            ''' <summary>The output's total gain (-100 to 0).</summary>
            Dim gain As SByte
            Dim mute As Boolean
            Dim loudness As Boolean
            Dim equalizer As Boolean
            Dim emg As Boolean
            Dim flt As Boolean
            Dim isBackupCh As Boolean
            ''' <summary>The backup output that takes over this one; 0 = none.</summary>
            Dim bkpChannel As UShort
            Dim switchedToBkp As Boolean
            Dim errorBkpSwitch As Boolean
            Dim name As String
            Dim desc As String
        End Structure

        Public Structure sNEO240EN_ZM_ZONE
            Dim id As UShort
            ''' <summary>Number of outputs in the zone.</summary>
            Dim size As UShort
            ''' <summary>The source routed to the zone; 0 = none.</summary>
            Dim route As UShort
            ''' <summary>The source the zone plays now.</summary>
            Dim effectiveSource As UShort
            Dim gain As SByte
            Dim mute As Boolean
            Dim gainVaEnable As Boolean
            Dim gainVA As SByte
            Dim disarm As Boolean
            Dim micPtt As Boolean
            Dim emg As Boolean
            Dim flt As Boolean
            Dim acsiSource As UShort
            Dim eventId As UShort
            Dim name As String
            Dim desc As String
        End Structure

        Public Structure sNEO240EN_ZONE_MANAGER
            Dim sources() As sNEO240EN_ZM_SOURCE
            Dim outputs() As sNEO240EN_ZM_OUTPUT
            Dim zones() As sNEO240EN_ZM_ZONE
            Dim groups() As stGROUP_CONFIG
            Dim sources_cn() As sT_SOURCE_CN_STATUS
            Dim cnBroadcast As sNEO240EN_COBRANET_BROADCAST
        End Structure

        ''' <summary>One output of an extension as its own zone manager screen shows it.</summary>
        Public Structure sNEO240EN_ZM_EX_OUTPUT
            Dim localId As Byte
            Dim outputId As UShort
            Dim gain As SByte
            Dim mute As Boolean
            Dim loudness As Boolean
            Dim equalizer As Boolean
            Dim src_id As UShort
            Dim src_gain As SByte
            Dim src_mute As Boolean
            Dim src_cn_bundle As UShort
            Dim src_cn_channel As Byte
            Dim src_simeId As UShort
            Dim zone_id As UShort
            Dim zone_gain As SByte
            Dim zone_mute As Boolean
            Dim zone_disarmed As Boolean
            Dim emgActive As Boolean
            Dim fltActive As Boolean
            Dim errorLineA As Boolean
            Dim errorLineB As Boolean
            Dim errorLineOpenC As Boolean
            Dim errorLineShortC As Boolean
            Dim errorZMeas As Boolean
            Dim errorAmp As Boolean
            Dim isBackupCh As Boolean
            Dim bkpChannel As UShort
            Dim swicthedToBkp As Boolean
            Dim errorBkpSwitch As Boolean
            Dim prio_gain As SByte
            Dim prio_modeMuteOverride As Boolean
            Dim prio_modeVolOverride As Boolean
            Dim prio_modeVolOffset As Boolean
        End Structure

        Public Structure sNEO240EN_ZM_EX_LIVE_SOURCE
            Dim prioLevel As LIVE_SOURCES_PRIO_LEVELS
            Dim overridesSysVol As Boolean
            Dim volume As SByte
            Dim txDisabled As Boolean
        End Structure

        Public Structure sNEO240EN_ZONE_MANAGER_EX
            Dim outputs() As sNEO240EN_ZM_EX_OUTPUT
            Dim liveSources() As sNEO240EN_ZM_EX_LIVE_SOURCE
            ''' <summary>Volume of the priority input (-100 to 12).</summary>
            Dim prioInVol As SByte
            Dim prioInActive As Boolean
            ''' <summary>The live-source test (formDsp) is on.</summary>
            Dim liveSourcesTest As Boolean
            Dim liveSourceTxBundle As UShort
            Dim liveSourceTxPrivateMode As Boolean
            Dim liveSourceTxAudioEncrypt As Boolean
            Dim liveSourceTxSapAnnouncement As Boolean
        End Structure

        Public Structure sNEO240EN_GPIO_PIN
            Dim dirOutput As Boolean
            Dim currValue As Boolean
        End Structure

        ''' <summary>An override channel and the zone it serves (0 = none).</summary>
        Public Structure sNEO240EN_OVERRIDE_CH
            Dim zoneId As UShort
        End Structure

        ''' <summary>An end-of-line supervised line pair; True = fault on that line.</summary>
        Public Structure sNEO240EN_EOL_LINE
            Dim A As Boolean
            Dim B As Boolean
        End Structure

        Public Structure sNEO240EN_IO_PINS
            Dim gpio() As sNEO240EN_GPIO_PIN
            Dim ov() As sNEO240EN_OVERRIDE_CH
            Dim eol() As sNEO240EN_EOL_LINE
        End Structure

        ''' <summary>An ISL channel: the current state of its spare, A and B lines, and whether it is under manual control.</summary>
        Public Structure sNEO240EN_ISL_CHANNEL
            Dim lineA_cur As Boolean
            Dim lineB_cur As Boolean
            Dim spare_cur As Boolean
            Dim manualCtrl As Boolean
        End Structure

        ''' <summary>A custom AES67 stream the device was told to receive.</summary>
        Friend Structure sCUSTOM_AES_STREAM
            Dim id As UShort
            Dim ip As String
            Dim port As UShort
        End Structure

        Partial Public Class NEO_CONFIG
            Public zm As sNEO240EN_ZONE_MANAGER = FactoryZoneManager()
            Public zm_ex As sNEO240EN_ZONE_MANAGER_EX = FactoryZoneManagerEx(zm)
            Public ioPins As sNEO240EN_IO_PINS = FactoryIoPins()
            Public isl() As sNEO240EN_ISL_CHANNEL = FactoryIsl()
            ''' <summary>The override relays (on = True).</summary>
            Public reles(OVERRIDE_CHANNELS - 1) As Boolean
            ''' <summary>Status outputs under test and their forced levels.</summary>
            Friend statusOutTest As Boolean
            Friend statusOutTestEmg As Boolean
            Friend statusOutTestFlt As Boolean
            ''' <summary>End the override test and the system test when the screen stops refreshing them.</summary>
            Friend overrideTestTimer As Timer
            Friend systemTestTimer As Timer
            Friend customAesStreams As New List(Of sCUSTOM_AES_STREAM)
            ''' <summary>The zone manager values saved as the device's power-up values.</summary>
            Friend zmSaved As sNEO240EN_ZONE_MANAGER
        End Class

#End Region

#Region "Factory state"

        Friend Const FACTORY_OUTPUTS As Integer = 8
        Friend Const LOCAL_SOURCES As Integer = 8
        Friend Const CN_SOURCES As Integer = 8
        Friend Const GPIO_PINS As Integer = 14
        Friend Const OVERRIDE_CHANNELS As Integer = 8
        Friend Const EOL_LINES As Integer = 8
        Friend Const ISL_CHANNELS As Integer = 8
        Friend Const LIVE_SOURCES As Integer = 8
        Friend Const MAX_ZONES As Integer = 1024
        ''' <summary>Local ids of the network (CobraNet / AES67) sources; hidden sources come above.</summary>
        Friend Const FIRST_CN_SOURCE_ID As Integer = 9
        Friend Const LAST_CN_SOURCE_ID As Integer = 99
        Friend Const FIRST_CUSTOM_STREAM_ID As Integer = 256
        Friend Const AES_STANDARD_PORT As UShort = 5004
        Friend Const OVERRIDE_TEST_TIMEOUT_MS As Integer = 1500

        ''' <summary>Factory zone manager: one zone per output, zone n on output n playing source n.</summary>
        Friend Shared Function FactoryZoneManager() As sNEO240EN_ZONE_MANAGER
            Dim zm As New sNEO240EN_ZONE_MANAGER
            ReDim zm.outputs(FACTORY_OUTPUTS - 1)
            ReDim zm.zones(FACTORY_OUTPUTS - 1)
            For i As Integer = 0 To FACTORY_OUTPUTS - 1
                zm.outputs(i) = New sNEO240EN_ZM_OUTPUT With {.id = CUShort(i + 1), .zone = CUShort(i + 1), .name = "Output " & (i + 1), .desc = ""}
                zm.zones(i) = New sNEO240EN_ZM_ZONE With {.id = CUShort(i + 1), .size = 1, .route = CUShort(i + 1), .effectiveSource = CUShort(i + 1), .name = "Zone " & (i + 1), .desc = ""}
            Next
            ReDim zm.sources(LOCAL_SOURCES + CN_SOURCES - 1)
            ReDim zm.sources_cn(CN_SOURCES - 1)
            For i As Integer = 0 To zm.sources.Length - 1
                zm.sources(i) = New sNEO240EN_ZM_SOURCE With {.id = CUShort(i + 1), .name = "Source " & (i + 1), .desc = ""}
            Next
            For i As Integer = 0 To CN_SOURCES - 1
                zm.sources_cn(i) = NewCnSource(CUShort(FIRST_CN_SOURCE_ID + i), 0, CByte(i + 1))
            Next
            zm.groups = FactoryGroups(zm.zones.Length)
            Return zm
        End Function

        ''' <summary>Factory groups: group n selects zone n.</summary>
        Friend Shared Function FactoryGroups(ByVal zonesCount As Integer) As stGROUP_CONFIG()
            Dim groups(Math.Min(zonesCount, Byte.MaxValue) - 1) As stGROUP_CONFIG
            For i As Integer = 0 To groups.Length - 1
                groups(i) = New stGROUP_CONFIG With {.id = CByte(i + 1), .type = GROUP_TYPES.SEL_ZONES, .itemIdList = New UInt16() {CUShort(i + 1)}, .desc = "Group " & (i + 1).ToString("00")}
            Next
            Return groups
        End Function

        Friend Shared Function FactoryZoneManagerEx(ByVal zm As sNEO240EN_ZONE_MANAGER) As sNEO240EN_ZONE_MANAGER_EX
            Dim ex As New sNEO240EN_ZONE_MANAGER_EX
            ReDim ex.liveSources(LIVE_SOURCES - 1)
            MirrorZoneManager(zm, ex)
            Return ex
        End Function

        ''' <summary>Factory I/O: every GPIO an input at low level, override n serving zone n, no EOL fault.</summary>
        Friend Shared Function FactoryIoPins() As sNEO240EN_IO_PINS
            Dim io As New sNEO240EN_IO_PINS
            ReDim io.gpio(GPIO_PINS - 1)
            ReDim io.ov(OVERRIDE_CHANNELS - 1)
            ReDim io.eol(EOL_LINES - 1)
            For i As Integer = 0 To OVERRIDE_CHANNELS - 1
                io.ov(i).zoneId = CUShort(i + 1)
            Next
            Return io
        End Function

        ''' <summary>Factory ISL: lines A and B closed, spare open, automatic control.</summary>
        Friend Shared Function FactoryIsl() As sNEO240EN_ISL_CHANNEL()
            Dim isl(ISL_CHANNELS - 1) As sNEO240EN_ISL_CHANNEL
            For i As Integer = 0 To isl.Length - 1
                isl(i) = AutomaticIsl()
            Next
            Return isl
        End Function

        Private Shared Function AutomaticIsl() As sNEO240EN_ISL_CHANNEL
            Return New sNEO240EN_ISL_CHANNEL With {.lineA_cur = True, .lineB_cur = True, .spare_cur = False, .manualCtrl = False}
        End Function

#End Region

#Region "Network sources"

        Private Shared Function NewCnSource(ByVal id As UShort, ByVal bundle As UShort, ByVal channel As Byte) As sT_SOURCE_CN_STATUS
            Return New sT_SOURCE_CN_STATUS With {.id = id, .cn_bundle = bundle, .cn_channel = channel}
        End Function

        Private Shared Function CnIndex(ByVal zm As sNEO240EN_ZONE_MANAGER, ByVal id As UShort) As Integer
            If zm.sources_cn Is Nothing Then Return -1
            For i As Integer = 0 To zm.sources_cn.Length - 1
                If zm.sources_cn(i).id = id Then Return i
            Next
            Return -1
        End Function

#End Region

#Region "Zone manager: helpers"

        Private Shared Function SourceIndex(ByVal zm As sNEO240EN_ZONE_MANAGER, ByVal id As UShort) As Integer
            If zm.sources Is Nothing Then Return -1
            For i As Integer = 0 To zm.sources.Length - 1
                If zm.sources(i).id = id Then Return i
            Next
            Return -1
        End Function

        Private Function ValidOutput(ByVal id As UShort) As Boolean
            Return NeoConfig.zm.outputs IsNot Nothing AndAlso id >= 1 AndAlso id <= NeoConfig.zm.outputs.Length
        End Function

        Private Function ValidZmZone(ByVal id As UShort) As Boolean
            Return NeoConfig.zm.zones IsNot Nothing AndAlso id >= 1 AndAlso id <= NeoConfig.zm.zones.Length
        End Function

        Private Shared Function ValidZmGain(ByVal gain As Integer) As Boolean
            Return gain >= -100 AndAlso gain <= 100
        End Function

        ''' <summary>Zone sizes follow the outputs' zones.</summary>
        Private Sub RecountZones()
            With NeoConfig.zm
                For z As Integer = 0 To .zones.Length - 1
                    Dim size As UShort = 0
                    For Each o As sNEO240EN_ZM_OUTPUT In .outputs
                        If o.zone = .zones(z).id Then size += 1US
                    Next
                    .zones(z).size = size
                Next
            End With
        End Sub

        ''' <summary>What an extension shows of its outputs, taken from the zone manager; its own settings stay.</summary>
        Friend Shared Sub MirrorZoneManager(ByVal zm As sNEO240EN_ZONE_MANAGER, ByRef ex As sNEO240EN_ZONE_MANAGER_EX)
            Dim count As Integer = If(zm.outputs Is Nothing, 0, zm.outputs.Length)
            If ex.outputs Is Nothing OrElse ex.outputs.Length <> count Then ReDim Preserve ex.outputs(count - 1)
            For i As Integer = 0 To count - 1
                Dim o As sNEO240EN_ZM_OUTPUT = zm.outputs(i)
                With ex.outputs(i)
                    .localId = CByte(i + 1)
                    .outputId = o.id
                    .gain = o.gain
                    .mute = o.mute
                    .loudness = o.loudness
                    .equalizer = o.equalizer
                    .emgActive = o.emg
                    .fltActive = o.flt
                    .isBackupCh = o.isBackupCh
                    .bkpChannel = o.bkpChannel
                    .swicthedToBkp = o.switchedToBkp
                    .errorBkpSwitch = o.errorBkpSwitch
                    .zone_id = o.zone
                    .zone_gain = 0 : .zone_mute = False : .zone_disarmed = False
                    .src_id = 0 : .src_gain = 0 : .src_mute = False : .src_simeId = 0
                    .src_cn_bundle = 0 : .src_cn_channel = 0
                    If o.zone >= 1 AndAlso o.zone <= zm.zones.Length Then
                        Dim z As sNEO240EN_ZM_ZONE = zm.zones(o.zone - 1)
                        .zone_gain = z.gain
                        .zone_mute = z.mute
                        .zone_disarmed = z.disarm
                        .src_id = z.effectiveSource
                        Dim s As Integer = SourceIndex(zm, z.effectiveSource)
                        If s >= 0 Then
                            .src_gain = zm.sources(s).gain
                            .src_mute = zm.sources(s).mute
                            .src_simeId = zm.sources(s).simeId
                        End If
                        Dim cn As Integer = CnIndex(zm, z.effectiveSource)
                        If cn >= 0 Then
                            .src_cn_bundle = zm.sources_cn(cn).cn_bundle
                            .src_cn_channel = zm.sources_cn(cn).cn_channel
                        End If
                    End If
                End With
            Next
        End Sub

        ''' <summary>The zone manager changed: the extension's view follows, and every linked driver hears of it.</summary>
        Private Sub ZoneManagerChanged(ByVal ParamArray others() As NEO_DATA_VERSIONS)
            RecountZones()
            MirrorZoneManager(NeoConfig.zm, NeoConfig.zm_ex)
            Dim areas As New List(Of NEO_DATA_VERSIONS) From {NEO_DATA_VERSIONS.ZONE_MANAGER, NEO_DATA_VERSIONS.ZONE_MANAGER_EX_DATA, NEO_DATA_VERSIONS.DATA_VERSION_EXTENSION_ZM}
            areas.AddRange(others)
            Changed(areas.ToArray())
        End Sub

        Private Shared Function AsText(ByVal value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return String.Empty
            Return value.ToString()
        End Function

#End Region

#Region "Zone manager: outputs"

        ''' <summary>Sets an output's total gain (-100 to 0).</summary>
        Public Function foSetOutputVolume(ByVal output As UShort, ByVal gain As SByte, ByVal waitAck As Boolean) As Collection
            Dim r As Collection = Checked(ValidOutput(output) AndAlso gain >= -100 AndAlso gain <= 0)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.outputs(output - 1).gain = gain
            ZoneManagerChanged()
            Return r
        End Function

        Public Function foSetOutputMute(ByVal output As UShort, ByVal mute As Boolean, ByVal waitAck As Boolean) As Collection
            Dim r As Collection = Checked(ValidOutput(output))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.outputs(output - 1).mute = mute
            ZoneManagerChanged()
            Return r
        End Function

        Public Function foSetOutputLoudness(ByVal output As UShort, ByVal loudness As Boolean, ByVal waitAck As Boolean) As Collection
            Dim r As Collection = Checked(ValidOutput(output))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.outputs(output - 1).loudness = loudness
            ZoneManagerChanged()
            Return r
        End Function

        Public Function foSetOutputEqualizer(ByVal output As UShort, ByVal equalizer As Boolean, ByVal waitAck As Boolean) As Collection
            Dim r As Collection = Checked(ValidOutput(output))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.outputs(output - 1).equalizer = equalizer
            ZoneManagerChanged()
            Return r
        End Function

        Public Function foSetOutputExtraInfo(ByVal output As UShort, ByVal name As Object, ByVal description As Object) As Collection
            Dim r As Collection = Checked(ValidOutput(output))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.outputs(output - 1).name = AsText(name)
            NeoConfig.zm.outputs(output - 1).desc = AsText(description)
            ZoneManagerChanged()
            Return r
        End Function

        ''' <summary>Makes an output a backup channel: it leaves its zone, and a zone left empty is removed.</summary>
        Public Function foSetOutputAsBackup(ByVal output As UShort) As Collection
            Dim r As Collection = Checked(ValidOutput(output) AndAlso Not NeoConfig.zm.outputs(output - 1).isBackupCh)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            With NeoConfig.zm.outputs(output - 1)
                Dim zone As UShort = .zone
                .zone = 0
                .isBackupCh = True
                .bkpChannel = 0
                RecountZones()
                If zone <> 0 AndAlso NeoConfig.zm.zones(zone - 1).size = 0 AndAlso NeoConfig.zm.zones.Length > 1 Then
                    DeleteZones(New UShort() {zone})
                End If
            End With
            ZoneManagerChanged()
            Return r
        End Function

        ''' <summary>Ends an output's backup role (the outputs it backed lose their backup), or clears the backup of a normal output.</summary>
        Public Function foSetClearBackupChannel(ByVal output As UShort, ByVal waitAck As Boolean) As Collection
            Dim r As Collection = Checked(ValidOutput(output))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            With NeoConfig.zm
                If .outputs(output - 1).isBackupCh Then
                    .outputs(output - 1).isBackupCh = False
                    For i As Integer = 0 To .outputs.Length - 1
                        If .outputs(i).bkpChannel = output Then
                            .outputs(i).bkpChannel = 0
                            .outputs(i).switchedToBkp = False
                        End If
                    Next
                Else
                    .outputs(output - 1).bkpChannel = 0
                    .outputs(output - 1).switchedToBkp = False
                End If
            End With
            ZoneManagerChanged()
            Return r
        End Function

        ''' <summary>Sets the backup output of a normal output (0 = none); the backup must be a backup channel.</summary>
        Public Function foSetBackupChannel(ByVal output As UShort, ByVal backup As UShort, ByVal waitAck As Boolean) As Collection
            Dim valid As Boolean = ValidOutput(output) AndAlso Not NeoConfig.zm.outputs(output - 1).isBackupCh AndAlso
                (backup = 0 OrElse (backup <> output AndAlso ValidOutput(backup) AndAlso NeoConfig.zm.outputs(backup - 1).isBackupCh))
            Dim r As Collection = Checked(valid)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.outputs(output - 1).bkpChannel = backup
            If backup = 0 Then NeoConfig.zm.outputs(output - 1).switchedToBkp = False
            ZoneManagerChanged()
            Return r
        End Function

#End Region

#Region "Zone manager: zones"

        ''' <summary>Routes a source (0 = none) to a zone.</summary>
        Public Function foSetZoneRoute(ByVal zone As UShort, ByVal source As Byte, ByVal waitAck As Boolean) As Collection
            Dim r As Collection = Checked(ValidZmZone(zone) AndAlso (source = 0 OrElse SourceIndex(NeoConfig.zm, source) >= 0))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.zones(zone - 1).route = source
            NeoConfig.zm.zones(zone - 1).effectiveSource = source
            ZoneManagerChanged()
            Return r
        End Function

        ''' <summary>Sets a zone's gain (-100 to 100).</summary>
        Public Function foSetZoneVolume(ByVal zone As UShort, ByVal gain As SByte, ByVal waitAck As Boolean) As Collection
            Return foSetZoneVolume(New UShort() {zone}, New SByte() {gain}, waitAck)
        End Function

        ''' <summary>Sets the gain of each zone; all or none.</summary>
        Public Function foSetZoneVolume(ByVal zones() As UShort, ByVal gains() As SByte, ByVal waitAck As Boolean) As Collection
            Dim valid As Boolean = zones IsNot Nothing AndAlso gains IsNot Nothing AndAlso zones.Length = gains.Length AndAlso zones.Length > 0
            If valid Then
                For i As Integer = 0 To zones.Length - 1
                    valid = valid AndAlso ValidZmZone(zones(i)) AndAlso ValidZmGain(gains(i))
                Next
            End If
            Dim r As Collection = Checked(valid)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            For i As Integer = 0 To zones.Length - 1
                NeoConfig.zm.zones(zones(i) - 1).gain = gains(i)
            Next
            ZoneManagerChanged()
            NotifyZoneGains(zones)
            Return r
        End Function

        ''' <summary>Sets whether a zone uses its own gain during voice alarm (VA), and that gain.</summary>
        Public Function foSetZoneVolumeVA(ByVal zone As UShort, ByVal enable As Boolean, ByVal gain As SByte, ByVal waitAck As Boolean) As Collection
            Dim r As Collection = Checked(ValidZmZone(zone) AndAlso ValidZmGain(gain))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.zones(zone - 1).gainVaEnable = enable
            NeoConfig.zm.zones(zone - 1).gainVA = gain
            ZoneManagerChanged()
            Return r
        End Function

        Public Function foSetZoneMute(ByVal zone As UShort, ByVal mute As Boolean, ByVal waitAck As Boolean) As Collection
            Dim r As Collection = Checked(ValidZmZone(zone))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.zones(zone - 1).mute = mute
            ZoneManagerChanged()
            NotifyZoneGains(New UShort() {zone})
            Return r
        End Function

        Public Function foSetZoneDisarm(ByVal zone As UShort, ByVal disarm As Boolean, ByVal waitAck As Boolean) As Collection
            Dim r As Collection = Checked(ValidZmZone(zone))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.zones(zone - 1).disarm = disarm
            ZoneManagerChanged()
            Return r
        End Function

        Public Function foSetZoneExtraInfo(ByVal zone As UShort, ByVal name As Object, ByVal description As Object) As Collection
            Dim r As Collection = Checked(ValidZmZone(zone))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.zones(zone - 1).name = AsText(name)
            NeoConfig.zm.zones(zone - 1).desc = AsText(description)
            ZoneManagerChanged()
            Return r
        End Function

        ''' <summary>Enables or disables the VA gain of every zone and source.</summary>
        Public Function foSetAllVaVolumesEnable(ByVal enable As Boolean) As Collection
            Dim r As Collection = Checked(True)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            With NeoConfig.zm
                For i As Integer = 0 To .zones.Length - 1
                    .zones(i).gainVaEnable = enable
                Next
                For i As Integer = 0 To .sources.Length - 1
                    .sources(i).gainVaEnable = enable
                Next
            End With
            ZoneManagerChanged()
            Return r
        End Function

        ''' <summary>Copies the PA gain to the VA gain of every zone and source whose VA gain is enabled.</summary>
        Public Function foSetClonePAVolumesToVA() As Collection
            Dim r As Collection = Checked(True)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            With NeoConfig.zm
                For i As Integer = 0 To .zones.Length - 1
                    If .zones(i).gainVaEnable Then .zones(i).gainVA = .zones(i).gain
                Next
                For i As Integer = 0 To .sources.Length - 1
                    If .sources(i).gainVaEnable Then .sources(i).gainVA = .sources(i).gain
                Next
            End With
            ZoneManagerChanged()
            Return r
        End Function

        ''' <summary>Adds empty zones after the last one; zones may not outnumber the outputs (nor pass 1024).</summary>
        Public Function foSetAddZones(ByVal count As UShort) As Collection
            Dim total As Integer = NeoConfig.zm.zones.Length + count
            Dim r As Collection = Checked(count > 0 AndAlso total <= MAX_ZONES AndAlso total <= NeoConfig.zm.outputs.Length)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            With NeoConfig.zm
                Dim first As Integer = .zones.Length
                ReDim Preserve .zones(total - 1)
                For i As Integer = first To total - 1
                    .zones(i) = New sNEO240EN_ZM_ZONE With {.id = CUShort(i + 1), .name = "Zone " & (i + 1), .desc = ""}
                Next
            End With
            ZoneManagerChanged()
            Return r
        End Function

        ''' <summary>Removes zones; the remaining ones are numbered again from 1, and their outputs follow. One zone always stays.</summary>
        Public Function foSetDeleteZone(ByVal zones() As UInt16) As Collection
            Dim valid As Boolean = zones IsNot Nothing AndAlso zones.Length > 0 AndAlso zones.Distinct().Count() = zones.Length AndAlso zones.Length < NeoConfig.zm.zones.Length
            If valid Then valid = zones.All(Function(z) ValidZmZone(z))
            Dim r As Collection = Checked(valid)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            DeleteZones(zones)
            ZoneManagerChanged()
            Return r
        End Function

        Private Sub DeleteZones(ByVal removed() As UInt16)
            With NeoConfig.zm
                Dim newId(.zones.Length) As UShort
                Dim kept As New List(Of sNEO240EN_ZM_ZONE)
                For Each z As sNEO240EN_ZM_ZONE In .zones
                    If Not removed.Contains(z.id) Then
                        newId(z.id) = CUShort(kept.Count + 1)
                        z.id = newId(z.id)
                        kept.Add(z)
                    End If
                Next
                .zones = kept.ToArray()
                For i As Integer = 0 To .outputs.Length - 1
                    If .outputs(i).zone < newId.Length Then .outputs(i).zone = newId(.outputs(i).zone)
                Next
                For i As Integer = 0 To NeoConfig.ioPins.ov.Length - 1
                    If NeoConfig.ioPins.ov(i).zoneId < newId.Length Then NeoConfig.ioPins.ov(i).zoneId = newId(NeoConfig.ioPins.ov(i).zoneId)
                Next
            End With
            RecountZones()
        End Sub

        ''' <summary>Gives a zone exactly these outputs (none of them a backup channel); its other outputs leave it.</summary>
        Public Function foSetZoneComposition(ByVal zone As UShort, ByVal outputs() As UInt16) As Collection
            Dim valid As Boolean = ValidZmZone(zone) AndAlso outputs IsNot Nothing
            If valid Then valid = outputs.All(Function(o) ValidOutput(o) AndAlso Not NeoConfig.zm.outputs(o - 1).isBackupCh)
            Dim r As Collection = Checked(valid)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            With NeoConfig.zm
                For i As Integer = 0 To .outputs.Length - 1
                    If outputs.Contains(CUShort(i + 1)) Then
                        .outputs(i).zone = zone
                    ElseIf .outputs(i).zone = zone Then
                        .outputs(i).zone = 0
                    End If
                Next
            End With
            ZoneManagerChanged()
            Return r
        End Function

        Public Function foSetAddChToZone(ByVal zone As UShort, ByVal output As UShort) As Collection
            Dim r As Collection = Checked(ValidZmZone(zone) AndAlso ValidOutput(output) AndAlso Not NeoConfig.zm.outputs(output - 1).isBackupCh)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.outputs(output - 1).zone = zone
            ZoneManagerChanged()
            Return r
        End Function

        Public Function foSetRemoveChFromZone(ByVal output As UShort) As Collection
            Dim r As Collection = Checked(ValidOutput(output))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.outputs(output - 1).zone = 0
            ZoneManagerChanged()
            Return r
        End Function

        ''' <summary>Back to the factory zones, outputs and sources (groups and network sources included).</summary>
        Public Function foSetZoneManagerFactoryReset() As Collection
            Dim r As Collection = Checked(True)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            Dim broadcast As sNEO240EN_COBRANET_BROADCAST = NeoConfig.zm.cnBroadcast
            NeoConfig.zm = FactoryZoneManager()
            NeoConfig.zm.cnBroadcast = broadcast
            NeoConfig.customAesStreams.Clear()
            ZoneManagerChanged(NEO_DATA_VERSIONS.GROUPS, NEO_DATA_VERSIONS.CN_SOURCES_STATUS_comm_and_broadcast_cn_and_ctl_to_tx_audio)
            Return r
        End Function

        ''' <summary>Keeps the current zone manager values as the device's power-up values.</summary>
        Public Function foSaveZoneManagerValues() As Collection
            Dim r As Collection = Checked(True)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            ' Inside the initializer "." is the new value, so the current one is named.
            Dim zm As sNEO240EN_ZONE_MANAGER = NeoConfig.zm
            NeoConfig.zmSaved = New sNEO240EN_ZONE_MANAGER With {
                .sources = CType(zm.sources.Clone(), sNEO240EN_ZM_SOURCE()), .outputs = CType(zm.outputs.Clone(), sNEO240EN_ZM_OUTPUT()),
                .zones = CType(zm.zones.Clone(), sNEO240EN_ZM_ZONE()), .groups = CType(zm.groups.Clone(), stGROUP_CONFIG()),
                .sources_cn = CType(zm.sources_cn.Clone(), sT_SOURCE_CN_STATUS()), .cnBroadcast = zm.cnBroadcast}
            Return r
        End Function

#End Region

#Region "Zone manager: sources"

        Private Function ValidSourceIndex(ByVal source As UShort) As Integer
            If NeoConfig.zm.sources Is Nothing Then Return -1
            Return SourceIndex(NeoConfig.zm, source)
        End Function

        ''' <summary>Sets a source's gain (-100 to 100).</summary>
        Public Function foSetSourceVolume(ByVal source As Byte, ByVal gain As SByte, ByVal waitAck As Boolean) As Collection
            Dim s As Integer = ValidSourceIndex(source)
            Dim r As Collection = Checked(s >= 0 AndAlso ValidZmGain(gain))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.sources(s).gain = gain
            ZoneManagerChanged()
            ' The Sime listeners know the local sources only (network sources come after them).
            If source <= LOCAL_SOURCES Then NotifySources(New UShort() {source})
            Return r
        End Function

        Public Function foSetSourceVolumeVA(ByVal source As Byte, ByVal enable As Boolean, ByVal gain As SByte, ByVal waitAck As Boolean) As Collection
            Dim s As Integer = ValidSourceIndex(source)
            Dim r As Collection = Checked(s >= 0 AndAlso ValidZmGain(gain))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.sources(s).gainVaEnable = enable
            NeoConfig.zm.sources(s).gainVA = gain
            ZoneManagerChanged()
            Return r
        End Function

        Public Function foSetSourceMute(ByVal source As Byte, ByVal mute As Boolean, ByVal waitAck As Boolean) As Collection
            Dim s As Integer = ValidSourceIndex(source)
            Dim r As Collection = Checked(s >= 0)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.sources(s).mute = mute
            ZoneManagerChanged()
            If source <= LOCAL_SOURCES Then NotifySources(New UShort() {source})
            Return r
        End Function

        Public Function foSetSourceEnhancer(ByVal source As Byte, ByVal enhancer As Boolean, ByVal waitAck As Boolean) As Collection
            Dim s As Integer = ValidSourceIndex(source)
            Dim r As Collection = Checked(s >= 0)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.sources(s).enhancer = enhancer
            ZoneManagerChanged()
            Return r
        End Function

        Public Function foSetSourceEqualizer(ByVal source As Byte, ByVal equalizer As Boolean, ByVal waitAck As Boolean) As Collection
            Dim s As Integer = ValidSourceIndex(source)
            Dim r As Collection = Checked(s >= 0)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.sources(s).equalizer = equalizer
            ZoneManagerChanged()
            Return r
        End Function

        Public Function foSetSourceExtraInfo(ByVal source As Byte, ByVal name As Object, ByVal description As Object) As Collection
            Dim s As Integer = ValidSourceIndex(source)
            Dim r As Collection = Checked(s >= 0)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.sources(s).name = AsText(name)
            NeoConfig.zm.sources(s).desc = AsText(description)
            ZoneManagerChanged()
            Return r
        End Function

#End Region

#Region "Zone manager: names and descriptions file"

        Private Shared Function Escape(ByVal s As String) As String
            Return If(s, "").Replace("\", "\\").Replace(vbTab, "\t").Replace(vbCr, "\r").Replace(vbLf, "\n")
        End Function

        Private Shared Function Unescape(ByVal s As String) As String
            Dim sb As New StringBuilder
            Dim i As Integer = 0
            While i < s.Length
                If s(i) = "\"c AndAlso i + 1 < s.Length Then
                    Select Case s(i + 1)
                        Case "t"c : sb.Append(vbTab)
                        Case "r"c : sb.Append(vbCr)
                        Case "n"c : sb.Append(vbLf)
                        Case Else : sb.Append(s(i + 1))
                    End Select
                    i += 2
                Else
                    sb.Append(s(i))
                    i += 1
                End If
            End While
            Return sb.ToString()
        End Function

        ''' <summary>Writes the names and descriptions of the sources, outputs and zones to a text file, one per line.</summary>
        Public Function foEncodeZoneManagerExtraInfo(ByVal zm As sNEO240EN_ZONE_MANAGER, ByVal fileName As String) As Collection
            Dim lines As New List(Of String)
            If zm.sources IsNot Nothing Then lines.AddRange(zm.sources.Select(Function(s) String.Join(vbTab, "SOURCE", s.id.ToString(), Escape(s.name), Escape(s.desc))))
            If zm.outputs IsNot Nothing Then lines.AddRange(zm.outputs.Select(Function(o) String.Join(vbTab, "OUTPUT", o.id.ToString(), Escape(o.name), Escape(o.desc))))
            If zm.zones IsNot Nothing Then lines.AddRange(zm.zones.Select(Function(z) String.Join(vbTab, "ZONE", z.id.ToString(), Escape(z.name), Escape(z.desc))))
            Try
                File.WriteAllLines(fileName, lines, Encoding.UTF8)
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is ArgumentException
                Return Result(NEO_RESULT.NEO_ERROR)
            End Try
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Reads a file written by foEncodeZoneManagerExtraInfo into the device's names and descriptions.</summary>
        Public Function foImportZoneManagerExtraInfo(ByVal fileName As String) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If Not File.Exists(fileName) Then Return Result(NEO_RESULT.RESUL_FILE_NOT_EXISTS)
            Dim entries As New List(Of String())
            For Each line As String In File.ReadAllLines(fileName, Encoding.UTF8)
                If line.Length = 0 Then Continue For
                Dim f() As String = line.Split(CChar(vbTab))
                Dim id As UShort
                If f.Length <> 4 OrElse Not {"SOURCE", "OUTPUT", "ZONE"}.Contains(f(0)) OrElse Not UShort.TryParse(f(1), id) Then Return Result(NEO_RESULT.RESUL_INVALID_FILE)
                entries.Add(f)
            Next
            With NeoConfig.zm
                For Each f As String() In entries
                    Dim id As UShort = UShort.Parse(f(1))
                    Select Case f(0)
                        Case "SOURCE"
                            Dim s As Integer = SourceIndex(NeoConfig.zm, id)
                            If s >= 0 Then .sources(s).name = Unescape(f(2)) : .sources(s).desc = Unescape(f(3))
                        Case "OUTPUT"
                            If ValidOutput(id) Then .outputs(id - 1).name = Unescape(f(2)) : .outputs(id - 1).desc = Unescape(f(3))
                        Case "ZONE"
                            If ValidZmZone(id) Then .zones(id - 1).name = Unescape(f(2)) : .zones(id - 1).desc = Unescape(f(3))
                    End Select
                Next
            End With
            ZoneManagerChanged()
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

#End Region

#Region "Groups"

        ''' <summary>Stores the groups after the same checks the groups screen makes.</summary>
        Public Function foSetGroupsConfig(ByVal groups() As stGROUP_CONFIG) As Collection
            Dim result As GROUP_CONFIG_VALIDATION_RESULTS
            Dim ids() As UInt16 = Nothing
            Dim data() As Byte = Nothing
            Dim cfgSize As UInt16
            Dim copy() As stGROUP_CONFIG = If(groups Is Nothing, New stGROUP_CONFIG() {}, CType(groups.Clone(), stGROUP_CONFIG()))
            Dim valid As Boolean = fbValidateGroupsConfig(copy, result, ids) AndAlso fbEncodeGroupsConfiguration(copy, data, cfgSize) AndAlso
                cfgSize + 32 <= 1024 AndAlso data.Length <= 4000
            Dim r As Collection = Checked(valid)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            Dim levels() As UInt16 = Nothing
            fbUpdateGroupsRecursivityLevel(copy, result, levels)
            NeoConfig.zm.groups = copy
            Changed(NEO_DATA_VERSIONS.GROUPS, NEO_DATA_VERSIONS.ZONE_MANAGER)
            Return r
        End Function

        ''' <summary>Back to the factory groups: one group per zone.</summary>
        Public Function foSetGroupsFactoryReset() As Collection
            Dim r As Collection = Checked(True)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.groups = FactoryGroups(NeoConfig.zm.zones.Length)
            Changed(NEO_DATA_VERSIONS.GROUPS, NEO_DATA_VERSIONS.ZONE_MANAGER)
            Return r
        End Function

        ''' <summary>
        ''' Checks a groups configuration. False with the first kind of fault found and the ids of the
        ''' groups that have it; True when the configuration is valid.
        ''' </summary>
        Public Shared Function fbValidateGroupsConfig(ByVal groups() As stGROUP_CONFIG, ByRef result As GROUP_CONFIG_VALIDATION_RESULTS, ByRef ids() As UInt16) As Boolean
            If groups Is Nothing Then groups = New stGROUP_CONFIG() {}
            Dim byId As New Dictionary(Of Byte, stGROUP_CONFIG)
            For Each g As stGROUP_CONFIG In groups
                If Not byId.ContainsKey(g.id) Then byId(g.id) = g
            Next
            Dim refs = Function(g As stGROUP_CONFIG) If(g.itemIdList, New UInt16() {})
            Dim checks As New List(Of KeyValuePair(Of GROUP_CONFIG_VALIDATION_RESULTS, Func(Of stGROUP_CONFIG, Boolean))) From {
                New KeyValuePair(Of GROUP_CONFIG_VALIDATION_RESULTS, Func(Of stGROUP_CONFIG, Boolean))(GROUP_CONFIG_VALIDATION_RESULTS.INVALID_GROUP_ID,
                    Function(g) g.id = 0),
                New KeyValuePair(Of GROUP_CONFIG_VALIDATION_RESULTS, Func(Of stGROUP_CONFIG, Boolean))(GROUP_CONFIG_VALIDATION_RESULTS.DUPLICATED_GROUP_ID,
                    Function(g) groups.Count(Function(o) o.id = g.id) > 1),
                New KeyValuePair(Of GROUP_CONFIG_VALIDATION_RESULTS, Func(Of stGROUP_CONFIG, Boolean))(GROUP_CONFIG_VALIDATION_RESULTS.INVALID_GROUP_SELECTION,
                    Function(g) g.type > GROUP_TYPES.SEL_GROUPS OrElse (g.type >= GROUP_TYPES.SEL_ZONES AndAlso (refs(g).Length = 0 OrElse refs(g).Contains(0US) OrElse refs(g).Any(Function(i) i > MAX_ZONES)))),
                New KeyValuePair(Of GROUP_CONFIG_VALIDATION_RESULTS, Func(Of stGROUP_CONFIG, Boolean))(GROUP_CONFIG_VALIDATION_RESULTS.SELF_DEPENDENCY,
                    Function(g) g.type = GROUP_TYPES.SEL_GROUPS AndAlso refs(g).Contains(CUShort(g.id))),
                New KeyValuePair(Of GROUP_CONFIG_VALIDATION_RESULTS, Func(Of stGROUP_CONFIG, Boolean))(GROUP_CONFIG_VALIDATION_RESULTS.SELECTION_UNEXISTING_REFERENCES,
                    Function(g) g.type = GROUP_TYPES.SEL_GROUPS AndAlso refs(g).Any(Function(i) i > Byte.MaxValue OrElse Not byId.ContainsKey(CByte(i)))),
                New KeyValuePair(Of GROUP_CONFIG_VALIDATION_RESULTS, Func(Of stGROUP_CONFIG, Boolean))(GROUP_CONFIG_VALIDATION_RESULTS.ALL_GROPUS_INDIRECT_CALL,
                    Function(g) g.type = GROUP_TYPES.SEL_GROUPS AndAlso refs(g).Any(Function(i) byId(CByte(i)).type = GROUP_TYPES.ALL_GROUPS)),
                New KeyValuePair(Of GROUP_CONFIG_VALIDATION_RESULTS, Func(Of stGROUP_CONFIG, Boolean))(GROUP_CONFIG_VALIDATION_RESULTS.ALL_ZONES_INDIRECT_CALL,
                    Function(g) g.type = GROUP_TYPES.SEL_GROUPS AndAlso refs(g).Any(Function(i) byId(CByte(i)).type = GROUP_TYPES.ALL_ZONES))}
            For Each check In checks
                Dim bad() As UInt16 = groups.Where(check.Value).Select(Function(g) CUShort(g.id)).Distinct().ToArray()
                If bad.Length > 0 Then
                    result = check.Key
                    ids = bad
                    Return False
                End If
            Next
            Dim levels() As UInt16 = Nothing
            Dim copy() As stGROUP_CONFIG = CType(groups.Clone(), stGROUP_CONFIG())
            If Not fbUpdateGroupsRecursivityLevel(copy, result, levels) Then
                ids = LoopingGroups(copy)
                Return False
            End If
            result = GROUP_CONFIG_VALIDATION_RESULTS.NONE
            ids = New UInt16() {}
            Return True
        End Function

        ''' <summary>
        ''' Sets each group's recursivity level (0 for groups of zones, 1 + the deepest group called by a
        ''' group of groups). False, with UNSAFE_LOOPS, when groups call each other in a loop.
        ''' </summary>
        Public Shared Function fbUpdateGroupsRecursivityLevel(ByRef groups() As stGROUP_CONFIG, ByRef status As GROUP_CONFIG_VALIDATION_RESULTS, ByRef levels() As UInt16) As Boolean
            If groups Is Nothing Then groups = New stGROUP_CONFIG() {}
            ReDim levels(groups.Length - 1)
            Dim state(groups.Length - 1) As Byte ' 0 = not seen, 1 = being computed, 2 = done
            Dim looped As Boolean = False
            Dim localGroups() As stGROUP_CONFIG = groups
            Dim localLevels() As UInt16 = levels
            Dim level As Func(Of Integer, UInt16) = Nothing
            level = Function(i As Integer) As UInt16
                        If state(i) = 2 Then Return localLevels(i)
                        If state(i) = 1 Then
                            looped = True
                            Return 0
                        End If
                        state(i) = 1
                        Dim called As IEnumerable(Of Integer) = Enumerable.Empty(Of Integer)()
                        Select Case localGroups(i).type
                            Case GROUP_TYPES.SEL_GROUPS
                                Dim list() As UInt16 = If(localGroups(i).itemIdList, New UInt16() {})
                                called = Enumerable.Range(0, localGroups.Length).Where(Function(j) list.Contains(CUShort(localGroups(j).id)))
                            Case GROUP_TYPES.ALL_GROUPS
                                called = Enumerable.Range(0, localGroups.Length).Where(Function(j) j <> i AndAlso localGroups(j).type <> GROUP_TYPES.ALL_GROUPS)
                        End Select
                        Dim result As UInt16 = 0
                        If called.Any() Then result = CUShort(1 + called.Max(Function(j) CInt(level(j))))
                        state(i) = 2
                        localLevels(i) = result
                        Return result
                    End Function
            For i As Integer = 0 To groups.Length - 1
                groups(i).recursivityLevel = level(i)
            Next
            status = If(looped, GROUP_CONFIG_VALIDATION_RESULTS.UNSAFE_LOOPS, GROUP_CONFIG_VALIDATION_RESULTS.NONE)
            Return Not looped
        End Function

        ''' <summary>The ids of the groups of groups that can reach themselves.</summary>
        Private Shared Function LoopingGroups(ByVal groups() As stGROUP_CONFIG) As UInt16()
            Dim looping As New List(Of UInt16)
            For Each g As stGROUP_CONFIG In groups.Where(Function(x) x.type = GROUP_TYPES.SEL_GROUPS)
                Dim seen As New HashSet(Of UInt16)
                Dim pending As New Queue(Of UInt16)(If(g.itemIdList, New UInt16() {}))
                While pending.Count > 0
                    Dim id As UInt16 = pending.Dequeue()
                    If id = g.id Then
                        looping.Add(g.id)
                        Exit While
                    End If
                    If Not seen.Add(id) Then Continue While
                    For Each called As stGROUP_CONFIG In groups.Where(Function(x) x.id = id AndAlso x.type = GROUP_TYPES.SEL_GROUPS)
                        For Each c As UInt16 In If(called.itemIdList, New UInt16() {})
                            pending.Enqueue(c)
                        Next
                    Next
                End While
            Next
            Return looping.ToArray()
        End Function

        Private Shared ReadOnly GROUPS_MAGIC() As Byte = Encoding.ASCII.GetBytes("NGRP")

        ''' <summary>
        ''' Encodes the groups: a header and each group's id, type and selection list (the configuration
        ''' part, whose size is returned in configSize), then each group's description.
        ''' </summary>
        Public Shared Function fbEncodeGroupsConfiguration(ByVal groups() As stGROUP_CONFIG, ByRef data() As Byte, ByRef configSize As UInt16) As Boolean
            If groups Is Nothing Then groups = New stGROUP_CONFIG() {}
            If groups.Length > UShort.MaxValue OrElse groups.Any(Function(g) g.itemIdList IsNot Nothing AndAlso g.itemIdList.Length > UShort.MaxValue) Then Return False
            Using ms As New MemoryStream, w As New BinaryWriter(ms)
                w.Write(GROUPS_MAGIC)
                w.Write(CUShort(groups.Length))
                For Each g As stGROUP_CONFIG In groups
                    Dim list() As UInt16 = If(g.itemIdList, New UInt16() {})
                    w.Write(g.id)
                    w.Write(g.type)
                    w.Write(CUShort(list.Length))
                    For Each item As UInt16 In list
                        w.Write(item)
                    Next
                Next
                w.Flush()
                If ms.Length > UShort.MaxValue Then Return False
                configSize = CUShort(ms.Length)
                For Each g As stGROUP_CONFIG In groups
                    Dim desc() As Byte = Encoding.UTF8.GetBytes(If(g.desc, ""))
                    If desc.Length > UShort.MaxValue Then Return False
                    w.Write(CUShort(desc.Length))
                    w.Write(desc)
                Next
                w.Flush()
                data = ms.ToArray()
            End Using
            Return True
        End Function

        ''' <summary>Decodes what fbEncodeGroupsConfiguration wrote; False for anything else.</summary>
        Public Shared Function fbDecodeGroupsConfiguration(ByVal data() As Byte, ByRef groups() As stGROUP_CONFIG) As Boolean
            If data Is Nothing OrElse data.Length < GROUPS_MAGIC.Length + 2 Then Return False
            If Not data.Take(GROUPS_MAGIC.Length).SequenceEqual(GROUPS_MAGIC) Then Return False
            Try
                Using r As New BinaryReader(New MemoryStream(data, GROUPS_MAGIC.Length, data.Length - GROUPS_MAGIC.Length))
                    Dim decoded(r.ReadUInt16() - 1) As stGROUP_CONFIG
                    For i As Integer = 0 To decoded.Length - 1
                        decoded(i).id = r.ReadByte()
                        decoded(i).type = r.ReadByte()
                        Dim list(r.ReadUInt16() - 1) As UInt16
                        For j As Integer = 0 To list.Length - 1
                            list(j) = r.ReadUInt16()
                        Next
                        decoded(i).itemIdList = list
                    Next
                    For i As Integer = 0 To decoded.Length - 1
                        Dim length As Integer = r.ReadUInt16()
                        Dim desc() As Byte = r.ReadBytes(length)
                        If desc.Length <> length Then Return False
                        decoded(i).desc = Encoding.UTF8.GetString(desc)
                    Next
                    If r.BaseStream.Position <> r.BaseStream.Length Then Return False
                    Dim status As GROUP_CONFIG_VALIDATION_RESULTS
                    Dim levels() As UInt16 = Nothing
                    fbUpdateGroupsRecursivityLevel(decoded, status, levels)
                    groups = decoded
                End Using
            Catch ex As EndOfStreamException
                Return False
            End Try
            Return True
        End Function

#End Region

#Region "AES67 / CobraNet sources and streams"

        ''' <summary>The multicast address of a MELDAREL stream (1 to 255) or of a custom stream the device receives.</summary>
        Public Function fbGetAesStreamInfo(ByVal streamId As UInt16, ByRef ip As String) As Boolean
            Dim mac As String = Nothing
            Dim port As UShort
            Return fbGetAesStreamInfoAdv(streamId, ip, mac, port)
        End Function

        ''' <summary>Address, multicast MAC and port of a stream: MELDAREL stream n is 239.1.1.n:5004.</summary>
        Public Function fbGetAesStreamInfoAdv(ByVal streamId As UInt16, ByRef ip As String, ByRef mac As String, ByRef port As UShort) As Boolean
            Dim address() As Byte
            If streamId >= 1 AndAlso streamId <= Byte.MaxValue Then
                address = New Byte() {239, 1, 1, CByte(streamId)}
                port = AES_STANDARD_PORT
            Else
                Dim custom As Integer = NeoConfig.customAesStreams.FindIndex(Function(s) s.id = streamId)
                If custom < 0 Then Return False
                address = Net.IPAddress.Parse(NeoConfig.customAesStreams(custom).ip).GetAddressBytes()
                port = NeoConfig.customAesStreams(custom).port
            End If
            ip = New Net.IPAddress(address).ToString()
            mac = String.Format("01:00:5E:{0:X2}:{1:X2}:{2:X2}", address(1) And &H7F, address(2), address(3))
            Return True
        End Function

        ''' <summary>
        ''' Registers a custom multicast stream (ip:port) and returns its id. An address of a MELDAREL
        ''' stream is refused: no id, and extFreeCh tells which MELDAREL stream owns it.
        ''' </summary>
        Public Function foAddAESCustomStream(ByVal ip As String, ByVal port As UShort, ByRef streamId As UInt16, ByRef extFreeCh As UInt16) As Collection
            streamId = 0
            extFreeCh = 0
            Dim address As Net.IPAddress = Nothing
            Dim valid As Boolean = Net.IPAddress.TryParse(If(ip, ""), address) AndAlso address.AddressFamily = Net.Sockets.AddressFamily.InterNetwork AndAlso
                address.GetAddressBytes()(0) >= 224 AndAlso address.GetAddressBytes()(0) <= 239 AndAlso port >= 1024
            Dim r As Collection = Checked(valid)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            Dim b() As Byte = address.GetAddressBytes()
            If b(0) = 239 AndAlso b(1) = 1 AndAlso b(2) = 1 AndAlso b(3) >= 1 Then
                extFreeCh = b(3)
                Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            End If
            Dim ipText As String = address.ToString()
            Dim existing As Integer = NeoConfig.customAesStreams.FindIndex(Function(s) s.ip = ipText AndAlso s.port = port)
            If existing >= 0 Then
                streamId = NeoConfig.customAesStreams(existing).id
            Else
                Dim newId As UShort = CUShort(FIRST_CUSTOM_STREAM_ID + NeoConfig.customAesStreams.Count)
                While NeoConfig.customAesStreams.Any(Function(s) s.id = newId)
                    newId += 1US
                End While
                NeoConfig.customAesStreams.Add(New sCUSTOM_AES_STREAM With {.id = newId, .ip = ipText, .port = port})
                streamId = newId
            End If
            Return r
        End Function

        Private Function ValidStream(ByVal streamId As UInt16) As Boolean
            Return (streamId >= 1 AndAlso streamId <= 65279) AndAlso (streamId < FIRST_CUSTOM_STREAM_ID OrElse Not NeoConfig.deviceInfo.isNeoPlus OrElse NeoConfig.customAesStreams.Any(Function(s) s.id = streamId))
        End Function

        ''' <summary>Adds a network source on a stream's channel (1 to 8) with its name and description; its local id comes after the last one.</summary>
        Public Function foAddAESAudioSource(ByVal streamId As UInt16, ByVal channel As Integer, ByVal preLinked As Boolean, ByVal name As String, ByVal description As String) As Collection
            Dim id As Integer = FIRST_CN_SOURCE_ID
            While id <= LAST_CN_SOURCE_ID AndAlso SourceIndex(NeoConfig.zm, CUShort(id)) >= 0
                id += 1
            End While
            Dim r As Collection = Checked(ValidStream(streamId) AndAlso channel >= 1 AndAlso channel <= 8 AndAlso id <= LAST_CN_SOURCE_ID)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            With NeoConfig.zm
                Dim cn As New List(Of sT_SOURCE_CN_STATUS)(If(.sources_cn, New sT_SOURCE_CN_STATUS() {}))
                cn.Add(NewCnSource(CUShort(id), streamId, CByte(channel)))
                .sources_cn = cn.OrderBy(Function(c) c.id).ToArray()
                Dim sources As New List(Of sNEO240EN_ZM_SOURCE)(.sources)
                sources.Add(New sNEO240EN_ZM_SOURCE With {.id = CUShort(id), .name = If(name, ""), .desc = If(description, ""), .preLinked = preLinked})
                .sources = sources.OrderBy(Function(s) s.id).ToArray()
            End With
            ZoneManagerChanged(NEO_DATA_VERSIONS.CN_SOURCES_STATUS_comm_and_broadcast_cn_and_ctl_to_tx_audio)
            r.Add(id, "id")
            Return r
        End Function

        ''' <summary>Moves a network source to another stream / channel, and sets whether it stays linked when no zone plays it.</summary>
        Public Function foEditAESAudioSource(ByVal localId As UShort, ByVal streamId As UInt16, ByVal channel As Integer, ByVal preLinked As Boolean, ByVal waitAck As Boolean) As Collection
            Dim cn As Integer = CnIndex(NeoConfig.zm, localId)
            Dim r As Collection = Checked(cn >= 0 AndAlso ValidStream(streamId) AndAlso channel >= 1 AndAlso channel <= 8)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm.sources_cn(cn) = NewCnSource(localId, streamId, CByte(channel))
            Dim s As Integer = SourceIndex(NeoConfig.zm, localId)
            If s >= 0 Then NeoConfig.zm.sources(s).preLinked = preLinked
            ZoneManagerChanged(NEO_DATA_VERSIONS.CN_SOURCES_STATUS_comm_and_broadcast_cn_and_ctl_to_tx_audio)
            Return r
        End Function

        ''' <summary>Removes a network source; zones that played it play nothing.</summary>
        Public Function foRemoveCobranetSource(ByVal localId As Byte, ByVal waitAck As Boolean) As Collection
            Dim r As Collection = Checked(CnIndex(NeoConfig.zm, localId) >= 0)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            With NeoConfig.zm
                .sources_cn = .sources_cn.Where(Function(c) c.id <> localId).ToArray()
                .sources = .sources.Where(Function(s) s.id <> localId).ToArray()
                For i As Integer = 0 To .zones.Length - 1
                    If .zones(i).route = localId Then .zones(i).route = 0
                    If .zones(i).effectiveSource = localId Then .zones(i).effectiveSource = 0
                Next
            End With
            ZoneManagerChanged(NEO_DATA_VERSIONS.CN_SOURCES_STATUS_comm_and_broadcast_cn_and_ctl_to_tx_audio)
            Return r
        End Function

#End Region

#Region "Extension: priority input, outputs' priority, live sources"

        Private Function ValidExOutput(ByVal index As Integer) As Boolean
            Return NeoConfig.zm_ex.outputs IsNot Nothing AndAlso index >= 1 AndAlso index <= NeoConfig.zm_ex.outputs.Length
        End Function

        Private Sub ZoneManagerExChanged()
            Changed(NEO_DATA_VERSIONS.ZONE_MANAGER_EX_DATA, NEO_DATA_VERSIONS.DATA_VERSION_EXTENSION_ZM)
        End Sub

        ''' <summary>Sets the volume of the priority input (-100 to 12).</summary>
        Public Function foSetPrioInVolume(ByVal volume As SByte) As Collection
            Dim r As Collection = Checked(volume >= -100 AndAlso volume <= 12)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm_ex.prioInVol = volume
            ZoneManagerExChanged()
            Return r
        End Function

        ''' <summary>Sets how an output behaves while the priority input plays: mute, volume override or offset, and the gain (-100 to 100).</summary>
        Public Function foSetOutputPrioConfig(ByVal output As Byte, ByVal setPrioConfig As Boolean, ByVal modeMute As Boolean, ByVal modeVolOverride As Boolean, ByVal modeVolOffset As Boolean, ByVal gain As SByte) As Collection
            Dim r As Collection = Checked(ValidExOutput(output) AndAlso ValidZmGain(gain))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            With NeoConfig.zm_ex.outputs(output - 1)
                .prio_gain = gain
                .prio_modeMuteOverride = setPrioConfig AndAlso modeMute
                .prio_modeVolOverride = setPrioConfig AndAlso modeVolOverride
                .prio_modeVolOffset = setPrioConfig AndAlso modeVolOffset
            End With
            ZoneManagerExChanged()
            Return r
        End Function

        ''' <summary>Sets a live source's priority level, whether it overrides the system volume, and its volume (-100 to 12).</summary>
        Public Function foSetLiveSourceConfiguration(ByVal source As Byte, ByVal mode As LIVE_SOURCES_MODE_FLAGS, ByVal prioLevel As LIVE_SOURCES_PRIO_LEVELS, ByVal volume As SByte) As Collection
            Dim valid As Boolean = NeoConfig.zm_ex.liveSources IsNot Nothing AndAlso source >= 1 AndAlso source <= NeoConfig.zm_ex.liveSources.Length AndAlso
                [Enum].IsDefined(GetType(LIVE_SOURCES_PRIO_LEVELS), prioLevel) AndAlso volume >= -100 AndAlso volume <= 12
            Dim r As Collection = Checked(valid)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            With NeoConfig.zm_ex.liveSources(source - 1)
                .prioLevel = prioLevel
                .overridesSysVol = (mode And LIVE_SOURCES_MODE_FLAGS.OVER_SYS_VOL) <> 0
                .volume = volume
            End With
            ZoneManagerExChanged()
            Return r
        End Function

        ''' <summary>Sets the stream the live sources are sent on, private mode, and the live sources not sent (1-based).</summary>
        Public Function foSetLiveSourcesTxConfiguration(ByVal bundle As UShort, ByVal privateMode As Boolean, ByVal txDisabledSources() As Byte) As Collection
            Return SetLiveSourcesTx(bundle, privateMode, txDisabledSources, NeoConfig.zm_ex.liveSourceTxAudioEncrypt, NeoConfig.zm_ex.liveSourceTxSapAnnouncement)
        End Function

        ''' <summary>As foSetLiveSourcesTxConfiguration, with AES67 audio encryption and SAP announcement.</summary>
        Public Function foSetLiveSourcesTxConfigurationAdv(ByVal bundle As UShort, ByVal privateMode As Boolean, ByVal txDisabledSources() As Byte, ByVal audioEncrypt As Boolean, ByVal sapAnnouncement As Boolean) As Collection
            Return SetLiveSourcesTx(bundle, privateMode, txDisabledSources, audioEncrypt, sapAnnouncement)
        End Function

        Private Function SetLiveSourcesTx(ByVal bundle As UShort, ByVal privateMode As Boolean, ByVal txDisabledSources() As Byte, ByVal audioEncrypt As Boolean, ByVal sapAnnouncement As Boolean) As Collection
            Dim count As Integer = If(NeoConfig.zm_ex.liveSources Is Nothing, 0, NeoConfig.zm_ex.liveSources.Length)
            Dim disabled() As Byte = If(txDisabledSources, New Byte() {})
            Dim r As Collection = Checked(disabled.All(Function(s) s >= 1 AndAlso s <= count) AndAlso (bundle <= Byte.MaxValue OrElse Not NeoConfig.deviceInfo.isNeoPlus))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            With NeoConfig.zm_ex
                .liveSourceTxBundle = bundle
                .liveSourceTxPrivateMode = privateMode
                .liveSourceTxAudioEncrypt = audioEncrypt
                .liveSourceTxSapAnnouncement = sapAnnouncement
                For i As Integer = 0 To count - 1
                    .liveSources(i).txDisabled = disabled.Contains(CByte(i + 1))
                Next
            End With
            ZoneManagerExChanged()
            Return r
        End Function

#End Region

#Region "GPIO, overrides, tests, ISL, EPS"

        ''' <summary>Sets a GPIO pin's direction (0 = output, 1 = input) and, as an output, its level (0 / 1).</summary>
        Public Function foSetGPIOPinConfig(ByVal pin As Byte, ByVal direction As Byte, ByVal value As Byte, ByVal waitAck As Boolean) As Collection
            Dim r As Collection = Checked(pin >= 1 AndAlso pin <= NeoConfig.ioPins.gpio.Length AndAlso direction <= 1 AndAlso value <= 1)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            With NeoConfig.ioPins.gpio(pin - 1)
                .dirOutput = (direction = 0)
                If .dirOutput Then .currValue = (value = 1)
            End With
            Changed(NEO_DATA_VERSIONS.GPIO)
            Return r
        End Function

        ''' <summary>Sets the zone an override channel (1 to 8) serves (0 = none).</summary>
        Public Function foSetOverrideZone(ByVal channel As Byte, ByVal zone As UShort) As Collection
            Dim r As Collection = Checked(channel >= 1 AndAlso channel <= NeoConfig.ioPins.ov.Length AndAlso zone <= MAX_ZONES)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.ioPins.ov(channel - 1).zoneId = zone
            Changed(NEO_DATA_VERSIONS.GPIO)
            Return r
        End Function

        ''' <summary>
        ''' Drives the override relays from a mask (bit 0 = relay 1). The test holds while it is sent again
        ''' within OVERRIDE_TEST_TIMEOUT_MS; then the relays fall back off.
        ''' </summary>
        Public Function foSetOverrideTest(ByVal mask As Byte) As Collection
            Dim r As Collection = Checked(True)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            Dim cfg As NEO_CONFIG = NeoConfig
            ArmLapse(cfg, cfg.overrideTestTimer, AddressOf EndOverrideTest, True)
            SetRelays(cfg, mask)
            Return r
        End Function

        ''' <summary>Arms (or stops) a test's lapse: unless sent again within OVERRIDE_TEST_TIMEOUT_MS, the test ends.</summary>
        Private Shared Sub ArmLapse(ByVal cfg As NEO_CONFIG, ByRef timer As Timer, ByVal lapse As TimerCallback, ByVal armed As Boolean)
            SyncLock cfg
                If timer Is Nothing Then timer = New Timer(lapse, cfg, Timeout.Infinite, Timeout.Infinite)
                timer.Change(If(armed, OVERRIDE_TEST_TIMEOUT_MS, Timeout.Infinite), Timeout.Infinite)
            End SyncLock
        End Sub

        Private Sub EndOverrideTest(ByVal state As Object)
            SetRelays(CType(state, NEO_CONFIG), 0)
        End Sub

        Private Sub SetRelays(ByVal cfg As NEO_CONFIG, ByVal mask As Byte)
            Dim changedAny As Boolean = False
            SyncLock cfg
                For i As Integer = 0 To cfg.reles.Length - 1
                    Dim value As Boolean = ((mask >> i) And 1) = 1
                    If cfg.reles(i) <> value Then
                        cfg.reles(i) = value
                        changedAny = True
                    End If
                Next
            End SyncLock
            If changedAny AndAlso cfg Is NeoConfig Then Changed(NEO_DATA_VERSIONS.GPIO)
        End Sub

        ''' <summary>Turns the device's LED / system test on or off; on holds while it is sent again within OVERRIDE_TEST_TIMEOUT_MS, as the override test.</summary>
        Public Function foSetSystemTest(ByVal active As Boolean) As Collection
            Dim r As Collection = Checked(True)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            Dim cfg As NEO_CONFIG = NeoConfig
            ArmLapse(cfg, cfg.systemTestTimer, Sub(c) SetSystemTest(CType(c, NEO_CONFIG), False), active)
            SetSystemTest(cfg, active)
            Return r
        End Function

        Private Sub SetSystemTest(ByVal cfg As NEO_CONFIG, ByVal active As Boolean)
            If cfg.systemStatus.Test_Mode = active Then Return
            cfg.systemStatus.Test_Mode = active
            If cfg Is NeoConfig Then Changed(NEO_DATA_VERSIONS.SYSTEM_STATUS)
        End Sub

        ''' <summary>Tests the status outputs: while active, the EMG and FLT outputs take the given levels.</summary>
        Public Function foSetStatusOutTest(ByVal active As Boolean, ByVal emgOn As Boolean, ByVal fltOn As Boolean) As Collection
            Dim r As Collection = Checked(True)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            With NeoConfig
                If .statusOutTest <> active OrElse .statusOutTestEmg <> (active AndAlso emgOn) OrElse .statusOutTestFlt <> (active AndAlso fltOn) Then
                    .statusOutTest = active
                    .statusOutTestEmg = active AndAlso emgOn
                    .statusOutTestFlt = active AndAlso fltOn
                    Changed(NEO_DATA_VERSIONS.GPIO)
                End If
            End With
            Return r
        End Function

        ''' <summary>Takes an ISL channel (1-based) under manual control with these line states.</summary>
        Public Function foSetISLManualControl(ByVal channel As Byte, ByVal spare As Boolean, ByVal lineA As Boolean, ByVal lineB As Boolean) As Collection
            Dim r As Collection = Checked(NeoConfig.isl IsNot Nothing AndAlso channel >= 1 AndAlso channel <= NeoConfig.isl.Length)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.isl(channel - 1) = New sNEO240EN_ISL_CHANNEL With {.spare_cur = spare, .lineA_cur = lineA, .lineB_cur = lineB, .manualCtrl = True}
            Changed(NEO_DATA_VERSIONS.GPIO)
            Return r
        End Function

        ''' <summary>Returns an ISL channel (1-based; 0 = all) to automatic control.</summary>
        Public Function foSetClearISLManualControl(ByVal channel As Byte) As Collection
            Dim r As Collection = Checked(NeoConfig.isl IsNot Nothing AndAlso channel <= NeoConfig.isl.Length)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            For i As Integer = 0 To NeoConfig.isl.Length - 1
                If channel = 0 OrElse channel = i + 1 Then NeoConfig.isl(i) = AutomaticIsl()
            Next
            Changed(NEO_DATA_VERSIONS.GPIO)
            Return r
        End Function

        ''' <summary>Asks for a fresh readback of the EPS contacts; it arrives (new timestamp) shortly after.</summary>
        Public Function foGetEPSLastReadback() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            ThreadPool.QueueUserWorkItem(AddressOf TakeEPSReadback)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        Private Sub TakeEPSReadback(ByVal state As Object)
            If Not _connected Then Return
            NeoConfig.powerConfig.last_readback.timestamp = Date.Now
            Changed(NEO_DATA_VERSIONS.POWER)
        End Sub

#End Region

    End Class
End Namespace

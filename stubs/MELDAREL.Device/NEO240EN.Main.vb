' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): main window services (UDP password access, restarts, calibration, EMG debug, extension unlink), presets, audio messages, amplifier measurements and vumeters.
Namespace MELDAREL.Device
    Partial Public Class NEO240EN

#Region "Main window: state"

        ''' <summary>Preset slots the device keeps (IDs 1 to 50).</summary>
        Public Const PRESETS_COUNT As Integer = 50
        ''' <summary>Audio messages the device keeps (IDs "01" to "99").</summary>
        Public Const AUDIO_RECORDS_MAX As Integer = 99
        ''' <summary>Channels the device meters: its eight inputs, and its outputs (outputsCount of them).</summary>
        Public Const VUMETER_CHANNELS As Integer = 8
        ''' <summary>The level a vumeter reports without signal.</summary>
        Public Const VUMETER_SILENCE As SByte = SByte.MinValue
        ''' <summary>An amplifier's output voltage at 0 dBFS: a 100 V line.</summary>
        Public Const AMP_FULL_SCALE_V As Single = 100
        ''' <summary>The level the audio test (DSP page) plays on every output, dBFS.</summary>
        Public Const AUDIO_TEST_LEVEL As Integer = -20

        ''' <summary>A preset slot: a configuration the device keeps under an ID (its content is the device's own format).</summary>
        Public Structure sNEO240EN_PRESET
            Dim used As Boolean
            Dim name As String
            Dim data() As Byte
        End Structure

        ''' <summary>What the amplifier of one output measures.</summary>
        Public Structure sNEO240EN_AMP_MEASUREMENT
            ''' <summary>Output voltage, V rms.</summary>
            Dim voltage As Single
            ''' <summary>Output current, A rms.</summary>
            Dim current As Single
            ''' <summary>Line impedance, ohm.</summary>
            Dim impedance As Single
        End Structure

        ''' <summary>Signal levels, dBFS (VUMETER_SILENCE without signal).</summary>
        Public Structure sNEO240EN_VUMETERS
            Dim inputs() As SByte
            Dim outputs() As SByte
        End Structure

        Partial Public Class NEO_CONFIG
            ''' <summary>Preset slots, index = ID - 1.</summary>
            Public presets() As sNEO240EN_PRESET = New sNEO240EN_PRESET(PRESETS_COUNT - 1) {}
            ''' <summary>ID of the preset last recalled; 0 = none.</summary>
            Public activePreset As Integer = 0
            ''' <summary>The audio of each message of audioRecords, by message ID.</summary>
            Public audioRecordsData As New Dictionary(Of String, Byte())
            ''' <summary>Measurements of each output, index = output - 1: the voltage follows the output's level (AMP_FULL_SCALE_V at 0 dBFS; silence, -128 dBFS, reads 0.0 V), the current is that voltage over the line's impedance (Supervision).</summary>
            Public ReadOnly Property ampMeasurements As sNEO240EN_AMP_MEASUREMENT()
                Get
                    Dim m(VUMETER_CHANNELS - 1) As sNEO240EN_AMP_MEASUREMENT
                    For i As Integer = 0 To VUMETER_CHANNELS - 1
                        m(i).impedance = ampSupervisionConfig.zNominal(i)
                        m(i).voltage = CSng(AMP_FULL_SCALE_V * 10 ^ (OutputLevel(i) / 20))
                        m(i).current = If(m(i).impedance > 0, m(i).voltage / m(i).impedance, 0)
                    Next
                    Return m
                End Get
            End Property
            ''' <summary>The inputs stay silent (nothing reaches them here); each output shows its level.</summary>
            Public ReadOnly Property vumeters As sNEO240EN_VUMETERS
                Get
                    Dim v As sNEO240EN_VUMETERS = SilentVumeters()
                    For i As Integer = 0 To VUMETER_CHANNELS - 1
                        v.outputs(i) = OutputLevel(i)
                    Next
                    Return v
                End Get
            End Property
            ''' <summary>Password that allows every action while EMG is active (EMG debug).</summary>
            Public emgDebugPassword As String = "EMG_PASSWORD_PLACEHOLDER"
            ''' <summary>Until when every action is allowed while EMG is active.</summary>
            Public emgAllActionsUntil As Date = Date.MinValue
            ''' <summary>The front panel waits for the user to calibrate its touch screen.</summary>
            Public screenCalibrationPending As Boolean = False
            Public lastNeoRestart As Date = Date.MinValue
            Public lastEtxRestart As Date = Date.MinValue
            Public lastFrontRestart As Date = Date.MinValue

            Private Shared Function SilentVumeters() As sNEO240EN_VUMETERS
                Dim v As New sNEO240EN_VUMETERS With {.inputs = New SByte(VUMETER_CHANNELS - 1) {}, .outputs = New SByte(VUMETER_CHANNELS - 1) {}}
                For i As Integer = 0 To VUMETER_CHANNELS - 1
                    v.inputs(i) = VUMETER_SILENCE
                    v.outputs(i) = VUMETER_SILENCE
                Next
                Return v
            End Function

            ''' <summary>An output's level, dBFS: what it plays (its tone generator at the mixer's tone level, or the audio test) through its volume; silent when muted or playing nothing.</summary>
            Private Function OutputLevel(ByVal i As Integer) As SByte
                With adau.outProc(i)
                    Dim plays As Integer = Math.Max(If(.toneGenerator.enabled, .toneMixer.toneLevel, VUMETER_SILENCE), If(audioTestMode, AUDIO_TEST_LEVEL, VUMETER_SILENCE))
                    If .mute OrElse plays = VUMETER_SILENCE Then Return VUMETER_SILENCE
                    Return CSByte(Math.Max(VUMETER_SILENCE, Math.Min(0, plays + .volume_dB)))
                End With
            End Function
        End Class

        ''' <summary>
        ''' Raises a device answer after the call returns: on the caller's UI thread when it has one
        ''' (its message loop runs it), else on a pool thread.
        ''' </summary>
        Private Shared Sub PostDeviceAnswer(ByVal answer As Action)
            Dim ui As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
            If ui IsNot Nothing AndAlso ui.GetType() IsNot GetType(Threading.SynchronizationContext) Then
                ui.Post(Sub(s) answer(), Nothing)
            Else
                Threading.ThreadPool.QueueUserWorkItem(Sub(s) answer())
            End If
        End Sub

#End Region

#Region "UDP password access"

        Public Event evUdpPassAccessRequest()
        Public Event evUdpPassAccessValid(ByVal passValid As Boolean)

        ''' <summary>This link was granted access with an L2/L3 password.</summary>
        Private udpPassGranted As Boolean
        ''' <summary>The device asked this link for a password and has no valid one yet.</summary>
        Private udpPassRequested As Boolean
        ''' <summary>The link was checked: the device asks when a link starts, not on every change.</summary>
        Private udpPassLinkChecked As Boolean

        ''' <summary>A device that requests an L2/L3 password on UDP asks each new link for one.</summary>
        Private Sub UdpPassAccessOnData() Handles Me.data_On_Date
            If Not _connected OrElse udpPassLinkChecked Then Return
            udpPassLinkChecked = True
            If Not NeoConfig.deviceInfo.enableUdpPassAccess OrElse udpPassGranted Then Return
            udpPassRequested = True
            PostDeviceAnswer(Sub() RaiseEvent evUdpPassAccessRequest())
        End Sub

        ''' <summary>
        ''' Sends the user's L2/L3 password. The device answers later with evUdpPassAccessValid;
        ''' with waitAnswer the result also carries "valid".
        ''' </summary>
        Public Function foSetUserUdpPassAccess(ByVal password As String, ByVal waitAnswer As Boolean) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            Dim number As UShort
            Dim valid As Boolean = password IsNot Nothing AndAlso password.Length = 4 AndAlso UShort.TryParse(password, number) AndAlso
                (number = NeoConfig.deviceInfo.passL2 OrElse number = NeoConfig.deviceInfo.passL3)
            udpPassGranted = valid
            udpPassRequested = Not valid
            ' The device's client list shows the level the password opened for this link.
            If valid AndAlso NeoConfig.deviceInfo.enableUdpPassAccess Then
                clientLevel = If(number = NeoConfig.deviceInfo.passL3, CByte(3), CByte(2))
                Changed(NEO_DATA_VERSIONS.REMOTE_APPS)
            End If
            PostDeviceAnswer(Sub() RaiseEvent evUdpPassAccessValid(valid))
            If waitAnswer Then Return Result(NEO_RESULT.NEO_SUCCESS, "valid", valid)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

#End Region

#Region "Restarts, calibration, EMG debug, extension"

        ''' <summary>Restarts the whole device: its runtime status clears and every link to it drops.</summary>
        Public Function foSetSoftwareReset() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            NeoConfig.systemStatus = New sNEO240EN_SYSTEM_STATUS()
            NeoConfig.screenCalibrationPending = False
            NeoConfig.emgAllActionsUntil = Date.MinValue
            NeoConfig.lastNeoRestart = Date.Now
            Changed(NEO_DATA_VERSIONS.SYSTEM_STATUS)
            DropLinksOnRestart()
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Restarts the network (ETX) board: every link to the device drops.</summary>
        Public Function foSetResetETX() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            NeoConfig.lastEtxRestart = Date.Now
            Changed(NEO_DATA_VERSIONS.SYSTEM_STATUS)
            DropLinksOnRestart()
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Restarts the front panel; the links stay.</summary>
        Public Function foSetResetFrontal() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            NeoConfig.screenCalibrationPending = False
            NeoConfig.lastFrontRestart = Date.Now
            Changed(NEO_DATA_VERSIONS.SYSTEM_STATUS)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>Every driver linked to the restarting device loses its link and hears of the reset.</summary>
        Private Sub DropLinksOnRestart()
            Dim dropped() As NEO240EN
            SyncLock devices
                dropped = NeoConfig.links.ToArray()
            End SyncLock
            For Each link As NEO240EN In dropped
                link.pClose()
                link.udpPassGranted = False
                link.udpPassRequested = False
                link.udpPassLinkChecked = False
                Dim l As NEO240EN = link
                PostDeviceAnswer(Sub() l.RaiseResetOccurred())
            Next
        End Sub

        Private Sub RaiseResetOccurred()
            RaiseEvent device_reset_occurred()
        End Sub

        ''' <summary>Orders the front panel to calibrate its touch screen.</summary>
        Public Function foSetOrderCalibration() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            NeoConfig.screenCalibrationPending = True
            Changed(NEO_DATA_VERSIONS.SYSTEM_STATUS)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>
        ''' EMG debug: with the device's EMG debug password, every action stays allowed while EMG is
        ''' active for the next 1 to 3600 seconds (the caller renews it).
        ''' </summary>
        Public Function EnableAllActionsWhenEMGActive(ByVal password As String, ByVal seconds As Integer) As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If password <> NeoConfig.emgDebugPassword OrElse seconds < 1 OrElse seconds > 3600 Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            NeoConfig.emgAllActionsUntil = Date.Now.AddSeconds(seconds)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

        ''' <summary>An extension leaves the master it is linked to.</summary>
        Public Function foSetUnlinkNeoExtension() As Collection
            If Not _connected Then Return Result(NEO_RESULT.NEO_NOT_CONNECTED)
            If Not NeoConfig.deviceInfo.extension Then Return Result(NEO_RESULT.NEO_INVALID_PARAM)
            With NeoConfig.flexnetSlaveConfig
                .linkedToAMaster = False
                .linkActive = False
                .masterIP = Nothing
            End With
            Changed(NEO_DATA_VERSIONS.FLEXNET)
            Return Result(NEO_RESULT.NEO_SUCCESS)
        End Function

#End Region

#Region "Presets"

        ''' <summary>Stores a preset (name and content) under ID 1 to 50, replacing what the slot held.</summary>
        Public Function foSetPreset(ByVal id As Integer, ByVal name As String, ByVal data() As Byte) As Collection
            Dim valid As Boolean = id >= 1 AndAlso id <= PRESETS_COUNT AndAlso Not String.IsNullOrEmpty(name) AndAlso data IsNot Nothing AndAlso data.Length > 0
            Dim r As Collection = Checked(valid)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.presets(id - 1) = New sNEO240EN_PRESET With {.used = True, .name = name, .data = CType(data.Clone(), Byte())}
            Changed(NEO_DATA_VERSIONS.PRESETS)
            Return r
        End Function

        ''' <summary>Recalls a stored preset: it becomes the active one.</summary>
        Public Function foSetPresetRecall(ByVal id As Integer) As Collection
            Dim r As Collection = Checked(id >= 1 AndAlso id <= PRESETS_COUNT AndAlso NeoConfig.presets(Math.Max(0, Math.Min(id, PRESETS_COUNT) - 1)).used)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.activePreset = id
            Changed(NEO_DATA_VERSIONS.PRESETS)
            Return r
        End Function

        ''' <summary>Empties a preset slot.</summary>
        Public Function foSetPresetDelete(ByVal id As Integer) As Collection
            Dim r As Collection = Checked(id >= 1 AndAlso id <= PRESETS_COUNT AndAlso NeoConfig.presets(Math.Max(0, Math.Min(id, PRESETS_COUNT) - 1)).used)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.presets(id - 1) = New sNEO240EN_PRESET()
            If NeoConfig.activePreset = id Then NeoConfig.activePreset = 0
            Changed(NEO_DATA_VERSIONS.PRESETS)
            Return r
        End Function

#End Region

#Region "Audio messages"

        ''' <summary>True when the bytes are a RIFF/WAVE file.</summary>
        Public Shared Function fbIsWaveAudio(ByVal data() As Byte) As Boolean
            Return data IsNot Nothing AndAlso data.Length > 12 AndAlso
                Text.Encoding.ASCII.GetString(data, 0, 4) = "RIFF" AndAlso Text.Encoding.ASCII.GetString(data, 8, 4) = "WAVE"
        End Function

        ''' <summary>Stores an audio message (WAV) under its ID ("01" to "99"), replacing one with that ID.</summary>
        Public Function foSetAudioRecord(ByVal id As String, ByVal name As String, ByVal data() As Byte) As Collection
            Dim number As Integer
            Dim valid As Boolean = id IsNot Nothing AndAlso id.Length = 2 AndAlso Integer.TryParse(id, number) AndAlso number >= 1 AndAlso number <= AUDIO_RECORDS_MAX AndAlso
                Not String.IsNullOrEmpty(name) AndAlso fbIsWaveAudio(data)
            Dim r As Collection = Checked(valid)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            Dim records As New List(Of sT_AUDIO_RECORD)
            If NeoConfig.audioRecords IsNot Nothing Then records.AddRange(NeoConfig.audioRecords.Where(Function(a) a.id <> id))
            records.Add(New sT_AUDIO_RECORD With {.id = id, .name = name})
            NeoConfig.audioRecords = records.OrderBy(Function(a) a.id).ToArray()
            NeoConfig.audioRecordsData(id) = CType(data.Clone(), Byte())
            Changed(NEO_DATA_VERSIONS.AUDIO_RECORDS)
            Return r
        End Function

        ''' <summary>Deletes the audio message with this ID.</summary>
        Public Function foSetAudioRecordDelete(ByVal id As String) As Collection
            Dim r As Collection = Checked(id IsNot Nothing AndAlso NeoConfig.audioRecords IsNot Nothing AndAlso NeoConfig.audioRecords.Any(Function(a) a.id = id))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.audioRecords = NeoConfig.audioRecords.Where(Function(a) a.id <> id).ToArray()
            NeoConfig.audioRecordsData.Remove(id)
            Changed(NEO_DATA_VERSIONS.AUDIO_RECORDS)
            Return r
        End Function

#End Region

    End Class
End Namespace

' STAND-IN for the maker's NEO driver library (MELDAREL.Device.NEO240EN): DSP (ADAU), CobraNet (CM2), delays, power sharing.
' The device's DSP state lives in NeoConfig.adau and its CobraNet module's in NeoConfig.cm2; the
' routing page's audio test and live-source test also touch the zone manager's state (NeoConfig.zm,
' NeoConfig.zm_ex), which the zones part of the driver declares.

Namespace MELDAREL.Device
    Partial Public Class NEO240EN

#Region "Types"

        ''' <summary>Filter codes of an EQ band or of an output's filter (0: band off).</summary>
        Public Enum FILTER_TYPES As Byte
            NONE = 0
            EQ_PEAK = 160
            EQ_LOW = 161
            EQ_HIGH = 162
            EQ_LOW_PASS = 163
            EQ_HIGH_PASS = 164
            EQ_LP_BUTTER = 166
            EQ_HP_BUTTER = 167
            ''' <summary>The band runs the five coefficients given with it.</summary>
            EQ_CUSTOM_COEF = 168
        End Enum

        ''' <summary>Which processing block a DSP call addresses.</summary>
        Public Enum eNeo240En_adauDevice As Byte
            inProc = 1
            outProc = 2
        End Enum

        Public Structure sNEO240EN_ADAU_EQ_BAR
            Dim enabled As Boolean
            Dim type As FILTER_TYPES
            Dim freq As UShort
            Dim gain As Short
            Dim boost As Short
            Dim Q_Slope As Single
            ''' <summary>b0, b1, b2, a1, a2 of a custom band.</summary>
            Dim coef() As Single
        End Structure

        Public Structure sNEO240EN_ADAU_HARD_CLIP
            Dim hi As Single
            Dim low As Single
        End Structure

        Public Structure sNEO240EN_ADAU_AVC
            Dim enabled As Boolean
            Dim decayRate As Single
            Dim maxAtt As Single
            Dim maxGain As Single
            Dim outputLvl As Single
            Dim freezeLvl As Single
        End Structure

        Public Structure sNEO240EN_ADAU_LOUDNESS
            Dim enabled As Boolean
            Dim level As Short
            Dim loBoost As Single
            Dim hiBoost As Single
            Dim loFreq As UShort
            Dim hiFreq As UShort
        End Structure

        Public Structure sNEO240EN_ADAU_LIMITER
            Dim enabled As Boolean
            Dim rms_tc As Integer
            Dim decay As Integer
            Dim threshold As Single
        End Structure

        Public Structure sNEO240EN_ADAU_TONE_GENERATOR
            Dim enabled As Boolean
            Dim freq As Single
        End Structure

        Public Structure sNEO240EN_ADAU_FILTER
            Dim enabled As Boolean
            Dim type As FILTER_TYPES
            Dim freq As UShort
            Dim gain As Single
            Dim boost As Single
            Dim Q_Slope As Single
        End Structure

        Public Structure sNEO240EN_ADAU_TONE_MIXER
            Dim toneLevel As Short
            Dim lineLevel As Short
            Dim noiseLevel As Short
        End Structure

        ''' <summary>One input or output channel's processing.</summary>
        Public Structure sNEO240EN_ADAU_CHANNEL
            Dim mute As Boolean
            Dim volume_dB As Short
            Dim linearGain As Single
            Dim eqEnable As Boolean
            Dim eq_bar() As sNEO240EN_ADAU_EQ_BAR
            Dim hardClip As sNEO240EN_ADAU_HARD_CLIP
            Dim avc As sNEO240EN_ADAU_AVC
            Dim loudness As sNEO240EN_ADAU_LOUDNESS
            Dim limiter As sNEO240EN_ADAU_LIMITER
            Dim slowLimiter As sNEO240EN_ADAU_LIMITER
            Dim toneGenerator As sNEO240EN_ADAU_TONE_GENERATOR
            Dim filter As sNEO240EN_ADAU_FILTER
            Dim toneMixer As sNEO240EN_ADAU_TONE_MIXER
            Dim noiseMute As Boolean
        End Structure

        Public Structure sNEO240EN_ADAU_MATRIX
            ''' <summary>Per output (10), the 1-based input routed to it; 0: none.</summary>
            Dim salida() As Byte
        End Structure

        Public Structure sNEO240EN_ADAU_RECORD_OUT
            ''' <summary>True: the priority input; False: the matrix signal.</summary>
            Dim routed As Boolean
            Dim volume_dB As SByte
        End Structure

        Public Structure sNEO240EN_ADAU_MONITOR_OUT
            Dim toneEnabled As Boolean
            Dim toneFreq As Single
            Dim volume_dB As Short
            Dim mute As Boolean
            Dim softClip As Single
        End Structure

        Public Structure sNEO240EN_ADAU_OUTPUT_DELAY
            ''' <summary>Per output (4), its delay in ms.</summary>
            Dim valueMs() As Byte
        End Structure

        Public Structure sNEO240EN_ADAU_CONFIG
            Dim inProc() As sNEO240EN_ADAU_CHANNEL
            Dim outProc() As sNEO240EN_ADAU_CHANNEL
            Dim matrix As sNEO240EN_ADAU_MATRIX
            Dim recordOut As sNEO240EN_ADAU_RECORD_OUT
            Dim monitorOut As sNEO240EN_ADAU_MONITOR_OUT
            Dim outputDelay As sNEO240EN_ADAU_OUTPUT_DELAY
            Dim prioIn As sNEO240EN_ADAU_CHANNEL
            Dim prioActive As Byte
            Dim prioNetTxSource As Byte
            Dim noiseTypeWhite As Boolean
        End Structure

        Public Structure sNEO240EN_CM2_SLOT
            ''' <summary>Per submap (8), the 1-based channel it carries; 0: none.</summary>
            Dim submap() As Byte
            Dim bundle_addr As UShort
        End Structure

        Public Structure sNEO240EN_CM2_ADV_SUPERVISION
            Dim enabled As Boolean
            Dim runtime_err_threshold As UInteger
            Dim fatal_err_threshold As UInteger
        End Structure

        Public Structure sNEO240EN_CM2_RUNTIME_INFO
            Dim runFailures As UInteger
            Dim fatFailures As UInteger
            Dim hmiFailures As UInteger
            Dim lnkFailures As UInteger
            Dim audioLinkFailures As UInteger
        End Structure

        Public Structure sNEO240EN_CM2_CONFIG
            Dim inSlot() As sNEO240EN_CM2_SLOT
            Dim outSlot() As sNEO240EN_CM2_SLOT
            Dim advSupervision As sNEO240EN_CM2_ADV_SUPERVISION
            ''' <summary>The module's failure counters, sent on request (foGetCm2RuntimeStatus).</summary>
            Friend runtime As sNEO240EN_CM2_RUNTIME_INFO
        End Structure

        ''' <summary>One audio source received over the network: its id and where it comes from.</summary>
        Public Structure sT_SOURCE_CN_STATUS
            Dim id As UShort
            Dim cn_bundle As UShort
            Dim cn_channel As Byte
        End Structure

        ''' <summary>How the device sends its sources over the network.</summary>
        Public Structure sNEO240EN_COBRANET_BROADCAST
            Dim enable As Boolean
            Dim dinamic As Boolean
            Dim privateMode As Boolean
            Dim encryptAudio As Boolean
            Dim sapAnnouncement As Boolean
            Dim bundle As UShort
            ''' <summary>1-based numbers of the sources left out of the broadcast.</summary>
            Dim disabledSources() As Byte
        End Structure

        Public Event receive_Adau_Config_Data()
        Public Event cm2RuntimeStatusReceived(ByVal cm2Info As sNEO240EN_CM2_RUNTIME_INFO)

#End Region

#Region "State"

        Partial Public Class NEO_CONFIG
            Public adau As sNEO240EN_ADAU_CONFIG = FactoryAdau()
            Public cm2 As sNEO240EN_CM2_CONFIG = FactoryCm2()
            ''' <summary>The audio test mode of the routing page, and what it replaced.</summary>
            Friend audioTestMode As Boolean
            Friend audioTestSavedSources() As sT_SOURCE_CN_STATUS
            Friend audioTestSavedZoneSources() As UShort
        End Class

        Private Const ADAU_INPUTS As Integer = 8
        Private Const ADAU_OUTPUTS As Integer = 8
        Private Const ADAU_EQ_BARS As Integer = 7
        Private Const MATRIX_INPUTS As Integer = 16
        Private Const MATRIX_OUTPUTS As Integer = 10
        Private Const DELAY_OUTPUTS As Integer = 4
        ''' <summary>The delay memory: 144 ms in 6 blocks of 24 ms.</summary>
        Private Const DELAY_MAX_MS As Integer = 144
        Private Const DELAY_BLOCK_MS As Integer = 24
        Private Const DELAY_MAX_BLOCKS As Integer = 6
        Private Const CM2_IN_SLOTS As Integer = 8
        Private Const CM2_OUT_SLOTS As Integer = 4
        Private Const CM2_SUBMAPS As Integer = 8
        ''' <summary>The network sources the audio test plays in the first zones (ids 9 to 16).</summary>
        Private Const TEST_FIRST_SOURCE As Integer = 9
        Private Const TEST_SOURCES As Integer = 8

        Private Shared ReadOnly EQ_FACTORY_FREQ() As UShort = {60, 140, 350, 820, 2000, 5000, 12000}

        Private Shared Function FactoryChannel() As sNEO240EN_ADAU_CHANNEL
            Dim c As New sNEO240EN_ADAU_CHANNEL
            c.volume_dB = 0
            c.linearGain = 1
            ReDim c.eq_bar(ADAU_EQ_BARS - 1)
            For b As Integer = 0 To ADAU_EQ_BARS - 1
                c.eq_bar(b).type = FILTER_TYPES.NONE
                c.eq_bar(b).freq = EQ_FACTORY_FREQ(b)
                c.eq_bar(b).Q_Slope = 1.41
                c.eq_bar(b).coef = New Single() {1, 0, 0, 0, 0}
            Next
            c.hardClip.hi = 2
            c.hardClip.low = -2
            c.avc.decayRate = 1
            c.avc.maxAtt = 11
            c.avc.maxGain = 0
            c.avc.outputLvl = -3
            c.avc.freezeLvl = -20
            c.loudness.level = 0
            c.loudness.loFreq = 60
            c.loudness.hiFreq = 24000
            c.limiter.rms_tc = 1
            c.limiter.decay = 5
            c.limiter.threshold = 0
            c.slowLimiter = c.limiter
            c.toneGenerator.freq = 2000
            c.filter.type = FILTER_TYPES.EQ_LOW_PASS
            c.filter.freq = 60
            c.filter.Q_Slope = 1.41
            c.toneMixer.toneLevel = -100
            c.toneMixer.lineLevel = 0
            c.toneMixer.noiseLevel = -100
            Return c
        End Function

        Private Shared Function FactoryAdau() As sNEO240EN_ADAU_CONFIG
            Dim a As New sNEO240EN_ADAU_CONFIG
            ReDim a.inProc(ADAU_INPUTS - 1)
            ReDim a.outProc(ADAU_OUTPUTS - 1)
            For i As Integer = 0 To ADAU_INPUTS - 1
                a.inProc(i) = FactoryChannel()
            Next
            For i As Integer = 0 To ADAU_OUTPUTS - 1
                a.outProc(i) = FactoryChannel()
            Next
            ' Output n plays input n; the record and monitor outputs play input 1.
            a.matrix.salida = New Byte() {1, 2, 3, 4, 5, 6, 7, 8, 1, 1}
            a.recordOut.volume_dB = 0
            a.monitorOut.toneFreq = 2000
            a.monitorOut.softClip = 1
            a.outputDelay.valueMs = New Byte(DELAY_OUTPUTS - 1) {}
            a.prioIn = FactoryChannel()
            Return a
        End Function

        Private Shared Function FactoryCm2() As sNEO240EN_CM2_CONFIG
            Dim c As New sNEO240EN_CM2_CONFIG
            ReDim c.inSlot(CM2_IN_SLOTS - 1)
            ReDim c.outSlot(CM2_OUT_SLOTS - 1)
            For s As Integer = 0 To CM2_IN_SLOTS - 1
                c.inSlot(s).submap = New Byte(CM2_SUBMAPS - 1) {}
            Next
            For s As Integer = 0 To CM2_OUT_SLOTS - 1
                c.outSlot(s).submap = New Byte(CM2_SUBMAPS - 1) {}
            Next
            ' Slot 1 of each way carries channels 1 to 8 in its submaps 1 to 8.
            For z As Integer = 0 To CM2_SUBMAPS - 1
                c.inSlot(0).submap(z) = CByte(z + 1)
                c.outSlot(0).submap(z) = CByte(z + 1)
            Next
            c.advSupervision.runtime_err_threshold = 20
            c.advSupervision.fatal_err_threshold = 20
            Return c
        End Function

        ''' <summary>
        ''' The words of pvdll the power-sharing screen watches for the limiters' settings
        ''' (formPowerSharing reads 8 and 9 for the fast limiter, 10 and 11 for the slow one, and 18).
        ''' </summary>
        Private Shared ReadOnly FAST_LIMITER_WORDS() As NEO_DATA_VERSIONS = {CType(8, NEO_DATA_VERSIONS), CType(9, NEO_DATA_VERSIONS), CType(18, NEO_DATA_VERSIONS)}
        Private Shared ReadOnly SLOW_LIMITER_WORDS() As NEO_DATA_VERSIONS = {CType(10, NEO_DATA_VERSIONS), CType(11, NEO_DATA_VERSIONS)}

        ''' <summary>The DSP's configuration changed: versions go up and every linked driver hears of it.</summary>
        Private Sub AdauChanged(ByVal ParamArray areas() As NEO_DATA_VERSIONS)
            Dim all As New List(Of NEO_DATA_VERSIONS)(areas)
            all.Add(NEO_DATA_VERSIONS.ADAU)
            all.Add(NEO_DATA_VERSIONS.NEO_ADAU_DATA_VERSION)
            Changed(all.ToArray())
            For Each link As NEO240EN In NeoConfig.links.ToArray()
                link.RaiseAdauConfigData()
            Next
        End Sub

        Private Sub RaiseAdauConfigData()
            RaiseEvent receive_Adau_Config_Data()
        End Sub

        Private Shared Function InRange(ByVal v As Double, ByVal min As Double, ByVal max As Double) As Boolean
            Return v >= min AndAlso v <= max
        End Function

        ''' <summary>True when device and channel name a channel the DSP has.</summary>
        Private Shared Function ValidChannel(ByVal device As Integer, ByVal ch As Integer) As Boolean
            If device = eNeo240En_adauDevice.inProc Then Return InRange(ch, 1, ADAU_INPUTS)
            If device = eNeo240En_adauDevice.outProc Then Return InRange(ch, 1, ADAU_OUTPUTS)
            Return False
        End Function

        ''' <summary>Changes one channel of the DSP when the link and the arguments are good.</summary>
        Private Function SetChannel(ByVal device As Integer, ByVal ch As Integer, ByVal valid As Boolean, ByVal change As ChannelChange, Optional ByVal extraAreas() As NEO_DATA_VERSIONS = Nothing) As Collection
            Dim r As Collection = Checked(valid AndAlso ValidChannel(device, ch))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            If device = eNeo240En_adauDevice.inProc Then
                change(NeoConfig.adau.inProc(ch - 1))
            Else
                change(NeoConfig.adau.outProc(ch - 1))
            End If
            Dim areas As New List(Of NEO_DATA_VERSIONS)
            If device = eNeo240En_adauDevice.inProc Then areas.Add(NEO_DATA_VERSIONS.INPUT_PAGE)
            If extraAreas IsNot Nothing Then areas.AddRange(extraAreas)
            AdauChanged(areas.ToArray())
            Return r
        End Function

        Private Delegate Sub ChannelChange(ByRef c As sNEO240EN_ADAU_CHANNEL)

#End Region

#Region "Channels (inputs 1, outputs 2)"

        Public Function foSetMute(ByVal device As Byte, ByVal ch As Byte, ByVal mute As Boolean, ByVal waitAck As Boolean) As Collection
            Return SetChannel(device, ch, True, Sub(ByRef c As sNEO240EN_ADAU_CHANNEL) c.mute = mute)
        End Function

        Public Function foSetVolume(ByVal device As Byte, ByVal ch As Byte, ByVal volume_dB As Integer, ByVal waitAck As Boolean) As Collection
            Return SetChannel(device, ch, InRange(volume_dB, -100, 12), Sub(ByRef c As sNEO240EN_ADAU_CHANNEL) c.volume_dB = CShort(volume_dB))
        End Function

        Public Function foSetLinearGain(ByVal device As Byte, ByVal ch As Byte, ByVal gain As Double, ByVal waitAck As Boolean) As Collection
            Return SetChannel(device, ch, InRange(gain, 0, 15.99), Sub(ByRef c As sNEO240EN_ADAU_CHANNEL) c.linearGain = CSng(gain))
        End Function

        Public Function foSetEqEnable(ByVal device As Byte, ByVal ch As Byte, ByVal enable As Boolean, ByVal waitAck As Boolean) As Collection
            Return SetChannel(device, ch, True, Sub(ByRef c As sNEO240EN_ADAU_CHANNEL) c.eqEnable = enable)
        End Function

        Private Shared Function ValidFilterType(ByVal type As Integer) As Boolean
            Return type = FILTER_TYPES.NONE OrElse InRange(type, FILTER_TYPES.EQ_PEAK, FILTER_TYPES.EQ_HIGH_PASS) OrElse InRange(type, FILTER_TYPES.EQ_LP_BUTTER, FILTER_TYPES.EQ_CUSTOM_COEF)
        End Function

        ''' <summary>
        ''' One EQ band (1 to 7): on/off, filter code, frequency, extra gain, boost and Q/slope; a
        ''' custom band (EQ_CUSTOM_COEF) comes with its five coefficients.
        ''' </summary>
        Public Function foSetEqBar(ByVal device As Byte, ByVal ch As Byte, ByVal bar As Byte, ByVal enabled As Boolean, ByVal type As Integer,
                                   ByVal freq As Integer, ByVal gain As Integer, ByVal boost As Integer, ByVal qSlope As Double,
                                   ByVal waitAck As Boolean, ByVal coef() As Single) As Collection
            Dim valid As Boolean = InRange(bar, 1, ADAU_EQ_BARS) AndAlso ValidFilterType(type) AndAlso InRange(freq, 3, 24000) AndAlso
                InRange(gain, Short.MinValue, Short.MaxValue) AndAlso InRange(boost, -10, 10) AndAlso InRange(qSlope, 0.01, 16)
            If coef IsNot Nothing Then
                valid = valid AndAlso coef.Length = 5 AndAlso coef.All(Function(k) InRange(k, -16, 16))
            ElseIf type = FILTER_TYPES.EQ_CUSTOM_COEF Then
                valid = False
            End If
            Return SetChannel(device, ch, valid,
                Sub(ByRef c As sNEO240EN_ADAU_CHANNEL)
                    With c.eq_bar(bar - 1)
                        .enabled = enabled
                        .type = CType(type, FILTER_TYPES)
                        .freq = CUShort(freq)
                        .gain = CShort(gain)
                        .boost = CShort(boost)
                        .Q_Slope = CSng(qSlope)
                        If coef IsNot Nothing Then .coef = CType(coef.Clone(), Single())
                    End With
                End Sub)
        End Function

        Public Function foSetHardClip(ByVal device As Byte, ByVal ch As Byte, ByVal hi As Double, ByVal low As Double, ByVal waitAck As Boolean) As Collection
            Return SetChannel(device, ch, InRange(hi, -16, 100) AndAlso InRange(low, -16, 100) AndAlso hi >= low,
                Sub(ByRef c As sNEO240EN_ADAU_CHANNEL)
                    c.hardClip.hi = CSng(hi)
                    c.hardClip.low = CSng(low)
                End Sub)
        End Function

        ''' <summary>The input's AVC; firmware 120 and later has a compressor, sent as the enable alone with zeros.</summary>
        Public Function foSetAVC(ByVal device As Byte, ByVal ch As Byte, ByVal enable As Boolean, ByVal decayRate As Double, ByVal maxAtt As Double,
                                 ByVal maxGain As Double, ByVal outputLvl As Double, ByVal freezeLvl As Double, ByVal waitAck As Boolean) As Collection
            Dim valid As Boolean = InRange(decayRate, 0, 12) AndAlso InRange(maxAtt, 0, 18) AndAlso InRange(maxGain, 0, 15) AndAlso
                InRange(outputLvl, -18, 0) AndAlso InRange(freezeLvl, -36, 0)
            Return SetChannel(device, ch, valid,
                Sub(ByRef c As sNEO240EN_ADAU_CHANNEL)
                    c.avc.enabled = enable
                    c.avc.decayRate = CSng(decayRate)
                    c.avc.maxAtt = CSng(maxAtt)
                    c.avc.maxGain = CSng(maxGain)
                    c.avc.outputLvl = CSng(outputLvl)
                    c.avc.freezeLvl = CSng(freezeLvl)
                End Sub)
        End Function

        Public Function foSetLoudness(ByVal device As Byte, ByVal ch As Byte, ByVal enable As Boolean, ByVal level As Integer, ByVal loBoost As Double,
                                      ByVal hiBoost As Double, ByVal loFreq As Integer, ByVal hiFreq As Integer, ByVal waitAck As Boolean) As Collection
            Dim valid As Boolean = InRange(level, -50, 0) AndAlso InRange(loBoost, 0, 96) AndAlso InRange(hiBoost, 0, 96) AndAlso
                InRange(loFreq, 0, 60) AndAlso InRange(hiFreq, 7000, 24000)
            Return SetChannel(device, ch, valid,
                Sub(ByRef c As sNEO240EN_ADAU_CHANNEL)
                    c.loudness.enabled = enable
                    c.loudness.level = CShort(level)
                    c.loudness.loBoost = CSng(loBoost)
                    c.loudness.hiBoost = CSng(hiBoost)
                    c.loudness.loFreq = CUShort(loFreq)
                    c.loudness.hiFreq = CUShort(hiFreq)
                End Sub)
        End Function

        Private Shared Function ValidLimiter(ByVal rms_tc As Integer, ByVal decay As Integer, ByVal threshold As Double) As Boolean
            Return InRange(rms_tc, 1, 10000) AndAlso InRange(decay, 5, 23) AndAlso InRange(threshold, -24, 24)
        End Function

        Public Function foSetLimiter(ByVal device As Byte, ByVal ch As Byte, ByVal enable As Boolean, ByVal rms_tc As Integer, ByVal decay As Integer,
                                     ByVal threshold As Double, ByVal waitAck As Boolean) As Collection
            Return SetChannel(device, ch, ValidLimiter(rms_tc, decay, threshold),
                Sub(ByRef c As sNEO240EN_ADAU_CHANNEL)
                    c.limiter.enabled = enable
                    c.limiter.rms_tc = rms_tc
                    c.limiter.decay = decay
                    c.limiter.threshold = CSng(threshold)
                End Sub, FAST_LIMITER_WORDS)
        End Function

        Public Function foSetSlowLimiter(ByVal device As Byte, ByVal ch As Byte, ByVal enable As Boolean, ByVal rms_tc As Integer, ByVal decay As Integer,
                                         ByVal threshold As Double, ByVal waitAck As Boolean) As Collection
            Return SetChannel(device, ch, ValidLimiter(rms_tc, decay, threshold),
                Sub(ByRef c As sNEO240EN_ADAU_CHANNEL)
                    c.slowLimiter.enabled = enable
                    c.slowLimiter.rms_tc = rms_tc
                    c.slowLimiter.decay = decay
                    c.slowLimiter.threshold = CSng(threshold)
                End Sub, SLOW_LIMITER_WORDS)
        End Function

        Public Function foSetToneGenerator(ByVal device As Byte, ByVal ch As Byte, ByVal enable As Boolean, ByVal freq As Double, ByVal waitAck As Boolean) As Collection
            Return SetChannel(device, ch, InRange(freq, 0.01, 24000),
                Sub(ByRef c As sNEO240EN_ADAU_CHANNEL)
                    c.toneGenerator.enabled = enable
                    c.toneGenerator.freq = CSng(freq)
                End Sub)
        End Function

        ''' <summary>The output's filter: a pass or shelf filter (no peak, no custom band).</summary>
        Public Function foSetFilter(ByVal device As Byte, ByVal ch As Byte, ByVal enable As Boolean, ByVal type As Integer, ByVal freq As Integer,
                                    ByVal gain As Double, ByVal boost As Double, ByVal qSlope As Double, ByVal waitAck As Boolean) As Collection
            Dim valid As Boolean = ValidFilterType(type) AndAlso type <> FILTER_TYPES.NONE AndAlso type <> FILTER_TYPES.EQ_PEAK AndAlso
                type <> FILTER_TYPES.EQ_CUSTOM_COEF AndAlso InRange(freq, 3, 24000) AndAlso InRange(gain, -10, 10) AndAlso
                InRange(boost, -10, 10) AndAlso InRange(qSlope, 0.01, 16)
            Return SetChannel(device, ch, valid,
                Sub(ByRef c As sNEO240EN_ADAU_CHANNEL)
                    c.filter.enabled = enable
                    c.filter.type = CType(type, FILTER_TYPES)
                    c.filter.freq = CUShort(freq)
                    c.filter.gain = CSng(gain)
                    c.filter.boost = CSng(boost)
                    c.filter.Q_Slope = CSng(qSlope)
                End Sub)
        End Function

        Public Function foSetToneMixer(ByVal device As Byte, ByVal ch As Byte, ByVal toneLevel As Integer, ByVal lineLevel As Integer, ByVal noiseLevel As Integer, ByVal waitAck As Boolean) As Collection
            Return SetChannel(device, ch, InRange(toneLevel, -100, 0) AndAlso InRange(lineLevel, -100, 0) AndAlso InRange(noiseLevel, -100, 0),
                Sub(ByRef c As sNEO240EN_ADAU_CHANNEL)
                    c.toneMixer.toneLevel = CShort(toneLevel)
                    c.toneMixer.lineLevel = CShort(lineLevel)
                    c.toneMixer.noiseLevel = CShort(noiseLevel)
                End Sub)
        End Function

        ''' <summary>Mutes the noise generator on one output.</summary>
        Public Function foSetNoiseChMute(ByVal ch As Byte, ByVal mute As Boolean) As Collection
            Return SetChannel(eNeo240En_adauDevice.outProc, ch, True, Sub(ByRef c As sNEO240EN_ADAU_CHANNEL) c.noiseMute = mute)
        End Function

        ''' <summary>The noise generator (one for all outputs) plays pink noise.</summary>
        Public Function foSetNoiseTypePink() As Collection
            Return SetNoiseType(False)
        End Function

        ''' <summary>The noise generator (one for all outputs) plays white noise.</summary>
        Public Function foSetNoiseTypeWhite() As Collection
            Return SetNoiseType(True)
        End Function

        Private Function SetNoiseType(ByVal white As Boolean) As Collection
            Dim r As Collection = Checked(True)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.adau.noiseTypeWhite = white
            AdauChanged()
            Return r
        End Function

#End Region

#Region "Matrix, record and monitor outputs, delays, power sharing"

        ''' <summary>Routes a matrix input (1 to 16) to an output (1 to 10).</summary>
        Public Function foSetMatrix(ByVal input As Byte, ByVal output As Byte, ByVal waitAck As Boolean) As Collection
            Dim r As Collection = Checked(InRange(input, 1, MATRIX_INPUTS) AndAlso InRange(output, 1, MATRIX_OUTPUTS))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.adau.matrix.salida(output - 1) = input
            AdauChanged()
            Return r
        End Function

        ''' <summary>The record output: the priority input (routed) or the matrix signal, and its volume.</summary>
        Public Function foSetRecordOut(ByVal routed As Boolean, ByVal volume_dB As Integer, ByVal waitAck As Boolean) As Collection
            Dim r As Collection = Checked(InRange(volume_dB, -100, 12))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.adau.recordOut.routed = routed
            NeoConfig.adau.recordOut.volume_dB = CSByte(volume_dB)
            AdauChanged(NEO_DATA_VERSIONS.NEO_DATA_VERSION_ADAU_R_PARAM)
            Return r
        End Function

        Public Function foSetMonitorOut(ByVal toneEnabled As Boolean, ByVal toneFreq As Double, ByVal volume_dB As Integer, ByVal mute As Boolean,
                                        ByVal softClip As Double, ByVal waitAck As Boolean) As Collection
            Dim r As Collection = Checked(InRange(toneFreq, 0.01, 24000) AndAlso InRange(volume_dB, -100, 12) AndAlso InRange(softClip, 0.1, 10))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            With NeoConfig.adau.monitorOut
                .toneEnabled = toneEnabled
                .toneFreq = CSng(toneFreq)
                .volume_dB = CShort(volume_dB)
                .mute = mute
                .softClip = CSng(softClip)
            End With
            AdauChanged(NEO_DATA_VERSIONS.DATA_MONITOR)
            Return r
        End Function

        ''' <summary>
        ''' True when the four outputs' delays fit the delay memory: at most 144 ms in all, and at
        ''' most 6 blocks of 24 ms, each output taking its delay rounded up to whole blocks.
        ''' </summary>
        Public Shared Function checkOutputsDelaysParam(ByVal valueMs() As Byte) As Boolean
            If valueMs Is Nothing OrElse valueMs.Length <> DELAY_OUTPUTS Then Return False
            Dim totalMs As Integer = 0
            Dim blocks As Integer = 0
            For Each v As Byte In valueMs
                totalMs += v
                blocks += (v + DELAY_BLOCK_MS - 1) \ DELAY_BLOCK_MS
            Next
            Return totalMs <= DELAY_MAX_MS AndAlso blocks <= DELAY_MAX_BLOCKS
        End Function

        Public Function foSetOutputsDelays(ByVal valueMs() As Byte) As Collection
            Dim r As Collection = Checked(checkOutputsDelaysParam(valueMs))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.adau.outputDelay.valueMs = CType(valueMs.Clone(), Byte())
            AdauChanged()
            Return r
        End Function

        ''' <summary>Switches off (or back on) the device's own limiter changes on load.</summary>
        Public Function foSetDinamicLimitersDisable(ByVal disable As Boolean, ByVal waitAck As Boolean) As Collection
            Dim r As Collection = Checked(True)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.deviceInfo.Disable_dinamic_limiters = disable
            Changed(NEO_DATA_VERSIONS.deviceInfo, NEO_DATA_VERSIONS.ADAU)
            Return r
        End Function

#End Region

#Region "CobraNet module"

        ''' <summary>Puts a channel (0: none) in a submap (1 to 8) of an input (io 1) or output (io 2) slot.</summary>
        Public Function foSetCobranetSubmap(ByVal io As Byte, ByVal slot As Byte, ByVal submap As Byte, ByVal channel As Byte, ByVal waitAck As Boolean) As Collection
            Dim slots As Integer = If(io = 1, CM2_IN_SLOTS, If(io = 2, CM2_OUT_SLOTS, 0))
            Dim r As Collection = Checked(InRange(slot, 1, slots) AndAlso InRange(submap, 1, CM2_SUBMAPS) AndAlso InRange(channel, 0, 8))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            If io = 1 Then
                NeoConfig.cm2.inSlot(slot - 1).submap(submap - 1) = channel
            Else
                NeoConfig.cm2.outSlot(slot - 1).submap(submap - 1) = channel
            End If
            Changed(NEO_DATA_VERSIONS.COBRANET)
            Return r
        End Function

        ''' <summary>The bundle of an input (io 1) or output (io 2) slot.</summary>
        Public Function foSetCobranetBundle(ByVal io As Byte, ByVal slot As Byte, ByVal bundle As Integer, ByVal waitAck As Boolean) As Collection
            Dim slots As Integer = If(io = 1, CM2_IN_SLOTS, If(io = 2, CM2_OUT_SLOTS, 0))
            Dim r As Collection = Checked(InRange(slot, 1, slots) AndAlso InRange(bundle, 0, UShort.MaxValue))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            If io = 1 Then
                NeoConfig.cm2.inSlot(slot - 1).bundle_addr = CUShort(bundle)
            Else
                NeoConfig.cm2.outSlot(slot - 1).bundle_addr = CUShort(bundle)
            End If
            Changed(NEO_DATA_VERSIONS.COBRANET)
            Return r
        End Function

        ''' <summary>Asks for the module's failure counters; they come back in cm2RuntimeStatusReceived.</summary>
        Public Function foGetCm2RuntimeStatus() As Collection
            Dim r As Collection = Checked(True)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            Dim info As sNEO240EN_CM2_RUNTIME_INFO = NeoConfig.cm2.runtime
            Threading.ThreadPool.QueueUserWorkItem(Sub(state) RaiseEvent cm2RuntimeStatusReceived(info))
            Return r
        End Function

#End Region

#Region "Broadcast, audio test, live-source test"

        Private Function SetBroadcast(ByVal enable As Boolean, ByVal dinamic As Boolean, ByVal privateMode As Boolean, ByVal encryptAudio As Boolean?,
                                      ByVal sapAnnouncement As Boolean?, ByVal bundle As Decimal, ByVal disabledSources() As Byte) As Dictionary(Of String, Object)
            Dim r As New Dictionary(Of String, Object)
            Dim valid As Boolean = InRange(bundle, 0, UShort.MaxValue) AndAlso
                (disabledSources Is Nothing OrElse disabledSources.All(Function(s) InRange(s, 1, TEST_SOURCES)))
            r("state") = Checked(valid)("state")
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            Dim b As sNEO240EN_COBRANET_BROADCAST = NeoConfig.zm.cnBroadcast
            b.enable = enable
            b.dinamic = dinamic
            b.privateMode = privateMode
            If encryptAudio.HasValue Then b.encryptAudio = encryptAudio.Value
            If sapAnnouncement.HasValue Then b.sapAnnouncement = sapAnnouncement.Value
            b.bundle = CUShort(bundle)
            b.disabledSources = If(disabledSources Is Nothing, New Byte() {}, CType(disabledSources.Clone(), Byte()))
            NeoConfig.zm.cnBroadcast = b
            Changed(NEO_DATA_VERSIONS.TX_AUDIO_CN_BROADCAST_BI, NEO_DATA_VERSIONS.TX_AUDIO_CN_BROADCAST_TX400, NEO_DATA_VERSIONS.CN_SOURCES_STATUS_comm_and_broadcast_cn_and_ctl_to_tx_audio)
            Return r
        End Function

        ''' <summary>Sends the device's sources over the network on a bundle (all but disabledSources).</summary>
        Public Function foSetSourcesBroacast(ByVal enable As Boolean, ByVal dinamic As Boolean, ByVal privateMode As Boolean, ByVal bundle As Decimal,
                                             ByVal disabledSources() As Byte) As Dictionary(Of String, Object)
            Return SetBroadcast(enable, dinamic, privateMode, Nothing, Nothing, bundle, disabledSources)
        End Function

        ''' <summary>As foSetSourcesBroacast, with the NeoPlus's encryption and SAP announcement.</summary>
        Public Function foSetSourcesBroacastAdv(ByVal enable As Boolean, ByVal dinamic As Boolean, ByVal privateMode As Boolean, ByVal encryptAudio As Boolean,
                                                ByVal sapAnnouncement As Boolean, ByVal bundle As Decimal, ByVal disabledSources() As Byte) As Dictionary(Of String, Object)
            Return SetBroadcast(enable, dinamic, privateMode, encryptAudio, sapAnnouncement, bundle, disabledSources)
        End Function

        ''' <summary>
        ''' The audio test: while on, the device takes its 8 network sources (ids 9 to 16) from
        ''' channels 1 to 8 of the RX bundle, plays them in zones 1 to 8, and broadcasts on the TX
        ''' bundle. Off gives the sources and zones back; the broadcast is the caller's to restore.
        ''' </summary>
        Public Function foSetAudioTestMode(ByVal enable As Boolean, ByVal rxBundle As Decimal, ByVal txBundle As Decimal) As Collection
            Dim r As Collection = Checked(InRange(rxBundle, 1, UShort.MaxValue) AndAlso InRange(txBundle, 1, UShort.MaxValue))
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            Dim sources() As sT_SOURCE_CN_STATUS = NeoConfig.zm.sources_cn
            Dim zones() As sNEO240EN_ZM_ZONE = NeoConfig.zm.zones
            If sources Is Nothing Then sources = New sT_SOURCE_CN_STATUS() {}
            SyncLock NeoConfig
                If enable Then
                    If Not NeoConfig.audioTestMode Then
                        NeoConfig.audioTestSavedSources = CType(sources.Clone(), sT_SOURCE_CN_STATUS())
                        If zones IsNot Nothing Then
                            NeoConfig.audioTestSavedZoneSources = New UShort(Math.Min(TEST_SOURCES, zones.Length) - 1) {}
                            For z As Integer = 0 To NeoConfig.audioTestSavedZoneSources.Length - 1
                                NeoConfig.audioTestSavedZoneSources(z) = zones(z).effectiveSource
                            Next
                        End If
                        NeoConfig.audioTestMode = True
                    End If
                    Dim list As New List(Of sT_SOURCE_CN_STATUS)(sources)
                    For n As Integer = 0 To TEST_SOURCES - 1
                        Dim id As Integer = TEST_FIRST_SOURCE + n
                        Dim k As Integer = list.FindIndex(Function(s) s.id = id)
                        Dim s2 As New sT_SOURCE_CN_STATUS With {.id = CUShort(id), .cn_bundle = CUShort(rxBundle), .cn_channel = CByte(n + 1)}
                        If k >= 0 Then list(k) = s2 Else list.Add(s2)
                    Next
                    list.Sort(Function(x, y) x.id.CompareTo(y.id))
                    NeoConfig.zm.sources_cn = list.ToArray()
                    If zones IsNot Nothing Then
                        For z As Integer = 0 To Math.Min(TEST_SOURCES, zones.Length) - 1
                            zones(z).effectiveSource = CUShort(TEST_FIRST_SOURCE + z)
                        Next
                    End If
                    With NeoConfig.zm.cnBroadcast
                        .bundle = CUShort(txBundle)
                        .enable = True
                        .dinamic = False
                    End With
                ElseIf NeoConfig.audioTestMode Then
                    NeoConfig.zm.sources_cn = NeoConfig.audioTestSavedSources
                    If zones IsNot Nothing AndAlso NeoConfig.audioTestSavedZoneSources IsNot Nothing Then
                        For z As Integer = 0 To Math.Min(NeoConfig.audioTestSavedZoneSources.Length, zones.Length) - 1
                            zones(z).effectiveSource = NeoConfig.audioTestSavedZoneSources(z)
                        Next
                    End If
                    NeoConfig.audioTestMode = False
                Else
                    Return r
                End If
            End SyncLock
            Changed(NEO_DATA_VERSIONS.CN_SOURCES_STATUS_comm_and_broadcast_cn_and_ctl_to_tx_audio, NEO_DATA_VERSIONS.TX_AUDIO_CN_BROADCAST_BI,
                    NEO_DATA_VERSIONS.TX_AUDIO_CN_BROADCAST_TX400, NEO_DATA_VERSIONS.ZONE_MANAGER)
            Return r
        End Function

        ''' <summary>The live sources' test on a TX NEO master: its state is zm_ex.liveSourcesTest.</summary>
        Public Function foSetLiveSourceTest(ByVal enable As Boolean) As Collection
            Dim r As Collection = Checked(True)
            If r("state") <> NEO_RESULT.NEO_SUCCESS Then Return r
            NeoConfig.zm_ex.liveSourcesTest = enable
            Changed(NEO_DATA_VERSIONS.LIVE_SOURCE_VU_AND_LIVE_SOURCE_STATE, NEO_DATA_VERSIONS.DATA_VERSION_EXTENSION_ZM)
            Return r
        End Function

#End Region

    End Class
End Namespace
